/*
 * Holds registration contact fields in a sorted map of ten fixed string keys, stores them as
 * attributes of one XML element, and checks the fields the configuration marks as required. The
 * named properties read and write map entries and raise Modified when the new value differs from
 * the old one. Load replaces the map with the attributes of the user data file and clears
 * Modified. If that file is absent, Load calls Save to write the current values instead.
 * IsInvalidRequiredField first asks the configuration whether a field is required, then applies an
 * email pattern, a country-code length or a maximum length.
 */
using System;
using System.IO;
using System.Xml;
using Dorvodor.Registration.Common;
using System.Text.RegularExpressions;
using System.Collections.Generic;

namespace Dorvodor.Registration.Registration
{
    /// <summary>  
    ///  Manages User Info settings
    /// </summary>  
    class UserInfo
    {
        //***********************************************************************
        // CONSTANTS
        //***********************************************************************

        public const int FieldLengthEmail = 100; // https://tools.ietf.org/html/rfc5321
        /// <summary>
        /// These limits feed GetFieldLength and IsValidFieldLength, and the switch keys there must
        /// match the map keys exactly and case-sensitively: "email" is lowercase, FullName uses
        /// "Contact", and Phone uses "Phone1".
        /// </summary>
        public const int FieldLengthCompanyName = 50;
        public const int FieldLengthContact = 50;
        public const int FieldLengthAddress1 = 50;
        public const int FieldLengthAddress2 = 150;
        public const int FieldLengthCity = 50;
        public const int FieldLengthState = 50;
        public const int FieldLengthZip = 50;
        /// <summary>
        /// Country must be exactly this length in IsValidCountryCode, while IsValidFieldLength only
        /// requires it to be at most this length.
        /// </summary>
        public const int FieldLengthCountry = 2;
        public const int FieldLengthPhone1 = 16;   // NANP with country code - 
                                                   // https://en.wikipedia.org/wiki/Modern_North_American_telephone_plans

        //***********************************************************************
        // FIELDS
        //***********************************************************************

        /// <summary>  
        ///  List containing user info data
        /// </summary>  
        private SortedList<string, string> userInfoList;
 
        /// <summary>  
        ///  Constructor
        /// </summary>  
        public UserInfo()
        {
            // Modified starts true, so a new instance counts as unsaved until Load reads an
            // existing file.
            this.Modified = true;
            
            // SortedList keeps its keys in sorted order, so Save writes the attributes in key
            // order rather than in the order added here; Add throws on a duplicate key.
            userInfoList = new SortedList<string, string>();
            userInfoList.Add("email", String.Empty);
            userInfoList.Add("CompanyName", String.Empty);
            userInfoList.Add("Contact", String.Empty);
            userInfoList.Add("Address1", String.Empty);
            userInfoList.Add("Address2", String.Empty);
            userInfoList.Add("City", String.Empty);
            userInfoList.Add("State", String.Empty);
            userInfoList.Add("Zip", String.Empty);
            // Country is the only field with a non-empty default value.
            userInfoList.Add("Country", "US");
            userInfoList.Add("Phone1", String.Empty);
        }

        /// <summary>
        /// modification status property accessor
        /// </summary>
        public bool Modified { get; set; }

        /// <summary>
        /// full name property accessor
        /// </summary>
        public string FullName
        {
            // The full name is stored under the "Contact" key, which is also the id that
            // GetFieldLength and the required-field check use.
            get { return userInfoList["Contact"]; }

            set
            {
                // Modified stays set once a value changes; only Load clears it.
                this.Modified |= userInfoList["Contact"] != value;  

                userInfoList["Contact"] = value;
            }
        }

        /// <summary>
        /// company name property accessor
        /// </summary>
        public string CompanyName
        {
            get { return userInfoList["CompanyName"]; }

            set
            {
                // String != compares text by value, so assigning the same company name again
                // leaves Modified unchanged.
                this.Modified |= userInfoList["CompanyName"] != value;

                userInfoList["CompanyName"] = value;
            }
        }

        /// <summary>
        /// address1 name property accessor
        /// </summary>
        public string Address1
        {
            get { return userInfoList["Address1"]; }

            set
            {
                this.Modified |= userInfoList["Address1"] != value;

                userInfoList["Address1"] = value;
            }
        }

