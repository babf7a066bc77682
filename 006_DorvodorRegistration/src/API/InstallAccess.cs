using System.IO;
using System.Security.AccessControl;
using System.Security.Principal;

namespace Dorvodor.Registration.API
{
	public class InstallAccess
	{
		/// <summary>
		/// Adds the write access to files.
		/// </summary>
		/// <param name="registrationDir">The folder path for the user data.</param>
		/// <param name="appDataDir">The folder path for the app data.</param>
		public static void AddWriteAccessToFiles(string registrationDir, string appDataDir)
		{
			// app user data
			AddWriteAccessToFile(Path.Combine(registrationDir, Common.Paths.UserDataFileName));

			// product settings
			AddWriteAccessToFile(Path.Combine(appDataDir, Common.Paths.TamperDataFileName));
			AddWriteAccessToFile(Path.Combine(appDataDir, Common.Paths.SettingsFileName));
		}

		/// <summary>
		/// Installs the clock tamper file to the specified path.
		/// </summary>
        public static void InstallClockTamperFile(string tamperDataPath)
		{
			TamperData.Install(tamperDataPath);
		}

		/// <summary>
		/// add write access to the file if it exists.
		/// </summary>
		/// <param name="path"></param>
		static void AddWriteAccessToFile(string path)
		{
			if (File.Exists(path))
			{
				FileSecurity fileSecurity = File.GetAccessControl(path);
				FileSystemAccessRule accessRule = new FileSystemAccessRule(new SecurityIdentifier(WellKnownSidType.WorldSid, null),
						FileSystemRights.Modify, AccessControlType.Allow);

				fileSecurity.AddAccessRule(accessRule);
				File.SetAccessControl(path, fileSecurity);
			}
		}
	}
}
