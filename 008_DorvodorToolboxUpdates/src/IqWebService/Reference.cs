// The client side of the service reference to the update service (IIQService.cs holds the
// contract): the data contracts the contract names and the client for "IqWebService.IIQService".
using System;
using System.Runtime.Serialization;
using System.ServiceModel;

namespace Dorvodor.Toolbox.Updates.IqWebService
{
    /// <summary>
    /// The contract name and namespace must match the service's, or DataContractSerializer won't
    /// map the reply's elements onto these members. ToolboxUpdateService copies each item into a
    /// ToolboxUpdateFile.
    /// </summary>
    [DataContract(Name = "manifestItem", Namespace = "http://schemas.datacontract.org/2004/07/IqWebService")]
    public class manifestItem
    {
        [DataMember]
        public string destination { get; set; }

        [DataMember]
        public string filename { get; set; }

        [DataMember]
        public string link { get; set; }

        /// <summary>
        /// Converted with ToLocalTime by ToolboxUpdateService before being handed to callers.
        /// </summary>
        [DataMember]
        public DateTime modifiedDate { get; set; }
    }

    /// <summary>
    /// Declares only a contract name and namespace, with no members.
    /// </summary>
    [DataContract(Name = "RegisteredApp", Namespace = "http://schemas.datacontract.org/2004/07/IqWebService")]
    public class RegisteredApp
    {
    }

    [DataContract(Name = "AppGuideItem", Namespace = "http://schemas.datacontract.org/2004/07/IqWebService")]
    public class AppGuideItem
    {
    }

    [DataContract(Name = "LogoItem", Namespace = "http://schemas.datacontract.org/2004/07/IqWebService")]
    public class LogoItem
    {
    }

    [DataContract(Name = "CloudItem", Namespace = "http://schemas.datacontract.org/2004/07/IqWebService")]
    public class CloudItem
    {
    }

    public class IQServiceClient : ClientBase<IIQService>
    {
        /// <summary>
        /// Forwards to the channel. The manifest arrives through the out parameter, and the
        /// returned int is a status that ToolboxUpdateService accepts only when it is 0.
        /// </summary>
        public int GetManifest(out manifestItem[] updates, int productID, DateTime date)
        {
            return Channel.GetManifest(out updates, productID, date);
        }
    }
}
