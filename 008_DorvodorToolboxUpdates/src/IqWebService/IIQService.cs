namespace Dorvodor.Toolbox.Updates.IqWebService {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(ConfigurationName="IqWebService.IIQService")]
    public interface IIQService {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetUser", ReplyAction="http://tempuri.org/IIQService/GetUserResponse")]
        int GetUser(
                    out string fullName, 
                    out string companyName, 
                    out string address1, 
                    out string address2, 
                    out string city, 
                    out string state, 
                    out string zip, 
                    out string phone, 
                    out string email, 
                    out string country, 
                    out byte isActive, 
                    string userId, 
                    int deviceSerialNumber, 
                    short deviceProductID, 
                    string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetDeviceStatus", ReplyAction="http://tempuri.org/IIQService/GetDeviceStatusResponse")]
        int GetDeviceStatus(out int statusFlags, out string ownerUserId, int deviceSerialNumber, short deviceProductId, string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/RegisterDevice", ReplyAction="http://tempuri.org/IIQService/RegisterDeviceResponse")]
        int RegisterDevice(
                    int deviceSerialNumber, 
                    short deviceProductId, 
                    string userId, 
                    string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/VerifyLoaner", ReplyAction="http://tempuri.org/IIQService/VerifyLoanerResponse")]
        int VerifyLoaner(
                    int deviceSerialNumber, 
                    short deviceProductId, 
                    string key, 
                    string businessPartnerCode);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/CreateUserNormal", ReplyAction="http://tempuri.org/IIQService/CreateUserNormalResponse")]
        int CreateUserNormal(out string userId, string companyName, string country, string fullName, string address1, string address2, string city, string state, string zip, string phone, string email, int deviceSerialNumber, short deviceProductID, string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/UpdateUser", ReplyAction="http://tempuri.org/IIQService/UpdateUserResponse")]
        int UpdateUser(
                    string userId, 
                    string companyName, 
                    string fullName, 
                    string address1, 
                    string address2, 
                    string city, 
                    string state, 
                    string zip, 
                    string country, 
                    string phone, 
                    string email, 
                    int deviceSerialNumber, 
                    short deviceProductID, 
                    string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GenerateActivationCode", ReplyAction="http://tempuri.org/IIQService/GenerateActivationCodeResponse")]
        int GenerateActivationCode(out string activationCode, int deviceSerialNumber, short deviceProductId, string productKey, string key, string userId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/IdentifyApplication", ReplyAction="http://tempuri.org/IIQService/IdentifyApplicationResponse")]
        int IdentifyApplication(out string appPartNumber, out short appId, out byte appMajorVersion, out byte appMinorVersion, out string appDescription, out string appStatus, string productKey, int deviceSerialNumber, short deviceProductID, string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetRegisteredApps", ReplyAction="http://tempuri.org/IIQService/GetRegisteredAppsResponse")]
        int GetRegisteredApps(out Dorvodor.Toolbox.Updates.IqWebService.RegisteredApp[] regApps, int deviceSerialNumber, short deviceProductID, string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetApplicationStart", ReplyAction="http://tempuri.org/IIQService/GetApplicationStartResponse")]
        int GetApplicationStart(out System.DateTime applicationStartDate, string activationCode);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/authenticateUser", ReplyAction="http://tempuri.org/IIQService/authenticateUserResponse")]
        int authenticateUser(string userID, string password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/createUser", ReplyAction="http://tempuri.org/IIQService/createUserResponse")]
        int createUser(out string userID, string newUserID, string password, string companyName, string country, string fullName, string address1, string address2, string city, string state, string zip, string phone, string email);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetManifest", ReplyAction="http://tempuri.org/IIQService/GetManifestResponse")]
        int GetManifest(out Dorvodor.Toolbox.Updates.IqWebService.manifestItem[] updates, int productID, System.DateTime date);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetAppGuideManifest", ReplyAction="http://tempuri.org/IIQService/GetAppGuideManifestResponse")]
        int GetAppGuideManifest(out Dorvodor.Toolbox.Updates.IqWebService.AppGuideItem[] AppGuides, int ProductId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetLogoManifest", ReplyAction="http://tempuri.org/IIQService/GetLogoManifestResponse")]
        int GetLogoManifest(out Dorvodor.Toolbox.Updates.IqWebService.LogoItem[] Logos, int ProductId);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/updatePassword", ReplyAction="http://tempuri.org/IIQService/updatePasswordResponse")]
        int updatePassword(string userID, string password, string newPassword);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/getServerTime", ReplyAction="http://tempuri.org/IIQService/getServerTimeResponse")]
        System.DateTime getServerTime();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/getWSVer", ReplyAction="http://tempuri.org/IIQService/getWSVerResponse")]
        string getWSVer();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/getWSStatus", ReplyAction="http://tempuri.org/IIQService/getWSStatusResponse")]
        string getWSStatus();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/resetPassword", ReplyAction="http://tempuri.org/IIQService/resetPasswordResponse")]
        int resetPassword(string userID, int deviceSerialNumber, short deviceProductID, string key);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/getActivationCodeForAppID", ReplyAction="http://tempuri.org/IIQService/getActivationCodeForAppIDResponse")]
        string getActivationCodeForAppID(string productKey, string toolID, string applicationID, string appSerialNumber, string encryptionKey);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetAHQ", ReplyAction="http://tempuri.org/IIQService/GetAHQResponse")]
        int GetAHQ(string AHQ1, string AHQ2, string Command);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetRCDetails", ReplyAction="http://tempuri.org/IIQService/GetRCDetailsResponse")]
        string GetRCDetails(string ToolId, string ProductKey);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/SetRCDetails", ReplyAction="http://tempuri.org/IIQService/SetRCDetailsResponse")]
        string SetRCDetails(string ToolId, string ProductKey, string Username, string Auth);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/AddSummaryReport", ReplyAction="http://tempuri.org/IIQService/AddSummaryReportResponse")]
        string AddSummaryReport(string Auth, string Name, string Report);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/DeviceAddSummaryReport", ReplyAction="http://tempuri.org/IIQService/DeviceAddSummaryReportResponse")]
        string DeviceAddSummaryReport(string Name, string Report);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/LogSoftwareInstallation", ReplyAction="http://tempuri.org/IIQService/LogSoftwareInstallationResponse")]
        int LogSoftwareInstallation(int ProductId, int SerialNumber, int AppId, int Major, int Minor, int Build, int Revision, string Type);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/TrialDaysRemaining", ReplyAction="http://tempuri.org/IIQService/TrialDaysRemainingResponse")]
        int TrialDaysRemaining(string ToolId, int AppId, int Major);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IIQService/GetCloudItems", ReplyAction="http://tempuri.org/IIQService/GetCloudItemsResponse")]
        int GetCloudItems(out Dorvodor.Toolbox.Updates.IqWebService.CloudItem[] Items, string ItemType);
    }
}
