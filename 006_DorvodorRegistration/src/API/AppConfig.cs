using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Xml;
using System.Xml.Serialization;
using Dorvodor.Registration.Common;

namespace Dorvodor.Registration.API
{
	/// <summary>
	/// Global configuration object that holds data pertinent to every application that
	/// uses the API. The values are configured by Dorvodor as they see fit.
	/// </summary>
	public class AppConfig
	{
		/// <summary>
		/// Default number of days for the nag period, after the warning period is over.
		/// </summary>
		private const int DefaultNagPeriodLengthDays = 60;

		/// <summary>
		/// Serialized set of configuration data. These are the fields/values that
		/// are actually held inside the encrypted file.
		/// </summary>
		private Fields fields;

		/// <summary>
		/// Mapping of language/country codes to customer service phone numbers.
		/// </summary>
		private SortedList<string, string> customerServicePhoneList;

		/// <summary>
		/// Singleton instance. Use .Instance to access.
		/// </summary>
		private static AppConfig instance;

		/// <summary>
		/// Constructor. Thread-safe.
		/// </summary>
		private AppConfig()
		{
			fields = new Fields();

			// In the Windows Forms designer the usage mode is Designtime, so the encrypted file is
			// not read there and every property returns the empty Fields defaults. Load throws
			// when the file is missing, which would otherwise break the designer.
			if (LicenseManager.UsageMode == LicenseUsageMode.Runtime)
			{
				this.Load();
			}
		}

		/// <summary>
		/// Returns the singleton instance of the this class. Thread-safe.
		/// </summary>
		public static AppConfig Instance
		{
			get
			{
				// The instance is created on first access. If Load throws inside the constructor,
				// the exception reaches the caller and instance stays null, so the next access
				// tries to load again.
				if (instance == null)
				{
					instance = new AppConfig();
				}

				return instance;
			}
		}

		/// <summary>
		/// Returns the name of the product. This name is used to generate the local database
		/// on the customer's machine, as well as being displayed in numerous places.
		/// </summary>
		public string ProductName
		{
			get
			{
				string value = fields.productName;
				// A null or empty name both fall back to this value. Because the name also names
				// the local database, changing the fallback changes which database is opened.
				if (string.IsNullOrEmpty(value) == true)
				{
					value = "Dorvodor Software";
				}

				return value;
			}
		}

		/// <summary>
		/// Returns all the cultures/locales that are supported in this product.
		/// </summary>
		public string[] AvailableCultures
		{
			get
			{
				// The split does not trim, so "en-US, fr-FR" yields " fr-FR" with a leading space.
				// The availableCultures element must be present in the file, because a missing
				// element leaves the value null and Split then throws.
				return fields.availableCultures.Split(',');
			}
		}

		/// <summary>
		/// Returns the E-mail address for product's customer service.
		/// </summary>
		public string CustomerServiceEmail
		{
			get
			{
				return fields.customerServiceEmail;
			}
		}

		/// <summary>
		/// Returns the FAX number for product's customer service.
		/// </summary>
		public string CustomerServiceFax
		{
			get
			{
				return fields.customerServiceFax;
			}
		}

		/// <summary>
		/// Returns the back color of the application. This isn't used in the API, but it IS
		/// used by graphical applications that can use it to configure the background of form
		/// objects. The color is returned as a string that can be used to create a Color object
		/// like this -- C#: Color.FromName(colorString), VB: Color.FromName(colorString).
		/// <br/>
		/// The color returned defaults to "Control" if not explicitely set in the AppConfig file.
		/// </summary>
		public string BackColor
		{
			get
			{
				string value = fields.backColor;
				// Only null falls back to "Control". An empty element is returned as an empty
				// string.
				if (value == null)
				{
					value = "Control";
				}
				return value;
			}
		}

		/// <summary>
		/// Returns a flag that indicates whether any active Form objects should
		/// be forcefully terminated upon product decommissioning.
		/// </summary>
		public bool CloseOnDecommission
		{
			get
			{
				return fields.closeOnDecommission;
			}
		}

		/// <summary>
		/// Returns a flag that indicates whether the EXTERNAL FILES should be
		/// backed up to a specified location before new files are installed.
		/// </summary>
		public bool BackupPreviousInstall
		{
			get
			{
				return fields.backupPreviousInstall;
			}
		}

