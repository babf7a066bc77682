using System;
using System.Xml;
using System.Xml.Serialization;
using System.IO;
using Dorvodor.Registration.Common;
using System.Collections.Generic;

namespace Dorvodor.Registration.API
{
	/// <summary>
	/// Represents the contents of the encrypted Config file.
	/// </summary>
	public class Config
	{
		/// <summary>
		/// Serialized set of configuration data. These are the fields/values that
		/// are actually held inside the encrypted file.
		/// </summary>
		private readonly Fields fields;

		/// <summary>
		/// Singleton instance. Use .Instance to access.
		/// </summary>
		private static Config instance;

		/// <summary>
		/// Hashtable-ish object containinng the required fields. Populated from the string
		/// in the serialized Config file.
		/// </summary>
		private SortedList<string, object> requiredFieldsList;

		/// <summary>
		/// Constructor. Thread-safe.
		/// </summary>
		private Config()
		{
			// Load our fields
			XmlDocument xmldoc = XmlEncryption.Decrypt(Paths.Instance.GetConfigPath());

			XmlSerializer serializer = new XmlSerializer(typeof(Fields));
			// Unlike AppConfig.Load, there is no existence check here, so any failure reading the
			// file surfaces from the constructor through Instance.
			using (MemoryStream memStream = new MemoryStream())
			{
				xmldoc.Save(memStream);
				// Save leaves the stream at its end. This rewind is required before deserializing.
				memStream.Seek(0, SeekOrigin.Begin);

				this.fields = serializer.Deserialize(memStream) as Fields;
			}

			// Populate our list of required fields
			this.requiredFieldsList = new SortedList<string, object>();
			foreach (string field in this.RequiredFields)
			{
				// Names are added untrimmed, so "email, City" stores " City". A name that appears
				// twice makes Add throw, and construction fails.
				this.requiredFieldsList.Add(field, null);
			}
		}

		/// <summary>
		/// Returns the singleton instance of the this class. Thread-safe.
		/// </summary>
		public static Config Instance
		{
			get
			{
				// Created on first access. If the constructor throws, instance stays null and the
				// next access retries.
				if (instance == null)
				{
					instance = new Config();
				}

				return instance;
			}
		}

		/// <summary>
		/// Returns the length of the product key (ex: ABC1C-34511-CC67) which is
		/// needed to obtain an on-line registration credit card. This is needed simply
		/// to validate if the user-provided value is the same length as the expected
		/// product key or not.
		/// </summary>
		public int ProductKeyLength
		{
			get
			{
				return fields.productKeyLength;
			}
		}

		/// <summary>
		/// Returns the length of the activation code (ex: 376A7-44CD3-EA448-3137B-D08E6-1BC97-FEE00)
		/// that's received from an on-line registration credit card. This is needed simply
		/// to validate if the user-provided value is the same length as the expected
		/// activation code or not.
		/// </summary>
		public int ActivationCodeLength
		{
			get
			{
				return fields.activationCodeLength;
			}
		}

		/// <summary>
		/// Returns the URL to the registration web site, in case one is needed.
		/// </summary>
		public string RegistrationWebsiteUrl
		{
			get
			{
				string url = fields.registrationWebsiteUrl;
				if (string.IsNullOrEmpty(url) == true)
				{
					url = "https://registration.vendor.example";
				}

				return url;
			}
		}

		/// <summary>
		/// Returns the URL to the registration web services .asmx, in case some are needed. Defaults to
		/// https://registration.vendor.example/en/sws/
		/// </summary>
		public string RegistrationWebserviceUrl
		{
			get
			{
				string url = fields.registrationWebserviceUrl;
				if (string.IsNullOrEmpty(url) == true)
				{
					// The Fields initializer covers an element that is absent from the file. This
					// fallback applies only when the file gives an empty value.
					url = "https://registration.vendor.example/en/sws/";
				}

				return url;
			}
		}

		/// <summary>
		/// Returns a list of the database fields marked as "required" when the object-model
		/// is about to write to them. The list is not sorted so that special, custom sorting
		/// algorithms can arrange the list according to presentation or other importance.
		/// </summary>
		public string[] RequiredFields
		{
			get
			{
				// Names are returned in file order and unsorted. A new array is built on each
				// call.
				return fields.requiredFields.Split(',');
			}
		}
		
		/// <summary>
		/// Returns TRUE if the given field is considered to be one of the required fields
		/// to successfully obtain an activation code.
		/// </summary>
		/// <param name="fieldId">field name to look for</param>
		/// <returns>flag indicating whether the field is required</returns>
		public bool IsRequiredField(string fieldId)
		{
			if (string.IsNullOrEmpty(fieldId) == false)
			{
				// The lookup is case-sensitive, so "Email" does not match "email".
				return this.requiredFieldsList.ContainsKey(fieldId);
			}
			return false;
		}

		#region Fields
		/// <summary>
		/// Serializable data fields from inside the encrypted Config file. These
		/// are the fields/values that are actually held inside the Config file. The public 
		/// properties of this class return the information stored in this storage class.
		/// </summary>
		public class Fields
		{
			/// <summary>
			/// XmlSerializer keeps these initial values for any element that the file omits.
			/// </summary>
			public string registrationWebsiteUrl = "https://registration.vendor.example";
			public string registrationWebserviceUrl = "https://registration-dev.vendor.example/en/sws/";
			public string requiredFields = "email,CompanyName,Contact,Address1,City,State,Zip,Country,Phone1";
			public int productKeyLength = 13;
			public int activationCodeLength = 31;
		}
		#endregion
	}
}
