using System;
using System.IO;
using System.Net;
using System.ComponentModel;
using System.Threading;

namespace Dorvodor.Registration.Common
{
	/// <summary>
	/// This class will allow to download a file from a given URL and promote events about the progress and outcome. For
	/// the OUTCOMES of the download, you would typically subscribe to the DownloadSucceeded and DownloadFailed events.
	/// <br/>
	/// Because this class implmements IDisposable, it needs to be disposed of ASAP when you're done with it. To do this in a
	/// thread-safe manner, call the Dispose() method and then make sure that this object is no longer referenced and instead
	/// let the garbage collector take care of the object.
	/// </summary>
	internal class Download : IDisposable
	{
		#region Homeless member variables
		/// <summary>
		/// Object to lock on when writing to the instance variables related to download.
		/// </summary>
		private object threadMonitor = new object();
		#endregion

		#region Thread-safe instance variables
		/// <summary>
		/// Indicates whether the actual download is in progress or not. Intended for internal use
		/// only. To manually cancel the download, see the .CancelDownload() method.
		/// </summary>
		private volatile bool downloadIsInProgress = false;

		/// <summary>
		/// Contains a value indicating how far along in the download the file is.
		/// </summary>
		private volatile int downloadProgress = 0;

		/// <summary>
		/// Contains the URL to the web device download file we're retireving.
		/// </summary>
		private string downloadURL;

		/// <summary>
		/// Contains the file name we want to download the URL as and save to the download folder.
		/// </summary>
		private string downloadFileName;

		/// <summary>
		/// Contains the local folder to save the downloaded file to.
		/// </summary>
		private string downloadFolderPath;
		#endregion

		#region Object model
		/// <summary>
		/// An instance of the HTTP operations object that wraps various utilities to
		/// make moving files over the Internet a breeze.
		/// </summary>
		private System.Net.WebClient webClient;

		/// <summary>
		/// This event is fired when the download was performed successfully.
		/// </summary>
		public event EventHandler DownloadSucceeded;

		/// <summary>
		/// This event is fired when the download fails to complete.
		/// </summary>
		public event EventHandler DownloadFailed;

		/// <summary>
		/// Is fired when the download progress changes. It's better to use the standard EventArgs in this case.
		/// </summary>
		public event EventHandler<DownloadProgressChangedEventArgs> DownloadProgressChanged;
		#endregion

		/// <summary>
		/// Constructor. Performs initialization of internal filds.
		/// </summary>
		public Download()
		{
			// Create a web object that we'll use to open and to file with
			this.webClient = new WebClient();
			// Handlers are attached once for the lifetime of the WebClient. WebClient raises these
			// events on the synchronization context that was current at start, which is the UI
			// thread when started from a form.
			this.webClient.DownloadFileCompleted += new AsyncCompletedEventHandler(WebClient_DownloadFileCompleted);
			this.webClient.DownloadProgressChanged += new DownloadProgressChangedEventHandler(WebClient_DownloadProgressChanged);

			this.downloadProgress = 0;
		}

		/// <summary>
		/// Performs componentized disposal of unmanaged resources (ie: the WebClient object) that are held.
		/// </summary>
		/// <param name="disposing">indicator whether to Dispose() of managed resources or not</param>
		protected virtual void Dispose(bool disposing)
		{
			if (disposing)
			{
				// The null check makes repeated Dispose calls harmless. After disposal,
				// StartDownload and CancelDownload would hit a null webClient.
				if (this.webClient != null)
				{
					this.webClient.Dispose();
					this.webClient = null;
				}
			}
		}

		/// <summary>
		/// Destructor that disposes of all unmanaged resources.
		/// </summary>
		~Download()
		{
			// Do not re-create Dispose cluttter. See http://msdn2.microsoft.com/en-us/library/b1yfkh5e.aspx
			Dispose(false);
		}

		#region IDisposable Members

		/// <summary>
		/// Disposes of all the resources (memory etc.) that hte object is consuming.
		/// </summary>
		public void Dispose()
		{
			Dispose(true);
			// After an explicit Dispose, the finalizer no longer needs to run.
			GC.SuppressFinalize(this);
		}

		#endregion

		/// <summary>
		/// Returns TRUE if the download is still in progress. Thread-safe.
		/// </summary>
		public bool DownloadIsInProgress
		{
			get
			{
				bool value;

				lock (this.threadMonitor)
				{
					value = this.downloadIsInProgress;
				}

				return value;
			}
		}

		/// <summary>
		/// Gets or sets the URL for the file to download. The URL must exist on the Internet. This
		/// is simply a different way to identify the file in question.
		/// </summary>
		public string DownloadURL
		{
			get
			{
				string value;

				lock (this.threadMonitor)
				{
					value = this.downloadURL;
				}

				return value;
			}
			set
			{
				lock (this.threadMonitor)
				{
					this.downloadURL = value;
				}
			}
		}

