/*
 * Tests the barcode drawer and the measure converter without opening any window. Each barcode test
 * calls ConverterCodeBar, which returns the path of a written image file, or an empty string when
 * it refuses the code or the type; tests that get a file read its bytes and then delete it.
 */
namespace LibreriaStampe.Tests
{
    /// <summary>187: the rules of the prints that run without windows: barcodes, measures.</summary>
    public class StampeTests
    {
        /// <summary>
        /// A valid EAN-13 drawn at height 60 and width 190 must give a 32-bit BMP. Bytes 18 and 22
        /// of the header hold width and height, and the size is the 54-byte header plus 4 bytes per
        /// pixel: 54 + 190 × 60 × 4 = 45654 bytes.
        /// </summary>
        [Fact]
        public void Barcode_Ean13_DisegnaUnaBmpDelleMisureChieste()
        {
            using var barcode = new LibreriaBarcode();

            string percorso = barcode.ConverterCodeBar("4006381333931", "13", 60, 190, "BMP");

            Assert.True(File.Exists(percorso));
            Assert.EndsWith(".bmp", percorso);
            byte[] bmp = File.ReadAllBytes(percorso);
            Assert.Equal((byte)'B', bmp[0]);
            Assert.Equal((byte)'M', bmp[1]);
            int larghezza = BitConverter.ToInt32(bmp, 18);
            int altezza = BitConverter.ToInt32(bmp, 22);
            Assert.Equal(190, larghezza);
            Assert.Equal(60, altezza);
            Assert.Equal(54 + larghezza * altezza * 4, bmp.Length);
            File.Delete(percorso);
        }

        /// <summary>
        /// Refused cases are an empty code, the unknown type 99, letters in an EAN-13, five digits
        /// for EAN-8, and full codes whose last digit is not the check digit (…932 instead of …931,
        /// 96385075 instead of 96385074).
        /// </summary>
        [Theory]
        [InlineData("", "13")]
        [InlineData("4006381333931", "99")]
        [InlineData("ABC", "13")]
        [InlineData("12345", "8")]
        [InlineData("4006381333932", "13")]
        [InlineData("96385075", "8")]
        public void Barcode_CodiceOTipoNonValido_NonDisegnaNulla(string codice, string tipo)
        {
            using var barcode = new LibreriaBarcode();

            Assert.Equal(string.Empty, barcode.ConverterCodeBar(codice, tipo, 60, 190, "BMP"));
        }

        /// <summary>
        /// Given twelve digits for EAN-13 or seven for EAN-8, the drawer adds the computed check
        /// digit, so both BMPs match byte for byte.
        /// </summary>
        [Theory]
        [InlineData("400638133393", "4006381333931", "13")]
        [InlineData("9638507", "96385074", "8")]
        public void Barcode_SenzaCifraDiControllo_DisegnaLaStessaDelCodiceCompleto(string senza, string completo, string tipo)
        {
            using var barcode = new LibreriaBarcode();

            string primo = barcode.ConverterCodeBar(senza, tipo, 40, 190, "BMP");
            string secondo = barcode.ConverterCodeBar(completo, tipo, 40, 190, "BMP");

            Assert.Equal(File.ReadAllBytes(secondo), File.ReadAllBytes(primo));
            File.Delete(primo);
            File.Delete(secondo);
        }

        /// <summary>
        /// Code 39 accepts letters and a hyphen, and the type " 8 " with spaces around it is still
        /// accepted as EAN-8.
        /// </summary>
        [Fact]
        public void Barcode_Code39EdEan8_ConLaLunghezzaGiusta()
        {
            using var barcode = new LibreriaBarcode();

            Assert.NotEqual(string.Empty, barcode.ConverterCodeBar("ART-001", "39", 40, 200, "BMP"));
            Assert.NotEqual(string.Empty, barcode.ConverterCodeBar("9638507", " 8 ", 40, 120, "BMP"));
        }

        /// <summary>
        /// The three results fit value × 100 / 254 with the fraction dropped and the sign kept: 100
        /// gives 39.37, so 39, and 254 gives exactly 100.
        /// </summary>
        [Fact]
        public void ConvertiMisura_DaCentesimiDiPollice()
        {
            Assert.Equal(39, MetodiModulo.ConvertiMisura(100));
            Assert.Equal(100, MetodiModulo.ConvertiMisura(254));
            Assert.Equal(-39, MetodiModulo.ConvertiMisura(-100));
        }
    }
}
