/*
 * Base for wizard steps that need the registration service. ShowView queues StartWorkflow with
 * BeginInvoke and then shows the dialog modally. When already connected, StartWorkflow runs the
 * online workflow on the thread pool. Otherwise it subscribes to ConnectedCompleted and calls
 * Connect, and the handler picks online or offline from IsConnected. Subclasses override the
 * workflow and DoDialog methods; workflows change buttons and HTML only through helpers that
 * marshal to the UI thread. Retry returns this form itself, so it is shown again and the workflow
 * restarts.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// Base of the wizard steps that need the registration service: each showing connects and runs
    /// the online workflow, or the offline one when the service can't be reached, off the UI
    /// thread. The buttons close the dialog with Yes, Cancel, Ignore (No, Close) or Retry (Try Again).
    /// </summary>
    internal class FormRenew : WizardView
    {
        public FormRenew(IWizardView previousView)
            : base(previousView)
        {
            InitializeComponent();
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            // Runs once the dialog's message loop has started.
            BeginInvoke(new Action(StartWorkflow));
            DialogResult result = ShowDialog();

            if (result == DialogResult.Yes)
            {
                return DoDialogYes();
            }
            else if (result == DialogResult.Cancel)
            {
                return DoDialogCancel();
            }
            else if (result == DialogResult.Ignore)
            {
                return DoDialogIgnore();
            }
            else if (result == DialogResult.Retry)
            {
                // Returning this form restarts StartWorkflow on its next ShowView, which is how
                // Try Again attempts the connection again.
                return this;
            }

            throw new InvalidDialogResultException();
        }

        #region Workflow

        protected virtual void DoOnlineWorkflow()
        {
            // Default online behaviour: only Cancel is visible and no instructions are set.
            ShowCancelButton();
        }

        protected virtual void DoOfflineWorkflow()
        {
            ShowTryAgainCancelButtons();
            ShowHTMLInstructions(HTMLBuilder.BuildConnectionFailureInstructions());
        }

        /// <summary>
        /// By default Yes and Ignore both go back to the previous view. A step opened without a
        /// previous view therefore yields null, which is the same result as Cancel.
        /// </summary>
        protected virtual IWizardView DoDialogYes()
        {
            return previousView;
        }

        protected virtual IWizardView DoDialogCancel()
        {
            return null;
        }

        protected virtual IWizardView DoDialogIgnore()
        {
            return previousView;
        }

        private void StartWorkflow()
        {
            if (RegistrationAccess.Instance.IsConnected)
            {
                // The workflow runs off the UI thread, which is why every button and instruction
                // change goes through OnUiThread.
                ThreadPool.QueueUserWorkItem(delegate { RunWorkflow(true); });
            }
            else
            {
                // The handler is attached before Connect, so a completion raised during the call
                // is still seen.
                RegistrationAccess.Instance.ConnectedCompleted += registrationAccess_ConnectedCompleted;
                RegistrationAccess.Instance.Connect();
            }
        }

        private void registrationAccess_ConnectedCompleted(object sender, EventArgs e)
        {
            // Detached first so a later connection on the shared instance does not rerun this
            // form's workflow. IsConnected is read after completion to choose between the online
            // and offline workflow.
            RegistrationAccess.Instance.ConnectedCompleted -= registrationAccess_ConnectedCompleted;
            RunWorkflow(RegistrationAccess.Instance.IsConnected);
        }

        private void RunWorkflow(bool online)
        {
            try
            {
                if (online)
                {
                    DoOnlineWorkflow();
                }
                else
                {
                    DoOfflineWorkflow();
                }
            }
            catch (InvalidOperationException)
            {
                // The form was disposed while the workflow ran; nothing is left to show.
            }
        }

        #endregion

        #region Buttons and instructions (callable from any thread)

        protected void ShowCancelButton()
        {
            ShowButtons(this.buttonCancel);
        }

        protected void ShowCloseButton()
        {
            ShowButtons(this.buttonClose);
        }

        protected void ShowYesNoButtons()
        {
            ShowButtons(this.buttonNo, this.buttonYes);
        }

        protected void ShowTryAgainCancelButtons()
        {
            ShowButtons(this.buttonCancel, this.buttonTryAgain);
        }

        protected void ShowTextInstructions(string text)
        {
            ShowHTMLInstructions(HTMLBuilder.BuildInstructionHTML(new List<string>() { text }, null));
        }

        protected void ShowHTMLInstructions(string html)
        {
            OnUiThread(() => this.webBrowser.DocumentText = html);
        }

        private void ShowButtons(params Button[] shown)
        {
            OnUiThread(() =>
            {
                // Every call sets all five buttons, so a call replaces the whole visible set; for
                // example ShowCancelButton after ShowTryAgainCancelButtons hides Try Again.
                foreach (Button button in new[] { this.buttonYes, this.buttonNo, this.buttonClose, this.buttonTryAgain, this.buttonCancel })
                {
                    // Array.IndexOf compares Button references here, so only the exact instances
                    // passed in are shown.
                    button.Visible = Array.IndexOf(shown, button) >= 0;
                }
            });
        }

        private void OnUiThread(Action action)
        {
            // Invoke blocks the workflow thread until the UI thread has run the action.
            if (InvokeRequired)
            {
                Invoke(action);
            }
            else
            {
                action();
            }
        }

        #endregion

        #region Windows Form Designer generated code

        private WebBrowser webBrowser;
        private FlowLayoutPanel flowLayoutPanelButtons;
        private Button buttonYes;
        private Button buttonNo;
        private Button buttonClose;
        private Button buttonTryAgain;
        private Button buttonCancel;

        /// <summary>
        /// No and Close both return Ignore, so DoDialogIgnore handles both. The panel's RightToLeft
        /// layout puts the first added button, Cancel, at the right, and hidden buttons take no
        /// room in the flow.
        /// </summary>
        private void InitializeComponent()
        {
            this.webBrowser = new WebBrowser();
            this.flowLayoutPanelButtons = new FlowLayoutPanel();
            this.buttonYes = NewButton("buttonYes", "Yes", DialogResult.Yes);
            this.buttonNo = NewButton("buttonNo", "No", DialogResult.Ignore);
            this.buttonClose = NewButton("buttonClose", "Close", DialogResult.Ignore);
            this.buttonTryAgain = NewButton("buttonTryAgain", "Try Again", DialogResult.Retry);
            this.buttonCancel = NewButton("buttonCancel", "Cancel", DialogResult.Cancel);
            this.SuspendLayout();
            // 
            // webBrowser
            // 
            this.webBrowser.AllowWebBrowserDrop = false;
            this.webBrowser.IsWebBrowserContextMenuEnabled = false;
            this.webBrowser.Location = new System.Drawing.Point(247, 34);
            this.webBrowser.Name = "webBrowser";
            this.webBrowser.ScrollBarsEnabled = false;
            this.webBrowser.Size = new System.Drawing.Size(319, 240);
            this.webBrowser.WebBrowserShortcutsEnabled = false;
            // 
            // flowLayoutPanelButtons
            // 
            this.flowLayoutPanelButtons.Controls.AddRange(new Control[] { this.buttonCancel, this.buttonTryAgain, this.buttonClose, this.buttonYes, this.buttonNo });
            this.flowLayoutPanelButtons.Location = new System.Drawing.Point(247, 310);
            this.flowLayoutPanelButtons.Name = "flowLayoutPanelButtons";
            this.flowLayoutPanelButtons.RightToLeft = RightToLeft.Yes;
            this.flowLayoutPanelButtons.Size = new System.Drawing.Size(330, 33);
            // 
            // FormRenew
            // 
            this.Controls.Add(this.webBrowser);
            this.Controls.Add(this.flowLayoutPanelButtons);
            this.Name = "FormRenew";
            this.ResumeLayout(false);
        }

        private static Button NewButton(string name, string text, DialogResult result)
        {
            // Buttons start hidden, so no button shows until a workflow calls one of the Show
            // methods.
            return new Button() { Name = name, Text = text, DialogResult = result, Size = new System.Drawing.Size(80, 25), Visible = false };
        }

        #endregion
    }
}
