using System.Text;
namespace EMVCore.Utility
{
	public enum EncryptionAlgorithm
	{
		TripleDes = 4,
		Rijndael = 3,
		Rc2 = 2,
		Des = 1
	}

	public class TripleDes
	{
		#region Private Fields
		private string key = "TripleDES Key"; //Value should be changed per client setup.
		private string iv = "XYZ@#$VC"; //Value should be changed per client setup.
		#endregion


		public TripleDes() { }

		#region Private Properties
		protected virtual string Key
		{
			get { return this.key; }
			set { this.key = value; }
		}

		protected virtual string IV
		{
			get { return this.iv; }
			set { this.iv = value; }
		}  
		#endregion

		public byte[] Encryptor(string strSource)
		{
			Encrypter encrypter = new Encrypter(EncryptionAlgorithm.TripleDes);
			encrypter.SetIV(Encoding.Unicode.GetBytes(this.IV));  //setting the IV property from string to byteArray.
			return encrypter.Encrypt(Encoding.Unicode.GetBytes(strSource), Encoding.Unicode.GetBytes(this.Key));  //Encoding the strSource and Key{strings} to byte Array.
		}

		public string Decryptor(byte[] byteSource)
		{
			Decrypter decrypter = new Decrypter(EncryptionAlgorithm.TripleDes);
			decrypter.SetIV(Encoding.Unicode.GetBytes(this.IV));  //setting the IV property from string to byteArray.
			var dec = decrypter.Decrypt(byteSource, Encoding.Unicode.GetBytes(this.Key));
			return Encoding.Unicode.GetString(dec);
		}
	}
}