        /// <summary>
        /// address2 name property accessor
        /// </summary>
        public string Address2
        {
            get { return userInfoList["Address2"]; }

            set
            {
                this.Modified |= userInfoList["Address2"] != value;

                userInfoList["Address2"] = value;
            }
        }

        /// <summary>
        /// city name property accessor
        /// </summary>
        public string City
        {
            get { return userInfoList["City"]; }

            set
            {
                this.Modified |= userInfoList["City"] != value;

                userInfoList["City"] = value;
            }
        }

        /// <summary>
        /// state name property accessor
        /// </summary>
        public string State
        {
            get { return userInfoList["State"]; }

            set
            {
                this.Modified |= userInfoList["State"] != value;

                userInfoList["State"] = value;
            }
        }

        /// <summary>
        /// zip name property accessor
        /// </summary>
        public string Zip
        {
            get { return userInfoList["Zip"]; }

            set
            {
                this.Modified |= userInfoList["Zip"] != value;

                userInfoList["Zip"] = value;
            }
        }

        /// <summary>
        /// country name property accessor
        /// </summary>
        public string Country
        {
            get { return userInfoList["Country"]; }

            set
            {
                this.Modified |= userInfoList["Country"] != value;

                userInfoList["Country"] = value;
            }
        }

        /// <summary>
        /// phone name property accessor
        /// </summary>
        public string Phone
        {
            get { return userInfoList["Phone1"]; }

            set
            {
                this.Modified |= userInfoList["Phone1"] != value;

                userInfoList["Phone1"] = value;
            }
        }

        /// <summary>
        /// email name property accessor
        /// </summary>
        public string Email
        {
            get { return userInfoList["email"]; }

            set
            {
                this.Modified |= userInfoList["email"] != value;

                userInfoList["email"] = value;
            }
        }

        /// <summary>
        /// generic field accessor
        /// </summary>
        public string this[string fieldId]
        {
            // Reading a key that is not in the map throws KeyNotFoundException, while writing one
            // adds it. Writes through this indexer never touch Modified, so changes made here are
            // not flagged as unsaved.
            get { return userInfoList[fieldId]; }

            set { userInfoList[fieldId] = value; }
        }

        /// <summary>
        /// maximum field length accessor
        /// </summary>
        public int GetFieldLength(string fieldId)
        {
            // An unknown id returns 0 rather than throwing.
            switch (fieldId)
            {
                case "email"      : return FieldLengthEmail  ;
                case "CompanyName": return FieldLengthCompanyName;
                case "Contact"    : return FieldLengthContact;
                case "Address1"   : return FieldLengthAddress1;
                case "Address2"   : return FieldLengthAddress2;
                case "City"       : return FieldLengthCity;
                case "State"      : return FieldLengthState;
                case "Zip"        : return FieldLengthZip;
                case "Country"    : return FieldLengthCountry;
                case "Phone1"     : return FieldLengthPhone1;
                default           : return 0;
            }
        }

        /// <summary>
        ///  invalid configured required fields detector
        /// </summary>
        public bool IsInvalidRequiredField(string fieldId)
        {
            // A field the configuration does not mark as required is never reported invalid, even
            // when it is empty or too long.
            if (API.Config.Instance.IsRequiredField(fieldId) == false)
                return false;
            if (String.IsNullOrEmpty(userInfoList[fieldId]))
                return true;

            // Email and Country get a format check in place of the length check, so the
            // 100-character email limit is not applied on this path.
            if (fieldId == "email")
                return !IsValidEmail(userInfoList[fieldId]);
            else if (fieldId == "Country")
                return !IsValidCountryCode(userInfoList[fieldId]);
            else
                return !IsValidFieldLength(fieldId);
        }

        /// <summary>
        ///  Checks for valid email per RFC 5321
        /// </summary>
        ///  https://en.wikipedia.org/wiki/Email_address#Local-part
        ///  https://stackoverflow.com/questions/5342375/regex-email-validation
        ///  http://www.regular-expressions.info/email.html
        public bool IsValidEmail(string inputEmail)
        {
            if (String.IsNullOrEmpty(inputEmail))
                return false;

            string strRegex = @"^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}" +
                             @"\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\" +
                             @".)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$";
 
            // A new Regex is built on every call, and the pattern has no case-insensitive option
            // because both letter cases are listed.
            Regex re = new Regex(strRegex);

            return re.IsMatch(inputEmail);
        }

