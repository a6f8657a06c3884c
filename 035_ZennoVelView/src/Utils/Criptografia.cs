/*
 * Encrypts and decrypts short strings, such as the stored password, with Triple DES in ECB mode
 * and a key derived from a built-in constant. The ciphertext is carried as Base64 text, so
 * Descriptografar expects exactly what Criptografar produced.
 */
using System;
using System.Linq;
using System.Security.Cryptography;
using System.Text;

namespace ZennoVel.View.Utils
{
    public static class Criptografia
    {
        const string CHAVE = "CHAVE_PLACEHOLDER";

        public static string Criptografar(string texto)
        {
            byte[] keyArray = Encoding.UTF8.GetBytes(CHAVE);
            byte[] toEncryptArray = Encoding.UTF8.GetBytes(texto);

            //set the secret key for the tripleDES algorithm
            var tdes = TripleDES.Create();
            var sha256 = SHA256.Create();
            tdes.Mode = CipherMode.ECB;
            // SHA-256 gives 32 bytes and Triple DES takes a 24-byte key, so only the first 24 are
            // used; ECB needs no IV.
            tdes.Key = sha256.ComputeHash(keyArray).Take(24).ToArray();

            ICryptoTransform cTransform = tdes.CreateEncryptor();
            // TransformFinalBlock adds the algorithm's default padding, so even an empty string
            // gives one 8-byte block.
            byte[] resultArray = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length);

            return Convert.ToBase64String(resultArray, 0, resultArray.Length);
        }

        public static string Descriptografar(string texto)
        {
            byte[] keyArray = Encoding.ASCII.GetBytes(CHAVE);
            // Convert.FromBase64String throws on null or on input that isn't Base64.
            byte[] toEncryptArray = Convert.FromBase64String(texto);

            var tdes = TripleDES.Create();
            var sha256 = SHA256.Create();
            tdes.Mode = CipherMode.ECB;
            tdes.Key = sha256.ComputeHash(keyArray).Take(24).ToArray();

            ICryptoTransform cTransform = tdes.CreateDecryptor();
            byte[] resultArray = cTransform.TransformFinalBlock(toEncryptArray, 0,
                                 toEncryptArray.Length);

            // The plain bytes are read back as UTF-8, matching how Criptografar encoded the text.
            return Encoding.UTF8.GetString(resultArray);
        }

    }
}
