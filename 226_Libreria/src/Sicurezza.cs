/*
 * Hashes a string with SHA-256 and returns the digest as lowercase hex.
 */
using System.Text;
using System.Security.Cryptography;

namespace Libreria
{
    public static class Sicurezza
    {
        public static string getHashSha256(string text)
        {
            // Encoding.Unicode hashes the UTF-16LE bytes, so the result differs from a SHA-256 of
            // the same text encoded as UTF-8.
            byte[] bytes = Encoding.Unicode.GetBytes(text);
            SHA256Managed hashstring = new SHA256Managed();
            byte[] hash = hashstring.ComputeHash(bytes);
            string hashString = string.Empty;
            foreach (byte x in hash)
            {
                hashString += String.Format("{0:x2}", x);
            }
            return hashString;
        }
    }
}
