/*
 * Typed SOAP client for the registration web service, plus the three answer types it returns. Each
 * method passes its operation name and an argument array, in the service's parameter order, to the
 * base class's Invoke, then casts element 0 of the returned array, which holds the operation's
 * return value. Invoke throws WebException when the service can't be reached and SoapException
 * when it answers with a fault; RegistrationData catches these.
 */
using System;
using System.Web.Services;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace Dorvodor.Registration.API.RegistrationService
{
    /// <summary>
    /// Client proxy of the registration web service (SOAP 1.1 over HTTP). Its address is the
    /// Dorvodor_Registration_API_RegistrationService_RegistrationService setting until a caller
    /// sets Url.
    /// </summary>
    [WebServiceBinding(Name = "RegistrationServiceSoap", Namespace = RegistrationService.ServiceNamespace)]
    public class RegistrationService : SoapHttpClientProtocol
    {
        public const string ServiceNamespace = "http://vendor.example/sws/";

        /// <summary>
        /// RegistrationData builds a new instance for each call and overwrites Url with Config's
        /// address, so for its calls this default is replaced.
        /// </summary>
        public RegistrationService()
        {
            this.Url = Properties.Settings.Default.Dorvodor_Registration_API_RegistrationService_RegistrationService;
        }

        /// <summary>
        /// The SOAPAction is ServiceNamespace followed by the operation name, and Invoke finds the
        /// calling method by the name string, so the string and the C# method name must stay equal.
        /// </summary>
        [SoapDocumentMethod(ServiceNamespace + "GetServerTime", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public DateTime GetServerTime()
        {
            // An empty argument array sends a request with no parameters;
            // RegistrationAccess.Connect converts the returned time to local time.
            return (DateTime)this.Invoke("GetServerTime", new object[0])[0];
        }

        [SoapDocumentMethod(ServiceNamespace + "RegisterProductKey", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public registration RegisterProductKey(int appId, string productKey)
        {
            return (registration)this.Invoke("RegisterProductKey", new object[] { appId, productKey })[0];
        }

        [SoapDocumentMethod(ServiceNamespace + "ValidateRegistration", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public validation ValidateRegistration(int appId, string productKey, string activationCode)
        {
            return (validation)this.Invoke("ValidateRegistration", new object[] { appId, productKey, activationCode })[0];
        }

        [SoapDocumentMethod(ServiceNamespace + "RenewLicense", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public validation RenewLicense(int appId, string productKey, string activationCode)
        {
            return (validation)this.Invoke("RenewLicense", new object[] { appId, productKey, activationCode })[0];
        }

        [SoapDocumentMethod(ServiceNamespace + "Deactivate", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public bool Deactivate(int appId, string productKey, string activationCode)
        {
            return (bool)this.Invoke("Deactivate", new object[] { appId, productKey, activationCode })[0];
        }

        [SoapDocumentMethod(ServiceNamespace + "GetUpdates", RequestNamespace = ServiceNamespace, ResponseNamespace = ServiceNamespace)]
        public update GetUpdates(int appId, int majorVersion, string productKey)
        {
            // Returns the newest release for the major version; RegistrationData turns a
            // WebException from this call into null but lets a SoapException through.
            return (update)this.Invoke("GetUpdates", new object[] { appId, majorVersion, productKey })[0];
        }
    }

    /// <summary>
    /// Answer to RegisterProductKey: result names a RegistrationAccess.RegistrationResult.
    /// </summary>
    [XmlType(Namespace = RegistrationService.ServiceNamespace)]
    public class registration
    {
        /// <summary>
        /// Name of a RegistrationAccess.RegistrationResult member; RegistrationAccess parses it
        /// with Enum.Parse, which throws on any other text.
        /// </summary>
        public string result;
        public string activationCode;
        public DateTime expirationDate;
    }

    /// <summary>
    /// Answer to ValidateRegistration and RenewLicense: status names an ActivationStatus.
    /// </summary>
    [XmlType(Namespace = RegistrationService.ServiceNamespace)]
    public class validation
    {
        /// <summary>
        /// Name of an ActivationStatus member, parsed by KeepValidation; Failed clears the stored
        /// activation code.
        /// </summary>
        public string status;
        public string activationCode;
        public DateTime expirationDate;
    }

    /// <summary>
    /// The newest release of the product's major version.
    /// </summary>
    [XmlType(Namespace = RegistrationService.ServiceNamespace)]
    public class update
    {
        public string url;
        public string version;
        /// <summary>
        /// Nullable, so an answer can leave it without a value.
        /// </summary>
        public bool? majorUpdateAvailable;
        public string MajorUpdateMessage;
    }
}
