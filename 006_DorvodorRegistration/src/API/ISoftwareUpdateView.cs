/*
 * Contract between SoftwareUpdatePresenter and its update dialog: the view raises the three events
 * for the presenter to handle, and the presenter drives the view through the methods, with
 * UpdateControls handing over the check's UpdateResult.
 */
using System;

namespace Dorvodor.Registration.API
{
    /// <summary>
    /// Buttons the update view offers.
    /// </summary>
    public enum ButtonConfig
    {
        /// <summary>
        /// Cancel is the only configuration UpdateButtons can be given.
        /// </summary>
        Cancel
    }

    /// <summary>
    /// The update dialog that SoftwareUpdatePresenter drives.
    /// </summary>
    public interface ISoftwareUpdateView
    {
        event EventHandler DisconnectEventsEvent;
        event EventHandler CancelEvent;
        event EventHandler StartUpdateEvent;

        void UpdateButtons(ButtonConfig buttonConfig);
        void ShowView();
        void CloseView();
        void ShowUpdateAction();
        void ShowDownload();
        void PromptToInstallUpdates();
        void UpdateProgress(int percent);
        void InformDownloadComplete();
        void InformDownloadFailed();
        void InformInstallStarted(bool startedSuccessfully);
        void InformConnecting();
        void InformCheckingForUpdates();
        void UpdateControls(UpdateResult updateResult);
    }
}
