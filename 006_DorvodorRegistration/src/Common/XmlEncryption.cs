using System.Security.Cryptography;
using System.Security.Cryptography.Xml;
using System.Xml;

namespace Dorvodor.Registration.Common
{
    /// <summary>
    /// The encoding of the product's files (AppConfig, config, settings, tamper data): the document
    /// element becomes W3C XML Encryption EncryptedData under AES-256 with this library's
    /// EncryptionKey resource.
    /// </summary>
    public static class XmlEncryption
    {
        /// <summary>
        /// Loads the file that Encrypt wrote and decrypts its EncryptedData in place; a file that is
        /// not encrypted throws CryptographicException.
        /// </summary>
        public static XmlDocument Decrypt(string path)
        {
            XmlDocument document = new XmlDocument();
            document.Load(path);
            if (document.DocumentElement.LocalName != "EncryptedData" || document.DocumentElement.NamespaceURI != EncryptedXml.XmlEncNamespaceUrl)
            {
                throw new CryptographicException(path + " is not encrypted");
            }

            using (SymmetricAlgorithm key = CreateKey())
            {
                EncryptedXml encryptedXml = new EncryptedXml(document);
                XmlNodeList nodes = document.GetElementsByTagName("EncryptedData", EncryptedXml.XmlEncNamespaceUrl);
                while (nodes.Count > 0)
                {
                    XmlElement element = (XmlElement)nodes[0];
                    EncryptedData data = new EncryptedData();
                    data.LoadXml(element);
                    encryptedXml.ReplaceData(element, encryptedXml.DecryptData(data, key));
                }
            }

            return document;
        }

        /// <summary>
        /// Replaces the document element with its encrypted form; the caller saves the document.
        /// </summary>
        public static void Encrypt(XmlDocument document)
        {
            XmlElement element = document.DocumentElement;
            using (SymmetricAlgorithm key = CreateKey())
            {
                EncryptedData data = new EncryptedData();
                data.Type = EncryptedXml.XmlEncElementUrl;
                data.EncryptionMethod = new EncryptionMethod(EncryptedXml.XmlEncAES256Url);
                data.CipherData.CipherValue = new EncryptedXml().EncryptData(element, key, false);
                EncryptedXml.ReplaceElement(element, data, false);
            }
        }

        private static SymmetricAlgorithm CreateKey()
        {
            Aes aes = Aes.Create();
            aes.Key = API.Properties.Resources.EncryptionKey;
            return aes;
        }
    }
}
