/*
 * Encrypts text with Blowfish in CBC mode, using the UTF-8 bytes of the key string as the key.
 * Encrypt draws a fresh 8-byte IV on each call, so the same text encrypts differently each time.
 * The IV is put ahead of the cipher bytes before Base64 encoding, and Decrypt reads those first 8
 * bytes back as the IV. Cipher builds a new cipher for each call.
 */
using System;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Crypto.Modes;
using Org.BouncyCastle.Crypto.Paddings;
using Org.BouncyCastle.Crypto.Parameters;

namespace Welrarel.SpamCenter.Common.Encryption
{
    /// <summary>
    /// Blowfish (CBC, PKCS7) of text under a key string; the result is Base64 of a random IV and the cipher text
    /// </summary>
    public class BlowfishSimple
    {
        private readonly byte[] _key;

        public BlowfishSimple(string key)
        {
            _key = Encoding.UTF8.GetBytes(key);
        }

        public string Encrypt(string plainText)
        {
            byte[] iv = new byte[8];
            RandomNumberGenerator.Create().GetBytes(iv);
            return Convert.ToBase64String(iv.Concat(Cipher(true, iv).DoFinal(Encoding.UTF8.GetBytes(plainText))).ToArray());
        }

        public string Decrypt(string cipherText)
        {
            // Null or empty input is returned unchanged.
            if (string.IsNullOrEmpty(cipherText)) return cipherText;
            byte[] all = Convert.FromBase64String(cipherText);
            // For 24 decoded bytes, bytes 0 to 7 are the IV and bytes 8 to 23 are two 8-byte
            // blocks. DoFinal strips the PKCS7 padding.
            return Encoding.UTF8.GetString(Cipher(false, all).DoFinal(all, 8, all.Length - 8));
        }

        private IBufferedCipher Cipher(bool encrypt, byte[] iv)
        {
            var cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(new BlowfishEngine()));
            cipher.Init(encrypt, new ParametersWithIV(new KeyParameter(_key), iv, 0, 8));
            return cipher;
        }
    }
}
