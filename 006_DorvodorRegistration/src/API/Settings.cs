/*
 * Holds the product's per-user settings in a Fields object that XmlSerializer maps to XML. The
 * object is read once, when Instance is first used, and written back whole after every setter and
 * RefreshNagDate. Reading decrypts the settings file with XmlEncryption and deserializes the
 * result; Save serializes, encrypts the document element and overwrites the file. A missing or
 * empty file leaves the field defaults, so a new install starts with no activation code and status
 * Failed.
 */
using System;
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using Dorvodor.Registration.Common;

namespace Dorvodor.Registration.API
{
    /// <summary>
    /// The product's settings file (settings.xml in the App folder), kept with XmlEncryption.
    /// Every change is saved at once.
    /// </summary>
    public class Settings
    {
        /// <summary>
        /// Public, with public fields, because XmlSerializer handles only public members; the field
        /// names become element names in the saved file, so renaming a field makes existing files
        /// load its default instead.
        /// </summary>
        public class Fields
        {
            public string language = string.Empty;
            public int appId;
            public int majorVersion;
            public int minorVersion;
            public string productKey = string.Empty;
            public string activationCode = string.Empty;
            public ActivationStatus licenseActivationStatus = ActivationStatus.Failed;
            public bool checkForUpdateStatus = true;
            /// <summary>
            /// DateTime fields default to DateTime.MinValue: a MinValue nagDate makes
            /// RecentlyCheckedForUpdates false, and a MinValue lastClockTime lets the first
            /// start-up clock check pass and record the current time.
            /// </summary>
            public DateTime expirationDate;
            public DateTime nagDate;
            public DateTime lastClockTime;
        }

        private static Settings instance;

        private Fields fields = new Fields();

        private Settings()
        {
            string path = Paths.Instance.GetSettingsPath();
            if (File.Exists(path) && new FileInfo(path).Length > 0)
            {
                XmlDocument document = XmlEncryption.Decrypt(path);
                XmlSerializer serializer = new XmlSerializer(typeof(Fields));
                using (MemoryStream stream = new MemoryStream())
                {
                    // The decrypted document is saved to a memory stream and rewound so the
                    // serializer reads it from the start.
                    document.Save(stream);
                    stream.Seek(0, SeekOrigin.Begin);
                    fields = (Fields)serializer.Deserialize(stream);
                }
            }
        }

        public static Settings Instance
        {
            get
            {
                if (instance == null)
                {
                    instance = new Settings();
                }
                return instance;
            }
        }

        public string Language { get { return fields.language; } set { fields.language = value; Save(); } }

        public int AppId { get { return fields.appId; } set { fields.appId = value; Save(); } }

        public int MajorVersion { get { return fields.majorVersion; } set { fields.majorVersion = value; Save(); } }

        public int MinorVersion { get { return fields.minorVersion; } set { fields.minorVersion = value; Save(); } }

        public string ProductKey { get { return fields.productKey; } set { fields.productKey = value; Save(); } }

        /// <summary>
        /// The activation code the registration service issued; empty until it issues one.
        /// </summary>
        public string ActivationCode { get { return fields.activationCode; } internal set { fields.activationCode = value; Save(); } }

        /// <summary>
        /// Set only from the registration service's answers.
        /// </summary>
        public ActivationStatus LicenseActivationStatus { get { return fields.licenseActivationStatus; } internal set { fields.licenseActivationStatus = value; Save(); } }

        public bool CheckForUpdateStatus { get { return fields.checkForUpdateStatus; } set { fields.checkForUpdateStatus = value; Save(); } }

        public DateTime ExpirationDate { get { return fields.expirationDate; } internal set { fields.expirationDate = value; Save(); } }

        /// <summary>
        /// Until this date no new update check is due (RegistrationAccess.RecentlyCheckedForUpdates).
        /// </summary>
        internal DateTime NagDate { get { return fields.nagDate; } }

        /// <summary>
        /// The latest clock time seen, by this computer at start-up or from the registration service.
        /// </summary>
        internal DateTime LastClockTime { get { return fields.lastClockTime; } set { fields.lastClockTime = value; Save(); } }

        /// <summary>
        /// Puts the next update reminder one nag period (AppConfig) from now.
        /// </summary>
        public void RefreshNagDate()
        {
            // With NagPeriodLengthDays at 60, a call now sets the nag date 60 days ahead, and
            // RecentlyCheckedForUpdates stays true until then.
            fields.nagDate = DateTime.Now.AddDays(AppConfig.Instance.NagPeriodLengthDays);
            Save();
        }

        private void Save()
        {
            XmlDocument document = new XmlDocument();
            XmlSerializer serializer = new XmlSerializer(typeof(Fields));
            using (MemoryStream stream = new MemoryStream())
            {
                // Rewinding after Serialize lets Load read what was just written instead of
                // starting at the stream's end.
                serializer.Serialize(stream, fields);
                stream.Seek(0, SeekOrigin.Begin);
                document.Load(stream);
            }

            // Encrypt replaces the document element in place, so the file saved below holds the
            // EncryptedData element instead of the plain fields.
            XmlEncryption.Encrypt(document);
            string path = Paths.Instance.GetSettingsPath();
            // Creates the settings folder if it is missing; CreateDirectory does nothing when the
            // folder exists.
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            Paths.CreateReadWriteFile(path);
            document.Save(path);
        }
    }
}
