using System;
using System.IO;
using System.Windows.Forms;
using System.Xml.Serialization;
namespace Dorvodor.Registration.Common
{
    /// <summary>
    /// UpdateParameters 
    /// ------------------------------------------------------------------------
    /// Container class for passing version parameters for update purposes
    /// </summary>
    public class UpdateParameters
    {
        /// <summary>  
        /// download url mutator, sets DownloadFileName in the process
        /// </summary> 
        public string DownloadURL
        {
            // Storing the URL also refreshes DownloadFileName, so assign DownloadURL after any
            // direct write to DownloadFileName or that write is lost.
            set
            {
                this.downloadURL = value; 
                if (string.IsNullOrEmpty(this.downloadURL))
                {
                    this.DownloadFileName = string.Empty;
                }
                else
                {
                    // The URL must be absolute; a relative or malformed string throws
                    // UriFormatException before DownloadFileName changes, though downloadURL
                    // already holds the new value.
                    Uri uriObject = new Uri(this.downloadURL);
                    string[] uriSegments = uriObject.Segments;

                    if (uriSegments.Length > 0)
                    {
                        this.DownloadFileName = uriSegments[uriSegments.Length - 1];
                    }
                    else
                    {
                        this.DownloadFileName = string.Empty;
                    }
                }
            }

            get
            {
                return this.downloadURL;
            }
        }

        /// <summary>  
        /// download url 
        /// </summary> 
        private string downloadURL;

        /// <summary>  
        /// download file name separated from url
        /// </summary> 
        public string DownloadFileName
        {
            set;get;
        }

        /// <summary>  
        /// software version
        /// </summary> 
        [XmlIgnore]
        public Version SoftwareVersion
        {
            // System.Version rejects negative parts, so any negative component is replaced by 0
            // here instead of throwing.
            get
            {
                int newVersionMajor = 0;
                int newVersionMinor = 0;
                int newVersionBuild = 0;
                int newVersionRevision = 0;
               
                if (Major >= 0)
                {
                    newVersionMajor = Major;
                }

                if (Minor >= 0)
                {
                    newVersionMinor = Minor;
                }

                if (Build >= 0)
                {
                    newVersionBuild = Build;
                }

                if (Revision >= 0)
                {
                    newVersionRevision = Revision;
                }

               // All four parts are always passed, so the result always has Build and Revision
               // defined, e.g. Major 2 and Minor 5 give 2.5.0.0.
               return new Version(newVersionMajor, newVersionMinor, newVersionBuild, newVersionRevision);
            }
        }

        /// <summary>  
        /// Software Version Major
        /// </summary> 
        public int Major
        {
            set;get;
        }

        /// <summary>  
        /// Software Version Minor
        /// </summary> 
        public int Minor
        {
            set;get;
        }

        /// <summary>  
        /// Software Version Build
        /// </summary> 
        public int Build
        {
            set;get;
        }

        /// <summary>  
        /// Software Version Revision
        /// </summary> 
        public int Revision
        {
            set;get;
        }

        /// <summary>  
        /// Set UpdateParameters data fields with values of a UpdateVersion object from file
        /// </summary> 
        public void Set(UpdateVersion updateVersion)
        {
            // The file form holds only major, minor and the file name, so Build and Revision are
            // reset to 0 and DownloadURL keeps its old value.
            DownloadFileName = updateVersion.downloadFileName;
            Major = updateVersion.major;
            Minor = updateVersion.minor;
            Revision = 0;
            Build = 0;
        }

