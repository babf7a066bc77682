using System;
using System.Diagnostics;
using System.Net;
using System.Threading;
using System.Web.Services.Protocols;
using Dorvodor.Registration.API.RegistrationService;
using Dorvodor.Registration.Registration;

namespace Dorvodor.Registration.API
{
    /// <summary>
    /// Client of the registration web service: connect, register a product key, validate and
    /// deactivate, and the clock checks against the service's time. The licence state changes
    /// only on the service's answers.
    /// </summary>
    public class RegistrationAccess
    {
        public enum RegistrationResult
        {
            Success,
            AppIdMismatch,
            NonTransferrable,
            FailedToCommunicateOverClock,
            FailedToCommunicateWithComputerClockOver24Hours,
            InvalidProductKey,
            InUseByOther,
            KeyAlreadyUsed
        }

        public class EventArgsActivationStatus : EventArgs
        {
            private readonly ActivationStatus status;

            public EventArgsActivationStatus(ActivationStatus status)
            {
                this.status = status;
            }

            public ActivationStatus Status { get { return status; } }
        }

        private static RegistrationAccess instance;

        private volatile bool isConnected;

        /// <summary>
        /// Service time less this computer's time, from the last connect.
        /// </summary>
        private TimeSpan serverClockOffset = TimeSpan.Zero;

        /// <summary>
        /// The running clock: a trusted time and the time elapsed since it.
        /// </summary>
        private DateTime runtimeClockReference = DateTime.Now;
        private readonly Stopwatch runtimeClock = Stopwatch.StartNew();

        public event EventHandler ConnectedCompleted;
        public event EventHandler RegisteredCompleted;
        public event EventHandler<EventArgsActivationStatus> ValidatedCompleted;

        private RegistrationAccess()
        {
        }

        public static RegistrationAccess Instance
        {
            get
            {
                if (instance == null)
                {
                    instance = new RegistrationAccess();
                }
                return instance;
            }
        }

        public bool IsConnected { get { return isConnected; } }

        public RegistrationResult RegistrationResultProperty { get; private set; }

        public bool DeactivationResult { get; private set; }

        /// <summary>
        /// True until the nag date that a check without updates set (Settings.RefreshNagDate).
        /// </summary>
        public bool RecentlyCheckedForUpdates
        {
            get { return DateTime.Now < Settings.Instance.NagDate; }
        }

        /// <summary>
        /// True when the clock stands further back than AppConfig's start-up limit from the latest
        /// time seen (here or from the service); otherwise the time is recorded as the latest.
        /// </summary>
        public bool ClockErrorAtStartup
        {
            get
            {
                DateTime now = DateTime.Now;
                if ((int)(Settings.Instance.LastClockTime - now).TotalHours > AppConfig.Instance.StartupClockSetbackHoursLimit)
                {
                    return true;
                }

                if (now > Settings.Instance.LastClockTime)
                {
                    Settings.Instance.LastClockTime = now;
                }
                return false;
            }
        }

        /// <summary>
        /// True when the clock stands further back than AppConfig's run-time limit from the running
        /// clock (the last trusted time plus the time elapsed since).
        /// </summary>
        public bool ClockErrorAtRuntime
        {
            get
            {
                DateTime expected = runtimeClockReference + runtimeClock.Elapsed;
                return (int)(expected - DateTime.Now).TotalHours > AppConfig.Instance.RuntimeClockSetbackHoursLimit;
            }
        }

        /// <summary>
        /// Reaches the service on a pool thread and raises ConnectedCompleted; IsConnected tells how
        /// it went.
        /// </summary>
        public void Connect()
        {
            ThreadPool.QueueUserWorkItem(delegate
            {
                try
                {
                    DateTime serverTime = RegistrationData.Instance.GetServerTime().ToLocalTime();
                    serverClockOffset = serverTime - DateTime.Now;
                    runtimeClockReference = serverTime;
                    runtimeClock.Restart();
                    if (serverTime > Settings.Instance.LastClockTime)
                    {
                        Settings.Instance.LastClockTime = serverTime;
                    }
                    isConnected = true;
                }
                catch (Exception)
                {
                    isConnected = false;
                }

                if (ConnectedCompleted != null)
                {
                    ConnectedCompleted(this, EventArgs.Empty);
                }
            });
        }

