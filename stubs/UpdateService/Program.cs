// Stand-in for the update service of the toolbox updates (008): the IIQService web service's
// manifest operation (GetManifest, SOAP 1.1 as BasicHttpBinding sends it) and the file downloads.
// A small HTTP server on 127.0.0.1 that answers from the files of a folder.
//
// UpdateService.exe <folder> <port>
//   a file <folder>/A/B/name is listed with filename "name", destination "A\B" (relative to the
//   update root), its modification time, and the link http://127.0.0.1:<port>/files/A/B/name,
//   which this server serves. Only files modified after the request's date are listed.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml;
using System.Xml.Linq;

/// <summary>
/// Start opens the listener and runs Serve on a background thread, which takes one request at a
/// time. GET requests under /files/ go to Download, which sends the bytes of a file inside the
/// folder. Every other request goes to Answer, which accepts only the manifest SOAPAction and
/// replies with a SOAP envelope from Envelope. Reply sets the status and length, writes the body
/// and closes the response. An exception while handling a request becomes a 500 plain-text reply
/// with its message. Stop closes the listener, so the pending GetContext throws and Serve returns.
/// </summary>
public class UpdateService
{
    const string ManifestAction = "http://tempuri.org/IIQService/GetManifest";
    static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
    static readonly XNamespace Service = "http://tempuri.org/";
    static readonly XNamespace Item = "http://schemas.datacontract.org/2004/07/IqWebService";

    readonly HttpListener listener = new HttpListener();
    readonly string folder;
    readonly string address;

    public UpdateService(string folder, int port)
    {
        this.folder = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
        address = string.Format("http://127.0.0.1:{0}/", port);
        listener.Prefixes.Add(address);
    }

    public static void Main(string[] args)
    {
        if (args.Length != 2)
        {
            Console.Error.WriteLine("usage: UpdateService.exe <folder> <port>");
            Environment.Exit(2);
        }
        UpdateService service = new UpdateService(args[0], int.Parse(args[1]));
        service.Start();
        Console.WriteLine("Update service on {0}, serving {1}", service.address, service.folder);
        Thread.Sleep(Timeout.Infinite);
    }

    public void Start()
    {
        listener.Start();
        new Thread(Serve) { IsBackground = true }.Start();
    }

    public void Stop()
    {
        listener.Close();
    }

    void Serve()
    {
        while (true)
        {
            HttpListenerContext context;
            try
            {
                context = listener.GetContext();
            }
            catch (Exception)
            {
                return;
            }
            try
            {
                if (context.Request.HttpMethod == "GET" && context.Request.Url.AbsolutePath.StartsWith("/files/"))
                    Download(context);
                else
                    Answer(context);
            }
            catch (Exception ex)
            {
                Reply(context.Response, 500, "text/plain", Encoding.UTF8.GetBytes(ex.Message));
            }
        }
    }

    void Download(HttpListenerContext context)
    {
        string relative = Uri.UnescapeDataString(context.Request.Url.AbsolutePath.Substring("/files/".Length));
        string path = Path.GetFullPath(folder + relative);
        if (!path.StartsWith(folder) || !File.Exists(path))
            Reply(context.Response, 404, "text/plain", Encoding.UTF8.GetBytes("Not found"));
        else
            Reply(context.Response, 200, "application/octet-stream", File.ReadAllBytes(path));
    }

    void Answer(HttpListenerContext context)
    {
        string action = (context.Request.Headers["SOAPAction"] ?? "").Trim('"');
        if (action != ManifestAction)
        {
            XElement fault = new XElement(Soap + "Fault", new XElement("faultcode", "s:Client"),
                new XElement("faultstring", "Operation not served: " + action));
            Reply(context.Response, 500, "text/xml; charset=utf-8", Envelope(fault));
            return;
        }

        XDocument request = XDocument.Load(context.Request.InputStream);
        string date = request.Descendants(Service + "date").Single().Value;
        DateTime since = XmlConvert.ToDateTime(date, XmlDateTimeSerializationMode.Utc);

        XElement updates = new XElement(Service + "updates", new XAttribute(XNamespace.Xmlns + "a", Item));
        foreach (string file in Directory.GetFiles(folder, "*", SearchOption.AllDirectories))
        {
            DateTime modified = File.GetLastWriteTimeUtc(file);
            if (modified <= since)
                continue;
            string relative = file.Substring(folder.Length);
            int slash = relative.LastIndexOf(Path.DirectorySeparatorChar);
            updates.Add(new XElement(Item + "manifestItem",
                new XElement(Item + "destination", slash < 0 ? "" : relative.Substring(0, slash).Replace(Path.DirectorySeparatorChar, '\\')),
                new XElement(Item + "filename", relative.Substring(slash + 1)),
                new XElement(Item + "link", address + "files/" + string.Join("/", relative.Split(Path.DirectorySeparatorChar).Select(Uri.EscapeDataString))),
                new XElement(Item + "modifiedDate", XmlConvert.ToString(modified, XmlDateTimeSerializationMode.Utc))));
        }

        XElement response = new XElement(Service + "GetManifestResponse",
            new XElement(Service + "GetManifestResult", 0), updates);
        Reply(context.Response, 200, "text/xml; charset=utf-8", Envelope(response));
    }

    static byte[] Envelope(XElement body)
    {
        XElement envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "s", Soap),
            new XElement(Soap + "Body", body));
        return Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting));
    }

    static void Reply(HttpListenerResponse response, int status, string contentType, byte[] body)
    {
        response.StatusCode = status;
        response.ContentType = contentType;
        response.ContentLength64 = body.Length;
        response.OutputStream.Write(body, 0, body.Length);
        response.Close();
    }
}
