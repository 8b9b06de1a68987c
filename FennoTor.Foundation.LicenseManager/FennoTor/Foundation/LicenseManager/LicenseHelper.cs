/*
 * Wraps one shared QlmLicense instance behind static methods that create evaluation keys, validate
 * keys, read and store keys, and check features. The private Manager property creates that
 * instance on first use and sets its communication key from a decrypted app setting, while
 * InitializeLicenseManager defines the product on it. Validation works by reading the message text
 * the library returns, and IsEvaluationLicense then reads the status from the same instance.
 * ReadLicenseKeys falls back to a registry value and writes any key it finds back through
 * StoreKeys. CreateLicenseManager builds a separate instance for callers that need their own.
 */
using System;
using System.Text;
using FennoTor.Foundation.SystemInterfaces;
using FennoTor.Foundation.Diagnostics;
using FennoTor.Foundation.Encryption;
using InteractiveStudios.QlmLicenseLib;

namespace FennoTor.Foundation.LicenseManager
{
    public class LicenseHelper
    {
        #region " Constants "

        private const string QLM_VERSION = "4.0.0";
        /// <summary>
        /// Bit mask tested against the status after validation; for example, status 5 &amp; 4 = 4
        /// counts as evaluation, while status 3 &amp; 4 = 0 does not.
        /// </summary>
        private const int EVALUATION_STATUS_FLAG = 4;

        #endregion

        #region " Private Variables "

        /// <summary>
        /// Backing field for Manager; it is null until first access and is then shared by every
        /// static method here.
        /// </summary>
        private static QlmLicense _licenseManager = null;

        #endregion

        #region " Public Methods "

        public static string GetComputerId()
        {
            string cpuId;

            cpuId = SystemInformation.CpuId;

            return cpuId;
        }

        public static string GetComputerName()
        {
            string cpuId;

            cpuId = SystemInformation.ComputerName;

            return cpuId;
        }

        public static string GenerateEvaluationLicenseKey(int NumberOfDays)
        {
            string licenseKey;

            // DateTime.MinValue is passed with the day count, and FormatLicenseKey splits the
            // result into hyphenated five-character groups.
            licenseKey = FormatLicenseKey(Manager.CreateLicenseKey(DateTime.MinValue, NumberOfDays), 5);

            return licenseKey;
        }

        public static string GenerateEvaluationLicenseKey(DateTime EvaluationEndDate)
        {
            string licenseKey;

            // Passes -1 as the day count with an explicit end date, then groups the key the same
            // way as the other overload.
            licenseKey = FormatLicenseKey(Manager.CreateLicenseKey(EvaluationEndDate, -1), 5);

            return licenseKey;
        }

        public static bool IsLicenseValid(string LicenseKey, ref string Message)
        {
            bool reqEval = false;

            // Discards the activation flag, so a key that needs activation still returns true
            // here.
            return IsLicenseValid(LicenseKey, ref reqEval, ref Message);
        }

        public static bool IsLicenseValid(string LicenseKey, ref bool RequiresActivation, ref string Message)
        {
            // Keys beginning with u or U are checked against this machine's CpuId; any other key,
            // including null, uses plain validation.
            if (IsComputerBoundKey(LicenseKey))
            {
                Message = Manager.ValidateLicenseEx(LicenseKey, SystemInformation.CpuId);
            }
            else
            {
                Message = Manager.ValidateLicense(LicenseKey);
            }

            // A null or empty message, or one that mentions an evaluation version, counts as
            // valid; null is tested before ToLower, so that call cannot throw here.
            if (Message == null || Message == string.Empty || Message.ToLower().IndexOf("evaluation version") > -1)
            {
                RequiresActivation = false;
                return true;
            }

            // The key is valid but not yet activated; any other message means invalid and leaves
            // RequiresActivation untouched.
            if (Message.ToLower().IndexOf("needs to be activated") > -1)
            {
                RequiresActivation = true;
                return true;
            }
            else
            {
                return false;
            }
        }

