/*
 * Finds server-listed toolbox files that are missing or older than the local copies under the
 * common application data folder, downloads each one to the temp folder and copies it into place.
 * CheckForUpdates does this synchronously: the service list goes through CompareToLocalFiles, then
 * DownloadUpdates creates the directory, downloads and copies each file in turn, skipping a file's
 * later steps once one of them fails. Per-file failures are stored on that file's Error and do not
 * stop the loop. CheckForUpdatesAsync runs the same work on a thread-pool delegate call and raises
 * CheckForUpdatesCompleted through the captured synchronization context, guarded by the running
 * flag. Destination and temp paths are resolved through CombineWithinFolder, which rejects paths
 * that leave their base folder.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Threading;

namespace Dorvodor.Toolbox.Updates
{
    public delegate void CheckForUpdatesEventHandler(object sender, CheckForUpdatesEventArgs e);

    public class ToolboxUpdater
    {
        private const string CompanyName = "Contoso Fleet Diagnostics";

        private ToolboxUpdateService updateService;
        /// <summary>
        /// Set when an asynchronous check starts and cleared only in CheckCompleted, so it spans
        /// from the call until the completion event is raised.
        /// </summary>
        private bool running;

        public ToolboxUpdater()
        {
            updateService = new ToolboxUpdateService();
        }

        public event CheckForUpdatesEventHandler CheckForUpdatesCompleted;

        /// <summary>
        /// Returns the files found missing or out of date, including any whose download or copy
        /// failed (their Error is set). The list is empty when the service returns null or nothing
        /// needs updating. Exceptions outside the per-file try blocks, such as a rejected path,
        /// propagate to the caller.
        /// </summary>
        public List<ToolboxUpdateFile> CheckForUpdates()
        {
            List<ToolboxUpdateFile> updateFiles = new List<ToolboxUpdateFile>();

            Logger.Log("Checking for updates...");

            List<ToolboxUpdateFile> availableUpdates = updateService.GetAvailableUpdates();
            if (availableUpdates != null)
            {
                updateFiles = CompareToLocalFiles(availableUpdates);
                DownloadUpdates(updateFiles);
            }

            return updateFiles;
        }

        /// <summary>
        /// Throws if a previous check has not yet raised its completion event. The operation is
        /// created with null user state, so UserSuppliedState in the event arguments is always
        /// null.
        /// </summary>
        public void CheckForUpdatesAsync()
        {
            if (running)
            {
                throw new InvalidOperationException("The check for updates is already running");
            }

            running = true;

            // Captures the caller's synchronization context, for example a UI thread, so the
            // completion callback is posted back to it rather than run on the worker thread.
            AsyncOperation asyncOp = AsyncOperationManager.CreateOperation(null);
            WorkerEventHandler worker = new WorkerEventHandler(CheckForUpdatesWorker);
            // The IAsyncResult is discarded; completion is reported only through the posted
            // callback.
            worker.BeginInvoke(asyncOp, null, null);
        }

        private delegate void WorkerEventHandler(AsyncOperation asyncOp);

        private void CheckForUpdatesWorker(AsyncOperation asyncOp)
        {
            Exception e = null;
            List<ToolboxUpdateFile> updateFiles = null;

            try
            {
                updateFiles = CheckForUpdates();
            }
            catch (Exception ex)
            {
                e = ex;
            }
            finally
            {
                // Runs on success and failure alike, so completion is always posted and the
                // running flag gets cleared. Cancelled is always passed as false.
                CompletionMethod(updateFiles, e, false, asyncOp);
            }

        }

        private void CompletionMethod(List<ToolboxUpdateFile> updateFiles, Exception exception, bool cancelled, AsyncOperation asyncOp)
        {
            CheckForUpdatesEventArgs e = new CheckForUpdatesEventArgs(updateFiles, exception, cancelled, asyncOp.UserSuppliedState);
            // Ends the async operation; CheckCompleted then runs on the captured context with
            // these arguments.
            asyncOp.PostOperationCompleted(new SendOrPostCallback(CheckCompleted), e);
        }

        private void CheckCompleted(object operationState)
        {
            // Cleared before the event is raised, so a handler may start a new check without
            // getting InvalidOperationException.
            running = false;

            var e = operationState as CheckForUpdatesEventArgs;
            OnCheckForUpdatesCompleted(e);
        }

        /// <summary>
        /// A file is selected when its destination does not exist or its last write time is earlier
        /// than the server's ModifiedDate. For example, a local file written at 10:00 and a server
        /// file modified at 11:00 give 10:00 &lt; 11:00, so the file is added; equal times are
        /// skipped.
        /// </summary>
        private static List<ToolboxUpdateFile> CompareToLocalFiles(IEnumerable<ToolboxUpdateFile> availableUpdates)
        {
            List<ToolboxUpdateFile> updateFiles = new List<ToolboxUpdateFile>();

            Logger.Log("Comparing available updates to local files...");
            foreach (ToolboxUpdateFile updateFile in availableUpdates)
            {
                string destinationPath = GetDestinationPath(updateFile);
                FileInfo fi = new FileInfo(destinationPath);

                if (fi.Exists)
                {
                    if (fi.LastWriteTime < updateFile.ModifiedDate)
                    {
                        Logger.Log(string.Format("The file '{0}' is out of date", destinationPath));
                        updateFiles.Add(updateFile);
                    }
                }
                else
                {
                    Logger.Log(string.Format("The file '{0}' doesn't exist", destinationPath));
                    updateFiles.Add(updateFile);
                }
            }

            if (updateFiles.Count == 0)
            {
                Logger.Log("All files are up-to-date");
            }

            return updateFiles;
        }

        private void DownloadUpdates(List<ToolboxUpdateFile> updateFiles)
        {
            foreach (ToolboxUpdateFile updateFile in updateFiles)
            {
                // Each step runs only if the previous one succeeded, so a failed directory
                // creation or download leaves the existing local file untouched.
                if (CreateDirectoryIfDoesntExist(updateFile))
                {
                    if (DownloadUpdate(updateFile))
                    {
                        MoveUpdate(updateFile);
                    }
                }
            }
        }

        private static bool DownloadUpdate(ToolboxUpdateFile updateFile)
        {
            string tempPath = GetTempPath(updateFile);

            using (WebClient wc = new WebClient())
            {
                try
                {
                    Logger.Log(string.Format("Downloading '{0}' to '{1}'", updateFile.Link, tempPath));
                    // A throw here records the exception on the file instead of aborting the
                    // batch.
                    wc.DownloadFile(updateFile.Link, tempPath);
                    Logger.Log(string.Format("Download of '{0}' to '{1}' succeeded", updateFile.Link, tempPath));
                    return true;
                }
                catch (Exception ex)
                {
                    Logger.Log(string.Format("Download of '{0}' to '{1}' failed", updateFile.Link, tempPath));
                    updateFile.Error = ex;
                    return false;
                }
            }
        }

        private static bool MoveUpdate(ToolboxUpdateFile updateFile)
        {
            string tempPath = GetTempPath(updateFile);
            string destinationPath = GetDestinationPath(updateFile);

            try
            {
                Logger.Log(string.Format("Moving '{0} to '{1}'", tempPath, destinationPath));

                // Overwrite is enabled, so an out-of-date destination file is replaced.
                File.Copy(tempPath, destinationPath, true);

                Logger.Log(string.Format("Move '{0} to '{1}' succeeded", tempPath, destinationPath));

                return true;
            }
            catch (Exception ex)
            {
                Logger.Log(string.Format("Move '{0} to '{1}' failed", tempPath, destinationPath));

                updateFile.Error = ex;

                return false;
            }
        }

        protected void OnCheckForUpdatesCompleted(CheckForUpdatesEventArgs e)
        {
            // Raises the event only when at least one handler is subscribed.
            if (CheckForUpdatesCompleted != null)
            {
                CheckForUpdatesCompleted(this, e);
            }
        }

        private static bool CreateDirectoryIfDoesntExist(ToolboxUpdateFile updateFile)
        {
            string destinationPath = GetDestinationPath(updateFile);
            string directoryName = Path.GetDirectoryName(destinationPath);

            if (!Directory.Exists(directoryName))
            {
                try
                {
                    // CreateDirectory also creates any missing parent folders.
                    Directory.CreateDirectory(directoryName);
                    return true;
                }
                catch (Exception ex)
                {
                    updateFile.Error = ex;
                    return false;
                }
            }
            else
            {
                return true;
            }
        }

        private static string GetAppDataPath()
        {
            string commonApplicationDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
            var appDataPath = Path.Combine(commonApplicationDataFolder, CompanyName);
            return appDataPath;
        }

        private static string GetDestinationPath(ToolboxUpdateFile updateFile)
        {
            var appDataPath = GetAppDataPath();
            // Destination and Filename come from the update file, so the combined relative path is
            // checked to stay under the application data folder.
            var relativePath = Path.Combine(updateFile.Destination, updateFile.Filename);
            var destinationPath = CombineWithinFolder(appDataPath, relativePath);
            return destinationPath;
        }

        /// <summary>
        /// Returns the absolute path of relativePath under basePath, or throws
        /// InvalidOperationException if it resolves outside it.
        /// </summary>
        private static string CombineWithinFolder(string basePath, string relativePath)
        {
            string baseFullPath = Path.GetFullPath(basePath);
            // The trailing separator keeps the prefix test exact: without it, a base of C:\Data
            // would accept C:\DataOld\x.
            if (!baseFullPath.EndsWith(Path.DirectorySeparatorChar.ToString()))
            {
                baseFullPath += Path.DirectorySeparatorChar;
            }

            string fullPath = Path.GetFullPath(Path.Combine(baseFullPath, relativePath));
            // Runs after normalising; for example, base C:\Data\ with ..\x.dll resolves to
            // C:\x.dll, which lacks the prefix and throws. The comparison ignores case, as Windows
            // paths do.
            if (!fullPath.StartsWith(baseFullPath, StringComparison.OrdinalIgnoreCase))
            {
                throw new InvalidOperationException(string.Format("The path '{0}' is outside of '{1}'", relativePath, baseFullPath));
            }

            return fullPath;
        }

        private static string GetTempPath(ToolboxUpdateFile updateFile)
        {
            var tempPath = Path.GetTempPath();
            // Only the filename is used, so files with the same name but different destinations
            // share one temp path; they are handled one after another.
            var tempFilePath = CombineWithinFolder(tempPath, updateFile.Filename);
            return tempFilePath;
        }
    }
}
