/*
 * Drives the registration GUI end to end under xUnit. Product installs a test product once per run
 * and can start a local registration service on the address it reserved. Each test scripts a user
 * through UiRunner's OnTick, which is given the open form and fills fields or clicks buttons.
 * Because the handler is called more than once, each one guards its steps with flags. The tests
 * then check labels, page text, the message boxes UiRunner answered, and the state left in
 * Settings, TamperData and the access singletons. Parallel runs are turned off because every test
 * shares these singletons and one service address.
 */
using System;
using System.IO;
using System.Net;
using System.Reflection;
using System.Windows.Forms;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;
using Dorvodor.Registration.Tests;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Dorvodor.Registration.Gui.Tests
{
    /// <summary>
    /// The product as its installer leaves it (AppConfig and config files made with the library's
    /// own Encrypt, a fresh tamper record), the registration service address on a free loopback
    /// port, and RegistrationWizard.Initialize done as the host does it.
    /// </summary>
    internal static class Product
    {
        /// <summary>
        /// The id of the installed test product. A test passes a different id to stand for a
        /// product that was never installed.
        /// </summary>
        public const int AppId = 0x7007;
        /// <summary>
        /// Set once, in the static constructor, to a free loopback address, so the config file and
        /// StartService agree on it.
        /// </summary>
        public static readonly string ServiceAddress;

        static Product()
        {
            ServiceAddress = ProductFiles.FreeServiceAddress();
            // The AppConfig lists cultures, then culture and phone pairs; with English chosen,
            // every expected message quotes 1-800-555-0107. The 24-hour setback limits are why a
            // last clock time 48 hours ahead counts as a setback. The key length of 13 matches the
            // test key "ABCD23456EFGH".
            ProductFiles.Install(AppId,
                "<Fields><availableCultures>en,fr</availableCultures>" +
                "<customerServicePhoneList>en,1-800-555-0107,fr,1-800-555-0108</customerServicePhoneList>" +
                "<productName>Gui Test Product</productName><connectedClockErrorLimitMinutes>10</connectedClockErrorLimitMinutes>" +
                "<startupClockSetbackHoursLimit>24</startupClockSetbackHoursLimit>" +
                "<runtimeClockSetbackHoursLimit>24</runtimeClockSetbackHoursLimit><subscription>true</subscription></Fields>",
                "<Fields><registrationWebserviceUrl>" + ServiceAddress + "</registrationWebserviceUrl>" +
                "<requiredFields>email</requiredFields><productKeyLength>13</productKeyLength></Fields>");
            // Reading the address back through Config shows that the installed, encrypted config
            // file loads as written.
            Assert.Equal(ServiceAddress, Config.Instance.RegistrationWebserviceUrl);

            // Runs once per test run, before any test touches the wizard, just as a host would at
            // start-up.
            RegistrationWizard.Initialize(AppId, 1, 5);
        }

        /// <summary>A freshly installed tamper record, the clocks right and English chosen.</summary>
        public static void Fresh()
        {
            // A fresh tamper record for each test keeps clock faults and setback counts from
            // leaking between tests.
            ProductFiles.InstallTamperFile();
            // English makes the resource strings match the English texts the tests assert.
            Settings.Instance.Language = "en";
            SetLastClockTime(DateTime.Now);
        }

        /// <summary>The latest clock time the product has seen (as a later start-up or the service would record it).</summary>
        public static void SetLastClockTime(DateTime time)
        {
            // The setter is not public, so reflection is used to place the recorded clock time
            // ahead of or at the current time.
            typeof(Settings).GetProperty("LastClockTime", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(Settings.Instance, time);
        }

        public static HttpListener StartService()
        {
            // The returned listener is disposed by the tests' using blocks, which stops the
            // service.
            return RegistrationServiceStandIn.Program.Start(ServiceAddress);
        }
    }

    public class RegistrationGuiTests
    {
        /// <summary>
        /// xUnit creates a new instance for each test, so each test gets its own runner and message
        /// list. Yes answers every message box, including the wizard's quit question.
        /// </summary>
        private readonly UiRunner ui = new UiRunner() { Answer = DialogResult.Yes };

        public RegistrationGuiTests()
        {
            // Reading ServiceAddress forces Product's static constructor to install and initialise
            // the product before Fresh runs.
            Assert.NotNull(Product.ServiceAddress);
            Product.Fresh();
        }

        [Fact]
        public void RunWalksLanguageProductKeyAndBothRegistrationsToTheRefusals()
        {
            // result starts true so that only RegistrationWizard.Run's return can make the
            // assertion of false pass.
            bool registered = false, offline = false, result = true;
            // This flips when the online registration finishes, so the next visit to
            // FormProductKey is treated as the refusal page.
            RegistrationAccess.Instance.RegisteredCompleted += (s, e) => registered = true;
            string language = null, refusal = null, activation = null;

            // The path is language, key, online refusal, offline, activation code, then Cancel,
            // which brings up the quit question.
            ui.OnTick = form =>
            {
                if (form is FormLanguage && language == null)
                {
                    UiRunner.Find<ComboBox>(form, "comboBoxLanguage").SelectedIndex = 0;
                    language = UiRunner.Find<Label>(form, "labelInstructions").Text;
                    UiRunner.Click(form, "nextArrow");
                }
                else if (form is FormProductKey && !registered && UiRunner.Find<TextBox>(form, "textBoxProductKey0").Text.Length == 0)
                {
                    UiRunner.Find<TextBox>(form, "textBoxProductKey0").Text = "ABCD23456EFGH";
                    UiRunner.Click(form, "buttonRegisterOnline");
                }
                else if (form is FormProductKey && registered && !offline && UiRunner.Find<WebBrowser>(form, "webBrowser").DocumentText.Contains("is not valid"))
                {
                    offline = true;
                    refusal = UiRunner.Find<WebBrowser>(form, "webBrowser").DocumentText;
                    // After a refusal, Register Online remains enabled so the user can try again.
                    Assert.True(UiRunner.Find<Button>(form, "buttonRegisterOnline").Enabled);
                    UiRunner.Click(form, "buttonRegisterOffline");
                }
                else if (form is FormActivationCode && activation == null)
                {
                    UiRunner.Find<TextBox>(form, "textBoxActivationCode").Text = "ABCDE-FGHJK-LMNPQ";
                    UiRunner.Click(form, "buttonActivate");
                    activation = UiRunner.Find<Label>(form, "labelResult").Text;
                    // Cancelling the activation step makes the wizard ask whether to quit; the
                    // answer Yes ends Run with false.
                    form.DialogResult = DialogResult.Cancel;
                }
            };
            using (Product.StartService())
            {
                ui.Run(() => result = RegistrationWizard.Run());
            }

            Assert.False(result);
            Assert.Equal("Please select your language:", language);
            Assert.Equal("ABCD23456EFGH", Settings.Instance.ProductKey);
            Assert.Equal(RegistrationAccess.RegistrationResult.InvalidProductKey, RegistrationAccess.Instance.RegistrationResultProperty);
            Assert.Contains(">The Product Key is not valid. Please check it, or call customer service at 1-800-555-0107.<", refusal);
            Assert.Equal("The Activation Code was not accepted. Please check it, or call customer service at 1-800-555-0107.", activation);
            // Exactly one message box appeared during the whole walk, the quit question.
            Assert.Equal(new[] { "Registration is not complete. Do you want to quit?" }, ui.Messages);
            Assert.False(RegistrationWizard.RegistrationValid);
        }

        [Fact]
        public void ProductKeyIsTypedAcrossItsSectionsOrPastedAndRefusesZeroOneIAndO()
        {
            string[] typed = null, pasted = null;
            // refusedTyped starts true and is ANDed over the four characters, so any one character
            // that is accepted makes it false.
            bool refusedTyped = true, refusedPasted = false;
            ui.OnTick = form =>
            {
                if (!(form is FormProductKey) || typed != null)
                {
                    return;
                }
                TextBox[] boxes = new TextBox[3];
                for (int i = 0; i < 3; i++)
                {
                    boxes[i] = UiRunner.Find<TextBox>(form, "textBoxProductKey" + i);
                    boxes[i].Text = string.Empty;
                }
                // The private handlers are called directly with made-up event arguments. Because
                // no real keystroke inserts text, the loop below appends each character itself.
                MethodInfo keyPress = typeof(FormProductKey).GetMethod("textBoxProductKey_KeyPress", BindingFlags.NonPublic | BindingFlags.Instance);
                MethodInfo keyUp = typeof(FormProductKey).GetMethod("textBoxProductKey_KeyUp", BindingFlags.NonPublic | BindingFlags.Instance);
                foreach (char c in "01IO")
                {
                    KeyPressEventArgs e = new KeyPressEventArgs(c);
                    keyPress.Invoke(form, new object[] { boxes[0], e });
                    // Each refused character must be marked Handled and must bring up the "Invalid
                    // character" page.
                    refusedTyped &= e.Handled && UiRunner.Find<WebBrowser>(form, "webBrowser").DocumentText.Contains("Invalid character");
                }
                int section = 0;
                foreach (char c in "ABCD23456EFGH")
                {
                    KeyPressEventArgs e = new KeyPressEventArgs(c);
                    keyPress.Invoke(form, new object[] { boxes[section], e });
                    Assert.False(e.Handled);
                    boxes[section].Text += c;
                    // Putting the caret at the end mimics typing before KeyUp runs.
                    boxes[section].SelectionStart = boxes[section].Text.Length;
                    // For capital letters and digits, the Keys value equals the character code;
                    // for example 'A' is 65, which is Keys.A.
                    keyUp.Invoke(form, new object[] { boxes[section], new KeyEventArgs((Keys)c) });
                    // The sections hold 4, 5 and 4 characters, 13 in all. Trace: "ABCD" fills box
                    // 0, "23456" fills box 1, and "EFGH" stays in box 2.
                    if (section < 2 && boxes[section].Text.Length == boxes[section].Text.TrimEnd().Length && boxes[section].Text.Length == (section == 1 ? 5 : 4))
                    {
                        section++;
                    }
                }
                typed = new[] { boxes[0].Text, boxes[1].Text, boxes[2].Text };

                // Thirteen characters pasted into the first box with an 'O' disable Register
                // Online.
                boxes[0].Text = "ABCD2345OEFGH";
                refusedPasted = !UiRunner.Find<Button>(form, "buttonRegisterOnline").Enabled;
                // A valid thirteen-character paste ends up split over the three boxes, as the
                // assertion below checks.
                boxes[0].Text = "ABCD23456EFGH";
                pasted = new[] { boxes[0].Text, boxes[1].Text, boxes[2].Text };
                Assert.True(UiRunner.Find<Button>(form, "buttonRegisterOnline").Enabled);
                form.DialogResult = DialogResult.Cancel;
            };
            // With a null predecessor the step is shown on its own; ShowView returns once the
            // handler sets Cancel.
            ui.Run(() => new FormProductKey(null).ShowView());

            Assert.True(refusedTyped);
            Assert.Equal(new[] { "ABCD", "23456", "EFGH" }, typed);
            Assert.True(refusedPasted);
            Assert.Equal(new[] { "ABCD", "23456", "EFGH" }, pasted);
        }

        [Fact]
        public void InitializeWarnsWhenTheProductWasNeverInstalled()
        {
            try
            {
                // Only the message box text is checked, so the outcome is what the user would see.
                ui.Run(() => RegistrationWizard.Initialize(0x7008, 1, 5));
            }
            finally
            {
                // Pointing Paths and Settings back at the installed product in finally keeps later
                // tests working even if this one fails.
                RegistrationWizard.Initialize(Product.AppId, 1, 5);
            }

            Assert.Equal(new[] { "The product's data folder was not found. Please re-install the application." }, ui.Messages);
        }

        [Fact]
        public void StartupClockSetBackIsCountedAndPastThreeTimesRefused()
        {
            // 48 hours ahead of now is past the 24-hour startup limit, so the clock looks set
            // back.
            Product.SetLastClockTime(DateTime.Now.AddHours(48));
            bool result = true;

            ui.Run(() => result = RegistrationWizard.Run());

            Assert.False(result);
            string prompt = "Your computer's clock has been set back. Please set it to the correct date and time.";
            // Three prompts to reset the clock, then a fourth message saying the software is
            // disabled, which also leaves ClockFault set.
            Assert.Equal(new[] { prompt, prompt, prompt,
                "Your computer's clock was set back. The software is disabled; call customer service at 1-800-555-0107." }, ui.Messages);
            Assert.True(TamperData.Instance.ClockFault);

            // With the clock right again the gate goes on to the wizard.
            Product.SetLastClockTime(DateTime.Now);
            // The second Run must be judged only on its own messages.
            ui.Messages.Clear();
            Form shown = null;
            ui.OnTick = form => { if (shown == null) { shown = form; form.DialogResult = DialogResult.Cancel; } };
            ui.Run(() => result = RegistrationWizard.Run());
            Assert.False(result);
            // Once the clock is right, the first wizard step is the language choice.
            Assert.IsType<FormLanguage>(shown);
            Assert.Equal(new[] { "Registration is not complete. Do you want to quit?" }, ui.Messages);
        }

        [Fact]
        public void RenewActivationCodeAndExpiredLicenseAreRefused()
        {
            string activation = null, renewal = null;
            bool renewed = true;
            ui.OnTick = form =>
            {
                if (form is FormActivationCode && activation == null)
                {
                    // When renewing the activation code, this step opens with no back arrow.
                    Assert.False(UiRunner.Find<Control>(form, "backArrow").Visible);
                    UiRunner.Find<TextBox>(form, "textBoxActivationCode").Text = "ABCDE-FGHJK-LMNPQ";
                    UiRunner.Click(form, "buttonActivate");
                    activation = UiRunner.Find<Label>(form, "labelResult").Text;
                    form.DialogResult = DialogResult.Cancel;
                }
                else if (form is FormExpired && renewal == null)
                {
                    // An empty string marks the click as done; the next branch reads the result
                    // once Renew Online is enabled again.
                    renewal = string.Empty;
                    UiRunner.Click(form, "buttonRenewOnline");
                }
                else if (form is FormExpired && UiRunner.Find<Button>(form, "buttonRenewOnline").Enabled)
                {
                    renewal = UiRunner.Find<Label>(form, "labelResult").Text;
                    form.DialogResult = DialogResult.Cancel;
                }
            };
            using (Product.StartService())
            {
                ui.Run(() =>
                {
                    RegistrationWizard.RenewActivationCode();
                    // Both renewals run in one UI session, one after the other.
                    renewed = RegistrationWizard.RenewExpiredLicense();
                });
            }

            Assert.Equal("The Activation Code was not accepted. Please check it, or call customer service at 1-800-555-0107.", activation);
            Assert.Equal("Your license could not be validated. Call customer service at 1-800-555-0107.", renewal);
            Assert.False(renewed);
        }

        [Fact]
        public void UpdateChecksReportTheServicesRefusal()
        {
            string updater = null, wizardStep = null;
            ui.OnTick = form =>
            {
                // The updater dialog shows its text in a label, and the wizard step shows it as a
                // web page.
                string text = form is FormUpdateSoftware ? UiRunner.Find<Label>(form, "labelStatus").Text
                    : form is FormCheckForUpdates ? UiRunner.Find<WebBrowser>(form, "webBrowser").DocumentText : null;
                if (text != null && text.Contains("An error occurred"))
                {
                    if (form is FormUpdateSoftware)
                    {
                        updater = text;
                        UiRunner.Click(form, "buttonClose");
                    }
                    else
                    {
                        wizardStep = text;
                        UiRunner.Click(form, "buttonCancel");
                    }
                }
            };
            using (Product.StartService())
            {
                ui.Run(() =>
                {
                    // Not registered: a check that must be registered shows nothing.
                    SoftwareUpdater.CheckForUpdates(true);
                    Assert.Null(updater);
                    SoftwareUpdater.CheckForUpdates(true, false);
                    // Each ShowView returns the next step, and null ends the loop.
                    for (IWizardView view = new FormCheckForUpdates(null); view != null; view = view.ShowView())
                    {
                    }
                });
            }

            string refusal = "An error occurred while checking for updates. If the problem persists, call customer service at 1-800-555-0107.";
            Assert.Equal(refusal, updater);
            Assert.Contains(">" + refusal + "<", wizardStep);
            // A refused check must never start an install.
            Assert.False(SoftwareUpdateAccess.Instance.InstallHasStarted);

            // Offline, an update already downloaded is offered for install (Try Again is cancelled
            // once it has stayed two seconds).
            string folder = Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion);
            Directory.CreateDirectory(folder);
            // A version 2.0 file in the current-version folder makes an update look already
            // downloaded.
            new UpdateParameters() { Major = 2, Minor = 0, DownloadFileName = "Setup.exe" }.CreateVersionFile(folder);
            // With the service gone this check marks the product not connected, so the wizard
            // takes its offline workflow.
            SoftwareUpdateAccess.Instance.CheckForUpdates(true);
            bool offered = false;
            DateTime? tryAgainSince = null;
            ui.OnTick = form =>
            {
                if (!(form is FormCheckForUpdates))
                    return;
                if (UiRunner.Find<Button>(form, "buttonYes").Visible
                    && UiRunner.Find<WebBrowser>(form, "webBrowser").DocumentText.Contains("A software update is ready to install. Install it now?"))
                {
                    offered = true;
                    UiRunner.Click(form, "buttonNo");
                }
                else if (UiRunner.Find<Button>(form, "buttonTryAgain").Visible
                         && (tryAgainSince = tryAgainSince ?? DateTime.Now) < DateTime.Now.AddSeconds(-2))
                {
                    UiRunner.Click(form, "buttonCancel");
                }
            };
            ui.Run(() =>
            {
                for (IWizardView view = new FormCheckForUpdates(null); view != null; view = view.ShowView())
                {
                }
            });
            // Deleting the folder keeps the staged update out of other tests.
            Directory.Delete(folder, true);
            Assert.False(RegistrationAccess.Instance.IsConnected);
            Assert.True(offered);
        }

        [Fact]
        public void DeactivationIsDeclinedByTheService()
        {
            string answer = null;
            ui.OnTick = form =>
            {
                if (form is FormDeactivate && answer == null)
                {
                    // The dialog title is the product name followed by "License Deactivation".
                    Assert.Equal("Gui Test Product License Deactivation", form.Text);
                    UiRunner.Click(form, "buttonDeactivate");
                    answer = UiRunner.Find<Label>(form, "labelResult").Text;
                    UiRunner.Click(form, "buttonClose");
                }
            };
            using (Product.StartService())
            {
                ui.Run(() => DeactivationWizard.Run());
            }

            Assert.Equal("The license was not deactivated. Call customer service at 1-800-555-0107.", answer);
            Assert.False(RegistrationAccess.Instance.DeactivationResult);
        }

        [Fact]
        public void ClockSetBackWhileRunningIsPromptedThreeTimesThenAFault()
        {
            FieldInfo reference = typeof(RegistrationAccess).GetField("runtimeClockReference", BindingFlags.NonPublic | BindingFlags.Instance);
            // A runtime reference 48 hours ahead of now exceeds the 24-hour runtime limit when the
            // time-change handler compares against it.
            reference.SetValue(RegistrationAccess.Instance, DateTime.Now.AddHours(48));
            // The private static handler is called as the system's time-changed event would call
            // it, with a null sender.
            MethodInfo timeChanged = typeof(RegistrationWizard).GetMethod("OnSystemTimeChanged", BindingFlags.NonPublic | BindingFlags.Static);
            try
            {
                ui.Run(() => timeChanged.Invoke(null, new object[] { null, EventArgs.Empty }));
            }
            finally
            {
                // Restoring the reference in finally stops later tests from seeing a setback.
                reference.SetValue(RegistrationAccess.Instance, DateTime.Now);
            }

            string prompt = "Your computer's clock has been set back. Please set it to the correct date and time.";
            // While the program is running, a setback gives three prompts and no fourth message,
            // but still sets ClockFault.
            Assert.Equal(new[] { prompt, prompt, prompt }, ui.Messages);
            Assert.True(TamperData.Instance.ClockFault);
        }
    }
}
