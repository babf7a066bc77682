namespace Dorvodor.Registration.API.Properties
{
	/// <summary>
	/// Default implementation of Settings
	/// </summary>
	[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0")]
	internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase
	{
		private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

		/// <summary>
		/// Default setting
		/// </summary>
		public static Settings Default
		{
			get
			{
				return defaultInstance;
			}
		}

		///<summary>
		/// URL of the registration web service.
		///</summary>
		[global::System.Configuration.ApplicationScopedSettingAttribute()]
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
		[global::System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/sws")]
		public string Dorvodor_Registration_API_RegistrationService_RegistrationService {
			get {
				return ((string)(this["Dorvodor_Registration_API_RegistrationService_RegistrationService"]));
			}
		}
	}
}
