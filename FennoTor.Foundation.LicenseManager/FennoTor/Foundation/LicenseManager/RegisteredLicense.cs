/*
 * Holds one license record as public fields: customer and computer, product and version, license
 * type, unbound and bound keys, and expiry, creation and update dates.
 */
using System;

namespace FennoTor.Foundation.LicenseManager
{
    public class RegisteredLicense
    {
        public int CustomerId;

        public string ComputerId;

        public string ProductName;

        public int ProductId;

        public int MajorVersion;

        public int MinorVersion;

        public Enumerations.LicenseType LicenseType;

        public string UnboundKey;

        public string BoundKey;

        public DateTime LicenseExpiration;

        public DateTime CreateDate;

        public DateTime UpdateDate;
    }
}
