/*
 * Tests Encodectr, which completes EAN codes with their check digit. For 400638133393 the
 * odd-position digits sum to 20 and the even-position digits to 23; 20 + 3 x 23 = 89, so the check
 * digit is 10 - 9 = 1. A full 13-digit code has its last digit replaced.
 */
using LibreriaStampe;

namespace LibreriaStampe.Tests
{
    /// <summary>
    /// The check digit that the item screens put on a new barcode (LibreriaBarcode.Encodectr).
    /// </summary>
    public class CodiciEanTests
    {
        [Theory]
        [InlineData(TYPE.EAN13, "400638133393", "4006381333931")]
        [InlineData(TYPE.EAN13, "4006381333930", "4006381333931")]
        [InlineData(TYPE.EAN8, "9638507", "96385074")]
        public void LaCifraDiControlloChiudeIlCodice(TYPE tipo, string codice, string atteso)
        {
            Assert.Equal(atteso, new LibreriaBarcode().Encodectr(tipo, codice));
        }

        /// <summary>
        /// A wrong type, a wrong length or a non-digit character leaves the input exactly as given.
        /// </summary>
        [Theory]
        [InlineData(TYPE.UNSPECIFIED, "400638133393")]
        [InlineData(TYPE.EAN13, "40063813339")]
        [InlineData(TYPE.EAN13, "40063813339A")]
        [InlineData(TYPE.EAN8, "963850744")]
        public void AltriCodiciRestanoComeSono(TYPE tipo, string codice)
        {
            Assert.Equal(codice, new LibreriaBarcode().Encodectr(tipo, codice));
        }
    }
}
