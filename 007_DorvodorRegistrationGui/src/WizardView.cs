namespace Dorvodor.Registration.Gui
{
    #region System Includes

    using System;
    using System.Drawing;
    using System.Resources;
    using System.Runtime.InteropServices;
    using System.ComponentModel;
    using System.Windows.Forms;
    using Dorvodor.Registration.Gui.Properties;

    #endregion

    #region Code

    /// <summary>Class providing the implementation for all registration wizard views.</summary>
    internal class WizardView : Form, IWizardView
    {
        #region Fields
        /// <summary> Picture box for logo</summary>
        protected PictureBox pictureBox1;

        /// <summary>Stores the view that came before us.</summary>
        protected readonly IWizardView previousView;

        #endregion

        // Imports the user32.dll function that brings a window to the foreground
        [DllImport("user32.dll")]
        public static extern bool SetForegroundWindow(IntPtr hWnd); 
   
        /// <summary>Default Constructor for the Wizard</summary>
        public WizardView()
            : base()
        {
            this.InitializeComponent();
            // At runtime this PictureBox is replaced by the one created in
            // InitializeCommonProperties.
            this.pictureBox1 = new PictureBox();
            // This is skipped in the designer, so design time needs neither the logo nor the icon
            // settings.
            if (LicenseManager.UsageMode == LicenseUsageMode.Runtime)
            {
                InitializeCommonProperties();
            }

            // The caption is taken from RegistrationWizard.FormCaption.
            Text = RegistrationWizard.FormCaption;
        }

        /// <summary>Constructor providing a reference to the previous view</summary>
        /// <param name="previousView">IWizardView,refrence to the view that comes before us</param>
        public WizardView(IWizardView previousView) : this()
        {
            // This runs after the default constructor, so the form is fully initialised before the
            // previous view is stored.
            this.previousView = previousView;
        }
 
        #region Methods
        /// <summary>Method to set the back color property of the form</summary>
        /// <param name="parent">control, a parent control(body of the view)</param>
        public static void SetBackColor(Control parent)
        {
            // The colour is looked up by name from the configuration on every call, and again for
            // each nested control.
            Color mybackcolor = Color.FromName(API.AppConfig.Instance.BackColor);
            TextBox txtBox;
           
            // set back colors of all controls/containers
            if (parent is ContainerControl || parent is Panel)
            {
                parent.BackColor = mybackcolor;
                foreach (Control childControl in parent.Controls)
                {
                    // set all label backcolors as specified by config
                    if (childControl.GetType() == typeof(Label))
                    {
                        // Only controls whose exact type is Label or TextBox match here; classes
                        // derived from them are skipped.
                        childControl.BackColor = mybackcolor;
                    }

                    // set textbox backgrounds to config specified backcolor for borderless textboxes
                    else if (childControl.GetType() == typeof(TextBox))
                    {
                        txtBox = childControl as TextBox;

                        // only for 'None' BorderStyle backcolor should be applied
                        if (txtBox.BorderStyle == BorderStyle.None)
                        {
                            txtBox.BackColor = mybackcolor;
                        }
                    }

                    // This recurses into every child, but only containers and panels are
                    // recoloured themselves, so nested panels pick up the colour too.
                    SetBackColor(childControl);
                }
            }
        }

        /// <summary>Method to bring the view to the foreground</summary>
        /// <returns>The view to be actived next</returns>
        public virtual IWizardView ShowView()
        {
            // Reading Handle creates the window handle if it does not exist yet.
            SetForegroundWindow(Handle);
            // The base view goes back to the previous view. A null result ends the wizard loop in
            // Run.
            return previousView;
        }

        #endregion
        #region Event Override Code

        /// <summary>Asks the user for confirmation before a cancelled form is closed.</summary>
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            // Only a close with DialogResult.Cancel asks for confirmation; other results close at
            // once.
            if (DialogResult == DialogResult.Cancel)
            {
                // Setting e.Cancel to true keeps the form open when the user declines to quit.
                e.Cancel = !DoesUserWantToQuit();
            }

            base.OnFormClosing(e);
        }

        /// <summary>Handles actions done before the Winform OnLoad is called.</summary>
        protected override void OnLoad(EventArgs e)
        {
            // Colours are applied before base.OnLoad so that Load handlers already see the final
            // colours.
            SetBackColor(this);
            base.OnLoad(e);
        }
        #endregion

        #region Private methods
        /// <summary>Initializes the form properties that are common to both the production class and the design-time class.</summary>
        private void InitializeCommonProperties()
        {
            // 
            // pictureBox1
            //
            this.pictureBox1 = new PictureBox();
            this.pictureBox1.BackgroundImageLayout = ImageLayout.None;
            // The fixed 214×351 box sits inside the 584×352 client area that InitializeComponent
            // sets.
            this.pictureBox1.Size = new Size(214, 351);
            this.pictureBox1.SizeMode = PictureBoxSizeMode.StretchImage;
            Controls.Add(this.pictureBox1);

            // Set the logo image.
            if (RegistrationWizard.LogoImage != null)
            {
                this.pictureBox1.Image = RegistrationWizard.LogoImage;
            }
            else
            {
                // When no logo has been set, or it failed to load, the built-in welcome image is
                // shown.
                this.pictureBox1.Image = Resources.DORVODORWelcomeImage;
            }

            // Set the form icon.
            if (RegistrationWizard.FormIcon != null)
            {
                // The form icon is replaced only when one is configured; otherwise the designer
                // icon stays.
                this.Icon = RegistrationWizard.FormIcon;
            }
        }

        /// <summary>Determines if the user wants to quit, in the case that he already has a license</summary>
        /// <returns>boolean if the user hit the close button</returns>
        private bool DoesUserWantToQuit()
        {
            // We always allow close if the registration was valid.
            if (RegistrationWizard.RegistrationValid)
            {
                // A valid registration closes without a prompt.
                return true;
            }

            // We only allow forceful closure if the user specfically indicated they want to close the application.
            return DialogResult.Yes == MessageBox.Show(Strings.RegistrationNotCompletePrompt, Strings.Warning, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2);
        }
        #endregion

        /// <summary>Class to represent an invalid dialog result in the IWizardView paradigm</summary>
        public class InvalidDialogResultException : Exception
        {
            /// <summary>Exception message to print</summary>
            public override string Message
            {
                get
                {
                    // The fixed prefix is placed before the base message.
                    return "Invalid DialogResult Exception " + base.Message;
                }
            }
        }

        #region Windows Form Designer generated code

        /// <summary>Required method for Designer support - do not modify the contents of this method with the code editor.</summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(WizardView));
            SuspendLayout();
            AutoScaleDimensions = new SizeF(96F, 96F);
            AutoScaleMode = AutoScaleMode.Dpi;
            ClientSize = new Size(584, 352);
            FormBorderStyle = FormBorderStyle.FixedDialog;
            Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "WizardView";
            SizeGripStyle = SizeGripStyle.Hide;
            StartPosition = FormStartPosition.CenterScreen;
            ResumeLayout(false);
        }
        #endregion

    }

    #endregion
}
