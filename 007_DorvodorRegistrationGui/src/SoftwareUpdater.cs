using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// Updates the software.
    ///
    /// Check for new release and, if available, download and install.
    /// </summary>
    public static class SoftwareUpdater
    {
        /// <summary>
        /// Checks for new software update.
        /// autoUpdate setting is honored.
        /// </summary>
        /// <param name="forceRecheck">If set to <c>true</c>, ignore recent result; check for new software update.</param>
        public static void CheckForUpdates(bool forceRecheck)
        {
            // By default, updates are only offered to a valid, unexpired registration.
            CheckForUpdates(forceRecheck, true);
        }

        /// <summary>
        /// Checks for new software update.
        /// autoUpdate setting is honored.
        /// </summary>
        /// <param name="forceRecheck">If set to <c>true</c>, ignore recent result; check for new software update.</param>
        /// <param name="mustBeRegistered">Check for updates only for validated application</param>
        public static void CheckForUpdates(bool forceRecheck, bool mustBeRegistered)
        {
            // A forced check clears an earlier cancel and ignores a recent result. Otherwise a
            // recent check ends here.
            if (forceRecheck)
            {
                SoftwareUpdateAccess.Instance.Cancel = false;
            }
            else if (RegistrationAccess.Instance.RecentlyCheckedForUpdates)
            {
                return;
            }

            // A cancel stays in effect for every non-forced check.
            if (SoftwareUpdateAccess.Instance.Cancel)
            {
                return;
            }

            // Skips the licence test when registration is not required. Otherwise the status must
            // not be expired and the registration must be valid.
            if (mustBeRegistered == false
                || (Settings.Instance.LicenseActivationStatus != ActivationStatus.Expired && RegistrationWizard.RegistrationValid))
            {
                var presenter = new SoftwareUpdatePresenter(new FormUpdateSoftware());
                presenter.CheckForUpdates(forceRecheck, mustBeRegistered);
            }
        }
    }
}