		/// <summary>
		/// Returns the maximum number of minutes the system clock can be in error 
		/// relative to the Dorvodor server data on the web in order for the 
		/// program to continue to run. Errors that are less are ignored.
		/// </summary>
		public int ConnectedClockErrorLimitMinutes
		{
			get
			{
				// This is 0 when the element is absent from the file.
				return fields.connectedClockErrorLimitMinutes;
			}
		}

		/// <summary>
		/// Returns the maximum number of hours the system clock can be set back on 
		/// program startup relative to the last recorded time information on the Client
		/// in order for the program to continue to run. Errors that are less are ignored.
		/// </summary>
		public int StartupClockSetbackHoursLimit
		{
			get
			{
				return fields.startupClockSetbackHoursLimit;
			}
		}

		/// <summary>
		/// Returns the maximum number of hours the system clock can be set back relative to
		/// the operationally derived system clock, in order for the program to continue running.
		/// </summary>
		public int RuntimeClockSetbackHoursLimit
		{
			get
			{
				return fields.runtimeClockSetbackHoursLimit;
			}
		}

		/// <summary>
		/// Returns the phone number for the Dorvodor Customer Support Center based
		/// on the language choice the customer has selected. Thread-safe.
		/// </summary>
		public string CustomerServicePhoneNumber
		{
			get
			{
				// Whatever Settings.Instance.Language holds is used as the lookup key. It must
				// match a key in the phone list exactly.
				return GetCustomerServicePhoneNumber(Settings.Instance.Language);
			}
		}

		/// <summary>
		/// Returns the length of the warning period in terms of days. During this
		/// period of time, customers will receive warning messages stating they should
		/// register their product. Once the warning period is over, the product should
		/// not function at all.
		/// </summary>
		public int WarningPeriodLengthDays
		{
			get
			{
				return fields.warningPeriodLengthDays;
			}
		}

		/// <summary>
		/// Returns the length of the nag period in terms of days. This is the period
		/// of time AFTER the warning period is over; the period of time when the application
		/// goes into "Limited" functionality mode and the customer is likely to no longer
		/// be able to use the application.
		/// <br/>
		/// If the value is not explicitely set in the AppConfig file, then the
		/// default for the period is 60 days.
		/// </summary>
		public int NagPeriodLengthDays
		{
			get
			{
				// Zero stands for an element that is absent from the file. The default is written
				// back into fields, so later reads skip this check. The file cannot set zero; a
				// zero becomes 60.
				if (fields.nagPeriodLengthDays == 0)
				{
					fields.nagPeriodLengthDays = DefaultNagPeriodLengthDays;
				}
				return fields.nagPeriodLengthDays;
			}
		}

        /// <summary>
        /// Returns the HTML decumentation for Registration Terms and Conditions.
        /// </summary>
        internal string RegistrationTerms
        {
            get
            {
                return fields.registrationTerms;
            }
        }

		/// <summary>
		/// Returns TRUE if this is a subscription-based application.
		/// </summary>
		public bool Subscription
		{
			get
			{
				return fields.subscription;
			}
		}

		/// <summary>
		/// Loads the AppConfig file from disk, decrypts the contents and populates this object.
		/// </summary>
		/// <exception cref="FileNotFoundException">in case the config file was never installed with the application</exception>
		/// <exception cref="XmlException">in case the config file was not a valid xml documemt</exception>
		/// <exception cref="InvalidOperationException">in case an internal error occurs while reading the config file; related files like license.dat may be absent</exception>
		/// <exception cref="UnauthorizedAccessException">in case unable to modify some files because of read-only or similar flags</exception>
		public void Load()
		{
			// The file is checked before decryption so that a missing file produces the reinstall
			// message.
			if (File.Exists(Paths.Instance.GetAppConfigPath()) == false)
			{
				throw new FileNotFoundException("AppConfig file not found. Please re-install the application.");
			}

			// Decrypt the AppConfig file and copy its contents into an object
			XmlDocument xmldoc = XmlEncryption.Decrypt(Paths.Instance.GetAppConfigPath());

			/*
			The Fields object holds the actual data. Below, we take the decrypted XmlDocument, save its content
			to memory, rewind it, and deserialize it into a Fields object,
			*/
			XmlSerializer serializer = new XmlSerializer(typeof(Fields));

			using (MemoryStream memStream = new MemoryStream())
			{
				xmldoc.Save(memStream);
				// Save leaves the stream positioned at its end. Without this rewind the serializer
				// would find no data and throw.
				memStream.Seek(0, SeekOrigin.Begin);

				// This replaces every value at once. The phone list cached by
				// LoadCustomerServicePhoneList is not rebuilt, so calling Load again does not
				// change lookups that have already been cached.
				this.fields = serializer.Deserialize(memStream) as Fields;
			}
		}

