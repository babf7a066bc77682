/*
 * Drives the application's self-update through one shared instance. It asks the registration
 * service for the latest version and compares it with the running version and with any version
 * already unpacked in the current-version folder. The result is stored in UpdateAction.
 * CheckForUpdates must run first; InvokeUpdateAction then either starts the download or launches
 * the installer. Download outcomes come back through the downloader's events, which unpack the
 * package, write the version file and re-raise the outcome to listeners with a null sender. That
 * version file links separate checks: it is written after a successful unpack and deleted when a
 * download or install fails.
 */
using System;
using System.IO;
using System.Linq;
using System.Net;
using Microsoft.Win32;
using System.Web.Services.Protocols;
using Dorvodor.Registration.Common;
using Dorvodor.Registration.Registration;

namespace Dorvodor.Registration.API
{
    //======================================================================================
    //======================================================================================
    public class SoftwareUpdateAccess: IDisposable
    {
        /// <summary>
        /// Created eagerly by the static initializer, and the constructor is private, so every
        /// caller shares the same UpdateAction, cancel flag and event subscribers.
        /// </summary>
        static private SoftwareUpdateAccess instance = new SoftwareUpdateAccess();
        public static SoftwareUpdateAccess Instance { get { return instance; } }

        /// <summary>
        /// Holds the server's answer from the last ReadUpdateParameters call and also reads and
        /// writes the version file, so download, install and disk-version checks all go through
        /// this one object.
        /// </summary>
        private readonly UpdateParameters updateParameters;
        /// <summary>
        /// Volatile because the download handlers read it on a non-UI thread while Cancel and
        /// CheckForUpdates write it from the caller's thread.
        /// </summary>
        volatile private bool cancel;
        /// <summary>
        /// Next step to run: StartDownload when the server has a newer package, LaunchInstall when
        /// a newer package is unpacked on disk, and null after an unpack failure.
        /// </summary>
        private Action UpdateAction;

        private string majorUpgradeMessage;
        /// <summary>
        /// Nullable so a null can be stored; MajorUpgradeAvailable compares with true, so null
        /// reads the same as false.
        /// </summary>
        private bool? majorUpgradeAvailable = false;


        private readonly Download softwareDownloader;
        private readonly Install install;

        public event EventHandler<DownloadProgressChangedEventArgs> DownloadProgress;
        public event EventHandler SoftwareDownloadSucceeded;
        public event EventHandler SoftwareDownloadFailed;
        public event EventHandler NewVersionAlreadyDownloaded;
        public event EventHandler<StartInstallEventArgs> InstallStarted;

        //--------------------------------------------------------------------------------------
        public bool UpdateIsInProgress { get { return !cancel && (softwareDownloader.DownloadIsInProgress || install.InstallIsInProgress); } }
        /// <summary>
        /// Setting true also aborts a running download; setting false only clears the flag.
        /// </summary>
        public bool Cancel { set { cancel = value; if (value) { softwareDownloader.CancelDownload(); } } get { return cancel; } }


        //--------------------------------------------------------------------------------------
        public bool MajorUpgradeAvailable { get { return majorUpgradeAvailable == true; } }
        public bool InstallHasStarted { get { return install.InstallIsInProgress; } }



        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        // Construction / Destruction
        //--------------------------------------------------------------------------------------
        private SoftwareUpdateAccess()
        {
            updateParameters = new UpdateParameters();
            softwareDownloader = new Download();
            install = new Install();

            // Initialize download Folder Path
            // The file is downloaded on the current version folder after backup the previous version
            softwareDownloader.DownloadFolderPath = Paths.Instance.GetFolderPath( Paths.Folder.CurrentVersion );

            // Wired once for the singleton's lifetime, so every later download reports through
            // these same three handlers.
            softwareDownloader.DownloadProgressChanged += SoftwareDownloader_DownloadProgressChanged;
            softwareDownloader.DownloadSucceeded       += SoftwareDownloader_DownloadSucceeded;
            softwareDownloader.DownloadFailed          += SoftwareDownloader_DownloadFailed;
        }


        //--------------------------------------------------------------------------------------
        ~SoftwareUpdateAccess()
        {
            // Passes false, so the finalizer releases nothing; the downloader is disposed only
            // through Dispose().
            Dispose(false);
        }

        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        // Public method
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------

        //--------------------------------------------------------------------------------------
        // Event handler for the download
        // THE EVENT HANDLER SHOULD NOT BE CALLED ON THE UI THREAD
        //--------------------------------------------------------------------------------------
        public void SoftwareDownloader_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            // Progress is dropped once cancelled, and listeners receive a null sender rather than
            // the downloader.
            if (!Cancel && DownloadProgress != null)
            {
                DownloadProgress(null, e);
            }
        }


