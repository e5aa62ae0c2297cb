// Stand-in for the LomaCons InstallKey client (LomaCons.InstallKey.ClientSide and .Common), a
// commercial licence client that no registry serves. Like a licence server that can't be reached,
// it always refuses: nothing is ever validated and every validated surety is rejected. The
// unvalidated surety that it writes carries the key and the property bag.
using System;
using System.Collections.Generic;
using System.Xml.Linq;

namespace LomaCons.InstallKey.Common
{
    public enum EnumValidateResult
    {
        NotValidated
    }

    public enum EnumIsTrialMethodology
    {
        CheckHasSureContentChanged
    }

    public class InstallKeyException : Exception
    {
        public InstallKeyException(string message) : base(message)
        {
        }
    }

    public class SuretyProperty
    {
        public string GroupName { get; set; } = "";
        public string Name { get; set; } = "";
        public string Value { get; set; } = "";
    }

    public class SuretyContent
    {
        public string SureKeyValue { get; set; } = "";
        public string CustomerName { get; set; } = "";
        public string UsageIdentifier { get; set; } = "";
        public int UsageCount { get; set; }
        public int ViolationLimit { get; set; }
        public Version ClientVersion { get; set; } = new Version(0, 0);
        public Version ServerVersion { get; set; } = new Version(0, 0);
        public DateTime ValidatedDateUtc { get; set; }
        public DateTime TrialExpires { get; set; }
        public bool IsTrial { get; set; }
        public List<SuretyProperty> Properties { get; } = new List<SuretyProperty>();
        public IDictionary<string, object> PropertyBag { get; } = new Dictionary<string, object>();
    }
}

namespace LomaCons.InstallKey.ClientSide
{
    using LomaCons.InstallKey.Common;

    public class ClientSideValidator
    {
        private readonly string keysetName;

        public ClientSideValidator(string keysetName, string password, string factor, string validationCode)
        {
            this.keysetName = keysetName;
        }

        public bool IsValidated
        {
            get { return false; }
        }

        public SuretyContent LocalSuretyContent { get; } = new SuretyContent();

        public string GetUnvalidatedSurety(string keyValue)
        {
            return GetUnvalidatedSurety(keyValue, null);
        }

        public string GetUnvalidatedSurety(string keyValue, IDictionary<string, object> propertyBag)
        {
            XElement bag = new XElement("PropertyBag");
            if (propertyBag != null)
            {
                foreach (KeyValuePair<string, object> kvp in propertyBag)
                {
                    bag.Add(new XElement("Property", new XAttribute("Name", kvp.Key), Convert.ToString(kvp.Value)));
                }
            }
            return new XElement("UnvalidatedSurety", new XAttribute("Keyset", keysetName),
                new XElement("SureKeyValue", keyValue), bag).ToString();
        }

        /// <summary>
        /// The methodology is ignored, and a trial always counts as expired in this stub. The real
        /// client judges expiry from the trial data of the local surety.
        /// </summary>
        public bool IsTrialExpired(EnumIsTrialMethodology methodology)
        {
            return true;
        }

        public void ApplyValidatedSurety(string validatedSuretyXml)
        {
            throw new InstallKeyException("The validated surety could not be verified: the licence server refused it.");
        }
    }
}
