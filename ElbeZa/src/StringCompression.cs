/*
 * Turns a text into deflated, TripleDES-encrypted Base64 and back. UnCompressed holds the plain
 * text, reading Compressed packs it, and assigning Compressed unpacks the result into
 * UnCompressed. Both directions hash the passphrase with MD5 through EncryptDecrypt.Create, so the
 * same Passphrase must be set before reading and before assigning.
 */
using System;
using System.IO;
using System.IO.Compression;
using System.Text;

namespace ElbeZa
{
	/// <summary>
	/// Compresses a text (deflate), encrypts it with the passphrase and gives it as Base64; setting
	/// Compressed gives the text back through UnCompressed.
	/// </summary>
	public class StringCompression
	{
		#region Fields
		private readonly Encoding encoding_;
		private string passphrase_ = "";
		private string unCompressed_ = "";
		#endregion

		public StringCompression(Encoding encoding)
		{
			encoding_ = encoding;
		}

		public string Passphrase
		{
			get { return passphrase_; }
			set { passphrase_ = value; }
		}

		public string UnCompressed
		{
			get { return unCompressed_; }
			set { unCompressed_ = value ?? ""; }
		}

		public string Compressed
		{
			get
			{
				MemoryStream packed = new MemoryStream();
				using (DeflateStream deflate = new DeflateStream(packed, CompressionMode.Compress))
				{
					byte[] data = encoding_.GetBytes(unCompressed_);
					deflate.Write(data, 0, data.Length);
				}
				// The array is taken only after the deflate stream is disposed, because disposing
				// writes the final compressed block. MemoryStream.ToArray still works after the
				// stream is closed.
				byte[] bytes = packed.ToArray();
				using (var tdes = EncryptDecrypt.Create(passphrase_, true))
				{
					return Convert.ToBase64String(tdes.CreateEncryptor().TransformFinalBlock(bytes, 0, bytes.Length));
				}
			}
			set
			{
				byte[] bytes = Convert.FromBase64String(value);
				using (var tdes = EncryptDecrypt.Create(passphrase_, true))
				{
					bytes = tdes.CreateDecryptor().TransformFinalBlock(bytes, 0, bytes.Length);
				}
				using (StreamReader reader = new StreamReader(new DeflateStream(new MemoryStream(bytes), CompressionMode.Decompress), encoding_))
				{
					unCompressed_ = reader.ReadToEnd();
				}
			}
		}
	}
}
