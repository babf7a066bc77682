/*
 * Wizard step that checks for software updates and offers to download or install one, or reports
 * that none is available or that the check failed. ShowView puts up waiting text and a cancel
 * button before handing over to the base view. DoOnlineWorkflow and DoOfflineWorkflow each run the
 * update check and store its result code in a field. When the user answers Yes, DoDialogYes reads
 * that stored code to choose between starting a download and starting an install. Cancel and
 * Ignore both set the update access singleton's Cancel flag before deferring to the base handlers.
 */
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    internal class FormCheckForUpdates : FormRenew
    {
        /// <summary>
        /// Set by each workflow's check; DoDialogYes branches on it.
        /// </summary>
        private UpdateResult.UpdateResultCode updateResultCode;

        /// <summary>
        /// Hides the inherited picture box, so this step shows only text and buttons.
        /// </summary>
        public FormCheckForUpdates(IWizardView previousView) : base(previousView)
        {
            pictureBox1.Visible = false;
        }

        /// <summary>
        /// Sets the cancel button and waiting text before delegating, then returns whatever the
        /// base view returns.
        /// </summary>
        public override IWizardView ShowView()
        {
            ShowCancelButton();
            ShowTextInstructions(Strings.CheckingForUpdatesPleaseWait);
            return base.ShowView();
        }
        #region DoWork() methods

        /// <summary>
        /// The base workflow runs first. The result code is stored before the switch, so
        /// DoDialogYes acts on the same result the buttons were chosen for.
        /// </summary>
        protected override void DoOnlineWorkflow()
        {
            base.DoOnlineWorkflow();
            UpdateResult res = SoftwareUpdateAccess.Instance.CheckForUpdates(true);
            updateResultCode = res.ResultCode;
            switch (res.ResultCode)
            {
                case UpdateResult.UpdateResultCode.None:
                    {
                        // The nag date is refreshed only when no update is found.
                        Settings.Instance.RefreshNagDate();
                        ShowTextInstructions(Strings.NoUpdatesAvailable);
                        ShowCloseButton();
                    }
                    break;
                

                case UpdateResult.UpdateResultCode.NotConnected:
                    ShowHTMLInstructions(HTMLBuilder.BuildConnectionFailureInstructions());
                    break;
                case UpdateResult.UpdateResultCode.ReadyToDownload:
                    ShowTextInstructions(Strings.NewSoftwareReadyToDownload);
                    // Yes leads to DoDialogYes, which starts the download for this stored code.
                    ShowYesNoButtons();
                   
                    break;
                case UpdateResult.UpdateResultCode.ReadyToInstall:
                     ShowTextInstructions(Strings.InstallUpdatePrompt);
                    ShowYesNoButtons();
                    break;
                case UpdateResult.UpdateResultCode.MajorUpgradeAvailable:
                    {
                        // A non-empty message from the result replaces the default text, which is
                        // built from the customer service phone number.
                        if (string.IsNullOrEmpty(res.MajorUpgradeMessage))
                        {
                            ShowTextInstructions(string.Format(Strings.FormatMajorSoftwareUpgradeAvailable,
                                                               AppConfig.Instance.CustomerServicePhoneNumber));
                        }
                        else
                        {
                            ShowTextInstructions(res.MajorUpgradeMessage);
                        }
                        ShowCloseButton();
                    }
                    break;
                case UpdateResult.UpdateResultCode.Fail:
                    ShowTextInstructions(string.Format(Strings.FormatErrorCheckingUpdates,
                                                       AppConfig.Instance.CustomerServicePhoneNumber));
                    break;
                // Any code not listed above gets the same error text as Fail.
                default:
                    ShowTextInstructions(string.Format(Strings.FormatErrorCheckingUpdates,
                                                       AppConfig.Instance.CustomerServicePhoneNumber));
                    break;
            }
        }

        protected override void DoOfflineWorkflow()
        {
            base.DoOfflineWorkflow();
            // Runs the same check with the same argument as the online path, so an already
            // downloaded update still reaches DoDialogYes as ReadyToInstall.
            UpdateResult res = SoftwareUpdateAccess.Instance.CheckForUpdates(true);
            updateResultCode = res.ResultCode;

            // An update already downloaded can be installed offline; otherwise the connection
            // failure text and Try Again/Cancel buttons stay on screen.
            if (res.ResultCode == UpdateResult.UpdateResultCode.ReadyToInstall)
            {
                ShowTextInstructions(Strings.InstallUpdatePrompt);
                ShowYesNoButtons();
                return;
            }
            ShowTryAgainCancelButtons();
            ShowHTMLInstructions(HTMLBuilder.BuildConnectionFailureInstructions());
        }
        #endregion

        #region Dialog handling methods

        protected override IWizardView DoDialogYes()
        {
            // A new presenter wrapping a new FormUpdateSoftware is built on every Yes, even when
            // neither branch below uses it.
            SoftwareUpdatePresenter softwareUpdatePresenter = new SoftwareUpdatePresenter(new FormUpdateSoftware());
            if (updateResultCode == UpdateResult.UpdateResultCode.ReadyToDownload)
            {
                softwareUpdatePresenter.StartDownload();
                return base.DoDialogYes();
            }
            else if (updateResultCode == UpdateResult.UpdateResultCode.ReadyToInstall)
            {
                softwareUpdatePresenter.StartInstall();
                return base.DoDialogYes();
            }
            else
            {
                // Any other stored code, such as None or NotConnected, keeps this view in place
                // with Try Again/Cancel and the error text, and the method returns this view
                // instead of the base result.
                ShowTryAgainCancelButtons();
                ShowTextInstructions(string.Format(Strings.FormatErrorCheckingUpdates,
                                                       AppConfig.Instance.CustomerServicePhoneNumber));
            }
            return this;
        }

        protected override IWizardView DoDialogCancel()
        {
            // Cancel and Ignore both raise the shared Cancel flag on the update access singleton
            // before the base handler runs.
            SoftwareUpdateAccess.Instance.Cancel = true;
            return base.DoDialogCancel();
        }

        protected override IWizardView DoDialogIgnore()
        {
            SoftwareUpdateAccess.Instance.Cancel = true;
            return base.DoDialogIgnore();
        }

        #endregion
        
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            SuspendLayout();
            // 
            // FormCheckForUpdates
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            ClientSize = new System.Drawing.Size(284, 354);
            Name = "FormCheckForUpdates";
            ResumeLayout(false);
        }

        #endregion
    }
}