		/// <summary>
		/// Loads the lists stored as a big chunk-o-string inside the configuration and stores
		/// them as a List object for later use. Thread-safe.
		/// </summary>
		private void LoadCustomerServicePhoneList()
		{
			// The list is built once, on the first lookup, and reused afterwards.
			if (this.customerServicePhoneList == null)
			{
				// Build a list of language/country code to phone number mappings
				this.customerServicePhoneList = new SortedList<string, string>();

				// Split comma-delimited string into pairs of language/number values to be put into the list
				string[] pairs = fields.customerServicePhoneList.Split(',');
				// The string alternates keys and values. For example "en,111,fr,222" splits into 4
				// items and gives the pairs (en,111) and (fr,222). A repeated key makes Add throw
				// an ArgumentException, which the caller catches.
				for (int i = 0; i < pairs.GetLength(0); i += 2)
				{
					this.customerServicePhoneList.Add(pairs[i], pairs[i + 1]);
				}
			}
		}

		/// <summary>
		/// Given a string representing the language code (culture name, for example "en"), this
		/// method will return appropriate the Dorvodor customer service phone number. If the value
		/// for the language code is not found, the default value for the appropriate phone number.
		/// <br/>
		/// If the value is not found anywhere in the file, then the value 1-800-555-0100 is returned.
		/// </summary>
		/// <param name="languageCode">a string representing the language code (culture name) the customer has selected</param>
		/// <returns>appropriate phone number for the given language code</returns>
		private string GetCustomerServicePhoneNumber(string languageCode)
		{
			// This default is returned for a null or empty code, for a code missing from the list,
			// and for any failure while the list is built.
			string phoneNumber = "1-800-555-0100";

			if (string.IsNullOrEmpty(languageCode) == false)
			{
				try
				{
					this.LoadCustomerServicePhoneList();

					// The indexer throws KeyNotFoundException for a missing key. It matches
					// case-sensitively, so "US" does not find "us". The catch below keeps the
					// default number.
					phoneNumber = this.customerServicePhoneList[languageCode];
				}
				catch
				{
					// Value for languageCode was not found in the file...
					if (string.IsNullOrEmpty(phoneNumber) == true)
					{
						phoneNumber = "1-800-555-0100";
					}
				}
			}

			return phoneNumber;
		}

		#region Fields
		/// <summary>
		/// Serializable data fields from inside the encrypted AppConfig file. These
		/// are the fields/values that are actually held inside the file. The public 
		/// properties of this class return the informationa stored in this storage class.
		/// </summary>
		public class Fields
		{
			/// <summary>
			/// XmlSerializer matches these public fields to XML elements by exact name, and the
			/// root element must be "Fields". Renaming a field stops existing files from supplying
			/// its value.
			/// </summary>
			public string availableCultures = null;
			public string customerServicePhoneList = null;
			public string registrationTerms = null;
			public string customerServiceEmail = null;
			public string customerServiceFax = null;
			public string invalidRegistrationMessage = null;
			public string backColor = null;
			public bool closeOnDecommission = false;
			public string productName = null;
			public bool backupPreviousInstall = false;
			public int connectedClockErrorLimitMinutes = 0;
			public int startupClockSetbackHoursLimit = 0;
			public int runtimeClockSetbackHoursLimit = 0;
			public int warningPeriodLengthDays = 0;
			public int nagPeriodLengthDays = 0;
			public bool subscription = false;
		}
		#endregion
	}
}
