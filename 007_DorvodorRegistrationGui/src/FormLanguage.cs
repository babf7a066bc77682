/*
 * First step of registration. The combo box lists a culture for each name in
 * AppConfig.AvailableCultures and preselects the one equal to the saved Settings.Language,
 * otherwise the first. The next arrow closes with OK only when a language is selected. ShowView
 * then saves the culture name, switches the thread's UI culture and moves on to FormProductKey
 * with this form as its previous view.
 */
using System.Globalization;
using System.Threading;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    /// <summary>First registration step: the language of the wizard and of the product.</summary>
    internal class FormLanguage : WizardView
    {
        public FormLanguage()
            : base(null)
        {
            InitializeComponent();
            this.labelInstructions.Text = Strings.SelectLanguage;
            foreach (string name in AppConfig.Instance.AvailableCultures)
            {
                // Names are trimmed, so a list written as "en, fr" still yields "fr". A name that
                // is not a known culture makes the CultureInfo constructor throw.
                CultureInfo culture = new CultureInfo(name.Trim());
                this.comboBoxLanguage.Items.Add(culture);
                // The match is exact on the culture name, so a saved "fr-FR" does not select "fr".
                if (culture.Name == Settings.Instance.Language)
                {
                    this.comboBoxLanguage.SelectedItem = culture;
                }
            }
            // With an empty list nothing is selected, the next arrow does nothing, and only
            // closing the window (Cancel) leaves this step.
            if (this.comboBoxLanguage.SelectedIndex < 0 && this.comboBoxLanguage.Items.Count > 0)
            {
                this.comboBoxLanguage.SelectedIndex = 0;
            }
        }

        public override IWizardView ShowView()
        {
            base.ShowView();
            DialogResult result = ShowDialog();

            if (result == DialogResult.OK)
            {
                CultureInfo culture = (CultureInfo)this.comboBoxLanguage.SelectedItem;
                Settings.Instance.Language = culture.Name;
                // The UI culture is set before FormProductKey is constructed, so that form and the
                // ones after it are built under the chosen language.
                Thread.CurrentThread.CurrentUICulture = culture;
                return new FormProductKey(this);
            }
            else if (result == DialogResult.Cancel)
            {
                return null;
            }

            throw new InvalidDialogResultException();
        }

        private void nextArrow_Click(object sender, System.EventArgs e)
        {
            if (this.comboBoxLanguage.SelectedItem != null)
            {
                this.DialogResult = DialogResult.OK;
            }
        }

        #region Windows Form Designer generated code

        private Label labelInstructions;
        /// <summary>
        /// Items are CultureInfo objects displayed by NativeName. The DropDownList style allows no
        /// typed entries, so SelectedItem is always one of them or null.
        /// </summary>
        private ComboBox comboBoxLanguage;
        private NextArrow nextArrow;

        private void InitializeComponent()
        {
            this.labelInstructions = new Label();
            this.comboBoxLanguage = new ComboBox();
            this.nextArrow = new NextArrow();
            this.SuspendLayout();
            // 
            // labelInstructions
            // 
            this.labelInstructions.AutoSize = true;
            this.labelInstructions.Location = new System.Drawing.Point(250, 34);
            this.labelInstructions.Name = "labelInstructions";
            // 
            // comboBoxLanguage
            // 
            this.comboBoxLanguage.DisplayMember = "NativeName";
            this.comboBoxLanguage.DropDownStyle = ComboBoxStyle.DropDownList;
            this.comboBoxLanguage.Location = new System.Drawing.Point(250, 60);
            this.comboBoxLanguage.Name = "comboBoxLanguage";
            this.comboBoxLanguage.Size = new System.Drawing.Size(250, 21);
            this.comboBoxLanguage.TabIndex = 1;
            // 
            // nextArrow
            // 
            this.nextArrow.Location = new System.Drawing.Point(540, 318);
            this.nextArrow.Name = "nextArrow";
            this.nextArrow.TabIndex = 2;
            this.nextArrow.Click += new System.EventHandler(this.nextArrow_Click);
            // 
            // FormLanguage
            // 
            this.Controls.Add(this.labelInstructions);
            this.Controls.Add(this.comboBoxLanguage);
            this.Controls.Add(this.nextArrow);
            this.Name = "FormLanguage";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
