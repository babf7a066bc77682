/*
 * Drives a software update view through connect, check, download and install, reacting to view
 * buttons and to events from the shared SoftwareUpdateAccess and RegistrationAccess singletons.
 * CheckForUpdates connects first if needed, then runs the check on a thread-pool thread and hands
 * the result to the view. Download and install both go through InvokeUpdateAction, and their
 * outcome comes back as events. Handlers stay attached to the singletons until DisconnectEvents
 * runs, which the view can request, cancel triggers, and the finalizer repeats.
 */
using System;
using System.Threading;
using System.Net;

namespace Dorvodor.Registration.API
{
    public class SoftwareUpdatePresenter
    {
        /// <summary>
        /// Kept in a field because the thread-pool callback DoCheckForUpdates reads it after
        /// CheckForUpdates has returned.
        /// </summary>
        private bool mustBeRegistered;
        private readonly ISoftwareUpdateView view;
        /// <summary>
        /// Signalled when the flow ends: on cancel, on a failed download, or once an install has
        /// been started.
        /// </summary>
        private AutoResetEvent checkForUpdatesDone = new AutoResetEvent(false);

        /// <summary>
        /// Subscribes to the view and the singletons at once, so events reach this presenter from
        /// construction until DisconnectEvents.
        /// </summary>
        public SoftwareUpdatePresenter(ISoftwareUpdateView view)
        {
            this.view = view;
            view.DisconnectEventsEvent += new EventHandler(SoftwareUpdateView_DisconnectEvents);
            view.CancelEvent += new EventHandler(SoftwareUpdateView_Cancel);
            view.StartUpdateEvent += new EventHandler(SoftwareUpdateView_StartUpdate);

            SoftwareUpdateAccess.Instance.NewVersionAlreadyDownloaded += new EventHandler(NewVersionAlreadyDownloaded);
            SoftwareUpdateAccess.Instance.DownloadProgress += new EventHandler<DownloadProgressChangedEventArgs>(DownloadProgressChange);
            SoftwareUpdateAccess.Instance.SoftwareDownloadSucceeded += new EventHandler(DownloadSucceeded);
            SoftwareUpdateAccess.Instance.SoftwareDownloadFailed += new EventHandler(DownloadFailed);
            SoftwareUpdateAccess.Instance.InstallStarted += new EventHandler<StartInstallEventArgs>(InstallStarted);
        }

        ~SoftwareUpdatePresenter()
        {
            DisconnectEvents();
        }

        public void CheckForUpdates(bool informIfNoUpdatesAvailable, bool mustBeRegistered)
        {
            this.mustBeRegistered = mustBeRegistered;

            // The view shows its Cancel button configuration while connecting or checking is under
            // way.
            view.UpdateButtons(ButtonConfig.Cancel);

            if (RegistrationAccess.Instance.IsConnected)
            {
                StartAsyncCheckForUpdates();
            }
            else
            {
                Connect();
            }

            // The view is shown right away only when asked; UpdateControls receives the check
            // result either way.
            if (informIfNoUpdatesAvailable)
            {
                view.ShowView();
            }
        }

        private void SoftwareUpdateView_DisconnectEvents(object sender, EventArgs e)
        {
            DisconnectEvents();
        }

        private void SoftwareUpdateView_Cancel(object sender, EventArgs e)
        {
            // Setting Cancel stops UpdateSoftware_ConnectedCompleted from starting a check if a
            // connection completes later, and removing that handler covers the same case.
            SoftwareUpdateAccess.Instance.Cancel = true;
            RegistrationAccess.Instance.ConnectedCompleted -= new EventHandler(UpdateSoftware_ConnectedCompleted);
            DisconnectEvents();
            view.CloseView();
            checkForUpdatesDone.Set();
        }

        private void SoftwareUpdateView_StartUpdate(object sender, EventArgs e)
        {
            view.ShowUpdateAction();
            SoftwareUpdateAccess.Instance.InvokeUpdateAction();
        }

        public void StartDownload()
        {
            view.ShowDownload();
            SoftwareUpdateAccess.Instance.InvokeUpdateAction();
            view.ShowView();
        }

        public void StartInstall()
        {
            SoftwareUpdateAccess.Instance.InvokeUpdateAction();
        }

        private void NewVersionAlreadyDownloaded(object sender, EventArgs e)
        {
            view.PromptToInstallUpdates();
        }

        private void DownloadProgressChange(object sender, DownloadProgressChangedEventArgs e)
        {
            view.UpdateProgress(e.ProgressPercentage);
            // At 100 percent or more the view is also told the download is complete, e.g. 99 only
            // moves the bar while 100 does both.
            if (e.ProgressPercentage >= 100)
            {
                view.InformDownloadComplete();
            }
        }

        private void DownloadSucceeded(object sender, EventArgs e)
        {
            view.PromptToInstallUpdates();
        }

        private void DownloadFailed(object sender, EventArgs e)
        {
            view.InformDownloadFailed();
            checkForUpdatesDone.Set();
        }

        private void InstallStarted(object sender, StartInstallEventArgs e)
        {
            view.InformInstallStarted(e.StartedSuccessfully);
            checkForUpdatesDone.Set();
        }

        private void UpdateSoftware_ConnectedCompleted(object sender, EventArgs e)
        {
            if (!SoftwareUpdateAccess.Instance.Cancel)
            {
                // Unsubscribed before starting the check so a later completed connection does not
                // start a second one.
                RegistrationAccess.Instance.ConnectedCompleted -= new EventHandler(UpdateSoftware_ConnectedCompleted);
                StartAsyncCheckForUpdates();
            }
        }

        private void DisconnectEvents()
        {
            SoftwareUpdateAccess.Instance.NewVersionAlreadyDownloaded -= new EventHandler(NewVersionAlreadyDownloaded);
            SoftwareUpdateAccess.Instance.DownloadProgress -= new EventHandler<DownloadProgressChangedEventArgs>(DownloadProgressChange);
            SoftwareUpdateAccess.Instance.SoftwareDownloadSucceeded -= new EventHandler(DownloadSucceeded);
            SoftwareUpdateAccess.Instance.SoftwareDownloadFailed -= new EventHandler(DownloadFailed);
            SoftwareUpdateAccess.Instance.InstallStarted -= new EventHandler<StartInstallEventArgs>(InstallStarted);
        }

        private void Connect()
        {
            view.InformConnecting();

            // Subscribed before Connect is called so a completion raised during that call is not
            // missed.
            RegistrationAccess.Instance.ConnectedCompleted += new EventHandler(UpdateSoftware_ConnectedCompleted);
            RegistrationAccess.Instance.Connect();
        }

        private void StartAsyncCheckForUpdates()
        {
            view.InformCheckingForUpdates();
            ThreadPool.QueueUserWorkItem(new WaitCallback(DoCheckForUpdates));
        }

        /// <summary>
        /// Runs on a thread-pool thread, so UpdateControls is called off the thread that called
        /// CheckForUpdates.
        /// </summary>
        private void DoCheckForUpdates(object stateInfo)
        {
            view.UpdateControls(SoftwareUpdateAccess.Instance.CheckForUpdates(mustBeRegistered));
        }        

    }
}