        public static bool IsEvaluationLicense(string LicenseKey, ref DateTime EvaluationEndDate, ref string msg)
        {
            ELicenseStatus status;

            if (IsLicenseValid(LicenseKey, ref msg))
            {
                // GetStatus is read from the shared instance right after IsLicenseValid validated
                // this key on it, so the status reflects that validation.
                status = Manager.GetStatus();
                if (((int)status & EVALUATION_STATUS_FLAG) > 0)
                {
                    // EvaluationEndDate is written only when true is returned; otherwise the
                    // caller's value stays as it was.
                    EvaluationEndDate = Manager.ExpiryDate;
                    return true;
                }
            }

            return false;
        }

        public static bool IsEvaluationLicense(string LicenseKey)
        {
            DateTime endDate = default(DateTime);
            string msg = null;

            return IsEvaluationLicense(LicenseKey, ref endDate, ref msg);
        }

        public static bool IsActivationKey(string LicenseKey)
        {
            // Case-insensitive prefix test that returns false for null; for example, "Axx" and
            // "axx" both count as activation keys.
            return (LicenseKey != null && LicenseKey.ToLower().StartsWith("a"));
        }

        public static bool IsComputerBoundKey(string LicenseKey)
        {
            return (LicenseKey != null && LicenseKey.ToLower().StartsWith("u"));
        }

        /// <summary>
        /// Defines the product on the shared Manager instance that every other static method here
        /// uses.
        /// </summary>
        public static void InitializeLicenseManager(int ProductId, string ProductName, int MajorVersion, ref int MinorVersion,
                                                    string EncryptionKey, string PersistenceKey)
        {
            Manager.DefineProduct(ProductId, ProductName, MajorVersion, MinorVersion, EncryptionKey, PersistenceKey);
        }

        public static void SaveLicenseKey(string ActivationKey)
        {
            // Stores the activation key with no computer-bound key.
            Manager.StoreKeys(ActivationKey, (string)null);
        }

        public static void SaveLicenseKey(string ActivationKey, string ComputerBoundKey)
        {
            Manager.StoreKeys(ActivationKey, ComputerBoundKey);
        }

        public static bool ReadLicenseKeys(ref string ActivationKey, ref string ComputerBoundKey)
        {
            // Null names skip the registry fallback, so only keys stored through the library are
            // returned.
            return ReadLicenseKeys(null, null, ref ActivationKey, ref ComputerBoundKey);
        }

        public static string GetLicenseKey(string CompanyName, string ProductName)
        {
            string actKey = null;
            string boundKey = null;

            if (ReadLicenseKeys(CompanyName, ProductName, ref actKey, ref boundKey))
            {
                // A non-blank computer-bound key wins over the activation key; a bound key of only
                // spaces falls back to the activation key.
                if (boundKey != null && boundKey.Trim().Length > 0)
                {
                    return boundKey;
                }
                else
                {
                    return actKey;
                }
            }
            else
            {
                // Null when no key was found through the library or the registry.
                return null;
            }
        }

        public static void DeleteLicenseKeys()
        {
            Manager.DeleteKeys();
        }

        public static string GetLicenseKey()
        {
            return GetLicenseKey(null, null);
        }

        public static bool ReadLicenseKeys(string CompanyName, string ProductName, ref string ActivationKey, ref string ComputerBoundKey)
        {
            string key;
            string regKey;

            bool status;

            //  Try to read the keys stored using the API
            status = Manager.ReadKeys(ref ActivationKey, ref ComputerBoundKey);

            if (status)
            {
                return true;
            }

            //  We didn't find it...look for CompanyName, ProductName specific stuff
            if (CompanyName != null && ProductName != null)
            {
                //  Try to find the keys stored incorrectly
                regKey = string.Format("SOFTWARE\\{0}\\{1}", CompanyName, ProductName);
                // The fallback runs only when both names are non-null; for example, CompanyName X
                // and ProductName Y read the value "License Key" under SOFTWARE\X\Y.
                key = RegistryHelper.GetRegistryStringValue(regKey, "License Key", false);

                if (key != null)
                {
                    // Both outputs are cleared first so that only the slot matching the key's
                    // prefix is filled.
                    ComputerBoundKey = null;
                    ActivationKey = null;

                    if (IsComputerBoundKey(key))
                    {
                        ComputerBoundKey = key;
                    }
                    else
                    {
                        ActivationKey = key;
                    }

                    // Writes the found key back through StoreKeys before reporting success.
                    Manager.StoreKeys(ActivationKey, ComputerBoundKey);

                    return true;
                }
            }

            return false;
        }

