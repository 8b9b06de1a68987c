/*
 * Performs server-side licensing calls for one product through a QlmLicense instance held by each
 * helper object: registering customers, activating licenses for users and generating evaluation
 * keys. The constructor only records the product parameters, and the Manager property builds and
 * defines the instance on first use through LicenseHelper.CreateLicenseManager. Each web call
 * reads the service URL from an encrypted app setting. Replies are parsed through
 * LicenseHelper.ParseResults and sorted by their message text.
 */
using System;
using System.Configuration;
using FennoTor.Foundation.Encryption;
using FennoTor.Foundation.Types;
using InteractiveStudios.QlmLicenseLib;

namespace FennoTor.Foundation.LicenseManager
{
    public class LicenseServerHelper
    {
        #region " Constants "

        /// <summary>
        /// Version string sent with each activation request.
        /// </summary>
        private const string QLM_VERSION = "4.0.0";

        #endregion

        #region " Private Variables "

        /// <summary>
        /// Null until Manager is first read; the fields below supply its product definition.
        /// </summary>
        private QlmLicense _licenseManager = null;
        private int _productId;
        private string _productName;
        private int _majorVersion;
        private int _minorVersion;
        private string _encryptionKey;
        private string _persistenceKey;

        #endregion

        #region " Public Methods "

        public LicenseServerHelper(int ProductId, string ProductName, int MajorVersion, int MinorVersion,
                                   string EncryptionKey, string PersistenceKey)
        {
            _productId = ProductId;
            _productName = ProductName;
            _majorVersion = MajorVersion;
            _minorVersion = MinorVersion;
            _encryptionKey = EncryptionKey;
            _persistenceKey = PersistenceKey;
        }

        public bool AddCustomerRegistration(UserRegistrationInformation Info, ref bool UserAlreadyAdded, ref string ErrorMessage)
        {
            bool status = true;
            string name;
            string xml = string.Empty;
            ILicenseInfo license = null;
            string msg = string.Empty;

            // The company name is used only when both first and last names are null or blank; for
            // example, first name A with an empty last name gives "A " trimmed to "A".
            if ((Info.FirstName == null || Info.FirstName.Trim().Equals(string.Empty)) && (Info.LastName == null || Info.LastName.Trim().Equals(string.Empty)))
            {
                name = Info.CompanyName;
            }
            else
            {
                name = (Info.FirstName + " " + Info.LastName).Trim();
            }

            // The reply comes back in xml and is parsed by the shared static manager in
            // LicenseHelper, not by this object's instance.
            Manager.AddUser(WebServiceUrl, name, Info.Email, Info.Phone, string.Empty, string.Empty, Info.CompanyName, Info.Address,
                            string.Empty, Info.City, Info.State, Info.ZipCode, string.Empty, string.Empty, "New Customer created through service.",
                            Info.FennotorContactPreference, ref xml);

            LicenseHelper.ParseResults(xml, ref license, ref msg);

            // Outputs are reset only after the call, so an exception from AddUser leaves them as
            // they were passed in.
            ErrorMessage = string.Empty;
            UserAlreadyAdded = false;

            if (msg != null)
            {
                // An existing customer still returns true, with UserAlreadyAdded set and an
                // explanatory message.
                if (msg.ToLower().IndexOf("already exists") > -1)
                {
                    ErrorMessage = "Customer has already been added.";
                    UserAlreadyAdded = true;
                }
                else if (msg.ToLower().IndexOf("added successfully") > -1)
                {
                    ErrorMessage = string.Empty;
                }
                else if (msg.Trim().Length > 0)
                {
                    // Any other non-blank message is a failure, while a null or blank message
                    // counts as success.
                    ErrorMessage = msg;
                    status = false;
                }
            }

            return status;
        }

        public bool ActivateLicenseForUser(string ActivationKey, string UserEmailAddress, string ComputerId,
                                           string ComputerName, string UserData, ref string LicenseKey, ref string Msg)
        {
            ILicenseInfo license;
            string msg = string.Empty;
            bool status = false;
            string tempMsg = string.Empty; //  This is just a placeholder for info from service

            int spos;
            int lpos;

            // The raw reply lands in tempMsg, and QLM_VERSION is sent as the client version.
            Manager.ActivateLicenseForUser(WebServiceUrl, ActivationKey, UserEmailAddress, ComputerId, ComputerName, QLM_VERSION, UserData, (string)null, ref tempMsg);

            license = null;
            msg = string.Empty;

            LicenseHelper.ParseResults(tempMsg, ref license, ref msg);

            // A parsed message always means failure, and Msg is written only on this path.
            if (msg != null && msg.Trim().Length > 0)
            {
                Msg = msg;
                status = false;
            }
            else if (license != null)
            {
                // Retrieve the (encrypted) product code from the license object
                // This is saved locally to successfully activate the license
                LicenseKey = license.ComputerKey;

                status = true;
            }
            else if (tempMsg != null && tempMsg.ToUpper().IndexOf("PCKEY") > 0)
            {
                // Fallback when no license object was parsed: take the text between <pckey> and
                // </pckey>; for example, <r><pckey>K1</pckey></r> yields K1.
                spos = tempMsg.IndexOf("<pckey>") + "<pckey>".Length;
                lpos = tempMsg.IndexOf("</pckey>");

                // The closing tag must follow the opening one; otherwise status stays false and
                // LicenseKey is unchanged.
                if (spos > 0 && lpos > spos)
                {
                    LicenseKey = tempMsg.Substring(spos, lpos - spos);

                    status = true;
                }
            }

            return status;
        }

        public string GenerateEvaluationLicenseKey(int NumberOfDays)
        {
            string licenseKey;

            // Same as the LicenseHelper overload, but it uses this product's instance rather than
            // the shared one.
            licenseKey = LicenseHelper.FormatLicenseKey(Manager.CreateLicenseKey(DateTime.MinValue, NumberOfDays), 5);

            return licenseKey;
        }

        public string GenerateEvaluationLicenseKey(DateTime EvaluationEndDate)
        {
            string licenseKey;

            licenseKey = LicenseHelper.FormatLicenseKey(Manager.CreateLicenseKey(EvaluationEndDate, -1), 5);

            return licenseKey;
        }

        #endregion

        #region " Private Properties "

        private string WebServiceUrl
        {
            get
            {
                // Read and decrypted on every access, so a missing QlmWebServiceUrl setting throws
                // at the first web call.
                return GetConfigurationSetting("QlmWebServiceUrl");
            }
        }

        private QlmLicense Manager
        {
            // Builds the instance from the stored product parameters on first read and reuses it
            // afterwards.
            get
            {
                //  If not already instantiated...instantiate and initialize
                if (_licenseManager == null) _licenseManager = LicenseHelper.CreateLicenseManager(_productId, _productName, _majorVersion, _minorVersion, _encryptionKey, _persistenceKey);

                return _licenseManager;
            }
        }

        #endregion

        #region " Private Methods "

        private string GetConfigurationSetting(string KeyName)
        {
            EncryptionHelper enc;
            string val = System.Configuration.ConfigurationManager.AppSettings[KeyName];

            // Same rule as in LicenseHelper: a missing or blank setting throws; otherwise the
            // value is decrypted.
            if (val == null || val.Trim().Equals(string.Empty))
            {
                throw new Exception(KeyName + " value not set in configuration file.");
            }

            enc = new EncryptionHelper();

            return enc.DecryptString128Bit(val, "");
        }

        #endregion
    }
}
