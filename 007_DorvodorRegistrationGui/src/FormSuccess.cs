/*
 * Shows the wizard's closing message in a modal dialog and ends the wizard: ShowView blocks in
 * ShowDialog until OK (also the Enter key) closes it, then returns null so no step follows.
 */
using System.Windows.Forms;

namespace Dorvodor.Registration.Gui
{
    /// <summary>Last wizard step: tells the user the outcome and ends the wizard.</summary>
    internal class FormSuccess : WizardView
    {
        public FormSuccess(string message)
            : base(null)
        {
            InitializeComponent();
            this.labelMessage.Text = message;
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            ShowDialog();
            return null;
        }

        #region Windows Form Designer generated code

        private Label labelMessage;
        private Button buttonOK;

        private void InitializeComponent()
        {
            this.labelMessage = new Label();
            this.buttonOK = new Button();
            this.SuspendLayout();
            // 
            // labelMessage
            // 
            this.labelMessage.Location = new System.Drawing.Point(250, 34);
            this.labelMessage.Name = "labelMessage";
            this.labelMessage.Size = new System.Drawing.Size(320, 200);
            // 
            // buttonOK
            // 
            this.buttonOK.DialogResult = DialogResult.OK;
            this.buttonOK.Location = new System.Drawing.Point(490, 315);
            this.buttonOK.Name = "buttonOK";
            this.buttonOK.Size = new System.Drawing.Size(80, 25);
            this.buttonOK.Text = "OK";
            // 
            // FormSuccess
            // 
            this.AcceptButton = this.buttonOK;
            this.Controls.Add(this.labelMessage);
            this.Controls.Add(this.buttonOK);
            this.Name = "FormSuccess";
            this.ResumeLayout(false);
        }

        #endregion
    }
}
