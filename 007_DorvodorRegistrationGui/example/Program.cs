// Example of the toolbox host's part for 006 and 007: installs the product's files as its installer
// would, then calls RegistrationWizard.Initialize and Run, RenewActivationCode, RenewExpiredLicense,
// SoftwareUpdater.CheckForUpdates and DeactivationWizard.Run, printing what each returns. The
// registration service's address is in App.config (or the first argument).
using System;
using System.Configuration;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Xml;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;
using Dorvodor.Registration.Gui;

static class Program
{
    /// <summary>
    /// The same identifier is passed to Paths.Initialize in Install and to
    /// RegistrationWizard.Initialize in Main.
    /// </summary>
    const int AppId = 0x7E7;

    [STAThread]
    static void Main(string[] args)
    {
        // Install runs before any wizard call. The service address is the first command-line
        // argument when one is given, otherwise the RegistrationService app setting. A missing
        // setting gives null, which the string concatenation in Install writes as an empty
        // registrationWebserviceUrl element.
        Install(args.Length > 0 ? args[0] : ConfigurationManager.AppSettings["RegistrationService"]);

        RegistrationWizard.Initialize(AppId, 1, 0);
        Console.WriteLine("RegistrationWizard.Run: {0}", RegistrationWizard.Run());
        RegistrationWizard.RenewActivationCode();
        Console.WriteLine("RegistrationWizard.RenewActivationCode: done");
        Console.WriteLine("RegistrationWizard.RenewExpiredLicense: {0}", RegistrationWizard.RenewExpiredLicense());
        SoftwareUpdater.CheckForUpdates(true);
        Console.WriteLine("SoftwareUpdater.CheckForUpdates(true): done (shown only to a valid registration)");
        SoftwareUpdater.CheckForUpdates(true, false);
        Console.WriteLine("SoftwareUpdater.CheckForUpdates(true, false): done");
        DeactivationWizard.Run();
        // DeactivationResult is the property FormDeactivate sets through
        // RegistrationAccess.Deactivate, read here after the wizard has closed.
        Console.WriteLine("DeactivationWizard.Run: deactivated {0}", RegistrationAccess.Instance.DeactivationResult);
    }

    /// <summary>The installer's part: the product's encrypted AppConfig and config files, its tamper record and its data files.</summary>
    static void Install(string serviceAddress)
    {
        // Paths must be initialized before Paths.Instance is used below for folders and file
        // paths.
        Paths.Initialize(AppId);
        // CreateDirectory does nothing if the folder already exists, so running the example again
        // does not fail here.
        Directory.CreateDirectory(Paths.Instance.GetFolderPath(Paths.Folder.Registration));
        string data = Paths.Instance.GetFolderPath(Paths.Folder.Data);
        Directory.CreateDirectory(data);

        // Both configuration documents go through Write, so they are saved encrypted rather than
        // as the plain XML shown.
        Write(Paths.Instance.GetAppConfigPath(),
            "<Fields><availableCultures>en,fr</availableCultures><customerServicePhoneList>en,1-800-555-0100,fr,1-800-555-0199</customerServicePhoneList>" +
            "<productName>Example Product</productName><backColor>White</backColor><connectedClockErrorLimitMinutes>10</connectedClockErrorLimitMinutes>" +
            "<startupClockSetbackHoursLimit>24</startupClockSetbackHoursLimit><runtimeClockSetbackHoursLimit>24</runtimeClockSetbackHoursLimit>" +
            "<subscription>true</subscription></Fields>");
        // The address is inserted without escaping, so an address containing a character such as &
        // makes LoadXml in Write throw before anything is saved.
        Write(Paths.Instance.GetConfigPath(),
            "<Fields><registrationWebserviceUrl>" + serviceAddress + "</registrationWebserviceUrl><productKeyLength>13</productKeyLength></Fields>");
        InstallAccess.InstallClockTamperFile(Paths.Instance.GetTamperDataPath());

        // The logo is a 214 by 351 pixel bitmap filled with one colour and captioned, saved as
        // Image.bmp in the data folder; the icon is saved next to it as Icon.ico.
        using (Bitmap logo = new Bitmap(214, 351))
        using (Graphics g = Graphics.FromImage(logo))
        {
            g.Clear(Color.SteelBlue);
            g.DrawString("Example Product", SystemFonts.DefaultFont, Brushes.White, 20, 160);
            logo.Save(Path.Combine(data, "Image.bmp"), ImageFormat.Bmp);
        }
        using (FileStream icon = File.Create(Path.Combine(data, "Icon.ico")))
        {
            // Icon.Save writes the icon in ICO format to the open stream, and the using block
            // closes the file afterwards.
            SystemIcons.Application.Save(icon);
        }
    }

    static void Write(string path, string xml)
    {
        // LoadXml throws on malformed XML, and in that case no file is written.
        XmlDocument document = new XmlDocument();
        document.LoadXml(xml);
        XmlEncryption.Encrypt(document);
        // The document saved is the same object Encrypt was given, so whatever Encrypt changed in
        // it is what reaches the file.
        document.Save(path);
    }
}