        /// <summary>  
        /// Set UpdateParameters data fields with values of an update object from web service
        /// </summary> 
        public void Set(API.RegistrationService.update updateObject)
        {
            // A missing response resets every field rather than keeping data from an earlier
            // check.
            if (updateObject == null)
            {
                Clear();
                return;
            }

            InitializeNullUpdateResponseFields(ref updateObject);
            // Throws if the service returns a version string that is not two to four numeric
            // parts.
            Version versionObject = new Version(updateObject.version);
            // DownloadFileName is derived from this URL here, not copied from the response.
            this.DownloadURL = updateObject.url;
            this.Major = versionObject.Major;
            this.Minor = versionObject.Minor;
            // A version string with fewer than four parts yields -1 for the missing ones, e.g.
            // "3.1" gives Build and Revision of -1; SoftwareVersion later reads these as 0.
            this.Revision = versionObject.Revision;
            this.Build = versionObject.Build;
        }

        /// <summary>  
        /// Clear all of UpdateParameters data fields
        /// </summary> 
        public void Clear()
        {
            // Setting the URL to empty already clears DownloadFileName; the next line repeats it.
            DownloadURL = string.Empty;
            DownloadFileName = String.Empty;
            Major = 0;
            Minor = 0;
            Revision = 0;
            Build = 0;
        }

        /// <summary>
        /// update release file element structure
        /// </summary>
        public class UpdateVersion
        {
            /// <summary>  
            /// software major version
            /// </summary> 
            public int major;

            /// <summary>  
            /// software minor version
            /// </summary> 
            public int minor;

            /// <summary>  
            /// respective download executable file
            /// </summary> 
            public string downloadFileName;

            /// <summary> 
            /// initializes object with defaults 
            /// </summary>
            public UpdateVersion()
            {
                this.major = 0;
                this.minor = 0;
                this.downloadFileName = string.Empty;
            }

            /// <summary> 
            /// initializes object with the given values 
            /// </summary>
            public UpdateVersion(int major, int minor, string downloadFileName)
            {
                this.major = major;
                this.minor = minor;
                this.downloadFileName = downloadFileName;
            }
        }

        /// <summary> 
        /// Loads the version from a serialization output file
        /// </summary>
        public void Load(out Version version, string filename)
        {
            XmlSerializer serializer =
                new XmlSerializer(typeof(UpdateVersion));
            FileInfo fileInfo = new FileInfo(filename);
            
            // A missing file yields version 0.0 instead of an exception.
            if (fileInfo.Exists)
            {
                using (FileStream fs = new FileStream(filename, FileMode.Open, FileAccess.Read))
                {
                    UpdateVersion v = (UpdateVersion)serializer.Deserialize(fs);
                    // Only major and minor are stored in the file, so Build and Revision are
                    // always 0 here.
                    version = new Version(v.major, v.minor, 0, 0);
                }
            }
            else
            {
                version = new Version();
            }
        }

        /// <summary>
        /// creates a file containing serialized version file
        /// </summary>
        public void CreateVersionFile(string folderPath)
        {
            string filename = Path.Combine(folderPath, Paths.VersionFilename);
            XmlSerializer serializer =
                new XmlSerializer(typeof(UpdateVersion));

            // The file is opened without truncation; content that is longer than the new XML
            // leaves trailing bytes unless CreateReadWriteFile empties the file.
            Paths.CreateReadWriteFile(filename);
            using (Stream stream = File.Open(filename, FileMode.Open))
            {
                // Only Major and Minor are written, taken from SoftwareVersion, so negative values
                // are stored as 0.
                UpdateVersion v = new UpdateVersion(this.SoftwareVersion.Major, this.SoftwareVersion.Minor, this.DownloadFileName);
                serializer.Serialize(stream, v);
            }
        }

        /// <summary>  
        ///  If update object is null create default values
        /// </summary> 
        private void InitializeNullUpdateResponseFields(ref API.RegistrationService.update updateObject)
        {
            // The response object is changed in place, so the caller's object keeps these defaults
            // after Set returns.
            if (updateObject.url == null)
                updateObject.url = string.Empty;
            if (updateObject.version == null)
                updateObject.version = "0.0.0.0";
            if (!updateObject.majorUpdateAvailable.HasValue)
                updateObject.majorUpdateAvailable = false;
        }
    }
}
