// STAND-IN for the licence library QlmLicenseLib, which cannot be had here. It holds only what
// ConfigSafe.QLM.LicenseValidator calls, and it ALWAYS REFUSES: every key is invalid. No key,
// setting or date makes it accept one.
using System;

namespace QlmLicenseLib
{
    /// <summary>What a validation found; the flags may be combined.</summary>
    [Flags]
    public enum LicenseState
    {
        None = 0,
        Invalid = 1,
        Evaluation = 2,
        Expired = 4,
        Permanent = 8,
    }

    /// <summary>Validates a licence key for a computer.</summary>
    public class QlmLicense
    {
        /// <summary>The state found by the last ValidateLicense call.</summary>
        public LicenseState State { get; private set; }

        /// <summary>Validates the key and returns the message to show; State tells the result.</summary>
        public string ValidateLicense(string licenseKey, string computerID)
        {
            State = LicenseState.Invalid;
            if (string.IsNullOrEmpty(licenseKey))
            {
                return "No license key was found.";
            }
            return "The license key is invalid.";
        }
    }
}
