/*
 * Finds a downloaded setup package in the current-version download folder, unpacks zip archives
 * there, and launches the setup executable with elevation. DecompressDownloadedFile reads
 * DownloadFileName, so that property must be set before the call. LaunchInstall raises the
 * in-progress flag, starts the process and exits the application once the setup window goes idle;
 * on any other outcome the flag is cleared again.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.IO;
using System.Windows.Forms;
using System.Linq;
using Ionic.Zip;

namespace Dorvodor.Registration.Common
{
	internal class Install
	{
		const string ZipExtension = ".zip";
		/// <summary>
		/// Volatile so that reads through InstallIsInProgress from other threads see the latest
		/// write.
		/// </summary>
		volatile bool installIsInProgress;

		public bool InstallIsInProgress 
		{ 
			get { return installIsInProgress; }
		}

		public string DownloadFileName { get; set; }

		private string GetDownloadedFilePath(string filename)
		{
			if (String.IsNullOrEmpty(filename))
			    return string.Empty;

			if (String.IsNullOrEmpty(Paths.Instance.GetFolderPath(Paths.Folder.Install)))
				return string.Empty;

			DirectoryInfo installFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.Install));
			if (!installFolder.Exists)
			{
				return string.Empty;
			}

			// GetFiles treats the name as a search pattern, and zero or several matches both yield
			// an empty path.
			FileInfo[] files = installFolder.GetFiles(filename);
			if (files.Count() == 1)
			{
				return files[0].FullName;
			}
			else
			{
				return string.Empty;
			}
		}

		public bool DecompressDownloadedFile()
		{
			if (string.IsNullOrEmpty(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion)))
			{
				return false;
			}

			DirectoryInfo currentVersionFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));
			FileInfo[] files = currentVersionFolder.GetFiles(DownloadFileName);
			if (files.Count() == 0)
			    return false;

			return ExpandToFolder(files[0].FullName, Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));
		}

		private bool ExpandToFolder(string downloadFilePath, string expandedFolder)
		{
			// Downloads that are not zip files need no expanding and count as success; the
			// comparison ignores case.
			if (String.Compare(Path.GetExtension(downloadFilePath), ZipExtension, true) != 0)
			{
				return true;
			}

			try
			{
				using (ZipFile zip = ZipFile.Read(downloadFilePath))
				{
					// Every entry is checked before any is extracted, so one escaping entry aborts
					// with nothing written.
					foreach (ZipEntry zipEntry in zip)
					{
						if (!IsInsideFolder(expandedFolder, zipEntry.FileName))
						{
							return false;
						}
					}

					foreach (ZipEntry zipEntry in zip)
					{
						zipEntry.Extract(expandedFolder);
					}
				}
				return true;
			}
			catch
			{
				return false;
			}
		}

		private static bool IsInsideFolder(string folder, string entryName)
		{
			string basePath = Path.GetFullPath(folder);
			// The trailing separator stops a sibling such as "C:\x\Cur2\f" from passing the prefix
			// test against "C:\x\Cur\".
			if (!basePath.EndsWith(Path.DirectorySeparatorChar.ToString(), StringComparison.Ordinal))
			{
				basePath += Path.DirectorySeparatorChar;
			}

			string targetPath = Path.GetFullPath(Path.Combine(basePath, entryName));
			return targetPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
		}

		private ProcessStartInfo GetInstallStartInfo(string setupFileName)
		{
			String path = GetDownloadedFilePath(setupFileName);
			if (!String.IsNullOrEmpty(path))
				return new ProcessStartInfo(path) { UseShellExecute = true, Verb = "runas" };

			return null;
		}
        
		public bool LaunchInstall(string setupFileName)
		{
			var info = GetInstallStartInfo(setupFileName);
			if (info == null)
			    return false;

			try
			{
				installIsInProgress = true;
				Process process = new Process() { StartInfo = info };

					process.Start();
					Thread.Sleep(100);
				// wait a bit for the install to get started.
				// then wait for the setup window to come up.
				if (process.WaitForInputIdle(10000))
				{
					Thread.Sleep(100);
					Application.Exit();
					return true;
				}
			}
			catch
			{ }

			installIsInProgress = false;
			return false;
		}
	}
}
