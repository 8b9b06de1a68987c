/*
 * Nests the LicenseType enum: trial, and permanent computer-bound or unbound, numbered 1 to 3.
 */
namespace FennoTor.Foundation.LicenseManager
{
    public class Enumerations
    {
        public enum LicenseType : int
        {
            Trial = 1,
            PermComputerBound = 2,
            PermNonComputerBound = 3
        }
    }
}
