namespace Dorvodor.Registration.Gui {
    /// <summary>
    ///   The registration forms' strings, from Strings.resx (a string resource class as
    ///   ResGen writes it; one property a key).
    /// </summary>
    internal class Strings {

        private static global::System.Resources.ResourceManager resourceMan;

        private static global::System.Globalization.CultureInfo resourceCulture;

        internal Strings() {
        }

        internal static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(resourceMan, null)) {
                    resourceMan = new global::System.Resources.ResourceManager("Dorvodor.Registration.Gui.Strings", typeof(Strings).Assembly);
                }
                return resourceMan;
            }
        }

        internal static global::System.Globalization.CultureInfo Culture {
            get { return resourceCulture; }
            set { resourceCulture = value; }
        }

        internal static string ActivationCode { get { return ResourceManager.GetString("ActivationCode", resourceCulture); } }
        internal static string ActivationSuccessful { get { return ResourceManager.GetString("ActivationSuccessful", resourceCulture); } }
        internal static string AntivirusNotBlocking { get { return ResourceManager.GetString("AntivirusNotBlocking", resourceCulture); } }
        internal static string AppIdMismatch { get { return ResourceManager.GetString("AppIdMismatch", resourceCulture); } }
        internal static string CheckingForUpdatesPleaseWait { get { return ResourceManager.GetString("CheckingForUpdatesPleaseWait", resourceCulture); } }
        internal static string ClickRegisterAgain { get { return ResourceManager.GetString("ClickRegisterAgain", resourceCulture); } }
        internal static string ClockSetbackDetected { get { return ResourceManager.GetString("ClockSetbackDetected", resourceCulture); } }
        internal static string ClockWarning { get { return ResourceManager.GetString("ClockWarning", resourceCulture); } }
        internal static string ConnectionClosed { get { return ResourceManager.GetString("ConnectionClosed", resourceCulture); } }
        internal static string DataDirectoryNotFound { get { return ResourceManager.GetString("DataDirectoryNotFound", resourceCulture); } }
        internal static string DeactivatePrompt { get { return ResourceManager.GetString("DeactivatePrompt", resourceCulture); } }
        internal static string DeactivationSuccessful { get { return ResourceManager.GetString("DeactivationSuccessful", resourceCulture); } }
        internal static string DownloadFailed { get { return ResourceManager.GetString("DownloadFailed", resourceCulture); } }
        internal static string DownloadingUpdate { get { return ResourceManager.GetString("DownloadingUpdate", resourceCulture); } }
        internal static string FileError { get { return ResourceManager.GetString("FileError", resourceCulture); } }
        internal static string FirewallNotBlocking { get { return ResourceManager.GetString("FirewallNotBlocking", resourceCulture); } }
        internal static string FormatActivationCodeInstructions { get { return ResourceManager.GetString("FormatActivationCodeInstructions", resourceCulture); } }
        internal static string FormatActivationCodeNotAccepted { get { return ResourceManager.GetString("FormatActivationCodeNotAccepted", resourceCulture); } }
        internal static string FormatDeactivationRefused { get { return ResourceManager.GetString("FormatDeactivationRefused", resourceCulture); } }
        internal static string FormatErrorCheckingUpdates { get { return ResourceManager.GetString("FormatErrorCheckingUpdates", resourceCulture); } }
        internal static string FormatExpirationWarning { get { return ResourceManager.GetString("FormatExpirationWarning", resourceCulture); } }
        internal static string FormatInvalidProductKey { get { return ResourceManager.GetString("FormatInvalidProductKey", resourceCulture); } }
        internal static string FormatLicenseExpired { get { return ResourceManager.GetString("FormatLicenseExpired", resourceCulture); } }
        internal static string FormatMajorSoftwareUpgradeAvailable { get { return ResourceManager.GetString("FormatMajorSoftwareUpgradeAvailable", resourceCulture); } }
        internal static string FormatProductKeyAlreadyRegistered { get { return ResourceManager.GetString("FormatProductKeyAlreadyRegistered", resourceCulture); } }
        internal static string FormatProductKeyInstructions { get { return ResourceManager.GetString("FormatProductKeyInstructions", resourceCulture); } }
        internal static string FormatRegistrationClockError { get { return ResourceManager.GetString("FormatRegistrationClockError", resourceCulture); } }
        internal static string FormatRegistrationError { get { return ResourceManager.GetString("FormatRegistrationError", resourceCulture); } }
        internal static string FormatRenewalSuccessful { get { return ResourceManager.GetString("FormatRenewalSuccessful", resourceCulture); } }
        internal static string FormatToolIdInUse { get { return ResourceManager.GetString("FormatToolIdInUse", resourceCulture); } }
        internal static string FormatValidationFailed { get { return ResourceManager.GetString("FormatValidationFailed", resourceCulture); } }
        internal static string InstallFailed { get { return ResourceManager.GetString("InstallFailed", resourceCulture); } }
        internal static string InstallStarted { get { return ResourceManager.GetString("InstallStarted", resourceCulture); } }
        internal static string InstallUpdatePrompt { get { return ResourceManager.GetString("InstallUpdatePrompt", resourceCulture); } }
        internal static string InvalidCharacter { get { return ResourceManager.GetString("InvalidCharacter", resourceCulture); } }
        internal static string InvalidLicense { get { return ResourceManager.GetString("InvalidLicense", resourceCulture); } }
        internal static string LicenseDeactivation { get { return ResourceManager.GetString("LicenseDeactivation", resourceCulture); } }
        internal static string MissingConfig { get { return ResourceManager.GetString("MissingConfig", resourceCulture); } }
        internal static string MissingSettings { get { return ResourceManager.GetString("MissingSettings", resourceCulture); } }
        internal static string NewSoftwareReadyToDownload { get { return ResourceManager.GetString("NewSoftwareReadyToDownload", resourceCulture); } }
        internal static string NoUpdatesAvailable { get { return ResourceManager.GetString("NoUpdatesAvailable", resourceCulture); } }
        internal static string OnlineRegistrationUnknownError { get { return ResourceManager.GetString("OnlineRegistrationUnknownError", resourceCulture); } }
        internal static string OwnerRegistrationFailed { get { return ResourceManager.GetString("OwnerRegistrationFailed", resourceCulture); } }
        internal static string PCConnectedToInternet { get { return ResourceManager.GetString("PCConnectedToInternet", resourceCulture); } }
        internal static string PleaseCheckFollowing { get { return ResourceManager.GetString("PleaseCheckFollowing", resourceCulture); } }
        internal static string PromptForUpdateCheck { get { return ResourceManager.GetString("PromptForUpdateCheck", resourceCulture); } }
        internal static string RegisteringOnlineWait { get { return ResourceManager.GetString("RegisteringOnlineWait", resourceCulture); } }
        internal static string Registration { get { return ResourceManager.GetString("Registration", resourceCulture); } }
        internal static string RegistrationError { get { return ResourceManager.GetString("RegistrationError", resourceCulture); } }
        internal static string RegistrationNotCompletePrompt { get { return ResourceManager.GetString("RegistrationNotCompletePrompt", resourceCulture); } }
        internal static string RegistrationSuccessful { get { return ResourceManager.GetString("RegistrationSuccessful", resourceCulture); } }
        internal static string ResetClockToCorrectTime { get { return ResourceManager.GetString("ResetClockToCorrectTime", resourceCulture); } }
        internal static string SelectLanguage { get { return ResourceManager.GetString("SelectLanguage", resourceCulture); } }
        internal static string SoftwareLicenseInvalid { get { return ResourceManager.GetString("SoftwareLicenseInvalid", resourceCulture); } }
        internal static string UnableConnect { get { return ResourceManager.GetString("UnableConnect", resourceCulture); } }
        internal static string Warning { get { return ResourceManager.GetString("Warning", resourceCulture); } }
    }
}
