using System;
using System.Security.Cryptography;
using System.Text;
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
            byte[] data = Run(true, iv, Encoding.UTF8.GetBytes(plainText));
            byte[] result = new byte[8 + data.Length];
            iv.CopyTo(result, 0);
            data.CopyTo(result, 8);
            return Convert.ToBase64String(result);
        }

        public string Decrypt(string cipherText)
        {
            byte[] all = Convert.FromBase64String(cipherText);
            byte[] iv = new byte[8];
            Array.Copy(all, iv, 8);
            byte[] data = new byte[all.Length - 8];
            Array.Copy(all, 8, data, 0, data.Length);
            return Encoding.UTF8.GetString(Run(false, iv, data));
        }

        private byte[] Run(bool encrypt, byte[] iv, byte[] data)
        {
            var cipher = new PaddedBufferedBlockCipher(new CbcBlockCipher(new BlowfishEngine()), new Pkcs7Padding());
            cipher.Init(encrypt, new ParametersWithIV(new KeyParameter(_key), iv));
            return cipher.DoFinal(data);
        }
    }
}
