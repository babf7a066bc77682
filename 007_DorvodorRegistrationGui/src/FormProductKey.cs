/*
 * Collects a product key in three text boxes, whose section lengths are 4, 5 and 4 as set in the
 * static codeEntryHelper, and then either registers it online or hands over to an activation code
 * view for offline use. ShowView loads the saved key into the helper, shows the form as a modal
 * dialog, and turns the resulting DialogResult into the next wizard view. Typing passes through
 * KeyPress, which filters characters, KeyUp, which reformats the key and moves focus, and
 * TextChanged, which handles pasting, saves the key and updates the buttons. Online registration
 * connects first when needed, then registers on a thread-pool thread, and the completion handlers
 * use Invoke to update the form. Because codeEntryHelper is static, its key state is shared by
 * every instance of this form.
 */
using System;
using System.Collections.Generic;
using System.Threading;
using System.Windows.Forms;
using Dorvodor.Registration.API;

namespace Dorvodor.Registration.Gui
{
    internal partial class FormProductKey : WizardView
    {
        /// <summary>
        /// Display the product key enter and registration form.
        /// </summary>
        /// <param name="previousView"></param>
        public FormProductKey(IWizardView previousView)
            : base(previousView)
        {
            // InitializeComponent has to run first, because it creates labelInstructions, whose
            // text the next statement replaces.
            InitializeComponent();
            this.labelInstructions.Text = string.Format(
                Strings.FormatProductKeyInstructions,
                RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"));
        }

        #region Properties
        /// <summary>
        /// Reads the key from the shared helper, not from the boxes, so it is only current after
        /// SaveProductKey has copied the three boxes into the helper.
        /// </summary>
        private string ProductKey
        {
            get { return codeEntryHelper.GetCode(); }
        }

        #endregion

        /// <summary>
        /// Call before displaying form.
        /// </summary>
        public override IWizardView ShowView()
        {
            // Clears any instruction or error HTML left over from an earlier showing of this form.
            this.webBrowser.DocumentText = HTMLBuilder.BlankHTML;

            this.backArrow.Enabled = true;
            // Loading from Settings and then displaying fills the three boxes; the position
            // captured next is what Form_Shown later uses to restore focus and the caret.
            LoadProductKey();
            DisplayProductKey();
            codeEntryHelper.GetCurrentEditingPosition(out currentSectionIndex, out currentSectionSelectionStart);

            // Blocks until a handler sets DialogResult: Yes after a successful online
            // registration, Abort for offline, No from the back arrow; Cancel leads to a null
            // return.
            DialogResult result = ShowDialog();

            // Saving after the dialog closes leaves the helper holding the typed key, whichever
            // way the dialog ended.
            SaveProductKey();

            if (result == DialogResult.Yes) // the registration check was successful
            {
                // Yes only means the registration call reported success; the wizard's own validity
                // check still decides between the success view and the two failure branches.
                if (RegistrationWizard.RegistrationValid)
                {
                    return new FormSuccess(Strings.ActivationSuccessful);
                }
                else // product key registered is not valid
                {
                    string message;

                    // Both failure branches show a warning with the customer service number and
                    // then exit the application; the only difference is the expired-license
                    // wording.
                    if (Settings.Instance.LicenseActivationStatus == ActivationStatus.Expired)
                    {
                        message = string.Format(Strings.FormatLicenseExpired, AppConfig.Instance.CustomerServicePhoneNumber);
                        MessageBox.Show(RegistrationWizard.GetMainForm(), message, Strings.InvalidLicense, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        Application.Exit();
                        return null;
                    }
                    else
                    {
                        message = string.Format(Strings.FormatValidationFailed, AppConfig.Instance.CustomerServicePhoneNumber);
                        MessageBox.Show(RegistrationWizard.GetMainForm(), message, Strings.InvalidLicense, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        Application.Exit();
                        return null;
                    }
                }
            }
            else if (result == DialogResult.Abort) // Show form to allow user to enter activation code
            {
                // This form is passed as the previous view, so backing out of activation code
                // entry returns here.
                return new FormActivationCode(this, Strings.ActivationSuccessful);
            }
            else if (result == DialogResult.No) // Show previous view
            {
                // Delegates to the base wizard view, which received the previous view in the
                // constructor.
                return base.ShowView();
            }
            else if (result == DialogResult.Cancel) // exit
            {
                return null;
            }

            // Any other result, such as OK, is not one this form produces, so it is treated as an
            // error.
            throw new InvalidDialogResultException();
        }

        #region Event handlers
        /// <summary>
        /// Unsubscribes first so a later Connect does not run this handler twice; then it either
        /// starts registration on a thread-pool thread or reports the failure.
        /// </summary>
        private void registerProductKey_ConnectedCompleted(object sender, EventArgs e)
        {
            RegistrationAccess.Instance.ConnectedCompleted -= new EventHandler(registerProductKey_ConnectedCompleted);

            if (RegistrationAccess.Instance.IsConnected)
            {
                ThreadPool.QueueUserWorkItem(new WaitCallback(Register));
            }
            else
            {
                // Invoke runs the failure display on the form's UI thread, since this handler may
                // be raised from another thread.
                this.Invoke(new Action(() =>
                    {
                        DisplayConnectionFailure();
                    }
                ));
            }
        }

        private void DisplayConnectionFailure()
        {
            StopBusyAnimation();
            DisplayInstructionHTML(HTMLBuilder.BuildConnectionFailureInstructions());
        }

        /// <summary>
        /// Unsubscribes like the connect handler, so each registration attempt is handled once.
        /// </summary>
        private void registrationAccess_RegisteredCompleted(object sender, EventArgs e)
        {
            RegistrationAccess.Instance.RegisteredCompleted -= new EventHandler(registrationAccess_RegisteredCompleted);

            this.Invoke(new Action(() =>
                {
                    StopBusyAnimation();
                }
            ));

            RegistrationAccess.RegistrationResult result = RegistrationAccess.Instance.RegistrationResultProperty;

            // On success, setting DialogResult closes the modal dialog and ShowView continues with
            // Yes; any other result leaves the form open with an error message.
            if (result == RegistrationAccess.RegistrationResult.Success)
            {
                this.DialogResult = DialogResult.Yes;
            }
            else
            {
                this.Invoke(new Action(() =>
                    {
                        this.DisplayInstructionText(GetErrorMessage(result));
                    }
                ));
            }
        }

        private void EnableRegisterButtons(bool enabled)
        {
            this.buttonRegisterOnline.Enabled = enabled;
            this.buttonRegisterOffline.Enabled = enabled;
        }

        /// <summary>
        /// The register buttons come back only when the key is complete; for example, enabling with
        /// 12 of the 13 characters typed leaves both buttons disabled.
        /// </summary>
        private void EnableNavigationControls(bool enabled)
        {
            this.backArrow.Enabled = enabled;
            EnableRegisterButtons(enabled && IsProductKeyComplete());
        }

        /// <summary>
        /// Clears old messages and shows the busy state, then either registers at once or
        /// subscribes to ConnectedCompleted before calling Connect, so the completion is not
        /// missed.
        /// </summary>
        private void ConnectAndRegister()
        {
            webBrowser.DocumentText = HTMLBuilder.BlankHTML;
            StartBusyAnimation(Strings.RegisteringOnlineWait);

            if (RegistrationAccess.Instance.IsConnected)
            {
                ThreadPool.QueueUserWorkItem(new WaitCallback(Register));
            }
            else
            {
                RegistrationAccess.Instance.ConnectedCompleted += new EventHandler(this.registerProductKey_ConnectedCompleted);
                RegistrationAccess.Instance.Connect();
            }
        }

        /// <summary>
        /// Pairs with StopBusyAnimation: the status text, the animation and the navigation controls
        /// always change together.
        /// </summary>
        private void StartBusyAnimation(string statusMessage)
        {
            this.textBoxStatusMessage.Text = statusMessage;
            this.controlBusyAnimation.StartAnimation();
            EnableNavigationControls(false);
        }

        private void StopBusyAnimation()
        {
            this.textBoxStatusMessage.Clear();
            this.controlBusyAnimation.StopAnimation();
            EnableNavigationControls(true);
        }

        /// <summary>
        /// An empty message blanks the browser; otherwise the single message is wrapped in a
        /// one-item list for the HTML builder.
        /// </summary>
        private void DisplayInstructionText(string message)
        {
            if (string.IsNullOrEmpty(message))
            {
                webBrowser.DocumentText = HTMLBuilder.BlankHTML;
            }
            else
            {
                List<string> list = new List<string>();
                list.Add(message);
                webBrowser.DocumentText = HTMLBuilder.BuildInstructionHTML(list, null);
            }
        }

        private void DisplayInstructionHTML(string html)
        {
            if (string.IsNullOrEmpty(html))
            {
                webBrowser.DocumentText = HTMLBuilder.BlankHTML;
            }
            else
            {
                webBrowser.DocumentText = html;
            }
        }

        /// <summary>
        /// The clock case depends on TamperData.ClockFault; results not listed fall to the default
        /// message, which asks the user to register again.
        /// </summary>
        private string GetErrorMessage(RegistrationAccess.RegistrationResult result)
        {
            switch (result)
            {
                case RegistrationAccess.RegistrationResult.Success:
                    return Strings.RegistrationSuccessful;

                case RegistrationAccess.RegistrationResult.AppIdMismatch:
                    return string.Format(Strings.AppIdMismatch, RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"), AppConfig.Instance.CustomerServicePhoneNumber);

                case RegistrationAccess.RegistrationResult.NonTransferrable:
                    return Strings.OwnerRegistrationFailed;

                case RegistrationAccess.RegistrationResult.FailedToCommunicateOverClock:
                    {
                        if (TamperData.Instance.ClockFault)
                        {
                            return string.Format(Strings.FormatRegistrationClockError, AppConfig.Instance.CustomerServicePhoneNumber);
                        }
                        else
                        {
                            return Strings.ClockWarning;
                        }
                    }

                case RegistrationAccess.RegistrationResult.FailedToCommunicateWithComputerClockOver24Hours:
                    return string.Format("{0} {1}", Strings.ConnectionClosed, Strings.ClickRegisterAgain);

                case RegistrationAccess.RegistrationResult.InvalidProductKey:
                    return string.Format(Strings.FormatInvalidProductKey, RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"), AppConfig.Instance.CustomerServicePhoneNumber);

                case RegistrationAccess.RegistrationResult.InUseByOther:
                    return string.Format(Strings.FormatToolIdInUse, AppConfig.Instance.CustomerServicePhoneNumber);

                case RegistrationAccess.RegistrationResult.KeyAlreadyUsed:
                    return string.Format(Strings.FormatProductKeyAlreadyRegistered, RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"), AppConfig.Instance.CustomerServicePhoneNumber);

                default:
                    return string.Format("{0} {1}", Strings.OnlineRegistrationUnknownError, Strings.ClickRegisterAgain);
            }
        }

        /// <summary>
        /// Runs once the form is visible: resets the busy state, syncs the helper with the boxes,
        /// then restores the section and caret captured in ShowView; an unknown section index falls
        /// back to the first box.
        /// </summary>
        private void Form_Shown(object sender, EventArgs e)
        {
            StopBusyAnimation();
            SaveProductKey();
            TextBox codeTextBox = GetTextBoxFromSectionIndex(currentSectionIndex);
            codeTextBox.Focus();
            codeTextBox.SelectionStart = currentSectionSelectionStart;
        }

        /// <summary>
        /// Setting Text in DisplayProductKey raises this handler again for each box whose text
        /// changes, so pasting ends up re-saving the key and re-checking whether it is complete.
        /// </summary>
        private void textBoxProductKey_TextChanged(object sender, EventArgs e)
        {
            HandlePaste(sender as TextBox);
            SaveProductKey();
            EnableRegisterButtons(IsProductKeyComplete());
        }

        /// <summary>
        /// For example, with section 1 (length 5) holding "ABCDE" and the caret at 5, typing F is
        /// swallowed; backspace is always let through.
        /// </summary>
        private void textBoxProductKey_KeyPress(object sender, KeyPressEventArgs e)
        {
            DisplayInstructionText(string.Empty);

            TextBox textBoxCurrentSection = sender as TextBox;
            int sectionLength = codeEntryHelper.GetSectionLength(Convert.ToInt32(textBoxCurrentSection.Tag));

            if (e.KeyChar != '\b' && textBoxCurrentSection.Text.Length >= sectionLength)
            {
                if (textBoxCurrentSection.SelectionStart < sectionLength)
                {
                    textBoxCurrentSection.Text.Remove(sectionLength - 1);
                }
                else
                {
                    e.Handled = true;
                    return;
                }
            }
            
            // Character 22 is the control character Ctrl+V produces, so it is passed to paste
            // handling instead of the character filter.
            if (e.KeyChar == (char)22)
            {
                HandlePaste(sender as TextBox);
                return;
            }

            // Enter and backspace are exempt from the filter; any other invalid character is
            // blocked and an error message is shown in the browser.
            if (e.KeyChar != '\b' 
                && e.KeyChar != '\r' 
                && !CodeEntryHelper.IsValidChar(e.KeyChar, false))
            {
                e.Handled = true;
                DisplayInstructionText(Strings.InvalidCharacter);
            }
        }
        
        /// <summary>
        /// Enter is skipped so that pressing it does not reformat the key or move the caret.
        /// </summary>
        private void textBoxProductKey_KeyUp(object sender, KeyEventArgs e)
        {
            // Not enter
            if (e.KeyCode != Keys.Return)
            {
                HandleUserEdit(sender as TextBox, e);
            }
        }
        
        /// <summary>
        /// FormatCodeText may move the caret to another section, so it updates sectionIndex and
        /// selectionStart by ref; focus then follows to that box and position.
        /// </summary>
        private void HandleUserEdit(TextBox textBoxCurrentSection, KeyEventArgs e)
        {
            int sectionIndex = Convert.ToInt32(textBoxCurrentSection.Tag);
            int selectionStart = textBoxCurrentSection.SelectionStart;

            codeEntryHelper.FormatCodeText(textBoxCurrentSection.Text, ref sectionIndex, ref selectionStart, e.KeyCode == Keys.Back);

            DisplayProductKey();

            TextBox codeTextBox = GetTextBoxFromSectionIndex(sectionIndex);
            codeTextBox.Focus();
            codeTextBox.SelectionStart = selectionStart;
        }
        
        /// <summary>
        /// Invalid text only shows a message; a single character is left to normal editing; text of
        /// the full key length in the first box is split across every section; otherwise the helper
        /// decides whether the text fits the section.
        /// </summary>
        private void HandlePaste(TextBox textBox)
        {
            if (!CodeEntryHelper.AreAllCharactersValid(textBox.Text, false))
            {
                DisplayInstructionText(Strings.InvalidCharacter);
                return;
            }

            if (textBox.Text.Length > 1)
            {
                int sectionIndex = Convert.ToInt32(textBox.Tag);

                // If all sections pasted
                if (sectionIndex == 0 && textBox.Text.Length == Config.Instance.ProductKeyLength)
                {
                    codeEntryHelper.SetCode(textBox.Text);
                    DisplayProductKey();
                }
                else if (codeEntryHelper.SetCode(sectionIndex, textBox.Text))
                {
                    DisplayProductKey();
                }
            }
        }

        private void buttonBack_Click(object sender, EventArgs e)
        {
            this.DialogResult = DialogResult.No;
        }

        /// <summary>
        /// Disables back and online registration right away so a second click cannot start another
        /// attempt before the busy state takes over.
        /// </summary>
        private void RegisterOnline_Click(object sender, EventArgs e)
        {
            SaveProductKey();

            this.backArrow.Enabled = false;
            this.buttonRegisterOnline.Enabled = false;
            ConnectAndRegister();
        }

        /// <summary>
        /// The key is stored in Settings before closing with Abort, which makes ShowView open the
        /// activation code form.
        /// </summary>
        private void RegisterOffline_Click(object sender, EventArgs e)
        {
            SaveProductKey();

            Settings.Instance.ProductKey = codeEntryHelper.GetCode();

            this.DialogResult = DialogResult.Abort;
        }

        #endregion

        #region Private methods
        /// <summary>
        /// Return the correct textbox given the section index.
        /// </summary>
        /// <param name="sectionIndex">The section index.</param>
        /// <returns>A textbox whose tag value is the section index that was passed in.</returns>
        private TextBox GetTextBoxFromSectionIndex(int sectionIndex)
        {
            switch (sectionIndex)
            {
                case 0:
                    return this.textBoxProductKey0;

                case 1:
                    return this.textBoxProductKey1;

                case 2:
                    return this.textBoxProductKey2;

                default:
                    return this.textBoxProductKey0;
            }
        }

        private void LoadProductKey()
        {
            codeEntryHelper.SetCode(Settings.Instance.ProductKey);
        }

        /// <summary>
        /// Expects CodeSectionArray to hold at least three entries, one per box.
        /// </summary>
        private void DisplayProductKey()
        {
            string[] sectionArray = codeEntryHelper.CodeSectionArray;

            textBoxProductKey0.Text = sectionArray[0];
            textBoxProductKey1.Text = sectionArray[1];
            textBoxProductKey2.Text = sectionArray[2];
        }

        /// <summary>
        /// The capacity of 3 matches the three boxes; order must follow the section index stored in
        /// each Tag.
        /// </summary>
        private void SaveProductKey()
        {
            List<string> sectionList = new List<string>(3);

            sectionList.Add(this.textBoxProductKey0.Text);
            sectionList.Add(this.textBoxProductKey1.Text);
            sectionList.Add(this.textBoxProductKey2.Text);

            codeEntryHelper.SetCode(sectionList);
        }

        /// <summary>
        /// Call the registration access layer to register a product key.
        /// </summary>
        private void Register(object state)
        {
            // Runs on a thread-pool thread; the handler is subscribed before the call starts so
            // its completion event is received.
            RegistrationAccess.Instance.RegisteredCompleted += new EventHandler(registrationAccess_RegisteredCompleted);
            RegistrationAccess.Instance.RegisterProductKey(ProductKey);
        }

        private bool IsProductKeyComplete()
        {
            return codeEntryHelper.IsCodeComplete();
        }
        #endregion

        #region Interface
        // 4 X 5 X 4
        static readonly CodeEntryHelper codeEntryHelper = new CodeEntryHelper(new int[] { 4, 5, 4 });
        #endregion
    }

}
