/*
 * Encrypts a string to Base64 Triple DES ciphertext and decrypts it back, deriving the key from a
 * password with no salt and using an all-zero IV, so a given password and text always produce the
 * same output. DecryptMessage inverts EncryptMessage only because both derive the key and IV in
 * exactly the same way.
 */
using System;
using System.Security.Cryptography;
using System.IO;
using System.Text;

namespace TorteTra
{
    public class Encryption
    {
        public String EncryptMessage(String plainMessage, String password) {
            TripleDESCryptoServiceProvider des = new TripleDESCryptoServiceProvider();
            des.IV = new byte[8];
            PasswordDeriveBytes pdb = new
                PasswordDeriveBytes(password, new byte[0]);
            // CryptDeriveKey with a 128-bit size yields 16 bytes, which Triple DES takes as a
            // two-key key.
            des.Key = pdb.CryptDeriveKey("RC2", "MD5", 128, new byte[8]);
            MemoryStream ms = new MemoryStream(plainMessage.Length * 2);
            CryptoStream encStream = new CryptoStream(ms,des.CreateEncryptor(), CryptoStreamMode.Write);
            byte[] plainBytes = Encoding.UTF8.GetBytes(plainMessage);
            encStream.Write(plainBytes, 0, plainBytes.Length);
            // Pushes the final padded block into ms; reading ms before this would leave the last
            // block out.
            encStream.FlushFinalBlock();
            byte[] encryptedBytes = new byte[ms.Length];
            ms.Position = 0;
            ms.Read(encryptedBytes, 0, (int)ms.Length);
            encStream.Close();
            return Convert.ToBase64String(encryptedBytes);
        }

        public String DecryptMessage(String encryptedBase64, String password) 
        {
            TripleDESCryptoServiceProvider des = new TripleDESCryptoServiceProvider();
            des.IV = new byte[8];
            PasswordDeriveBytes pdb = new PasswordDeriveBytes(password, new byte[0]);
            des.Key = pdb.CryptDeriveKey("RC2", "MD5", 128, new byte[8]);
            byte[] inputBytes = Convert.FromBase64String(encryptedBase64);
            using (MemoryStream ms = new MemoryStream(encryptedBase64.Length))
            {
                using (CryptoStream decStream = new CryptoStream(ms, des.CreateDecryptor(), CryptoStreamMode.Write))
                {
                    decStream.Write(inputBytes, 0, inputBytes.Length);
                    // Removes the padding; a wrong password or damaged input normally throws a
                    // CryptographicException here.
                    decStream.FlushFinalBlock();
                    byte[] plainBytes = new byte[ms.Length];
                    ms.Position = 0;
                    ms.Read(plainBytes, 0, (int)ms.Length);
                    return Encoding.UTF8.GetString(plainBytes);
                }
            }
        }
    }
}
