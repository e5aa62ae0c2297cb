/*
 * Builds licensing validators from a fixed keyset, formats what a validator holds locally as
 * readable text, and writes an unvalidated surety for a key to an XML file. ExportSurety makes a
 * fresh validator through GetValidator and asks GetInitialPropertyBag for the extra values sent
 * with the surety. IsValidated and GetSuretyContent read a validator the caller passes in, not the
 * one the constructor stores in the field.
 */
namespace Bradero.InstallKey.Inst
{
    using System;
    using System.Collections.Generic;
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic;
    using LomaCons.InstallKey.ClientSide;
    using LomaCons.InstallKey.Common;
    using System.IO;
    using System.Text;
    using System.Globalization;

    public class InstallKey
    {
       /// <summary>
       /// Keyset name, password, factor and validation code go together into every
       /// ClientSideValidator built here, in both the constructor and GetValidator, so a change
       /// here affects both.
       /// </summary>
       private const string _keysetName =  "BradeRo1_1"; 
       private const string _password  =  "YOUR_KEYSET_PASSWORD" ;
       private const string _factor  =  "YOUR_KEYSET_FACTOR" ;
       private const string _validationCode  =  @"YOUR_VALIDATION_CODE";
       
       private const string _validationUrl =  "http://localhost/LomaCons.InstallKey.Web/Validator.svc";
       
       private ClientSideValidator validator;
       private EnumValidateResult validateResult;
       private string keyValue;

       public InstallKey()
        {
            // Built the same way as in GetValidator.
            validator = new ClientSideValidator(_keysetName, _password, _factor, _validationCode);
        }

       public bool IsValidated(ref string sureKey,  ClientSideValidator validator)
        {
            // The validator parameter hides the field, so the caller's validator is checked;
            // sureKey is assigned only on success and otherwise keeps the value the caller passed.
            if (validator.IsValidated)
            {
                sureKey = validator.LocalSuretyContent.SureKeyValue;
                return true;
            }
            else
            {
                return false;
            }
        }

       private bool ExportSurety(string keyValue, string dialogResult)
        {
            // The file name is "Unvalidated" plus the key with every character that is illegal in
            // file names removed, plus ".xml". For example, on Windows the key "AB/12" gives
            // "UnvalidatedAB12.xml". The path is relative, so the file lands in the current
            // working directory.
            StringBuilder fileName = new StringBuilder();
            StringBuilder sb = new StringBuilder();

            sb.Append("Unvalidated");
                
            // The set of illegal characters comes from the running platform, so the same key can
            // produce different names on different systems.
            List<char> invalidChars = new List<char>(Path.GetInvalidFileNameChars());
                foreach (char c in keyValue)
                {
                    if (!invalidChars.Contains(c))
                    {
                        sb.Append(c);
                    }
                }
                
                fileName.Append(sb.ToString());
                fileName.Append(".xml");

                // A new validator is used here rather than the instance field.
                ClientSideValidator cv = GetValidator();

                string contents;

                IDictionary<string, object> bag = GetInitialPropertyBag();
                // GetInitialPropertyBag returns a bag whenever the keyset name is non-null, which
                // the constant guarantees, so the overload that sends the bag is the one taken.
                if ((bag != null))
                {
                    contents = cv.GetUnvalidatedSurety(keyValue, bag);
                }
                else
                {
                contents = cv.GetUnvalidatedSurety(keyValue);
                }

                // If the file exists - delete it.
                if (System.IO.File.Exists(fileName.ToString()))
                {
                    System.IO.File.Delete(fileName.ToString());
                }
                

                // Create the file stream to the file.
                FileStream fs = new FileStream(fileName.ToString(), FileMode.Create,
                FileAccess.Write);

                // Create the stream writer - attached to the file stream.
                TextWriter tw = new StreamWriter( fs);
                tw.Write(contents);
                tw.Flush();
                // Closing the writer also closes the FileStream beneath it, which releases the
                // file.
                tw.Close();
                dialogResult = "The unvalidated surety has been saved.";
                return true;
        }

