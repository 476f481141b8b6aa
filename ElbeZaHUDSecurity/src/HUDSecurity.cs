using System;
using System.IO;
using System.Xml;
using System.Security.Cryptography;
using System.Security.Cryptography.Xml;
using System.Runtime.InteropServices;

namespace ElbeZa.HUD
{
	[ClassInterface(ClassInterfaceType.AutoDual), Guid("db29c6cb-73a5-4667-a8bb-7436dc69f9ac"), ProgId("ElbeZa_HUD_HUDSecurity.HUDSecurity")]
	public class HUDSecurity
	{
		private String skey_ = "REPLACExWITHxAxBASE64xTRIPLExDES";
		//Write down an encrypted file
		public bool secureWrite(String strFileName)
		{
			//check if is a file is not an encrypted one already and if exists
			if (File.Exists(strFileName)==false)
				return false;

			if (isFileSecure(strFileName)==false)
			{
				try
				{
					XmlDocument doc = new XmlDocument();
					doc.XmlResolver = null;
					doc.Load(strFileName);
					TripleDESCryptoServiceProvider tDESkey = new System.Security.Cryptography.TripleDESCryptoServiceProvider();

					if (skey_.Length > 0)
					{
						byte[] Key;
						Key=System.Convert.FromBase64String(skey_);
						tDESkey.Key=Key;
						
						// Encrypting a document with a symmetric key requires the 
						// EncryptedXml object. Call the Encrypt method to encrypt 
						// the first node in the XmlDocument object and replace it with 
						//an EncryptedData object.
						EncryptedXml eXml = new EncryptedXml(doc);
						XmlElement docelement = doc.DocumentElement;
						byte[] bytetmp = eXml.EncryptData(docelement, tDESkey, false);
        
						EncryptedData edData = new EncryptedData();
						edData.Type=EncryptedXml.XmlEncElementUrl;
						edData.EncryptionMethod = new EncryptionMethod(EncryptedXml.XmlEncTripleDESUrl);
						edData.CipherData = new CipherData();
						edData.CipherData.CipherValue = bytetmp;
						EncryptedXml.ReplaceElement(docelement, edData, false);
        
						// Save the XmlDocument object encrypted with the symmetric key. 
						doc.Save(strFileName);
						return true;
					}
					return false;
				}
				catch (Exception ex)
				{
					System.Windows.Forms.MessageBox.Show(ex.Message);
					return false;
				}
			}
			return false;
		}

		public bool isFileSecure(String strFileName)
		{
			//check if is a file is not an encrypted one already and if exists
			if (File.Exists(strFileName)==false)
				return false;

			XmlDocument doc = new XmlDocument();
			doc.XmlResolver = null;
			doc.Load(strFileName);
			XmlNodeList nodes = doc.GetElementsByTagName("EncryptedData");
			if (nodes == null)
				return false;
			if (nodes.Count == 0)
				return false;
			return true;
		}

		public bool secureRead(string strFileName, bool ThrowError)
		{
			if (File.Exists(strFileName)==false)
			{
				if (ThrowError)
					throw new Exception(strFileName + " file not found.");
				return false;
			}
			try
			{
				if( (isFileSecure(strFileName)==true) && 
					(DoRead(strFileName) == true) )
					return true;
				else
					return false;
			}
			catch (Exception)
			{
				if (ThrowError)
					throw;
				return false;
			}
		}

		//Read an encrypted document
		public bool secureRead(String strFileName)
		{
			if (File.Exists(strFileName)==false)
				return false;
			//if file is encrypted then decrypt it
			if (isFileSecure(strFileName))
			{
				try 
				{
					return(DoRead(strFileName));
				}
				catch (Exception ex)
				{
					 System.Windows.Forms.MessageBox.Show(ex.Message);
					return false;
				}
			}
			else
				return false;
			
		}
		private bool DoRead( String strFileName)
		{
			TripleDESCryptoServiceProvider tDESkey = new System.Security.Cryptography.TripleDESCryptoServiceProvider();

			if (skey_.Length > 0)
			{
				byte[] Key;
				Key=System.Convert.FromBase64String(skey_);
				tDESkey.Key=Key;
						
				// Create a new XmlDocument object.
				XmlDocument doc = new XmlDocument();
				doc.XmlResolver = null;
				// Load an XML file into the XmlDocument object.
				doc.Load(strFileName);
				// Find the EncryptedData element in the XmlDocument.
				XmlElement encryptedElement = (XmlElement)doc.GetElementsByTagName("EncryptedData")[0];
				EncryptedData edData = new EncryptedData();
				edData.LoadXml(encryptedElement);
				EncryptedXml eXml = new EncryptedXml();
				byte[] decryptedElement = eXml.DecryptData(edData, tDESkey);
				eXml.ReplaceData(encryptedElement,decryptedElement);
				// Save the decrypted XmlDocument object.
				doc.Save(strFileName);	
				return true;
			}
			return false;

		}
	}
}
