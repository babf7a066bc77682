using System;
using System.Net;
using Dorvodor.Registration.API;
using Dorvodor.Registration.API.RegistrationService;

namespace Dorvodor.Registration.Registration
{
    /// <summary>
    /// The calls to the registration web service, at the address the product's config file names.
    /// A call that cannot reach the service marks RegistrationAccess as not connected.
    /// </summary>
    internal class RegistrationData
    {
        private static readonly RegistrationData instance = new RegistrationData();

        public static RegistrationData Instance { get { return instance; } }

        private RegistrationService Service
        {
            get { return new RegistrationService() { Url = Config.Instance.RegistrationWebserviceUrl }; }
        }

        public DateTime GetServerTime()
        {
            return Reach(() => Service.GetServerTime());
        }

        public registration RegisterProductKey(int appId, string productKey)
        {
            return Reach(() => Service.RegisterProductKey(appId, productKey));
        }

        public validation ValidateRegistration()
        {
            return Reach(() => Service.ValidateRegistration(Settings.Instance.AppId, Settings.Instance.ProductKey, Settings.Instance.ActivationCode));
        }

        public bool Deactivate()
        {
            return Reach(() => Service.Deactivate(Settings.Instance.AppId, Settings.Instance.ProductKey, Settings.Instance.ActivationCode));
        }

        /// <summary>
        /// Returns the newest release of the major version, or null when the service can't be
        /// reached. A refusal by the service throws SoapException.
        /// </summary>
        public update GetUpdates(int appId, int majorVersion)
        {
            try
            {
                return Reach(() => Service.GetUpdates(appId, majorVersion, Settings.Instance.ProductKey));
            }
            catch (WebException)
            {
                return null;
            }
        }

        /// <summary>
        /// Asks the service to renew the licence and keeps its answer; unreachable leaves it as is.
        /// </summary>
        public void RenewLicense()
        {
            try
            {
                validation answer = Reach(() => Service.RenewLicense(Settings.Instance.AppId, Settings.Instance.ProductKey, Settings.Instance.ActivationCode));
                RegistrationAccess.Instance.KeepValidation(answer);
            }
            catch (WebException)
            {
            }
        }

        private static T Reach<T>(Func<T> call)
        {
            try
            {
                return call();
            }
            catch (WebException)
            {
                RegistrationAccess.Instance.Disconnected();
                throw;
            }
        }
    }
}