        public string GetSuretyContent(ClientSideValidator cv)
        {
            // Each line is a label, tabs and a value. The sure key label gets two tabs to line up
            // with the others. Counts use the current culture, and the validated date is converted
            // from UTC to local time.
            StringBuilder sb = new StringBuilder();
            sb.Append("Customer Name\t");
            sb.Append(cv.LocalSuretyContent.CustomerName);
            sb.AppendLine();
            sb.Append("Sure Key\t\t");
            sb.Append(cv.LocalSuretyContent.SureKeyValue);
            sb.AppendLine();
            sb.Append("Usage Count\t");
            sb.Append(cv.LocalSuretyContent.UsageCount.ToString(CultureInfo.CurrentCulture));
            sb.AppendLine();
            sb.Append("Violation Limit\t");
            sb.Append(cv.LocalSuretyContent.ViolationLimit.ToString(CultureInfo.CurrentCulture));
            sb.AppendLine();
            sb.Append("Client Version\t");
            sb.Append(cv.LocalSuretyContent.ClientVersion.ToString());
            sb.AppendLine();
            sb.Append("Server Version\t");
            sb.Append(cv.LocalSuretyContent.ServerVersion.ToString());
            sb.AppendLine();
            sb.Append("Usage Identifier\t");
            sb.Append(cv.LocalSuretyContent.UsageIdentifier); 
            sb.AppendLine();
            sb.Append("Validated Date\t");
            sb.Append(cv.LocalSuretyContent.ValidatedDateUtc.ToLocalTime().ToShortDateString());
            sb.Append(" ");
            sb.Append(cv.LocalSuretyContent.ValidatedDateUtc.ToLocalTime().ToLongTimeString());
            // The expiry line appears only for trial sureties. The expired note is added only when
            // the validator is validated and IsTrialExpired reports expiry.
            if ((cv.LocalSuretyContent.IsTrial))
            {
                sb.AppendLine();
                sb.Append("Trial Expires\t");
                sb.Append(cv.LocalSuretyContent.TrialExpires.ToShortDateString());
                if ((cv.IsValidated))
                { 
                    if (cv.IsTrialExpired(EnumIsTrialMethodology.CheckHasSureContentChanged))
                    {
                        sb.Append(" The Trial Period has Expired");
                    }
                }
            }

            // A blank line separates each section. A property's group name is prefixed only when
            // it is non-empty, so group "Limits", name "Seats" and value 5 print as "Limits Seats
            // 5".
            if ((cv.LocalSuretyContent.Properties.Count > 0))
            {
                sb.AppendLine();
                sb.AppendLine();
                sb.Append("Properties");
                foreach (SuretyProperty sp in cv.LocalSuretyContent.Properties)
                {
                    sb.AppendLine();
                    if ((sp.GroupName.Length > 0))
                    {
                        sb.Append(sp.GroupName);
                        sb.Append(" ");
                    }
                    sb.Append(sp.Name);
                    sb.Append(" ");
                    sb.Append(sp.Value);
                }
            }

            if ((cv.LocalSuretyContent.PropertyBag.Count > 0))
            {
                sb.AppendLine();
                sb.AppendLine();
                sb.Append("Property Bag");
                foreach (KeyValuePair<string, object> kvp in cv.LocalSuretyContent.PropertyBag)
                {
                    sb.AppendLine();
                    sb.Append(kvp.Key);
                    sb.Append(" ");
                    sb.Append(kvp.Value.ToString());                    
                }
            }

            return sb.ToString();
        }
        // Creates a ClientSideValidator object 
        public static ClientSideValidator GetValidator()
        {
            // Each call returns a separate instance, so state held by one validator is not seen by
            // another.
            ClientSideValidator ClientSideValidator = new ClientSideValidator(_keysetName, _password, _factor, _validationCode);
            
            return ClientSideValidator;
        }
        // Returns the initial property bag sent with an unvalidated surety
        public static IDictionary<string, object> GetInitialPropertyBag()
        {
            IDictionary<string, object> propertyBag = null;

            // This check is true for any non-null keyset name, so the result is a bag with one
            // entry rather than null.
            if (_keysetName is object)
            {
                propertyBag = new Dictionary<string, object>();
                if (_keysetName is object)
                    propertyBag.Add("YourNameValue", "v19");
            }

            return propertyBag;
        }
    }
}