        /// <summary>
        /// Registers the key with the service (after Connect), sets RegistrationResultProperty and
        /// raises RegisteredCompleted.
        /// </summary>
        public void RegisterProductKey(string productKey)
        {
            Settings.Instance.ProductKey = productKey;
            RegistrationResultProperty = Register(productKey);

            if (RegisteredCompleted != null)
            {
                RegisteredCompleted(this, EventArgs.Empty);
            }
        }

        private RegistrationResult Register(string productKey)
        {
            TimeSpan clockError = serverClockOffset.Duration();
            if (clockError.TotalHours > 24)
            {
                return RegistrationResult.FailedToCommunicateWithComputerClockOver24Hours;
            }
            if ((int)clockError.TotalMinutes > AppConfig.Instance.ConnectedClockErrorLimitMinutes)
            {
                return RegistrationResult.FailedToCommunicateOverClock;
            }

            registration answer;
            try
            {
                answer = RegistrationData.Instance.RegisterProductKey(Settings.Instance.AppId, productKey);
            }
            catch (WebException)
            {
                return RegistrationResult.FailedToCommunicateWithComputerClockOver24Hours;
            }

            RegistrationResult result = (RegistrationResult)Enum.Parse(typeof(RegistrationResult), answer.result);
            if (result == RegistrationResult.Success)
            {
                KeepValidation(new validation() { status = ActivationStatus.Valid.ToString(), activationCode = answer.activationCode, expirationDate = answer.expirationDate });
            }
            return result;
        }

        /// <summary>
        /// Asks the service for the licence state on a pool thread and raises ValidatedCompleted
        /// with it; unreachable, the stored state stands.
        /// </summary>
        public void ValidateRegistrationAsync()
        {
            ThreadPool.QueueUserWorkItem(delegate
            {
                try
                {
                    KeepValidation(RegistrationData.Instance.ValidateRegistration());
                }
                catch (Exception e) when (e is WebException || e is SoapException)
                {
                }

                if (ValidatedCompleted != null)
                {
                    ValidatedCompleted(this, new EventArgsActivationStatus(Settings.Instance.LicenseActivationStatus));
                }
            });
        }

        /// <summary>
        /// Asks the service to release this computer's licence; DeactivationResult holds its answer.
        /// </summary>
        public void Deactivate()
        {
            try
            {
                DeactivationResult = RegistrationData.Instance.Deactivate();
            }
            catch (Exception e) when (e is WebException || e is SoapException)
            {
                DeactivationResult = false;
            }

            if (DeactivationResult)
            {
                TamperData.Instance.Unregister();
                Settings.Instance.ActivationCode = string.Empty;
                Settings.Instance.LicenseActivationStatus = ActivationStatus.Failed;
            }
        }

        /// <summary>
        /// Keeps the service's answer on the licence in Settings and the tamper record.
        /// </summary>
        internal void KeepValidation(validation answer)
        {
            ActivationStatus status = (ActivationStatus)Enum.Parse(typeof(ActivationStatus), answer.status);
            if (status == ActivationStatus.Failed)
            {
                TamperData.Instance.Unregister();
                Settings.Instance.ActivationCode = string.Empty;
            }
            else if (!string.IsNullOrEmpty(answer.activationCode))
            {
                TamperData.Instance.Register(Settings.Instance.AppId, answer.activationCode);
                Settings.Instance.ActivationCode = answer.activationCode;
                Settings.Instance.ExpirationDate = answer.expirationDate;
            }
            Settings.Instance.LicenseActivationStatus = status;
        }

        internal void Disconnected()
        {
            isConnected = false;
        }
    }
}