        public static QlmLicense CreateLicenseManager(int ProductId, string ProductName, int MajorVersion, int MinorVersion,
                                                      string EncryptionKey, string PersistenceKey)
        {
            QlmLicense license;

            //  Instantiate the license manager
            license = new QlmLicense();

            // Unlike Manager, this builds a fresh instance on each call; the communication key
            // comes from the decrypted QlmCommunicationKey setting, and the call throws if that
            // setting is missing.
            license.CommunicationEncryptionKey = GetConfigurationSetting("QlmCommunicationKey");

            //  Define our product and its parameters
            license.DefineProduct(ProductId, ProductName, MajorVersion, MinorVersion, EncryptionKey, PersistenceKey);

            //  Return the instantiated and defined license
            return license;
        }

        /// <summary>
        /// Splits Value into groups of CharsPerPart characters joined by hyphens; for example,
        /// ABCDEFGHIJKL with 5 gives ABCDE-FGHIJ-KL. CharsPerPart must be above zero, since the
        /// loop advances by it.
        /// </summary>
        public static string FormatLicenseKey(string Value, int CharsPerPart)
        {
            StringBuilder sb;
            int i;

            //  If already hyphenated, leave
            if (Value != null && Value.IndexOf("-") > -1)
            {
                // Any hyphen means the key is treated as already formatted and returned unchanged.
                return Value;
            }

            //  Instantiate the StringBuilder
            sb = new StringBuilder();

            // A null Value yields an empty string.
            if (Value != null)
            {
                for (i = 0; i <= Value.Length - 1; i += CharsPerPart)
                {
                    //  Only put in the hyphen separator if this is not the first part
                    if (sb.Length > 0)
                    {
                        sb.Append("-");
                    }

                    //  Add the next part
                    sb.Append(Value.Substring(i, Math.Min(CharsPerPart, Value.Length - i)));
                }
            }

            //  Return the hyphenated key
            return sb.ToString();
        }

        public static bool IsFunctionAvailable(string LicenseKey, int FeatureId)
        {
            return Manager.IsFeatureEnabled(FeatureId);
        }

        public static void ParseResults(string ResultsString, ref ILicenseInfo LicenseInfo, ref string Message)
        {
            // Delegates to the shared instance; LicenseServerHelper also parses its web service
            // replies through here.
            Manager.ParseResults(ResultsString, ref LicenseInfo, ref Message);
        }

        #endregion

        #region " Private Properties "

        private static QlmLicense Manager
        {
            get
            {
                //  If not already instantiated...instantiate and initialize
                if (_licenseManager == null)
                {
                    // Created once here, while product definition is left to
                    // InitializeLicenseManager.
                    _licenseManager = new QlmLicense();

                    _licenseManager.CommunicationEncryptionKey = GetConfigurationSetting("QlmCommunicationKey");
                }

                return _licenseManager;
            }
        }

        #endregion

        #region " Private Methods "

        private static string GetConfigurationSetting(string KeyName)
        {
            EncryptionHelper enc;
            string val = System.Configuration.ConfigurationManager.AppSettings[KeyName];

            // A missing or whitespace-only setting throws an exception that names the key.
            if (val == null || val.Trim().Equals(string.Empty))
            {
                throw new Exception(KeyName + " value not set in configuration file.");
            }

            enc = new EncryptionHelper();

            // Config values are stored encrypted and are decrypted here before use.
            return enc.DecryptString128Bit(val, "");
        }

        #endregion
    }
}
