/*
 * Encrypts and decrypts text with DES, turning UTF-8 text into Base64 and back. A round trip only
 * gives back the original text when both methods get the same key and IV.
 */
using System;
using System.Security.Cryptography;
using System.Text;

namespace QuaneRel.Encryption
{
    public class DESencryptor
    {
        public static string EncryptString(string inputString, byte[] key, byte[] iv)
        {
            byte[] rst;
            using (DESCryptoServiceProvider tdes = new DESCryptoServiceProvider())
            {
                // DES needs an 8-byte key and an 8-byte IV; the Key and IV setters throw on other
                // lengths.
                tdes.Key = key;
                tdes.IV = iv;
                ICryptoTransform encryptor = tdes.CreateEncryptor();
                var rawcode = Encoding.UTF8.GetBytes(inputString);
                // TransformFinalBlock pads the last block, so the cipher output is a whole number
                // of 8-byte blocks; for example, 5 bytes of input become 8 bytes.
                rst = encryptor.TransformFinalBlock(rawcode, 0, rawcode.Length);
            }
            return Convert.ToBase64String(rst);
        }

        public static string DecryptString(string inputString, byte[] key, byte[] iv)
        {
            byte[] rst;
            using (DESCryptoServiceProvider tdes = new DESCryptoServiceProvider())
            {
                tdes.Key = key;
                tdes.IV = iv;
                ICryptoTransform decryptor = tdes.CreateDecryptor();
                var rawcode = Convert.FromBase64String(inputString);
                // With the wrong key or IV the padding check usually fails here and throws instead
                // of returning garbled text.
                rst = decryptor.TransformFinalBlock(rawcode, 0, rawcode.Length);
            }
            return Encoding.UTF8.GetString(rst);
        }
    }
}
