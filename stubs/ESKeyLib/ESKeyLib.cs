// Stand-in for the ESKeyLib COM library (a hardware/owner key library) as 079 HUDKey and 081 CISKey call it.
// No key is present here: IsKeyOK never accepts and GenerateKey makes no key, so every licence check stays
// in force and the programs run as demo installs. The number conversions do their plain work.
using System;
using System.Globalization;

namespace ESKeyLib
{
    /// <summary>Owner registration: checks a licence key against owner and serial. The stand-in finds no key.</summary>
    public class cOwnerRegistration
    {
        public bool IsKeyOK(string key, string licensee, string serial, string code) { return false; }

        public string GenerateKey(string licensee, string serial) { return ""; }
    }

    /// <summary>Number conversions between hexadecimal, decimal and binary digit strings.</summary>
    public class clsBinHexConverter
    {
        public string Hex2UnsignedDec(object hex)
        {
            ulong value;
            string text = Convert.ToString(hex, CultureInfo.InvariantCulture).Trim();
            return ulong.TryParse(text, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out value)
                ? value.ToString(CultureInfo.InvariantCulture) : "0";
        }

        public string Dec2Hex(object dec)
        {
            return ToNumber(dec).ToString("X", CultureInfo.InvariantCulture);
        }

        public string Dec2Bin(object dec)
        {
            ulong value = ToNumber(dec);
            return value == 0 ? "0" : Convert.ToString((long)value, 2);
        }

        private static ulong ToNumber(object dec)
        {
            ulong value;
            ulong.TryParse(Convert.ToString(dec, CultureInfo.InvariantCulture).Trim(), NumberStyles.None, CultureInfo.InvariantCulture, out value);
            return value;
        }
    }
}
