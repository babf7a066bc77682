/*
 * Offline activation step: the instructions show the registration website, the product key and the
 * localized term names. Activate trims the typed code, rejects invalid characters, then asks
 * RegistrationFlow whether the code is accepted. On acceptance the dialog closes with Yes and
 * ShowView moves to FormSuccess with the caller's message. The back arrow closes with No, for
 * which ShowView returns whatever WizardView.ShowView gives, and Cancel ends the wizard with null.
 */
using System;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// Offline activation: the user types the activation code the registration web site gave for
    /// the product key. Only a code the registration service issued to this registration is accepted.
    /// </summary>
    internal class FormActivationCode : WizardView
    {
        /// <summary>
        /// Set by the caller and handed to FormSuccess on acceptance; FormExpired passes its
        /// renewal message here.
        /// </summary>
        private readonly string successMessage;

        public FormActivationCode(IWizardView previousView, string successMessage)
            : base(previousView)
        {
            InitializeComponent();
            this.successMessage = successMessage;
            // With no previous view the back arrow is hidden, and since it is the only control
            // that sets No, ShowView then never sees No.
            this.backArrow.Visible = previousView != null;
            // Arguments are positional in the resource string: {0} website URL, {1} product-key
            // term, {2} the stored product key, {3} activation-code term.
            this.labelInstructions.Text = string.Format(
                Strings.FormatActivationCodeInstructions,
                Config.Instance.RegistrationWebsiteUrl,
                ProductKeyTerm,
                Settings.Instance.ProductKey,
                ActivationCodeTerm);
        }

        private static string ProductKeyTerm
        {
            get { return RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"); }
        }

        private static string ActivationCodeTerm
        {
            get { return RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ActivationCode, Strings.ActivationCode); }
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            DialogResult result = ShowDialog();

            if (result == DialogResult.Yes)
            {
                return new FormSuccess(this.successMessage);
            }
            else if (result == DialogResult.No)
            {
                // base.ShowView was already called once above; on No its second result, not a new
                // form, is returned.
                return base.ShowView();
            }
            else if (result == DialogResult.Cancel)
            {
                return null;
            }

            // Any result other than Yes, No or Cancel throws. Closing the window with its close
            // box yields Cancel.
            throw new InvalidDialogResultException();
        }

        private void buttonActivate_Click(object sender, EventArgs e)
        {
            // The text box upper-cases its contents, so only surrounding whitespace has to be
            // removed here.
            string code = this.textBoxActivationCode.Text.Trim();
            // The acceptance check runs only on codes whose characters all pass.
            if (!CodeEntryHelper.AreAllCharactersValid(code, true))
            {
                this.labelResult.Text = Strings.InvalidCharacter;
            }
            else if (RegistrationFlow.IsActivationCodeAccepted(code))
            {
                // Setting DialogResult on a modal form closes it, and ShowDialog in ShowView
                // returns Yes.
                this.DialogResult = DialogResult.Yes;
            }
            else
            {
                // A rejected code leaves the dialog open so the user can correct it.
                this.labelResult.Text = string.Format(Strings.FormatActivationCodeNotAccepted, ActivationCodeTerm, AppConfig.Instance.CustomerServicePhoneNumber);
            }
        }

        private void backArrow_Click(object sender, EventArgs e)
        {
            this.DialogResult = DialogResult.No;
        }

        #region Windows Form Designer generated code

        private Label labelInstructions;
        private TextBox textBoxActivationCode;
        private Label labelResult;
        private BackArrow backArrow;
        private Button buttonActivate;

        /// <summary>
        /// buttonActivate is the AcceptButton, so Enter in the text box also runs
        /// buttonActivate_Click.
        /// </summary>
        private void InitializeComponent()
        {
            this.labelInstructions = new Label();
            this.textBoxActivationCode = new TextBox();
            this.labelResult = new Label();
            this.backArrow = new BackArrow();
            this.buttonActivate = new Button();
            this.SuspendLayout();
            // 
            // labelInstructions
            // 
            this.labelInstructions.Location = new System.Drawing.Point(250, 34);
            this.labelInstructions.Name = "labelInstructions";
            this.labelInstructions.Size = new System.Drawing.Size(320, 70);
            // 
            // textBoxActivationCode
            // 
            this.textBoxActivationCode.CharacterCasing = CharacterCasing.Upper;
            this.textBoxActivationCode.Location = new System.Drawing.Point(250, 110);
            this.textBoxActivationCode.Name = "textBoxActivationCode";
            this.textBoxActivationCode.Size = new System.Drawing.Size(320, 20);
            this.textBoxActivationCode.TabIndex = 1;
            // 
            // labelResult
            // 
            this.labelResult.Location = new System.Drawing.Point(250, 145);
            this.labelResult.Name = "labelResult";
            this.labelResult.Size = new System.Drawing.Size(320, 120);
            // 
            // backArrow
            // 
            this.backArrow.Location = new System.Drawing.Point(250, 318);
            this.backArrow.Name = "backArrow";
            this.backArrow.Click += new EventHandler(this.backArrow_Click);
            // 
            // buttonActivate
            // 
            this.buttonActivate.Location = new System.Drawing.Point(462, 315);
            this.buttonActivate.Name = "buttonActivate";
            this.buttonActivate.Size = new System.Drawing.Size(108, 25);
            this.buttonActivate.TabIndex = 2;
            this.buttonActivate.Text = "Activate";
            this.buttonActivate.Click += new EventHandler(this.buttonActivate_Click);
            // 
            // FormActivationCode
            // 
            this.AcceptButton = this.buttonActivate;
            this.Controls.Add(this.labelInstructions);
            this.Controls.Add(this.textBoxActivationCode);
            this.Controls.Add(this.labelResult);
            this.Controls.Add(this.backArrow);
            this.Controls.Add(this.buttonActivate);
            this.Name = "FormActivationCode";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
