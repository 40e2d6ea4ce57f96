/*
 * Pins Sicurezza.getHashSha256 to SHA-256 over the UTF-16 little-endian bytes of the text, written
 * as 64 lowercase hex digits.
 */
using System.Security.Cryptography;
using System.Text;

namespace Libreria.Tests
{
    public class SicurezzaTests
    {
        [Fact]
        public void GetHashSha256_EsadecimaleMinuscoloDeiByteUtf16()
        {
            string atteso = Convert.ToHexString(SHA256.HashData(Encoding.Unicode.GetBytes("Password1"))).ToLowerInvariant();

            string hash = Sicurezza.getHashSha256("Password1");

            Assert.Equal(atteso, hash);
            Assert.Equal(64, hash.Length);
            // The UTF-8 hash of the same text differs, so the test also catches a switch of
            // encoding.
            Assert.NotEqual(Convert.ToHexString(SHA256.HashData(Encoding.UTF8.GetBytes("Password1"))).ToLowerInvariant(), hash);
        }
    }
}
