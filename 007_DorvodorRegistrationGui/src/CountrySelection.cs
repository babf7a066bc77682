/*
 * Keeps a fixed table that pairs two-letter country codes with display names taken from
 * CountryNames, built once per instance by the constructor. AllCountries hands out that table in
 * its construction order: US and CA first, then the rest. GetCountryName scans the same table to
 * turn a code back into its name. The array is the only state, and both members read it, so any
 * instance can be used as soon as it is constructed.
 */
#region using

using System;

#endregion

namespace Dorvodor.Registration.Gui
{
    /// <summary> Class to shadow country names to be used multiple times</summary>
    internal class CountrySelection
    {
        #region Fields
        /// <summary> Array representing the selectable countries for formDeactivate</summary>
        private readonly System.Collections.Generic.KeyValuePair<string, string>[] allCountries;
        #endregion

        #region Constructors
        /// <summary>Base constructor, sets up our array of countries</summary>
        public CountrySelection()
        {
            // Each pair holds an upper-case code as Key and the matching CountryNames member as
            // Value. The names are read once, here, so every later lookup on this instance returns
            // those same strings. Array order is the order AllCountries exposes, so US and CA lead
            // the list ahead of the others. A new country needs both a pair here and a
            // CountryNames member. If a code were listed twice, GetCountryName would return the
            // first pair's name and never reach the second.
            this.allCountries = new[]{ new System.Collections.Generic.KeyValuePair<string, string>("US", CountryNames.US),
new System.Collections.Generic.KeyValuePair<string, string>("CA", CountryNames.CA),
new System.Collections.Generic.KeyValuePair<string, string>("AF", CountryNames.AF),
new System.Collections.Generic.KeyValuePair<string, string>("AL", CountryNames.AL),
new System.Collections.Generic.KeyValuePair<string, string>("DZ", CountryNames.DZ),
new System.Collections.Generic.KeyValuePair<string, string>("AS", CountryNames.AS),
new System.Collections.Generic.KeyValuePair<string, string>("AD", CountryNames.AD),
new System.Collections.Generic.KeyValuePair<string, string>("AO", CountryNames.AO),
new System.Collections.Generic.KeyValuePair<string, string>("AI", CountryNames.AI),
new System.Collections.Generic.KeyValuePair<string, string>("AQ", CountryNames.AQ),
new System.Collections.Generic.KeyValuePair<string, string>("AG", CountryNames.AG),
new System.Collections.Generic.KeyValuePair<string, string>("AR", CountryNames.AR),
new System.Collections.Generic.KeyValuePair<string, string>("AM", CountryNames.AM),
new System.Collections.Generic.KeyValuePair<string, string>("AW", CountryNames.AW),
new System.Collections.Generic.KeyValuePair<string, string>("AU", CountryNames.AU),
new System.Collections.Generic.KeyValuePair<string, string>("AT", CountryNames.AT),
new System.Collections.Generic.KeyValuePair<string, string>("AZ", CountryNames.AZ),
new System.Collections.Generic.KeyValuePair<string, string>("BS", CountryNames.BS),
new System.Collections.Generic.KeyValuePair<string, string>("BH", CountryNames.BH),
new System.Collections.Generic.KeyValuePair<string, string>("BD", CountryNames.BD),
new System.Collections.Generic.KeyValuePair<string, string>("BB", CountryNames.BB),
new System.Collections.Generic.KeyValuePair<string, string>("BY", CountryNames.BY),
new System.Collections.Generic.KeyValuePair<string, string>("BE", CountryNames.BE),
new System.Collections.Generic.KeyValuePair<string, string>("BZ", CountryNames.BZ),
new System.Collections.Generic.KeyValuePair<string, string>("BJ", CountryNames.BJ),
new System.Collections.Generic.KeyValuePair<string, string>("BM", CountryNames.BM),
new System.Collections.Generic.KeyValuePair<string, string>("BT", CountryNames.BT),
new System.Collections.Generic.KeyValuePair<string, string>("BO", CountryNames.BO),
new System.Collections.Generic.KeyValuePair<string, string>("BA", CountryNames.BA),
new System.Collections.Generic.KeyValuePair<string, string>("BW", CountryNames.BW),
new System.Collections.Generic.KeyValuePair<string, string>("BR", CountryNames.BR),
new System.Collections.Generic.KeyValuePair<string, string>("BN", CountryNames.BN),
new System.Collections.Generic.KeyValuePair<string, string>("BG", CountryNames.BG),
new System.Collections.Generic.KeyValuePair<string, string>("BF", CountryNames.BF),
new System.Collections.Generic.KeyValuePair<string, string>("BI", CountryNames.BI),
new System.Collections.Generic.KeyValuePair<string, string>("KH", CountryNames.KH),
new System.Collections.Generic.KeyValuePair<string, string>("CM", CountryNames.CM),
new System.Collections.Generic.KeyValuePair<string, string>("CV", CountryNames.CV),
new System.Collections.Generic.KeyValuePair<string, string>("KY", CountryNames.KY),
new System.Collections.Generic.KeyValuePair<string, string>("CF", CountryNames.CF),
new System.Collections.Generic.KeyValuePair<string, string>("CL", CountryNames.CL),
new System.Collections.Generic.KeyValuePair<string, string>("CN", CountryNames.CN),
new System.Collections.Generic.KeyValuePair<string, string>("CO", CountryNames.CO),
new System.Collections.Generic.KeyValuePair<string, string>("CD", CountryNames.CD),
new System.Collections.Generic.KeyValuePair<string, string>("CR", CountryNames.CR),
new System.Collections.Generic.KeyValuePair<string, string>("CI", CountryNames.CI),
new System.Collections.Generic.KeyValuePair<string, string>("HR", CountryNames.HR),
new System.Collections.Generic.KeyValuePair<string, string>("CU", CountryNames.CU),
new System.Collections.Generic.KeyValuePair<string, string>("CY", CountryNames.CY),
new System.Collections.Generic.KeyValuePair<string, string>("CZ", CountryNames.CZ),
new System.Collections.Generic.KeyValuePair<string, string>("DK", CountryNames.DK),
new System.Collections.Generic.KeyValuePair<string, string>("DM", CountryNames.DM),
new System.Collections.Generic.KeyValuePair<string, string>("DO", CountryNames.DO),
new System.Collections.Generic.KeyValuePair<string, string>("EC", CountryNames.EC),
new System.Collections.Generic.KeyValuePair<string, string>("EG", CountryNames.EG),
new System.Collections.Generic.KeyValuePair<string, string>("SV", CountryNames.SV),
new System.Collections.Generic.KeyValuePair<string, string>("GQ", CountryNames.GQ),
new System.Collections.Generic.KeyValuePair<string, string>("EE", CountryNames.EE),
new System.Collections.Generic.KeyValuePair<string, string>("ET", CountryNames.ET),
new System.Collections.Generic.KeyValuePair<string, string>("FO", CountryNames.FO),
new System.Collections.Generic.KeyValuePair<string, string>("FJ", CountryNames.FJ),
new System.Collections.Generic.KeyValuePair<string, string>("FI", CountryNames.FI),
new System.Collections.Generic.KeyValuePair<string, string>("FR", CountryNames.FR),
new System.Collections.Generic.KeyValuePair<string, string>("GF", CountryNames.GF),
new System.Collections.Generic.KeyValuePair<string, string>("PF", CountryNames.PF),
new System.Collections.Generic.KeyValuePair<string, string>("GA", CountryNames.GA),
new System.Collections.Generic.KeyValuePair<string, string>("GM", CountryNames.GM),
new System.Collections.Generic.KeyValuePair<string, string>("GE", CountryNames.GE),
new System.Collections.Generic.KeyValuePair<string, string>("DE", CountryNames.DE),
new System.Collections.Generic.KeyValuePair<string, string>("GH", CountryNames.GH),
new System.Collections.Generic.KeyValuePair<string, string>("GI", CountryNames.GI),
new System.Collections.Generic.KeyValuePair<string, string>("GR", CountryNames.GR),
new System.Collections.Generic.KeyValuePair<string, string>("GL", CountryNames.GL),
new System.Collections.Generic.KeyValuePair<string, string>("GD", CountryNames.GD),
new System.Collections.Generic.KeyValuePair<string, string>("GP", CountryNames.GP),
new System.Collections.Generic.KeyValuePair<string, string>("GU", CountryNames.GU),
new System.Collections.Generic.KeyValuePair<string, string>("GT", CountryNames.GT),
new System.Collections.Generic.KeyValuePair<string, string>("GN", CountryNames.GN),
new System.Collections.Generic.KeyValuePair<string, string>("GY", CountryNames.GY),
new System.Collections.Generic.KeyValuePair<string, string>("HT", CountryNames.HT),
new System.Collections.Generic.KeyValuePair<string, string>("VA", CountryNames.VA),
new System.Collections.Generic.KeyValuePair<string, string>("HN", CountryNames.HN),
new System.Collections.Generic.KeyValuePair<string, string>("HK", CountryNames.HK),
new System.Collections.Generic.KeyValuePair<string, string>("HU", CountryNames.HU),
new System.Collections.Generic.KeyValuePair<string, string>("IS", CountryNames.IS),
new System.Collections.Generic.KeyValuePair<string, string>("IN", CountryNames.IN),
new System.Collections.Generic.KeyValuePair<string, string>("ID", CountryNames.ID),
new System.Collections.Generic.KeyValuePair<string, string>("IR", CountryNames.IR),
new System.Collections.Generic.KeyValuePair<string, string>("IQ", CountryNames.IQ),
new System.Collections.Generic.KeyValuePair<string, string>("IE", CountryNames.IE),
new System.Collections.Generic.KeyValuePair<string, string>("IL", CountryNames.IL),
new System.Collections.Generic.KeyValuePair<string, string>("IT", CountryNames.IT),
new System.Collections.Generic.KeyValuePair<string, string>("JM", CountryNames.JM),
new System.Collections.Generic.KeyValuePair<string, string>("JP", CountryNames.JP),
new System.Collections.Generic.KeyValuePair<string, string>("JO", CountryNames.JO),
new System.Collections.Generic.KeyValuePair<string, string>("KZ", CountryNames.KZ),
new System.Collections.Generic.KeyValuePair<string, string>("KE", CountryNames.KE),
new System.Collections.Generic.KeyValuePair<string, string>("KP", CountryNames.KP),
new System.Collections.Generic.KeyValuePair<string, string>("KR", CountryNames.KR),
new System.Collections.Generic.KeyValuePair<string, string>("KW", CountryNames.KW),
new System.Collections.Generic.KeyValuePair<string, string>("KG", CountryNames.KG),
new System.Collections.Generic.KeyValuePair<string, string>("LA", CountryNames.LA),
new System.Collections.Generic.KeyValuePair<string, string>("LV", CountryNames.LV),
new System.Collections.Generic.KeyValuePair<string, string>("LB", CountryNames.LB),
new System.Collections.Generic.KeyValuePair<string, string>("LS", CountryNames.LS),
new System.Collections.Generic.KeyValuePair<string, string>("LY", CountryNames.LY),
new System.Collections.Generic.KeyValuePair<string, string>("LI", CountryNames.LI),
new System.Collections.Generic.KeyValuePair<string, string>("LT", CountryNames.LT),
new System.Collections.Generic.KeyValuePair<string, string>("LU", CountryNames.LU),
new System.Collections.Generic.KeyValuePair<string, string>("MO", CountryNames.MO),
new System.Collections.Generic.KeyValuePair<string, string>("MK", CountryNames.MK),
new System.Collections.Generic.KeyValuePair<string, string>("MG", CountryNames.MG),
new System.Collections.Generic.KeyValuePair<string, string>("MW", CountryNames.MW),
new System.Collections.Generic.KeyValuePair<string, string>("MY", CountryNames.MY),
new System.Collections.Generic.KeyValuePair<string, string>("MV", CountryNames.MV),
new System.Collections.Generic.KeyValuePair<string, string>("ML", CountryNames.ML),
new System.Collections.Generic.KeyValuePair<string, string>("MT", CountryNames.MT),
new System.Collections.Generic.KeyValuePair<string, string>("MQ", CountryNames.MQ),
new System.Collections.Generic.KeyValuePair<string, string>("MR", CountryNames.MR),
new System.Collections.Generic.KeyValuePair<string, string>("MU", CountryNames.MU),
new System.Collections.Generic.KeyValuePair<string, string>("MX", CountryNames.MX),
new System.Collections.Generic.KeyValuePair<string, string>("FM", CountryNames.FM),
new System.Collections.Generic.KeyValuePair<string, string>("MD", CountryNames.MD),
new System.Collections.Generic.KeyValuePair<string, string>("MC", CountryNames.MC),
new System.Collections.Generic.KeyValuePair<string, string>("MN", CountryNames.MN),
new System.Collections.Generic.KeyValuePair<string, string>("ME", CountryNames.ME),
new System.Collections.Generic.KeyValuePair<string, string>("MA", CountryNames.MA),
new System.Collections.Generic.KeyValuePair<string, string>("MZ", CountryNames.MZ),
new System.Collections.Generic.KeyValuePair<string, string>("MM", CountryNames.MM),
new System.Collections.Generic.KeyValuePair<string, string>("NA", CountryNames.NA),
new System.Collections.Generic.KeyValuePair<string, string>("NP", CountryNames.NP),
new System.Collections.Generic.KeyValuePair<string, string>("NL", CountryNames.NL),
new System.Collections.Generic.KeyValuePair<string, string>("AN", CountryNames.AN),
new System.Collections.Generic.KeyValuePair<string, string>("NC", CountryNames.NC),
new System.Collections.Generic.KeyValuePair<string, string>("NZ", CountryNames.NZ),
new System.Collections.Generic.KeyValuePair<string, string>("NI", CountryNames.NI),
new System.Collections.Generic.KeyValuePair<string, string>("NE", CountryNames.NE),
new System.Collections.Generic.KeyValuePair<string, string>("NG", CountryNames.NG),
new System.Collections.Generic.KeyValuePair<string, string>("NO", CountryNames.NO),
new System.Collections.Generic.KeyValuePair<string, string>("OM", CountryNames.OM),
new System.Collections.Generic.KeyValuePair<string, string>("PK", CountryNames.PK),
new System.Collections.Generic.KeyValuePair<string, string>("PS", CountryNames.PS),
new System.Collections.Generic.KeyValuePair<string, string>("PA", CountryNames.PA),
new System.Collections.Generic.KeyValuePair<string, string>("PG", CountryNames.PG),
new System.Collections.Generic.KeyValuePair<string, string>("PY", CountryNames.PY),
new System.Collections.Generic.KeyValuePair<string, string>("PE", CountryNames.PE),
new System.Collections.Generic.KeyValuePair<string, string>("PH", CountryNames.PH),
new System.Collections.Generic.KeyValuePair<string, string>("PL", CountryNames.PL),
new System.Collections.Generic.KeyValuePair<string, string>("PT", CountryNames.PT),
new System.Collections.Generic.KeyValuePair<string, string>("PR", CountryNames.PR),
new System.Collections.Generic.KeyValuePair<string, string>("QA", CountryNames.QA),
new System.Collections.Generic.KeyValuePair<string, string>("RE", CountryNames.RE),
new System.Collections.Generic.KeyValuePair<string, string>("RO", CountryNames.RO),
new System.Collections.Generic.KeyValuePair<string, string>("RU", CountryNames.RU),
new System.Collections.Generic.KeyValuePair<string, string>("RW", CountryNames.RW),
new System.Collections.Generic.KeyValuePair<string, string>("SH", CountryNames.SH),
new System.Collections.Generic.KeyValuePair<string, string>("LC", CountryNames.LC),
new System.Collections.Generic.KeyValuePair<string, string>("WS", CountryNames.WS),
new System.Collections.Generic.KeyValuePair<string, string>("SM", CountryNames.SM),
new System.Collections.Generic.KeyValuePair<string, string>("SA", CountryNames.SA),
new System.Collections.Generic.KeyValuePair<string, string>("SN", CountryNames.SN),
new System.Collections.Generic.KeyValuePair<string, string>("RS", CountryNames.RS),
new System.Collections.Generic.KeyValuePair<string, string>("SL", CountryNames.SL),
new System.Collections.Generic.KeyValuePair<string, string>("SG", CountryNames.SG),
new System.Collections.Generic.KeyValuePair<string, string>("SK", CountryNames.SK),
new System.Collections.Generic.KeyValuePair<string, string>("SI", CountryNames.SI),
new System.Collections.Generic.KeyValuePair<string, string>("ZA", CountryNames.ZA),
new System.Collections.Generic.KeyValuePair<string, string>("ES", CountryNames.ES),
new System.Collections.Generic.KeyValuePair<string, string>("LK", CountryNames.LK),
new System.Collections.Generic.KeyValuePair<string, string>("SD", CountryNames.SD),
new System.Collections.Generic.KeyValuePair<string, string>("SR", CountryNames.SR),
new System.Collections.Generic.KeyValuePair<string, string>("SZ", CountryNames.SZ),
new System.Collections.Generic.KeyValuePair<string, string>("SE", CountryNames.SE),
new System.Collections.Generic.KeyValuePair<string, string>("CH", CountryNames.CH),
new System.Collections.Generic.KeyValuePair<string, string>("SY", CountryNames.SY),
new System.Collections.Generic.KeyValuePair<string, string>("TW", CountryNames.TW),
new System.Collections.Generic.KeyValuePair<string, string>("TJ", CountryNames.TJ),
new System.Collections.Generic.KeyValuePair<string, string>("TZ", CountryNames.TZ),
new System.Collections.Generic.KeyValuePair<string, string>("TH", CountryNames.TH),
new System.Collections.Generic.KeyValuePair<string, string>("TG", CountryNames.TG),
new System.Collections.Generic.KeyValuePair<string, string>("TO", CountryNames.TO),
new System.Collections.Generic.KeyValuePair<string, string>("TT", CountryNames.TT),
new System.Collections.Generic.KeyValuePair<string, string>("TN", CountryNames.TN),
new System.Collections.Generic.KeyValuePair<string, string>("TR", CountryNames.TR),
new System.Collections.Generic.KeyValuePair<string, string>("TM", CountryNames.TM),
new System.Collections.Generic.KeyValuePair<string, string>("UG", CountryNames.UG),
new System.Collections.Generic.KeyValuePair<string, string>("UA", CountryNames.UA),
new System.Collections.Generic.KeyValuePair<string, string>("AE", CountryNames.AE),
new System.Collections.Generic.KeyValuePair<string, string>("GB", CountryNames.GB),
new System.Collections.Generic.KeyValuePair<string, string>("UY", CountryNames.UY),
new System.Collections.Generic.KeyValuePair<string, string>("UZ", CountryNames.UZ),
new System.Collections.Generic.KeyValuePair<string, string>("VU", CountryNames.VU),
new System.Collections.Generic.KeyValuePair<string, string>("VE", CountryNames.VE),
new System.Collections.Generic.KeyValuePair<string, string>("VN", CountryNames.VN),
new System.Collections.Generic.KeyValuePair<string, string>("VG", CountryNames.VG),
new System.Collections.Generic.KeyValuePair<string, string>("VI", CountryNames.VI),
new System.Collections.Generic.KeyValuePair<string, string>("WF", CountryNames.WF),
new System.Collections.Generic.KeyValuePair<string, string>("YE", CountryNames.YE),
new System.Collections.Generic.KeyValuePair<string, string>("YU", CountryNames.YU),
new System.Collections.Generic.KeyValuePair<string, string>("ZM", CountryNames.ZM),
new System.Collections.Generic.KeyValuePair<string, string>("ZW", CountryNames.ZW)};
        }
        #endregion

