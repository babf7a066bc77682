using System.Collections.Generic;

namespace Dorvodor.Registration.API
{
    /// <summary>
    /// The product's own words for registration items, from AppConfig's registrationTerms
    /// ("ProductKey,Serial Number,ActivationCode,Unlock Code": names and terms alternate).
    /// </summary>
    public class RegistrationTerms
    {
        public enum RegistrationTermKey
        {
            ProductKey,
            ActivationCode
        }

        private static RegistrationTerms instance;

        private readonly Dictionary<string, string> terms = new Dictionary<string, string>();

        private RegistrationTerms()
        {
            string list = AppConfig.Instance.RegistrationTerms;
            if (!string.IsNullOrEmpty(list))
            {
                string[] pairs = list.Split(',');
                for (int i = 0; i + 1 < pairs.Length; i += 2)
                {
                    terms[pairs[i].Trim()] = pairs[i + 1].Trim();
                }
            }
        }

        public static RegistrationTerms Instance
        {
            get
            {
                if (instance == null)
                {
                    instance = new RegistrationTerms();
                }
                return instance;
            }
        }

        /// <summary>
        /// Returns the product's term for the key, or defaultTerm when the product names none.
        /// </summary>
        public string GetTerm(RegistrationTermKey key, string defaultTerm)
        {
            string term;
            return terms.TryGetValue(key.ToString(), out term) && term.Length > 0 ? term : defaultTerm;
        }
    }
}
