using System;
using System.Drawing;
using System.Windows.Forms;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;
using Microsoft.Win32;
using System.IO;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// Registration wizard.
    ///
    /// Perform registration validation: Initialize(), then Run().
    /// </summary>
    public static class RegistrationWizard
    {
        /// <summary>
        /// Initializes the registration wizard.
        /// </summary>
        /// <param name="appId">Application ID.</param>
        /// <param name="majorVersion">Major version.</param>
        /// <param name="minorVersion">Minor version.</param>
        public static void Initialize(int appId, int majorVersion, int minorVersion)
        {
            // Only RegistrationFlow.Initialize can raise this, because InitializeImages catches
            // its own failures. Application.Exit does not stop this method: Initialize returns
            // normally and the caller keeps running.
            try
            {
                RegistrationFlow.Initialize(appId, majorVersion, minorVersion);
                InitializeImages();
            }
            catch (DirectoryNotFoundException)
            {
                MessageBox.Show(Strings.DataDirectoryNotFound, Strings.FileError, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                Application.Exit();
            }
        }

        /// <summary>
        /// Perform registration validation.
        /// </summary>
        /// <returns><c>true</c>, if run was validated, <c>false</c> otherwise.</returns>
        public static bool Run()
        {
            try
            {
                RegistrationFlow.InitializeRegistration();
                // The handler is subscribed before the startup check, so every early return below
                // must call Cleanup to detach it again.
                SystemEvents.TimeChanged += OnSystemTimeChanged;
                // The clock check runs before any licence check. On false the fault has already
                // been recorded and the user told.
                if (CheckStartupClockSetback() == false)
                {
                    Cleanup();
                    return false;
                }

                // With a valid registration, a started update install ends startup with false. A
                // failed security code falls through to the full wizard below.
                if (RegistrationValid)
                {
                    if (CheckForUpdates())
                    {
                        return false;
                    }

                    if (RegistrationFlow.ValidateSecurityCode())
                    {
                        // Returns true without waiting for the server. The answer arrives later in
                        // RegistrationAccess_ValidatedCompleted, which may then end the
                        // application.
                        ValidateRegistrationAsync();
                        return true;
                    }
                }
                else if (LicenseExpired)
                {
                    // The expired path always returns here and never reaches the registration
                    // wizard.
                    if (RenewExpiredLicense())
                    {
                        if (RegistrationFlow.ValidateSecurityCode())
                        {
                            return true;
                        }
                    }

                    return false;
                }

                InitializeImages();

                // Each view returns the next view to show, and null ends the wizard. It always
                // starts at language selection.
                for (IWizardView view = new FormLanguage(); view != null; view = view.ShowView())
                {
                }

                // The outcome comes from RegistrationFlow after the wizard closes, not from how
                // the last view was closed.
                return RegistrationFlow.ConfirmRegistrationValid();
            }
            catch (FileNotFoundException)
            {
                // Bad download, file not present.
                MessageBox.Show(Strings.MissingSettings,
                                Strings.FileError,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning);
                return false;
            }
            catch (DirectoryNotFoundException ex)
            {
                MessageBox.Show(Strings.MissingConfig,
                                Strings.FileError,
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning);
                // Bad installation, abort.
                throw ex;
            }
            catch (InvalidRegistrationException ex)
            {
                // This must stay before the general Exception handler. Its Message carries the
                // customer service phone number.
                Cleanup();
                ShowRegistrationError(ex.Message);
                return false;
            }
            catch (Exception ex)
            {
                // Any other failure is shown with its own message. An empty message falls back to
                // the generic registration error text.
                Cleanup();
                ShowRegistrationError(ex.Message);
                return false;
            }
        }

        /// <summary>
        /// Executes the registration wizard.
        /// Parameter is set if registration succeeded.
        /// </summary>
        /// <param name="clientcode">Client code.</param>
        public static bool Run(ref ulong clientcode)
        {
            bool isValidated = Run();

            // Reset first so a failed run never leaves a caller's earlier code in place.
            clientcode = 0;
            if (isValidated)
            {
                clientcode = RegistrationFlow.ClientChallengCode;
            }

            return isValidated;
        }

        /// <summary>
        /// Shows the renewal activation code dialog.
        /// </summary>
        public static void RenewActivationCode()
        {
            // Uses the configured term for "activation code", falling back to the built-in string.
            string msg = string.Format(
                Strings.FormatRenewalSuccessful,
                RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ActivationCode, Strings.ActivationCode)
            );

            for (IWizardView view = new FormActivationCode(null, msg); view != null; view = view.ShowView())
            {
            }
        }

        /// <summary>
        /// Renews the expired license.
        /// </summary>
        /// <returns><c>true</c>, if expired license was renewed, <c>false</c> otherwise.</returns>
        public static bool RenewExpiredLicense()
        {
            for (IWizardView view = new FormExpired(null); view != null; view = view.ShowView())
            {
            }

            // Validity is re-read after the dialog, whatever button closed it.
            return RegistrationFlow.ConfirmRegistrationValid();
        }

        /// <summary>
        /// Gets a value indicating whether registration is valid.
        /// </summary>
        /// <value><c>true</c> if registration valid; otherwise, <c>false</c>.</value>
        public static bool RegistrationValid
        {
            get { return RegistrationFlow.RegistrationValid; }
        }

        /// <summary>
        /// Gets a value indicating whether license has expired
        /// </summary>
        /// <value><c>true</c> if license expired; otherwise, <c>false</c>.</value>
        public static bool LicenseExpired
        {
            get { return RegistrationFlow.LicenseExpired; }
        }

        /// <summary>
        /// Gets the logo image.
        /// </summary>
        /// <value>The logo image.</value>
        internal static Image LogoImage
        {
            get
            {
                return logoImage;
            }
        }

        /// <summary>
        /// Gets the icon used by all registration forms.
        /// </summary>
        /// <value>The form icon.</value>
        internal static Icon FormIcon
        {
            get
            {
                return formIcon;
            }
        }

        /// <summary>
        /// Gets the text of the registration form title bar.
        /// </summary>
        /// <value>The form caption.</value>
        internal static string FormCaption
        {
            get
            {
                return string.Format("{0} {1}", AppConfig.Instance.ProductName, Strings.Registration);
            }
        }

        /// <summary>
        /// Shows the registration error message.
        /// </summary>
        /// <param name="errorMessage">Error message.</param>
        internal static void ShowRegistrationError(string errorMessage)
        {
            if (string.IsNullOrEmpty(errorMessage))
            {
                errorMessage = (new InvalidRegistrationException()).Message;
            }

            MessageBox.Show(errorMessage, Strings.RegistrationError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        /// <summary>
        /// Gets the current WindowsForms.Form the main form.
        /// </summary>
        /// <returns>The main form.</returns>
        internal static Form GetMainForm()
        {
            Form form = null;

            // Returns the first top-level form in open order, or null when none is open. Callers
            // pass null on as a MessageBox owner.
            foreach (Form f in Application.OpenForms)
            {
                if (f.TopLevel == true)
                {
                    form = f;
                    break;
                }
            }

            return form;
        }

        /// <summary>
        /// Initializes the on-boarding logo and the registration form icon.
        /// </summary>
        private static void InitializeImages()
        {
            try
            {
                string dataPath = Paths.Instance.GetFolderPath(Paths.Folder.Data);
                // A missing or unreadable file leaves the image null, and forms must cope with
                // that. Image.FromFile keeps the file locked while the image lives.
                logoImage = Image.FromFile(Path.Combine(dataPath, LogoImageFileName));
            }
            catch
            {
                // Image not present; early access.
                logoImage = null;
            }

            try
            {
                string dataPath = Paths.Instance.GetFolderPath(Paths.Folder.Data);
                using (var fs = new FileStream(Path.Combine(dataPath, FormIconFileName), FileMode.Open, FileAccess.Read))
                {
                    formIcon = new Icon(fs);
                }
            }
            catch
            {
                // Image not present; early access.
                formIcon = null;
            }
        }

        /// <summary>
        /// Create a "control" to use for calls between threads.
        /// </summary>
        private static void CreateApplicationNotRegisteredControl()
        {
            // The control belongs to the thread calling Run, so Invoke later marshals back to that
            // thread. CreateControl forces a handle: without one, InvokeRequired reports false and
            // Invoke cannot be used.
            applicationNotRegisteredControl = new Control();
            applicationNotRegisteredControl.CreateControl();
        }

        /// <summary>
        /// Validates the registration with server.
        /// </summary>
        private static void ValidateRegistrationAsync()
        {
            // The control must exist before the completion handler can run, since
            // DoApplicationNotRegistered uses it unchecked.
            CreateApplicationNotRegisteredControl();
            // Subscribe before starting so a fast completion is not missed.
            RegistrationAccess.Instance.ValidatedCompleted += RegistrationAccess_ValidatedCompleted;
            RegistrationAccess.Instance.ValidateRegistrationAsync();
        }

        /// <summary>
        /// Check for software updates.
        /// </summary>
        /// <returns>True if the wizard should exit.</returns>
        private static bool CheckForUpdates()
        {
            // Each skip returns false so Run carries on with the licence check.
            if (Settings.Instance.CheckForUpdateStatus == false)
            {
                return false;
            }

            if (RegistrationAccess.Instance.RecentlyCheckedForUpdates)
            {
                return false;
            }

            if (MessageBox.Show(Strings.PromptForUpdateCheck, AppConfig.Instance.ProductName, MessageBoxButtons.YesNo) == DialogResult.No)
            {
                return false;
            }

            for (IWizardView view = new FormCheckForUpdates(null); view != null; view = view.ShowView())
            {
            }


            // True only when an installer has started; Run then returns false and the application
            // does not start.
            return SoftwareUpdateAccess.Instance.InstallHasStarted;
        }

        /// <summary>
        /// Handles the status.
        /// </summary>
        /// <param name="sender">Sender.</param>
        /// <param name="e">The activation status.</param>
        private static void RegistrationAccess_ValidatedCompleted(object sender, RegistrationAccess.EventArgsActivationStatus e)
        {
            // Detached first so one validation request is handled exactly once.
            RegistrationAccess.Instance.ValidatedCompleted -= RegistrationAccess_ValidatedCompleted;

            // Failed means not renewable, Expired means renewable. An expiration warning is shown
            // only for subscription products, and other statuses are ignored.
            if (e.Status == ActivationStatus.Failed)
            {
                DoApplicationNotRegistered(new InvalidRegistrationEventArgs(false));
            }
            else if (e.Status == ActivationStatus.Expired)
            {
                DoApplicationNotRegistered(new InvalidRegistrationEventArgs(true));
            }
            else if (e.Status == ActivationStatus.ExpirationWarning && AppConfig.Instance.Subscription)
            {
                DoExpirationWarning();
            }
        }

        /// <summary>
        /// Invocation method.  Do not call directly.
        /// </summary>
        /// <param name="e">The event information</param>
        private static void BlockingDoApplicationNotRegistered(InvalidRegistrationEventArgs e)
        {
            // A renewable licence shows the phone number and exits. Otherwise the application
            // restarts, and Environment.Exit ends this process at once instead of waiting for
            // forms to close.
            string msg = e.CanRenew ? string.Format(Strings.FormatLicenseExpired, AppConfig.Instance.CustomerServicePhoneNumber) : Strings.SoftwareLicenseInvalid;

            MessageBox.Show(GetMainForm(), msg, Strings.InvalidLicense, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            if (e.CanRenew == false)
            {
                Application.Restart();
                Environment.Exit(0);
            }
            else
            {
                Application.Exit();
            }
        }

        /// <summary>
        /// Thread-safe entry.  Shows message and exits.
        /// </summary>
        /// <param name="e">The event information</param>
        private static void DoApplicationNotRegistered(InvalidRegistrationEventArgs e)
        {
            // Validation completes on another thread. Invoke blocks until the message is
            // dismissed, so the owning thread must be pumping messages.
            if (applicationNotRegisteredControl.InvokeRequired)
            {
                applicationNotRegisteredControl.Invoke((System.Action)delegate
                {
                    BlockingDoApplicationNotRegistered(e);
                });
            }
            else
            {
                BlockingDoApplicationNotRegistered(e);
            }
        }

        /// <summary>
        /// Shows expiration warning message.
        /// </summary>
        private static void DoExpirationWarning()
        {
            MessageBox.Show(string.Format(Strings.FormatExpirationWarning, Settings.Instance.ExpirationDate), Strings.Warning, MessageBoxButtons.OK, MessageBoxIcon.Warning);
        }


        /// <summary>
        /// Checks the startup clock setback between last registration evaluation and now.
        /// </summary>
        /// <returns>True to continue; False to abort.</returns>
        private static bool CheckStartupClockSetback()
        {
            // Each pass uses one warning. The clock is re-checked after the user dismisses the
            // prompt, and the loop stops once it is correct.
            while (RegistrationAccess.Instance.ClockErrorAtStartup)
            {
                if (TamperData.Instance.IncrementStartupClockTamperCount())
                {
                    // The user was warned too many times: disable the application.

                    MessageBox.Show(string.Format(Strings.FormatRegistrationClockError, AppConfig.Instance.CustomerServicePhoneNumber), Strings.InvalidLicense, MessageBoxButtons.OK, MessageBoxIcon.Hand);

                    TamperData.Instance.SetClockFault();

                    return false;
                }
                else
                {
                    PromptForClockReset();
                }
            }

            return true;
        }

        /// <summary>
        /// Prompt the user to reset their clock.
        /// </summary>
        private static void PromptForClockReset()
        {
            Form mainForm = GetMainForm();
            // Marshals to the main form's thread when needed. With no open form the box is shown
            // unowned on this thread.
            if (mainForm != null && mainForm.InvokeRequired)
            {
                mainForm.Invoke((System.Action)delegate
                {
                    DoPromptForClockReset(mainForm);
                });
            }
            else
            {
                DoPromptForClockReset(mainForm);
            }
        }

        /// <summary>
        /// Invokes the prompt for clock reset invocation.
        /// </summary>
        /// <param name="mainForm">The main form.</param>
        private static void DoPromptForClockReset(IWin32Window mainForm)
        {
            MessageBox.Show(mainForm, Strings.ResetClockToCorrectTime, Strings.ClockSetbackDetected, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        /// <summary>
        /// Cleanup this instance.
        /// </summary>
        private static void Cleanup()
        {
            // SystemEvents holds its handlers statically, so without this the handler stays alive
            // and keeps firing.
            SystemEvents.TimeChanged -= OnSystemTimeChanged;
            RegistrationFlow.Cleanup();
        }

        /// <summary>
        /// Guards OnSystemTimeChanged, because a changed clock raises TimeChanged again while a
        /// prompt is still open.
        /// </summary>
        static volatile bool onSystemTimeChangedReentered = false;

        /// <summary>
        /// Check for changes to the system time
        /// </summary>
        /// <param name="sender">Sender.</param>
        /// <param name="e">Event Args</param>
        private static void OnSystemTimeChanged(object sender, EventArgs e)
        {
            if (onSystemTimeChangedReentered)
            {
                // Drop re-entrant calls.
                return;
            }
            // Set before prompting, since the modal prompt can deliver further TimeChanged events.
            onSystemTimeChangedReentered = true;

            int counter = 0;

            while (RegistrationAccess.Instance.ClockErrorAtRuntime)
            {
                PromptForClockReset();
                // The count is checked right after each prompt, before the clock is re-checked.
                // With a limit of 3, the third prompt always ends in a clock fault.
                if (++counter >= PromptForClockResetCount)
                {
                    // So the application can't be used, throw fault
                    TamperData.Instance.SetClockFault();
                    Application.Exit();
                    // The flag stays set, so time changes during shutdown are ignored.
                    return;
                }
            }

            onSystemTimeChangedReentered = false;
        }

        /// <summary>
        /// Invalid registration exception.
        /// </summary>
        internal class InvalidRegistrationException : Exception
        {
            /// <summary>
            /// The phone number is read when Message is accessed, not when the exception is
            /// created.
            /// </summary>
            public override string Message { get { return string.Format(Strings.FormatRegistrationError, AppConfig.Instance.CustomerServicePhoneNumber); } }

            public InvalidRegistrationException() { }
        }

        /// <summary>
        /// Event args that are sent from an invalid registration event
        /// </summary>
        private class InvalidRegistrationEventArgs : EventArgs
        {
            private bool canRenew;

            /// <summary>
            /// Constructor
            /// </summary>
            /// <param name="canRenew">is the registration canRenew</param>
            public InvalidRegistrationEventArgs(bool canRenew)
            {
                this.canRenew = canRenew;
            }

            /// <summary>
            /// Returns the canRenew flag
            /// </summary>
            public bool CanRenew
            {
                get { return this.canRenew; }
            }
        }

        /// <summary>
        /// The maximum number of times to prompt for clock reset before shutting down.
        /// </summary>
        private const int PromptForClockResetCount = 3;

        /// <summary>
        /// Form icon file name.
        /// </summary>
        private const string FormIconFileName = "Icon.ico";

        /// <summary>
        /// Logo image file name.
        /// </summary>
        private const string LogoImageFileName = "Image.bmp";

        /// <summary>
        /// Icon used for all registration forms.
        /// </summary>
        private static Icon formIcon;

        /// <summary>
        /// Logo Image.
        /// </summary>
        private static Image logoImage;

        /// <summary>
        /// The thread-safe "control" used to pass messages between threads.
        /// </summary>
        private static Control applicationNotRegisteredControl;
    }
}