        /// <summary> Property to return AllCountries</summary>
        public System.Collections.Generic.KeyValuePair<string, string>[] AllCountries
        {
            // Only a getter exists, and the field is readonly, so the array reference itself
            // cannot be swapped after construction.
            get
            {
                // The caller gets the same array instance that GetCountryName searches, not a
                // copy. Writing a new pair into one of its slots changes what later lookups on
                // this instance return.
                return this.allCountries;
            }
        }

        /// <summary>Method to return the country name from code</summary>
        /// <param name="countryCode">string, two character country code</param>
        /// <returns>string, name of the country)</returns>
        public string GetCountryName(string countryCode)
        {
            // This is a linear search in array order that stops at the first matching key, so its
            // cost grows with the table size. For example, "CA" is found on the second pair, while
            // "ZW" is found only after walking the entire array.
            foreach (var country in this.allCountries)
            {
                // The ordinal, case-insensitive comparison makes "de", "De" and "DE" all match the
                // "DE" pair, and the result does not depend on the current culture. A null
                // countryCode never compares equal to a non-null key, so it falls through to the
                // empty result. Surrounding spaces are not trimmed, so " DE" finds no match.
                if (string.Compare(countryCode, country.Key, StringComparison.OrdinalIgnoreCase) == 0)
                    return country.Value;
            }

            // This value is returned when no key matched, for example for "XX", an empty string or
            // null. Callers should treat an empty result as "code not in the table" rather than as
            // a country name.
            return string.Empty;
        }
    }
}
