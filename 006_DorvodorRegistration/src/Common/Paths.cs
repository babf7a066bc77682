using System;
using System.IO;
using System.Security.AccessControl;
using System.Security.Principal;

namespace Dorvodor.Registration.Common
{
	public class Paths
	{
		public enum Folder
		{
			Common,
			Registration,
			App,
			Download,
			CurrentVersion,
			PreviousVersion,
			Install,
			Data
		}

		public const string ConfigFileName = "config.xml";
		public const string SettingsFileName = "settings.xml";
		public const string TamperDataFileName = ".nex";
		public const string UserDataFileName = "UserData.xml";
		public const string AppConfigFileName = "AppConfig.xml";
		public const string VersionFilename = "Version.xml";

		// the buffer size to be used for file read and write operations
		const int ReadWriteBufferSize = 65536;

		readonly int appId;

		private static Paths instance;

		private Paths(int appId)
		{
			this.appId = appId;
		}

		public static Paths Instance
		{
			get { return instance; }
		}

		public static void Initialize(int appId)
		{
			instance = new Paths(appId);
		}

		#region Folder Path utility methods

		/// <summary>
		/// Gets the name of the folder.
		/// </summary>
		/// <param name="folder">The folder.</param>
		/// <returns>String of the folder.</returns>
		public string GetFolderName(Folder folder)
		{
			switch (folder)
			{
				case Folder.Common:
					return "IDSC";

				case Folder.Registration:
					return "1G";

				case Folder.App:
					return appId.ToString("X");

				case Folder.Download:
					return "Download";

				case Folder.CurrentVersion:
					return "CurrentVersion";

				case Folder.PreviousVersion:
					return "PreviousVersion";

				case Folder.Install:
					return "Install";

				case Folder.Data:
					return "Data";

				default:
					return string.Empty;
			}
		}

		/// <summary>
		/// Gets the requested folder path.
		/// </summary>
		/// <param name="folder">The folder.</param>
		/// <returns>The requested folder as a string path</returns>
		public string GetFolderPath(Folder folder)
		{
			string appDataDir = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
			string folderName = GetFolderName(folder);

			switch (folder)
			{
				case Folder.Common:
					return Path.Combine(appDataDir, folderName);

				case Folder.Registration:
					return Path.Combine(GetFolderPath(Folder.Common), folderName);

				case Folder.App:
					return Path.Combine(GetFolderPath(Folder.Common), folderName);

				case Folder.Download:
					return Path.Combine(GetFolderPath(Folder.App), folderName);

				case Folder.CurrentVersion:
					return Path.Combine(GetFolderPath(Folder.Download), folderName);

				case Folder.PreviousVersion:
					return Path.Combine(GetFolderPath(Folder.Download), folderName);

				case Folder.Install:
					return GetFolderPath(Folder.CurrentVersion);

				case Folder.Data:
					return Path.Combine(GetFolderPath(Folder.App), folderName);

				default:
					return string.Empty;
			}
		}

        public string GetProductFolderPath(int productId)
        {
            string appDataDir = GetFolderPath(Folder.Common);
            return Path.Combine(appDataDir, productId.ToString("X"));
        }

		/// <summary>
		/// Gets the config path.
		/// </summary>
		/// <returns></returns>
		public string GetConfigPath()
		{
			string registrationDir = GetFolderPath(Folder.Registration);
			return Path.Combine(registrationDir, ConfigFileName);
		}

		/// <summary>
		/// Gets the settings path.
		/// </summary>
		/// <returns></returns>
		public String GetSettingsPath()
		{
			return Path.Combine(GetFolderPath(Folder.App), SettingsFileName);
		}

		public String GetTamperDataPath()
		{
			return Path.Combine(GetFolderPath(Folder.App), TamperDataFileName);
		}

		public String GetUserDataPath()
		{
			return Path.Combine(GetFolderPath(Folder.Registration), UserDataFileName);
		}

        ///<summary>
        /// Gets the path to the AppConfig file
        ///</summary>
        public String GetAppConfigPath()
        {
            return Path.Combine(GetFolderPath(Folder.App), AppConfigFileName);
        }

		#endregion

        /// <summary>
        /// Create a read write file.
        /// </summary>
        /// <remarks>
        /// The method will attempt to create a file in the specified path if it doesn't
        /// already exist.  The file will then have read/write rights for everyone.
        /// </remarks>
        /// <param name="path">Path of the file to create if it doesn't exit.</param>
        /// <returns>True if the read write file was created.</returns>
		public static bool CreateReadWriteFile(string path)
		{
			if (!File.Exists(path))
			{
				// create security to allow any user to modify
				FileSecurity fileSecurity = new FileSecurity();
				fileSecurity.AddAccessRule(new FileSystemAccessRule(new SecurityIdentifier(WellKnownSidType.WorldSid, null),
							FileSystemRights.Modify, AccessControlType.Allow));

				// create file with security
				using (File.Create(path, ReadWriteBufferSize, FileOptions.None, fileSecurity))
				{ }

				return true;
			}

			return false;
		}
	}
}
