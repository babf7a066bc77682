/*
 * Expired-licence step. Renew Online disables itself, subscribes to ValidatedCompleted and starts
 * an asynchronous validation. The handler unsubscribes and, on the UI thread, closes with Yes when
 * RegistrationFlow confirms the registration, otherwise shows an expired or failure message. Renew
 * Offline closes with Abort, which ShowView turns into a FormActivationCode with this form as its
 * previous view and the same renewal message, so the back arrow leads here again. Cancel ends the
 * wizard with null.
 */
using System;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// The licence has expired: renew online (the registration service is asked for the licence
    /// again) or offline with a new activation code.
    /// </summary>
    internal class FormExpired : WizardView
    {
        public FormExpired(IWizardView previousView)
            : base(previousView)
        {
            InitializeComponent();
            this.labelInstructions.Text = string.Format(Strings.FormatLicenseExpired, AppConfig.Instance.CustomerServicePhoneNumber);
        }

        private static string RenewalMessage
        {
            get
            {
                // Built on each read, so the term follows the UI culture current at that moment.
                return string.Format(Strings.FormatRenewalSuccessful,
                    RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ActivationCode, Strings.ActivationCode));
            }
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            DialogResult result = ShowDialog();

            if (result == DialogResult.Yes)
            {
                return new FormSuccess(RenewalMessage);
            }
            else if (result == DialogResult.Abort)
            {
                return new FormActivationCode(this, RenewalMessage);
            }
            else if (result == DialogResult.Cancel)
            {
                return null;
            }

            throw new InvalidDialogResultException();
        }

        private void buttonRenewOnline_Click(object sender, EventArgs e)
        {
            // Disabling the button keeps a second click from attaching the handler twice and
            // starting a second validation while one is pending.
            this.buttonRenewOnline.Enabled = false;
            this.labelResult.Text = Strings.RegisteringOnlineWait;
            // The handler is attached before the validation starts, so an answer that arrives
            // quickly is not missed.
            RegistrationAccess.Instance.ValidatedCompleted += registrationAccess_ValidatedCompleted;
            RegistrationAccess.Instance.ValidateRegistrationAsync();
        }

        private void registrationAccess_ValidatedCompleted(object sender, RegistrationAccess.EventArgsActivationStatus e)
        {
            // Detaching first keeps the shared RegistrationAccess instance from calling this form
            // again on a later validation.
            RegistrationAccess.Instance.ValidatedCompleted -= registrationAccess_ValidatedCompleted;

            // The answer arrives on a pool thread.
            this.Invoke(new Action(() =>
            {
                this.buttonRenewOnline.Enabled = true;
                // RegistrationFlow decides success. e.Status only chooses which failure message is
                // shown, and the button is re-enabled either way so the user can retry.
                if (RegistrationFlow.ConfirmRegistrationValid())
                {
                    this.DialogResult = DialogResult.Yes;
                }
                else if (e.Status == ActivationStatus.Expired)
                {
                    this.labelResult.Text = string.Format(Strings.FormatLicenseExpired, AppConfig.Instance.CustomerServicePhoneNumber);
                }
                else
                {
                    this.labelResult.Text = string.Format(Strings.FormatValidationFailed, AppConfig.Instance.CustomerServicePhoneNumber);
                }
            }));
        }

        #region Windows Form Designer generated code

        private Label labelInstructions;
        private Label labelResult;
        private Button buttonRenewOnline;
        private Button buttonRenewOffline;

        /// <summary>
        /// Renew Offline closes the dialog through its DialogResult of Abort and has no click
        /// handler, while Renew Online has only a click handler.
        /// </summary>
        private void InitializeComponent()
        {
            this.labelInstructions = new Label();
            this.labelResult = new Label();
            this.buttonRenewOnline = new Button();
            this.buttonRenewOffline = new Button();
            this.SuspendLayout();
            // 
            // labelInstructions
            // 
            this.labelInstructions.Location = new System.Drawing.Point(250, 34);
            this.labelInstructions.Name = "labelInstructions";
            this.labelInstructions.Size = new System.Drawing.Size(320, 80);
            // 
            // labelResult
            // 
            this.labelResult.Location = new System.Drawing.Point(250, 130);
            this.labelResult.Name = "labelResult";
            this.labelResult.Size = new System.Drawing.Size(320, 120);
            // 
            // buttonRenewOffline
            // 
            this.buttonRenewOffline.DialogResult = DialogResult.Abort;
            this.buttonRenewOffline.Location = new System.Drawing.Point(348, 315);
            this.buttonRenewOffline.Name = "buttonRenewOffline";
            this.buttonRenewOffline.Size = new System.Drawing.Size(108, 25);
            this.buttonRenewOffline.TabIndex = 2;
            this.buttonRenewOffline.Text = "Renew Offline";
            // 
            // buttonRenewOnline
            // 
            this.buttonRenewOnline.Location = new System.Drawing.Point(462, 315);
            this.buttonRenewOnline.Name = "buttonRenewOnline";
            this.buttonRenewOnline.Size = new System.Drawing.Size(108, 25);
            this.buttonRenewOnline.TabIndex = 1;
            this.buttonRenewOnline.Text = "Renew Online";
            this.buttonRenewOnline.Click += new EventHandler(this.buttonRenewOnline_Click);
            // 
            // FormExpired
            // 
            this.Controls.Add(this.labelInstructions);
            this.Controls.Add(this.labelResult);
            this.Controls.Add(this.buttonRenewOffline);
            this.Controls.Add(this.buttonRenewOnline);
            this.Name = "FormExpired";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
