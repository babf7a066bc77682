/*
 * Keeps registration and clock-tamper state in an encrypted XML file, read through a lazily
 * created singleton. When AppConfig.Subscription is off the singleton is a NullTamperData instead,
 * so nothing is read or written. Each public change except ResetStartupClockTamperCount saves at
 * once by serializing Fields to XML, encrypting it through XmlEncryption and writing it to the
 * path from Paths. A missing file on load is treated as tampering: the clock fault is set and a
 * new file is written.
 */
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using Dorvodor.Registration.Common;

namespace Dorvodor.Registration.API
{
    public class TamperData : ITamperData
    {
        /// <summary>
        /// Serialized as-is by XmlSerializer, so its public field names form the file layout;
        /// renaming one means a file saved earlier no longer fills it.
        /// </summary>
        public class Fields
        {
            public bool clockFault;
            public bool createdAtRuntime;
            public int appId;
            public int startupClockTamperCount;
            public string activationCode = string.Empty;
        }

        private static ITamperData instance = null;

        private Fields fields;

        protected TamperData()
        {
            fields = new Fields();
        }

        public static ITamperData Instance
        {
            get
            {
                // Created on first access and reused afterwards; Load runs only for the real
                // implementation.
                if (instance == null)
                {
                    if (AppConfig.Instance.Subscription)
                    {
                        instance = new TamperData();
                        instance.Load();
                    }
                    else
                    {
                        instance = new NullTamperData();
                    }
                }
                
                return instance;
            }
        }

        public bool ClockFault
        {
            get { return fields.clockFault; }
        }

        public void Load()
        {
            if (File.Exists(Paths.Instance.GetTamperDataPath()))
            {
                XmlDocument document = XmlEncryption.Decrypt(Paths.Instance.GetTamperDataPath());

                XmlSerializer deserializer = new XmlSerializer(typeof(TamperData.Fields));
                using (MemoryStream stream = new MemoryStream())
                {
                    // The decrypted document is written to memory and rewound so the serializer
                    // reads it from the start.
                    document.Save(stream);
                    stream.Seek(0, SeekOrigin.Begin);          
                    fields = deserializer.Deserialize(stream) as Fields;
                }
            }
            else 
            {
                SetClockFault();
            } 
        }

        public void Save()
        {
            Save(Paths.Instance.GetTamperDataPath());
        }

        private void Save(string path)
        {
            XmlDocument document = new XmlDocument();
            XmlSerializer serializer = new XmlSerializer(typeof(Fields));
            using (MemoryStream stream = new MemoryStream())
            {
                serializer.Serialize(stream, fields);
                stream.Seek(0, SeekOrigin.Begin);
                document.Load(stream);
            }

            XmlEncryption.Encrypt(document);
            if (Paths.CreateReadWriteFile(path))
            {
                if (AppConfig.Instance.Subscription)
                {
                    fields.clockFault = true;
                }
                fields.createdAtRuntime = true;
            }
            document.Save(path);
        }
                                 
        /// <summary>
        /// Writes a file with default fields (no fault, zero count, empty activation code) when
        /// CreateReadWriteFile reports true for the path.
        /// </summary>
        public static void Install(string path)
        {
            if (Paths.CreateReadWriteFile(path))
            {
                TamperData data = new TamperData();
                data.Save(path);
            }
        }

        public void Register(int appId, string activationCode)
        {
            fields.appId = appId;
            fields.activationCode = activationCode;
            Save();
        }

        public void Unregister()
        {
            fields.activationCode = string.Empty;
            Save();
        }

        public bool IsRegistrationValid(int appId, string activationCode)
        {
            // An empty stored code never validates, so after Unregister every check fails, even
            // for the same app id.
            return fields.appId == appId &&
                  !string.IsNullOrEmpty(fields.activationCode) &&
                   fields.activationCode == activationCode;
        }

        /// <summary>
        /// Increments the startup clock tamper count and saves the tamper data.
        /// </summary>
        /// <returns>true when the count exceeds its max, false otherwise</returns>
        public bool IncrementStartupClockTamperCount()
        {
            // Pre-increment then compare: from 3 the count becomes 4 and 4 > 3 gives true, so the
            // fourth call since a reset reports the limit exceeded.
            bool isStartupTamperLimitExceeded = ++fields.startupClockTamperCount > 3;
            Save();
            return isStartupTamperLimitExceeded; 
        }
        
        public void ResetStartupClockTamperCount()
        {
            // Not saved here; the zero reaches the file only with the next call that saves.
            fields.startupClockTamperCount = 0;                                
        }

        public void SetClockFault()
        {
            fields.clockFault = true;
            Save();
        }

        public void ResetClockFault()
        {
            fields.clockFault = false;
            // Clearing the fault also clears the tamper count, and both are saved together.
            fields.startupClockTamperCount = 0;
            Save();
        }
    }
}