        /// <summary>  
        ///  Loads user info data from file
        /// </summary>  
        public void Load()
        {
            if (File.Exists(Paths.Instance.GetUserDataPath()))
            {
                // The map is cleared first so that it holds exactly the file's attributes. Any of
                // the ten keys missing from the file then stays absent, and its property getter
                // throws KeyNotFoundException.
                userInfoList.Clear();
                
                using (Stream stream = File.Open(Paths.Instance.GetUserDataPath(), FileMode.Open))
                {
                    using (XmlTextReader xmlReader = new XmlTextReader(stream))
                    {
                        xmlReader.DtdProcessing = DtdProcessing.Prohibit;
                        // MoveToContent skips the XML declaration and whitespace to reach the root
                        // element, whose attributes the loop below reads back as key/value pairs
                        // in the form Save writes.
                        xmlReader.MoveToContent();

                        xmlReader.MoveToFirstAttribute();
                        do
                        {
                            userInfoList.Add(xmlReader.Name, xmlReader.Value);
                        } while (xmlReader.MoveToNextAttribute());
                    }
                }

                // Modified is cleared only after the whole file has been read into the map.
                Modified = false;
            }
            else
            {
                // With no file yet, the current map, which holds the constructor defaults on first
                // use, is written out so the next Load finds a file; Modified is left as it was.
                Save();
            }
        }

        /// <summary>  
        ///  Saves user info data to file
        /// </summary>  
        public void Save()
        {
            // The file is created before it is opened, because FileMode.Open throws when the file
            // does not exist.
            Paths.CreateReadWriteFile(Paths.Instance.GetUserDataPath());
            using (Stream stream = File.Open(Paths.Instance.GetUserDataPath(), FileMode.Open))
            {
                using (XmlTextWriter xmlWriter = new XmlTextWriter(stream, System.Text.Encoding.UTF8)) 
                {
                    // Save writes a single UserInfo element with one attribute per map entry,
                    // which is the shape Load expects.
                    xmlWriter.WriteStartElement("UserInfo");

                    foreach (KeyValuePair<string, string> entry in userInfoList)
                    {
                        xmlWriter.WriteAttributeString(entry.Key, entry.Value);
                    }

                    xmlWriter.WriteEndElement();
                }
            }
        }

        /// <summary>  
        ///  Valid field detector
        /// </summary>
        private bool IsValidFieldLength(string fieldId)
        {
            // An empty value fails here as well, so an empty field and an over-long field both
            // count as invalid.
            if (string.IsNullOrEmpty(userInfoList[fieldId]))
                return false;

            switch (fieldId)
            {
                case "email"      : return userInfoList[fieldId].Length <= FieldLengthEmail;
                case "CompanyName": return userInfoList[fieldId].Length <= FieldLengthCompanyName;
                case "Contact"    : return userInfoList[fieldId].Length <= FieldLengthContact;
                case "Address1"   : return userInfoList[fieldId].Length <= FieldLengthAddress1;
                case "Address2"   : return userInfoList[fieldId].Length <= FieldLengthAddress2;
                case "City"       : return userInfoList[fieldId].Length <= FieldLengthCity;
                case "State"      : return userInfoList[fieldId].Length <= FieldLengthState;
                case "Zip"        : return userInfoList[fieldId].Length <= FieldLengthZip;
                case "Country"    : return userInfoList[fieldId].Length <= FieldLengthCountry;
                case "Phone1"     : return userInfoList[fieldId].Length <= FieldLengthPhone1;
                // An unknown field id is treated as invalid.
                default           : return false;
            }
        }

        /// <summary>
        /// Only the length is checked, so "US" and "ZZ" both pass while "USA" and "U" fail.
        /// </summary>
        private bool IsValidCountryCode(string countryCode)
        {
            return !String.IsNullOrEmpty(countryCode) && countryCode.Length == FieldLengthCountry;
        }
    }
}