		/// <summary>
		/// Gets or sets the file name (ex: "Manifest.xml") of the file to be saved on the local machine.
		/// The file name would be related to the DownloadURL.
		/// </summary>
		public string DownloadFileName
		{
			get
			{
				string value;

				lock (this.threadMonitor)
				{
					value = this.downloadFileName;
				}

				return value;
			}
			set
			{
				lock (this.threadMonitor)
				{
					this.downloadFileName = value;
				}
			}
		}

		/// <summary>
		/// Gets or sets the folder path where the downloaded file will be saved. The folder path can be an
		/// absolute (ex: c:\folder) or relative path (ex: Folder).
		/// </summary>
		public string DownloadFolderPath
		{
			get
			{
				string value;

				lock (this.threadMonitor)
				{
					value = this.downloadFolderPath;
				}

				return value;
			}
			set
			{
				lock (this.threadMonitor)
				{
					this.downloadFolderPath = value;
				}
			}
		}

		/// <summary>
		/// Starts the actual download.
		/// </summary>
		public void StartDownload()
		{
			// Indicate that a download is in progress
			this.downloadIsInProgress = true;
			// Progress starts again from zero for this download.
			this.downloadProgress = 0;

			// Create directory if it does not exists
			DirectoryInfo dir = new DirectoryInfo(this.DownloadFolderPath);
			// Create also builds any missing parent folders. A relative path resolves against the
			// process's current directory.
			if (dir.Exists == false)
			{
				dir.Create();
			}

			// Construct our Uri object and start an asynchronous download operation
			Uri uri = new Uri(this.DownloadURL);
			// WebClient runs one operation at a time. Starting again while the previous download
			// is still busy throws NotSupportedException.
			this.webClient.DownloadFileAsync(uri, System.IO.Path.Combine(this.DownloadFolderPath, this.DownloadFileName));
		}

		/// <summary>
		/// Cancels the file download.
		/// </summary>
		public void CancelDownload()
		{
			// A cancelled download still raises the completion event. It is reported through
			// DownloadFailed.
			this.webClient.CancelAsync();
		}

		/// <summary>
		/// Callback method. Called whenever the download progress has changed. Currently used to update the download progress bar.
		/// </summary>
		/// <param name="sender">the object that calisd this event (ie: _webClient)</param>
		/// <param name="e">event arguments with details about the current download progress</param>
		private void WebClient_DownloadProgressChanged(object sender, DownloadProgressChangedEventArgs e)
		{
			// The last reported percentage is kept for reference; the completion handler decides
			// success from the completion args.
			this.downloadProgress = e.ProgressPercentage;

			if (this.DownloadProgressChanged != null)
			{
				this.DownloadProgressChanged(sender, e);
			}
		}

		/// <summary>
		/// Callback method. Called whenever the file download operation has completed. Currently
		/// used to control execution flow and execute the manifest file once the completed file
		/// has been loaded.
		/// </summary>
		/// <param name="sender">the object that calisd this event (ie: _webClient)</param>
		/// <param name="e">event arguments with success/failure information about the download operation</param>
		private void WebClient_DownloadFileCompleted(object sender, AsyncCompletedEventArgs e)
		{
			// !!! Note that we only check e.Error and e.Cancelled, not e.UserState or anything else, because the file we're downloadling
			// doesn't really matter. We care about the operation in general. The separate procedures to obtain the files we
			// need should be analyzing if they were downloaded correctly or not.

			// Keep track of download failures or successes
			if (e.Error == null && !e.Cancelled)
			{
				// Success means the operation completed without error or cancel. Handlers run before
				// downloadIsInProgress is cleared, so they still see DownloadIsInProgress as true.
				this.DoDownloadSucceeded();
			}
			else
			{
				// Any completion with an error or a cancel lands here.
				this.DoDownloadFailed();
			}

			// Indicate that a download operation is no longer in progress. This means that our wrapper
			// object can start another download.
			this.downloadIsInProgress = false;
		}

		/// <summary>
		/// Wrapper method that undertakes necessary actions when the download finishes successfully.
		/// </summary>
		private void DoDownloadSucceeded()
		{
			// Fire the event if requested
			if (this.DownloadSucceeded != null)
			{
				// The sender is null, so handlers cannot identify the Download object from it.
				this.DownloadSucceeded(null, EventArgs.Empty);
			}
		}

		/// <summary>
		/// Wrapper method that undertakes necessary actions when the download finishes Unsuccessfully.
		/// </summary>
		private void DoDownloadFailed()
		{
			// Fire the event if requested
			if (this.DownloadFailed != null)
			{
				// The sender is null here as well. No error detail is passed on.
				this.DownloadFailed(null, EventArgs.Empty);
			}

			// We do not need to do anything because each sub-functional procedure "should" be able to verify
			// that a download was successful or not by checking by presence of the files, for example in the case
			// of the manifest verification.
		}
	}
}
