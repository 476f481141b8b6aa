using System;
using System.Security.Cryptography;
using System.Text;

namespace ElbeZa
{
	/// <summary>
	/// TripleDES (ECB, PKCS7) of a text into Base64 and back. The key is the MD5 hash of the given
	/// key when useHashing is set or when the key is not of a length TripleDES takes.
	/// </summary>
	public class EncryptDecrypt
	{
		public static string Encrypt(string toEncrypt, string key, bool useHashing)
		{
			byte[] data = Encoding.UTF8.GetBytes(toEncrypt);
			using (TripleDES tdes = Create(key, useHashing))
			{
				return Convert.ToBase64String(tdes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length));
			}
		}

		public static string Decrypt(string cipherString, string key, bool useHashing)
		{
			byte[] data = Convert.FromBase64String(cipherString);
			using (TripleDES tdes = Create(key, useHashing))
			{
				return Encoding.UTF8.GetString(tdes.CreateDecryptor().TransformFinalBlock(data, 0, data.Length));
			}
		}

		internal static TripleDES Create(string key, bool useHashing)
		{
			TripleDES tdes = new TripleDESCryptoServiceProvider();
			byte[] keyArray = Encoding.UTF8.GetBytes(key ?? "");
			if (useHashing || !tdes.ValidKeySize(keyArray.Length * 8))
			{
				using (MD5 md5 = new MD5CryptoServiceProvider())
				{
					keyArray = md5.ComputeHash(keyArray);
				}
			}
			tdes.Key = keyArray;
			tdes.Mode = CipherMode.ECB;
			tdes.Padding = PaddingMode.PKCS7;
			return tdes;
		}
	}
}
