/*
 * Deactivation step: the caption, optional logo and prompt come from DeactivationWizard and
 * Strings. Deactivate calls RegistrationAccess.Deactivate and reads DeactivationResult straight
 * afterwards. True closes with Yes, and ShowView moves to FormSuccess. False shows the refusal
 * text and keeps the dialog open. Close returns Cancel, which ends the wizard with null.
 */
using System;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// Deactivation: asks the registration service to release this computer's licence; its answer
    /// stays in RegistrationAccess.DeactivationResult.
    /// </summary>
    internal class FormDeactivate : WizardView
    {
        public FormDeactivate()
            : base(null)
        {
            InitializeComponent();
            this.Text = DeactivationWizard.FormCaption;
            if (DeactivationWizard.LogoImage != null)
            {
                this.pictureBox1.Image = DeactivationWizard.LogoImage;
            }
            this.labelInstructions.Text = Strings.DeactivatePrompt;
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            DialogResult result = ShowDialog();

            if (result == DialogResult.Yes)
            {
                return new FormSuccess(Strings.DeactivationSuccessful);
            }
            else if (result == DialogResult.Cancel)
            {
                return null;
            }

            // Only Yes and Cancel are expected, because Close sets Cancel and the click handler
            // sets only Yes.
            throw new InvalidDialogResultException();
        }

        private void buttonDeactivate_Click(object sender, EventArgs e)
        {
            RegistrationAccess.Instance.Deactivate();
            // Program prints this same property after DeactivationWizard.Run returns.
            if (RegistrationAccess.Instance.DeactivationResult)
            {
                this.DialogResult = DialogResult.Yes;
            }
            else
            {
                this.labelResult.Text = string.Format(Strings.FormatDeactivationRefused, AppConfig.Instance.CustomerServicePhoneNumber);
            }
        }

        #region Windows Form Designer generated code

        private Label labelInstructions;
        private Label labelResult;
        private Button buttonDeactivate;
        private Button buttonClose;

        private void InitializeComponent()
        {
            this.labelInstructions = new Label();
            this.labelResult = new Label();
            this.buttonDeactivate = new Button();
            this.buttonClose = new Button();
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
            // buttonClose
            // 
            this.buttonClose.DialogResult = DialogResult.Cancel;
            this.buttonClose.Location = new System.Drawing.Point(348, 315);
            this.buttonClose.Name = "buttonClose";
            this.buttonClose.Size = new System.Drawing.Size(108, 25);
            this.buttonClose.TabIndex = 2;
            this.buttonClose.Text = "Close";
            // 
            // buttonDeactivate
            // 
            this.buttonDeactivate.Location = new System.Drawing.Point(462, 315);
            this.buttonDeactivate.Name = "buttonDeactivate";
            this.buttonDeactivate.Size = new System.Drawing.Size(108, 25);
            this.buttonDeactivate.TabIndex = 1;
            this.buttonDeactivate.Text = "Deactivate";
            this.buttonDeactivate.Click += new EventHandler(this.buttonDeactivate_Click);
            // 
            // FormDeactivate
            // 
            this.Controls.Add(this.labelInstructions);
            this.Controls.Add(this.labelResult);
            this.Controls.Add(this.buttonClose);
            this.Controls.Add(this.buttonDeactivate);
            this.Name = "FormDeactivate";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
