// Stand-in for the registration web service of 006/007 (a licence server that can't be had here).
// It answers the service's SOAP calls on 127.0.0.1 (address: the Address setting in App.config, or
// the first argument) and refuses every registration: a product key is invalid, a validation or
// renewal fails, a deactivation is declined and an update check is refused. Only its clock is given.
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml;

namespace RegistrationServiceStandIn
{
    public static class Program
    {
        const string Ns = "http://vendor.example/sws/";

        static void Main(string[] args)
        {
            string address = args.Length > 0 ? args[0] : ConfigurationManager.AppSettings["Address"];
            Start(address);
            Console.WriteLine("Registration service stand-in (refuses every registration) at " + address);
            Thread.Sleep(Timeout.Infinite);
        }

        /// <summary>Listens at the address (an http://127.0.0.1:port/ prefix) until the listener is stopped.</summary>
        public static HttpListener Start(string address)
        {
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add(address);
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    try { Answer(listener.GetContext()); }
                    catch (HttpListenerException) { }
                    catch (ObjectDisposedException) { }
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        static void Answer(HttpListenerContext context)
        {
            XmlDocument request = new XmlDocument();
            request.Load(context.Request.InputStream);
            XmlElement body = (XmlElement)request.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")[0];
            string method = body.FirstChild.LocalName;

            string result = null;
            switch (method)
            {
                case "GetServerTime":
                    result = XmlConvert.ToString(DateTime.UtcNow, XmlDateTimeSerializationMode.Utc);
                    break;
                case "RegisterProductKey":
                    result = "<result>InvalidProductKey</result>";
                    break;
                case "ValidateRegistration":
                case "RenewLicense":
                    result = "<status>Failed</status>";
                    break;
                case "Deactivate":
                    result = "false";
                    break;
            }

            string content = result == null
                ? "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>Refused: " + method + " (the product is not registered)</faultstring></soap:Fault>"
                : "<" + method + "Response xmlns=\"" + Ns + "\"><" + method + "Result>" + result + "</" + method + "Result></" + method + "Response>";
            byte[] bytes = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                + content + "</soap:Body></soap:Envelope>");
            context.Response.StatusCode = result == null ? 500 : 200;
            context.Response.ContentType = "text/xml; charset=utf-8";
            context.Response.ContentLength64 = bytes.Length;
            context.Response.OutputStream.Write(bytes, 0, bytes.Length);
            context.Response.Close();
        }
    }
}
