using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Xml;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;

namespace Dorvodor.Registration.Tests
{
    /// <summary>
    /// The product as its installer leaves it, for the 006 and 007 tests: its folders, its
    /// AppConfig and config files made with the library's own Encrypt, a fresh tamper record, and
    /// a free loopback address for the registration service stand-in.
    /// </summary>
    internal static class ProductFiles
    {
        public static string FreeServiceAddress()
        {
            TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            string address = "http://127.0.0.1:" + ((IPEndPoint)probe.LocalEndpoint).Port + "/sws/";
            probe.Stop();
            return address;
        }

        public static void Install(int appId, string appConfigXml, string configXml)
        {
            Paths.Initialize(appId);
            string appFolder = Paths.Instance.GetFolderPath(Paths.Folder.App);
            if (Directory.Exists(appFolder))
            {
                Directory.Delete(appFolder, true);
            }
            Directory.CreateDirectory(appFolder);
            Directory.CreateDirectory(Paths.Instance.GetFolderPath(Paths.Folder.Registration));
            WriteProductFile(Paths.Instance.GetAppConfigPath(), appConfigXml);
            // config.xml is shared by the products on a computer: the caller reads it at once.
            WriteProductFile(Paths.Instance.GetConfigPath(), configXml);
        }

        public static void WriteProductFile(string path, string xml)
        {
            XmlDocument document = new XmlDocument();
            document.LoadXml(xml);
            XmlEncryption.Encrypt(document);
            document.Save(path);
        }

        /// <summary>A freshly installed tamper record, loaded.</summary>
        public static void InstallTamperFile()
        {
            File.Delete(Paths.Instance.GetTamperDataPath());
            InstallAccess.InstallClockTamperFile(Paths.Instance.GetTamperDataPath());
            TamperData.Instance.Load();
        }
    }
}
