using System;
using System.IO;
using System.Security.Cryptography;

namespace EMVCore.Utility
{
    /// <summary>
    /// Symmetric encryption (CBC, PKCS7) with the algorithm chosen by EncryptionAlgorithm. Key and
    /// IV bytes are cut or zero-padded to the sizes the algorithm takes.
    /// </summary>
    public class Encrypter
    {
        private EncryptionAlgorithm algorithm;
        private byte[] iv;

        public Encrypter(EncryptionAlgorithm algorithm)
        {
            this.algorithm = algorithm;
        }

        public void SetIV(byte[] iv)
        {
            this.iv = iv;
        }

        public byte[] Encrypt(byte[] data, byte[] key)
        {
            using (SymmetricAlgorithm cipher = CipherFactory.Create(algorithm, key, iv))
            {
                return CipherFactory.Transform(cipher.CreateEncryptor(), data);
            }
        }
    }

    public class Decrypter
    {
        private EncryptionAlgorithm algorithm;
        private byte[] iv;

        public Decrypter(EncryptionAlgorithm algorithm)
        {
            this.algorithm = algorithm;
        }

        public void SetIV(byte[] iv)
        {
            this.iv = iv;
        }

        public byte[] Decrypt(byte[] data, byte[] key)
        {
            using (SymmetricAlgorithm cipher = CipherFactory.Create(algorithm, key, iv))
            {
                return CipherFactory.Transform(cipher.CreateDecryptor(), data);
            }
        }
    }

    internal static class CipherFactory
    {
        internal static SymmetricAlgorithm Create(EncryptionAlgorithm algorithm, byte[] key, byte[] iv)
        {
            SymmetricAlgorithm cipher;
            switch (algorithm)
            {
                case EncryptionAlgorithm.Des:
                    cipher = DES.Create();
                    break;
                case EncryptionAlgorithm.Rc2:
                    cipher = RC2.Create();
                    break;
                case EncryptionAlgorithm.Rijndael:
                    cipher = Rijndael.Create();
                    break;
                default:
                    cipher = TripleDES.Create();
                    break;
            }
            cipher.Mode = CipherMode.CBC;
            cipher.Padding = PaddingMode.PKCS7;
            cipher.Key = Fit(key, cipher.LegalKeySizes[0].MaxSize / 8);
            cipher.IV = Fit(iv, cipher.BlockSize / 8);
            return cipher;
        }

        private static byte[] Fit(byte[] bytes, int length)
        {
            byte[] fitted = new byte[length];
            if (bytes != null)
            {
                Array.Copy(bytes, fitted, Math.Min(bytes.Length, length));
            }
            return fitted;
        }

        internal static byte[] Transform(ICryptoTransform transform, byte[] data)
        {
            using (transform)
            using (MemoryStream memory = new MemoryStream())
            {
                using (CryptoStream crypto = new CryptoStream(memory, transform, CryptoStreamMode.Write))
                {
                    crypto.Write(data, 0, data.Length);
                }
                return memory.ToArray();
            }
        }
    }
}
