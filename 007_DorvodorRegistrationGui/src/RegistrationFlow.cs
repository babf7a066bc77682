using System.Globalization;
using System.IO;
using System.Threading;
using Dorvodor.Registration.API;
using Dorvodor.Registration.Common;

namespace Dorvodor.Registration.Gui
{
    /// <summary>
    /// The registration state behind the wizards. A registration is valid only as the registration
    /// service last answered (the status and activation code Settings keeps, matched by the
    /// TamperData record); nothing here makes one valid.
    /// </summary>
    internal static class RegistrationFlow
    {
        /// <summary>The UI culture the caller had before the stored language was applied.</summary>
        private static CultureInfo callerCulture;

        /// <summary>
        /// Points Paths at the product's folders and stores the product in Settings. Throws
        /// DirectoryNotFoundException when the product's folder was never installed.
        /// </summary>
        public static void Initialize(int appId, int majorVersion, int minorVersion)
        {
            Paths.Initialize(appId);
            string appFolder = Paths.Instance.GetFolderPath(Paths.Folder.App);
            if (!Directory.Exists(appFolder))
            {
                throw new DirectoryNotFoundException(appFolder);
            }

            Settings.Instance.AppId = appId;
            Settings.Instance.MajorVersion = majorVersion;
            Settings.Instance.MinorVersion = minorVersion;
        }

        /// <summary>
        /// Reads the product's configuration and tamper record (FileNotFoundException or
        /// DirectoryNotFoundException when they are missing) and applies the stored language.
        /// </summary>
        public static void InitializeRegistration()
        {
            AppConfig.Instance.Load();
            // Config reads its file when first used: a missing one throws here, not mid-wizard.
            Config config = Config.Instance;
            TamperData.Instance.Load();

            callerCulture = Thread.CurrentThread.CurrentUICulture;
            if (!string.IsNullOrEmpty(Settings.Instance.Language))
            {
                Thread.CurrentThread.CurrentUICulture = new CultureInfo(Settings.Instance.Language);
            }
        }

        /// <summary>True when the tamper record holds the stored activation code and no clock fault.</summary>
        public static bool ValidateSecurityCode()
        {
            return !TamperData.Instance.ClockFault
                && TamperData.Instance.IsRegistrationValid(Settings.Instance.AppId, Settings.Instance.ActivationCode);
        }

        /// <summary>Re-reads the registration after a wizard: valid, and its security code too.</summary>
        public static bool ConfirmRegistrationValid()
        {
            return RegistrationValid && !TamperData.Instance.ClockFault;
        }

        /// <summary>True for a code the registration service issued to this registration.</summary>
        public static bool IsActivationCodeAccepted(string activationCode)
        {
            return RegistrationValid && activationCode == Settings.Instance.ActivationCode;
        }

        /// <summary>
        /// The code handed to the caller of a validated run: the issued activation code folded into
        /// 64 bits (FNV-1a); 0 while the registration is not valid.
        /// </summary>
        public static ulong ClientChallengCode
        {
            get
            {
                if (!ConfirmRegistrationValid())
                {
                    return 0;
                }

                ulong code = 14695981039346656037;
                foreach (char c in Settings.Instance.ActivationCode)
                {
                    code = (code ^ c) * 1099511628211;
                }
                return code;
            }
        }

        /// <summary>The registration service last reported the licence valid and issued its code.</summary>
        public static bool RegistrationValid
        {
            get
            {
                ActivationStatus status = Settings.Instance.LicenseActivationStatus;
                // IsRegistrationValid refuses an empty code: a code the service never issued.
                return (status == ActivationStatus.Valid || status == ActivationStatus.ExpirationWarning)
                    && TamperData.Instance.IsRegistrationValid(Settings.Instance.AppId, Settings.Instance.ActivationCode);
            }
        }

        public static bool LicenseExpired
        {
            get { return Settings.Instance.LicenseActivationStatus == ActivationStatus.Expired; }
        }

        /// <summary>Ends a run that did not validate: the caller's UI culture comes back.</summary>
        public static void Cleanup()
        {
            if (callerCulture != null)
            {
                Thread.CurrentThread.CurrentUICulture = callerCulture;
            }
        }
    }
}
