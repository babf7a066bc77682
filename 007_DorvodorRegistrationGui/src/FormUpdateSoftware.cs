/*
 * Presents the software update check, download and install to a caller of ISoftwareUpdateView, and
 * reports the user's Yes, Cancel and window close back through three events. Every interface
 * method wraps its work in OnUiThread, which uses Invoke to run it on the thread that owns the
 * form's handle, so the constructor creates that handle before any other thread calls in. Each
 * state change pairs a status text with ShowButtons, which leaves only the buttons it is given
 * visible. UpdateControls turns a check result into a message and either offers Yes and Cancel,
 * opening the dialog if it is hidden, or offers Close.
 */
using System;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// The software update dialog that SoftwareUpdatePresenter drives. The presenter calls it from
    /// pool threads, so every call is carried onto the thread that made the form.
    /// </summary>
    internal class FormUpdateSoftware : Form, ISoftwareUpdateView
    {
        public event EventHandler DisconnectEventsEvent;
        public event EventHandler CancelEvent;
        public event EventHandler StartUpdateEvent;

        public FormUpdateSoftware()
        {
            InitializeComponent();
            this.Text = AppConfig.Instance.ProductName;
            if (RegistrationWizard.FormIcon != null)
            {
                this.Icon = RegistrationWizard.FormIcon;
            }
            // The handle ties the form to this thread before the presenter calls from others.
            CreateHandle();
        }

        #region ISoftwareUpdateView

        public void UpdateButtons(ButtonConfig buttonConfig)
        {
            OnUiThread(() => ShowButtons(this.buttonCancel));
        }

        public void ShowView()
        {
            OnUiThread(() =>
            {
                // ShowDialog on a form that is already visible throws, so a repeated ShowView does
                // nothing. ShowDialog blocks until the form closes, and an Invoke from another
                // thread waits with it.
                if (!Visible)
                {
                    ShowDialog();
                }
            });
        }

        public void CloseView()
        {
            OnUiThread(() => Close());
        }

        public void ShowUpdateAction()
        {
            OnUiThread(() =>
            {
                this.progressBar.Visible = true;
                ShowButtons(this.buttonCancel);
            });
        }

        public void ShowDownload()
        {
            OnUiThread(() =>
            {
                ShowStatus(Strings.DownloadingUpdate);
                this.progressBar.Visible = true;
                ShowButtons(this.buttonCancel);
            });
        }

        public void PromptToInstallUpdates()
        {
            OnUiThread(() =>
            {
                ShowStatus(Strings.InstallUpdatePrompt);
                ShowButtons(this.buttonCancel, this.buttonYes);
            });
        }

        public void UpdateProgress(int percent)
        {
            // The designer leaves the bar at its default 0 to 100, and a Value outside that range
            // throws; for example 130 becomes 100 and -5 becomes 0.
            OnUiThread(() => this.progressBar.Value = Math.Min(100, Math.Max(0, percent)));
        }

        public void InformDownloadComplete()
        {
            OnUiThread(() => this.progressBar.Value = 100);
        }

        public void InformDownloadFailed()
        {
            OnUiThread(() =>
            {
                ShowStatus(Strings.DownloadFailed);
                // Close alone remains; its DialogResult of OK ends the modal dialog.
                ShowButtons(this.buttonClose);
            });
        }

        public void InformInstallStarted(bool startedSuccessfully)
        {
            OnUiThread(() =>
            {
                ShowStatus(startedSuccessfully ? Strings.InstallStarted : Strings.InstallFailed);
                ShowButtons(this.buttonClose);
            });
        }

        public void InformConnecting()
        {
            OnUiThread(() => ShowStatus(Strings.CheckingForUpdatesPleaseWait));
        }

        public void InformCheckingForUpdates()
        {
            OnUiThread(() => ShowStatus(Strings.CheckingForUpdatesPleaseWait));
        }

        public void UpdateControls(UpdateResult updateResult)
        {
            OnUiThread(() =>
            {
                // Only the two results the user can act on set this, and it chooses between Yes
                // with Cancel and Close alone.
                bool offer = false;
                switch (updateResult.ResultCode)
                {
                    case UpdateResult.UpdateResultCode.None:
                        // Of all the results, only "no updates" calls RefreshNagDate.
                        Settings.Instance.RefreshNagDate();
                        ShowStatus(Strings.NoUpdatesAvailable);
                        break;
                    case UpdateResult.UpdateResultCode.NotConnected:
                        ShowStatus(Strings.UnableConnect);
                        break;
                    case UpdateResult.UpdateResultCode.ReadyToDownload:
                        ShowStatus(Strings.NewSoftwareReadyToDownload);
                        offer = true;
                        break;
                    case UpdateResult.UpdateResultCode.ReadyToInstall:
                        ShowStatus(Strings.InstallUpdatePrompt);
                        offer = true;
                        break;
                    case UpdateResult.UpdateResultCode.MajorUpgradeAvailable:
                        // A message sent with the result takes precedence; otherwise the text is
                        // formatted with the customer service number.
                        ShowStatus(string.IsNullOrEmpty(updateResult.MajorUpgradeMessage)
                            ? string.Format(Strings.FormatMajorSoftwareUpgradeAvailable, AppConfig.Instance.CustomerServicePhoneNumber)
                            : updateResult.MajorUpgradeMessage);
                        break;
                    default:
                        // Any result code not listed above, including codes added later, gets the
                        // generic error text.
                        ShowStatus(string.Format(Strings.FormatErrorCheckingUpdates, AppConfig.Instance.CustomerServicePhoneNumber));
                        break;
                }

                if (offer)
                {
                    ShowButtons(this.buttonCancel, this.buttonYes);
                    // A check that was not shown shows itself once it has something to offer.
                    if (!Visible)
                    {
                        // BeginInvoke queues ShowView to run after this delegate returns. Calling
                        // it directly would open the modal dialog inside the Invoke that the
                        // presenter's thread is waiting on, blocking that thread until the dialog
                        // closed.
                        BeginInvoke(new Action(ShowView));
                    }
                }
                else
                {
                    ShowButtons(this.buttonClose);
                }
            });
        }

        #endregion

        private void ShowStatus(string text)
        {
            this.labelStatus.Text = text;
        }

        private void ShowButtons(params Button[] shown)
        {
            // All three buttons are reset on every call, so any button not named is hidden. Close
            // and Cancel share one location, so callers name at most one of them.
            foreach (Button button in new[] { this.buttonYes, this.buttonClose, this.buttonCancel })
            {
                // Array.IndexOf compares these Button references, so only the form's own button
                // fields match.
                button.Visible = Array.IndexOf(shown, button) >= 0;
            }
        }

        private void OnUiThread(Action action)
        {
            if (InvokeRequired)
            {
                // Invoke is synchronous: the calling thread waits until the action has run on the
                // UI thread.
                Invoke(action);
            }
            else
            {
                action();
            }
        }

        private void buttonYes_Click(object sender, EventArgs e)
        {
            // The event is raised only when the presenter has subscribed; otherwise Yes does
            // nothing.
            if (StartUpdateEvent != null)
            {
                StartUpdateEvent(this, EventArgs.Empty);
            }
        }

        private void buttonCancel_Click(object sender, EventArgs e)
        {
            if (CancelEvent != null)
            {
                CancelEvent(this, EventArgs.Empty);
            }
        }

        protected override void OnFormClosed(FormClosedEventArgs e)
        {
            // This fires after base close handling, however the form was closed (Close, CloseView
            // or the window's close box), so the presenter can detach its handlers.
            base.OnFormClosed(e);
            if (DisconnectEventsEvent != null)
            {
                DisconnectEventsEvent(this, EventArgs.Empty);
            }
        }

        #region Windows Form Designer generated code

        private Label labelStatus;
        private ProgressBar progressBar;
        private Button buttonYes;
        /// <summary>
        /// Close has no click handler. Its DialogResult ends ShowDialog, which then runs
        /// OnFormClosed.
        /// </summary>
        private Button buttonClose;
        private Button buttonCancel;

        private void InitializeComponent()
        {
            this.labelStatus = new Label();
            this.progressBar = new ProgressBar();
            this.buttonYes = new Button();
            this.buttonClose = new Button();
            this.buttonCancel = new Button();
            this.SuspendLayout();
            // 
            // labelStatus
            // 
            this.labelStatus.Location = new System.Drawing.Point(12, 12);
            this.labelStatus.Name = "labelStatus";
            this.labelStatus.Size = new System.Drawing.Size(360, 60);
            // 
            // progressBar
            // 
            this.progressBar.Location = new System.Drawing.Point(12, 80);
            this.progressBar.Name = "progressBar";
            this.progressBar.Size = new System.Drawing.Size(360, 20);
            this.progressBar.Visible = false;
            // 
            // buttonYes
            // 
            this.buttonYes.Location = new System.Drawing.Point(206, 115);
            this.buttonYes.Name = "buttonYes";
            this.buttonYes.Size = new System.Drawing.Size(80, 25);
            this.buttonYes.Text = "Yes";
            this.buttonYes.Visible = false;
            this.buttonYes.Click += new EventHandler(this.buttonYes_Click);
            // 
            // buttonClose
            // 
            this.buttonClose.DialogResult = DialogResult.OK;
            this.buttonClose.Location = new System.Drawing.Point(292, 115);
            this.buttonClose.Name = "buttonClose";
            this.buttonClose.Size = new System.Drawing.Size(80, 25);
            this.buttonClose.Text = "Close";
            this.buttonClose.Visible = false;
            // 
            // buttonCancel
            // 
            this.buttonCancel.Location = new System.Drawing.Point(292, 115);
            this.buttonCancel.Name = "buttonCancel";
            this.buttonCancel.Size = new System.Drawing.Size(80, 25);
            this.buttonCancel.Text = "Cancel";
            this.buttonCancel.Click += new EventHandler(this.buttonCancel_Click);
            // 
            // FormUpdateSoftware
            // 
            this.ClientSize = new System.Drawing.Size(384, 152);
            this.Controls.Add(this.labelStatus);
            this.Controls.Add(this.progressBar);
            this.Controls.Add(this.buttonYes);
            this.Controls.Add(this.buttonClose);
            this.Controls.Add(this.buttonCancel);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormUpdateSoftware";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.ResumeLayout(false);
        }

        #endregion
    }
}