        //--------------------------------------------------------------------------------------
        // Event handler for the download
        // THE EVENT HANDLER SHOULD NOT BE CALLED ON THE UI THREAD
        //--------------------------------------------------------------------------------------
        public void SoftwareDownloader_DownloadSucceeded(object sender, EventArgs e)
        {
            // A cancel during the download skips unpacking entirely, so no version file is written
            // and LaunchInstall is not chosen.
            if (cancel)
                return;

            // The installer needs the package name from the last server answer to locate the
            // archive it unpacks.
            install.DownloadFileName = updateParameters.DownloadFileName;
            if (install.DecompressDownloadedFile())
            {
                // The version file marks the current-version folder as holding the new version,
                // which CheckLocalDiskForNewVersionAvailable reads on later checks.
                updateParameters.CreateVersionFile(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));

                // A second cancel check covers a cancel during the unpack; it suppresses the
                // success event but does not undo CreateVersionFile.
                if (cancel)
                    return;

                UpdateAction = LaunchInstall;

                DoSoftwareDownloadSucceededEvent();
            }
            else
            {
                // An unpack failure goes down the same path as a failed download, so a newer
                // version already on disk can still be offered.
                UpdateAction = null;
                SoftwareDownloader_DownloadFailed(null, EventArgs.Empty);
            }
        }


        //--------------------------------------------------------------------------------------
        // Event handler for the download
        // THE EVENT HANDLER SHOULD NOT BE CALLED ON THE UI THREAD
        //--------------------------------------------------------------------------------------
        public void SoftwareDownloader_DownloadFailed(object sender, EventArgs e)
        {
            // Reached on a failed download or a failed unpack, and runs whether or not cancel is
            // set.
            if (CheckLocalDiskForNewVersionAvailable())
            {
                UpdateAction = LaunchInstall;

                DoNewVersionAlreadyDownloadedEvent();
            }
            else
            {
                DoSoftwareDownloadFailedEvent();
            }
        }


        //--------------------------------------------------------------------------------------
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }


        //--------------------------------------------------------------------------------------
        // Check for updates available
        //--------------------------------------------------------------------------------------
        public UpdateResult CheckForUpdates(bool mustBeRegistered)
        {
            // Clears any earlier cancel so this check and the download it may start can raise
            // events again.
            cancel = false;

            try
            {
                // Example: running 2.1, server 2.3, no current-version folder (disk 0.0). The
                // server version beats both, so the result is ReadyToDownload.
                if (CheckServerForNewVersionAvailable(mustBeRegistered))
                {
                    UpdateAction = StartDownload;

                    return new UpdateResult(UpdateResult.UpdateResultCode.ReadyToDownload);
                }
            }
            catch (SoapException)
            {
                // The registration service refused the check
                return new UpdateResult(UpdateResult.UpdateResultCode.Fail);
            }

            // Reached when the server has nothing newer, or the disk already holds the server's
            // version. Example: running 2.1, disk 2.3, server 2.3 makes the server check fail, and
            // this check returns ReadyToInstall.
            if (CheckLocalDiskForNewVersionAvailable())
            {
                UpdateAction = LaunchInstall;

                return new UpdateResult(UpdateResult.UpdateResultCode.ReadyToInstall);
            }
            // Checked after both version checks, so a regular update takes precedence over a
            // major-upgrade notice; the flag comes from the most recent ReadUpdateParameters.
            if (MajorUpgradeAvailable)
            {
                return new UpdateResult(
                    UpdateResult.UpdateResultCode.MajorUpgradeAvailable, majorUpgradeMessage);
            }
            // Not-connected is reported only when no update, local package or major upgrade
            // applies.
            if (!RegistrationAccess.Instance.IsConnected)
            {
                return new UpdateResult(UpdateResult.UpdateResultCode.NotConnected);
            }
            
            return new UpdateResult(UpdateResult.UpdateResultCode.None);
        }


        //--------------------------------------------------------------------------------------
        public void InvokeUpdateAction()
        {
            // Does nothing until a check or a download handler has chosen an action; calling it
            // again repeats the same action.
            if (UpdateAction != null)
                UpdateAction();
        }


        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        // Protected / Private methods
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        //--------------------------------------------------------------------------------------
        protected virtual void Dispose(bool disposing)
        {
            // Only the downloader is disposed here; install and updateParameters are not touched.
            if (disposing && softwareDownloader != null)
            {
                softwareDownloader.Dispose();
            }
        }


        //--------------------------------------------------------------------------------------
        private void DoSoftwareDownloadSucceededEvent()
        {
            if (SoftwareDownloadSucceeded != null)
            {
                SoftwareDownloadSucceeded(null, EventArgs.Empty);
            }
        }


        //--------------------------------------------------------------------------------------
        private void DoSoftwareDownloadFailedEvent()
        {
            DeleteCurrentVersionUpdateParametersFile();

            if ( SoftwareDownloadFailed != null )
            {
                SoftwareDownloadFailed( null, EventArgs.Empty );
            }
        }


        //--------------------------------------------------------------------------------------
        private void DoNewVersionAlreadyDownloadedEvent()
        {
            if (NewVersionAlreadyDownloaded != null)
            {
                NewVersionAlreadyDownloaded(null, EventArgs.Empty);
            }
        }

        //--------------------------------------------------------------------------------------
        private void ReadUpdateParameters()
        {
            // Asks the service for the latest update for this app id and major version; the answer
            // may be null.
            API.RegistrationService.update u = 
                RegistrationData.Instance.GetUpdates(
                Settings.Instance.AppId, Settings.Instance.MajorVersion);

            // Set runs even for a null answer, but the major-upgrade fields then keep their
            // earlier values.
            updateParameters.Set(u);

            if (u != null)
            {
                majorUpgradeAvailable = u.majorUpdateAvailable;
                majorUpgradeMessage = u.MajorUpdateMessage;
            }
        }


        //--------------------------------------------------------------------------------------
        private bool CheckLocalDiskForNewVersionAvailable()
        {
            var diskVersionFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));
            var currentVersion = new Version(Settings.Instance.MajorVersion, Settings.Instance.MinorVersion);
            var diskVersion = GetDiskVersion(diskVersionFolder);

            // Only a disk version strictly newer than the running one counts. An equal version
            // means the running build is what is unpacked there.
            return CompareVersions(diskVersion, currentVersion) == 1;
        }


        //--------------------------------------------------------------------------------------
        private bool CheckServerForNewVersionAvailable(bool mustBeRegistered)
        {
            // Check registration renewal
            if (mustBeRegistered)
            {
                // Renewal runs before the update query, so an exception here skips
                // ReadUpdateParameters and leaves the earlier server data in place.
                RegistrationData.Instance.RenewLicense();
            }

            // Get update info
            ReadUpdateParameters();

            // Get disk and current version folder
            var diskVersionFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));
            var currentVersion = new Version(Settings.Instance.MajorVersion, Settings.Instance.MinorVersion);
            // If the current-version folder does not exist, this returns 0.0, so any server
            // version above the running one also passes the disk test.
            var diskVersion = GetDiskVersion(diskVersionFolder);
            var serverVersion = updateParameters.SoftwareVersion;

            // Compare the versions
            return CompareVersions(serverVersion, currentVersion) == 1 && CompareVersions(serverVersion, diskVersion) == 1;
        }


        //--------------------------------------------------------------------------------------
        private void StartDownload()
        {
            // Must run before the download, because backup moves or deletes the current-version
            // folder, which is also the download destination set in the constructor.
            PrepareDownloadFolder();

            softwareDownloader.DownloadURL = updateParameters.DownloadURL;
            softwareDownloader.DownloadFileName = updateParameters.DownloadFileName;
            softwareDownloader.StartDownload();
        }


        //--------------------------------------------------------------------------------------
        private void LaunchInstall()
        {
            var result = install.LaunchInstall(updateParameters.DownloadFileName);

            // A failed launch removes the version file so the same package is not offered again as
            // ReadyToInstall.
            if (!result)
            {
                DeleteCurrentVersionUpdateParametersFile();
            }

            // Raised on success and failure alike; the args carry the launch result.
            if (InstallStarted != null)
            {
                InstallStarted(null, new StartInstallEventArgs(result));
            }
        }


        //--------------------------------------------------------------------------------------
        private void PrepareDownloadFolder()
        {
            // This setting decides whether the installed version is kept as a fallback or simply
            // discarded.
            if (AppConfig.Instance.BackupPreviousInstall)
            {
                BackupPreviousInstall();
            }
            else
            {
                DeleteCurrentVersionFolder();
            }
        }


        //--------------------------------------------------------------------------------------
        private void BackupPreviousInstall()
        {
            var diskVersionFolder = new DirectoryInfo (Paths.Instance.GetFolderPath (Paths.Folder.CurrentVersion));

            // Copy all the install files to the PREVIOUS folder only when the CURRENT VERSION FOLDER manifest equal to the version number
            // Otherwise delete all the files for the CURRENT VERSION
            if (IsDiskVersionEqualToCurrentVersion())
            {
                // Delete the content of the PREVIOUS VERSION folder
                DeleteFolder(new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.PreviousVersion)));

                // Move the content of the CURRENT VERSION to the PREVIOUS VERSION
                MoveDirectory(diskVersionFolder, Paths.Instance.GetFolderPath(Paths.Folder.PreviousVersion));
            }
            else
            {
                // The folder holds something other than the running version, such as a stale or
                // partial download, so it is discarded instead of kept.
                DeleteFolder( diskVersionFolder );
            }
        }


        //--------------------------------------------------------------------------------------
        private void MoveDirectory(DirectoryInfo sourceDir, string destinationPath)
        {
            // DirectoryInfo.MoveTo throws IOException when the destination exists, which is why
            // BackupPreviousInstall clears the previous-version folder first. On any IOException
            // the current folder is deleted, so no backup is kept.
            try
            {
                // Only the folder's own attribute is reset; files inside keep theirs.
                ResetReadOnlyAttribute(sourceDir);

                //Move  the current version folder to the previous version folder
                sourceDir.MoveTo(destinationPath);

            }
            catch (IOException)
            {
                // The is not enough space to keep the previous version, delete the current version
                DeleteCurrentVersionFolder();
            }
        }


        //--------------------------------------------------------------------------------------
        private void DeleteCurrentVersionFolder()
        {
            var diskVersionFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));
            DeleteFolder(diskVersionFolder);
        }


        //--------------------------------------------------------------------------------------
        private bool IsDiskVersionEqualToCurrentVersion()
        {
            var diskVersionFolder = new DirectoryInfo( Paths.Instance.GetFolderPath( Paths.Folder.CurrentVersion ) );

            // A missing folder counts as not equal, which sends BackupPreviousInstall to its
            // delete branch, where DeleteFolder then does nothing.
            if ( !diskVersionFolder.Exists )
                return false;

            var currentVersion = new Version(Settings.Instance.MajorVersion, Settings.Instance.MinorVersion);
            var diskVersion = GetDiskVersion(diskVersionFolder);

            // Equal means the same major and minor numbers; build and revision are ignored.
            return CompareVersions(diskVersion, currentVersion) == 0; 
        }


        //--------------------------------------------------------------------------------------
        private Version GetDiskVersion(DirectoryInfo folder)
        {
            if ( !folder.Exists )
                return new Version();

            // Check if the folder contain a valid version file
            var versionFiles = folder.GetFiles( Paths.VersionFilename );

            // Exactly one matching file is required; zero or several version files are treated as
            // no valid version.
            if ( versionFiles.Count() == 1 &&  versionFiles[0].Exists )
            {
                Version version;
                // Reads the stored version through the same object that writes it in the download
                // success handler.
                updateParameters.Load(out version, versionFiles[0].FullName);
                return version;
            }

            // We didn't get valid data, so return an invalid version number
            return new Version(0, 0, 0, 0);
        }


        //--------------------------------------------------------------------------------------
        private int CompareVersions(Version firstVersion, Version secondVersion)
        {
            // Examples: 2.3 vs 2.1 has equal majors and 3 > 1, giving 1; 3.0 vs 2.9 gives 1 on the
            // major alone; 2.1.5 vs 2.1.0 gives 0.
            if (firstVersion.Major == secondVersion.Major && firstVersion.Minor == secondVersion.Minor)
            {
                return 0;
            }

            if (firstVersion.Major > secondVersion.Major || (firstVersion.Major == secondVersion.Major && firstVersion.Minor > secondVersion.Minor))
            {
                return 1;
            }

            return -1;
        }


        //--------------------------------------------------------------------------------------
        private void DeleteFolder( DirectoryInfo info )
        {
            // Nonexistent folders are skipped without error.
            if ( info.Exists )
            {
                ResetReadOnlyAttribute( info );

                // Recursive delete removes all files and subfolders as well.
                info.Delete(true);
            }
        }

        //--------------------------------------------------------------------------------------
        private void ResetReadOnlyAttribute(DirectoryInfo directoryInfo)
        {
            if (directoryInfo.Exists)
            {
                FileAttributes attributes = directoryInfo.Attributes;

                // Remove the Read-only attribute, and make the file Normal. 
                // Otherwise you will get UnauthorizedAccessException.
                if ((attributes & FileAttributes.ReadOnly) == FileAttributes.ReadOnly)
                {
                    // Assigning Normal clears every other attribute of the folder too, such as
                    // Hidden, not just ReadOnly.
                    directoryInfo.Attributes = FileAttributes.Normal;
                }
            }
        }


        //--------------------------------------------------------------------------------------
        private void DeleteCurrentVersionUpdateParametersFile()
        {
            var diskVersionFolder = new DirectoryInfo(Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion));

            // Check if the folder contain a valid version file
            var versionFiles = diskVersionFolder.GetFiles(Paths.VersionFilename);

            // Uses the same single-file rule as GetDiskVersion; only the version file is deleted,
            // and any unpacked package files stay.
            if (versionFiles.Count() == 1 && versionFiles[0].Exists)
            {
                versionFiles[0].Delete();
            }
        }
    }
}
