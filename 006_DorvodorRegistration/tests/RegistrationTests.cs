/*
 * xUnit tests that run the registration library against encrypted product files and a registration
 * service on a local loopback port. Product's static constructor installs the AppConfig and config
 * files, checks that Config reads the chosen address back, and seeds Settings with the app id and
 * version 1.5. Each test's constructor reads Product.ServiceAddress, which forces that setup to
 * run first. The tests share singletons and files, so the assembly attribute turns off parallel
 * runs, and service tests wait on events because the library answers on pool threads.
 */
using System;
using System.IO;
using System.Net;
using System.Threading;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Dorvodor.Registration.Tests
{
    /// <summary>
    /// The product as its installer leaves it: AppConfig and config files made with the library's
    /// own Encrypt, the service address on a free loopback port, the stand-in started per test.
    /// </summary>
    internal static class Product
    {
        public const int AppId = 0x6006;
        public static readonly string ServiceAddress;

        static Product()
        {
            // FreeServiceAddress binds port 0 to get a free loopback port and then releases it, so
            // the service can bind that port later.
            ServiceAddress = ProductFiles.FreeServiceAddress();
            // The AppConfig XML names no nag period, and the first test expects 60 days; the
            // 10-minute and 24-hour limits are the ones the clock checks below run against.
            ProductFiles.Install(AppId,
                "<Fields><availableCultures>en,fr</availableCultures>" +
                "<customerServicePhoneList>en,1-800-555-0101,fr,1-800-555-0102</customerServicePhoneList>" +
                "<registrationTerms>ProductKey,Tool Key</registrationTerms><productName>Test Product</productName>" +
                "<connectedClockErrorLimitMinutes>10</connectedClockErrorLimitMinutes>" +
                "<startupClockSetbackHoursLimit>24</startupClockSetbackHoursLimit>" +
                "<runtimeClockSetbackHoursLimit>24</runtimeClockSetbackHoursLimit><subscription>true</subscription></Fields>",
                "<Fields><registrationWebserviceUrl>" + ServiceAddress + "</registrationWebserviceUrl>" +
                "<requiredFields>email,Contact</requiredFields><productKeyLength>13</productKeyLength></Fields>");
            Assert.Equal(ServiceAddress, Config.Instance.RegistrationWebserviceUrl);

            // Each setter saves the settings file; major version 1 is below the version 2 file
            // written in the disk-update test.
            Settings.Instance.AppId = AppId;
            Settings.Instance.MajorVersion = 1;
            Settings.Instance.MinorVersion = 5;
        }

        public static HttpListener StartService()
        {
            return RegistrationServiceStandIn.Program.Start(ServiceAddress);
        }

        public static void Wait(ManualResetEvent done)
        {
            // Waits at most 20 seconds for a pool-thread callback and fails the test with "no
            // answer" if none comes.
            Assert.True(done.WaitOne(TimeSpan.FromSeconds(20)), "no answer");
        }
    }

    public class RegistrationTests
    {
        public RegistrationTests()
        {
            Assert.NotNull(Product.ServiceAddress);
        }

        [Fact]
        public void AppConfigAndConfigReadTheProductsEncryptedFiles()
        {
            // Language is set to fr so that the phone list, which alternates culture and number,
            // yields the fr number.
            AppConfig.Instance.Load();
            Settings.Instance.Language = "fr";

            // The raw file text must not contain the product name, which shows the file on disk is
            // encrypted.
            Assert.DoesNotContain("Test Product", File.ReadAllText(Paths.Instance.GetAppConfigPath()));
            Assert.Equal("Test Product", AppConfig.Instance.ProductName);
            Assert.Equal(new[] { "en", "fr" }, AppConfig.Instance.AvailableCultures);
            Assert.Equal("1-800-555-0102", AppConfig.Instance.CustomerServicePhoneNumber);
            Assert.Equal(60, AppConfig.Instance.NagPeriodLengthDays);
            // registrationTerms names only ProductKey, so the ActivationCode lookup below falls
            // back to the default it is passed.
            Assert.Equal("Tool Key", RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ProductKey, "Product Key"));
            Assert.Equal("Activation Code", RegistrationTerms.Instance.GetTerm(RegistrationTerms.RegistrationTermKey.ActivationCode, "Activation Code"));
            Assert.Equal(13, Config.Instance.ProductKeyLength);
            Assert.True(Config.Instance.IsRequiredField("Contact"));
            Assert.False(Config.Instance.IsRequiredField("City"));
        }

        [Fact]
        public void CodeEntryHelperSplitsAndJoinsAKeyAndRefusesLookalikes()
        {
            // Sections of 4, 5 and 4 characters take a 13-character key, matching productKeyLength
            // 13 in the config.
            CodeEntryHelper helper = new CodeEntryHelper(new[] { 4, 5, 4 });
            helper.SetCode("ABCD23456EFGH");

            Assert.Equal(new[] { "ABCD", "23456", "EFGH" }, helper.CodeSectionArray);
            Assert.Equal("ABCD23456EFGH", helper.GetCode());
            Assert.True(helper.IsCodeComplete());

            helper.SetCode("ABCD2345");
            Assert.False(helper.IsCodeComplete());
            // Each of the six lookalike characters is refused on its own and leaves an otherwise
            // full 13-character code incomplete.
            foreach (char c in "01IOio")
            {
                Assert.False(CodeEntryHelper.IsValidChar(c, false));
                helper.SetCode("ABCD2345" + c + "EFGH");
                Assert.False(helper.IsCodeComplete());
            }
        }

        [Fact]
        public void TamperDataRecordsAClockFaultAndCountsStartupSetbacks()
        {
            ProductFiles.InstallTamperFile();
            // A last clock time 30 hours ahead puts the clock 30 hours back; 30 is over the
            // 24-hour start-up limit, so ClockErrorAtStartup is true.
            Settings.Instance.LastClockTime = DateTime.Now.AddHours(30);

            Assert.True(RegistrationAccess.Instance.ClockErrorAtStartup);
            // The count reports false on the first three setbacks and true on the fourth.
            Assert.False(TamperData.Instance.IncrementStartupClockTamperCount());
            Assert.False(TamperData.Instance.IncrementStartupClockTamperCount());
            Assert.False(TamperData.Instance.IncrementStartupClockTamperCount());
            Assert.True(TamperData.Instance.IncrementStartupClockTamperCount());
            TamperData.Instance.SetClockFault();
            TamperData.Instance.Load();
            Assert.True(TamperData.Instance.ClockFault);

            // 20 hours back is within the 24-hour limit; the last time is still ahead of now, so
            // it is not replaced.
            Settings.Instance.LastClockTime = DateTime.Now.AddHours(20);
            Assert.False(RegistrationAccess.Instance.ClockErrorAtStartup);
        }

        [Fact]
        public void InstallAccessInstallsATamperFileWithoutFault()
        {
            ProductFiles.InstallTamperFile();

            Assert.False(TamperData.Instance.ClockFault);
            // A fresh record holds no registration, so an empty activation code is not valid for
            // the app id.
            Assert.False(TamperData.Instance.IsRegistrationValid(Product.AppId, string.Empty));

            // With the record file deleted, Load reports a clock fault.
            File.Delete(Paths.Instance.GetTamperDataPath());
            TamperData.Instance.Load();
            Assert.True(TamperData.Instance.ClockFault);
        }

        [Fact]
        public void UpdateCheckReachesTheServiceAndReportsItsRefusal()
        {
            RecordingView view = new RecordingView();
            // The wait stays inside the using block so the service is still running while the
            // check runs.
            using (Product.StartService())
            {
                new SoftwareUpdatePresenter(view).CheckForUpdates(true, true);
                Product.Wait(view.Done);
            }

            Assert.Contains("InformCheckingForUpdates", view.Calls);
            // The service's refusal ends in a Fail result, and the stored licence status is
            // Failed.
            Assert.Equal(UpdateResult.UpdateResultCode.Fail, view.Result.ResultCode);
            Assert.Equal(ActivationStatus.Failed, Settings.Instance.LicenseActivationStatus);
        }

        [Fact]
        public void ANewerMajorVersionOnDiskIsOfferedWhenTheServiceIsUnreachable()
        {
            // No service is started here, so the check cannot reach it; the test expects it to
            // offer the 2.0 version file written to disk.
            string folder = Paths.Instance.GetFolderPath(Paths.Folder.CurrentVersion);
            Directory.CreateDirectory(folder);
            UpdateParameters version = new UpdateParameters() { Major = 2, Minor = 0, DownloadFileName = "Setup.exe" };
            version.CreateVersionFile(folder);

            UpdateResult result = SoftwareUpdateAccess.Instance.CheckForUpdates(false);
            Directory.Delete(folder, true);

            Assert.Equal(UpdateResult.UpdateResultCode.ReadyToInstall, result.ResultCode);
        }

        [Fact]
        public void RegistrationValidationAndDeactivationAreRefusedByTheService()
        {
            ProductFiles.InstallTamperFile();
            RegistrationAccess access = RegistrationAccess.Instance;
            ManualResetEvent connected = new ManualResetEvent(false), registered = new ManualResetEvent(false), validated = new ManualResetEvent(false);
            // Starts at Valid so a Failed status after the wait can only come from the
            // ValidatedCompleted handler.
            ActivationStatus status = ActivationStatus.Valid;
            access.ConnectedCompleted += (s, e) => connected.Set();
            access.RegisteredCompleted += (s, e) => registered.Set();
            access.ValidatedCompleted += (s, e) => { status = e.Status; validated.Set(); };

            using (Product.StartService())
            {
                access.Connect();
                Product.Wait(connected);
                Assert.True(access.IsConnected);

                // RegisterProductKey runs on this thread and raises RegisteredCompleted before it
                // returns, so the wait returns at once; an InvalidProductKey answer shows the
                // offset Connect measured passed both clock checks in Register.
                access.RegisterProductKey("ABCD23456EFGH");
                Product.Wait(registered);
                Assert.Equal(RegistrationAccess.RegistrationResult.InvalidProductKey, access.RegistrationResultProperty);

                access.ValidateRegistrationAsync();
                Product.Wait(validated);
                // The Failed answer goes through KeepValidation, which clears the activation code
                // that the final assertions check.
                Assert.Equal(ActivationStatus.Failed, status);

                // A refused deactivation leaves the stored licence state unchanged.
                access.Deactivate();
                Assert.False(access.DeactivationResult);
            }

            Assert.Equal(ActivationStatus.Failed, Settings.Instance.LicenseActivationStatus);
            Assert.Equal(string.Empty, Settings.Instance.ActivationCode);
        }

        /// <summary>Records the presenter's calls in order; Done is set once it shows a result.</summary>
        private class RecordingView : ISoftwareUpdateView
        {
            /// <summary>
            /// Each call appends its name and a space, so assertions use Contains on the whole
            /// string.
            /// </summary>
            public string Calls = string.Empty;
            public UpdateResult Result;
            public readonly ManualResetEvent Done = new ManualResetEvent(false);

            public event EventHandler DisconnectEventsEvent;
            public event EventHandler CancelEvent;
            public event EventHandler StartUpdateEvent;

            public void UpdateButtons(ButtonConfig buttonConfig) { }
            public void ShowView() { Calls += "ShowView "; }
            public void CloseView() { Calls += "CloseView "; }
            public void ShowUpdateAction() { Calls += "ShowUpdateAction "; }
            public void ShowDownload() { Calls += "ShowDownload "; }
            public void PromptToInstallUpdates() { Calls += "PromptToInstallUpdates "; }
            public void UpdateProgress(int percent) { }
            public void InformDownloadComplete() { Calls += "InformDownloadComplete "; }
            public void InformDownloadFailed() { Calls += "InformDownloadFailed "; }
            public void InformInstallStarted(bool startedSuccessfully) { Calls += "InformInstallStarted "; }
            public void InformConnecting() { Calls += "InformConnecting "; }
            public void InformCheckingForUpdates() { Calls += "InformCheckingForUpdates "; }
            /// <summary>
            /// Result is stored before Done is set, so a test that waited on Done reads this call's
            /// result.
            /// </summary>
            public void UpdateControls(UpdateResult updateResult) { Calls += "UpdateControls "; Result = updateResult; Done.Set(); }
        }
    }
}
