using System;
using System.IO;
using ZXing;
using ZXing.Common;

namespace LibreriaStampe
{
    /// <summary>The barcode types whose check digit Encodectr works out.</summary>
    public enum TYPE
    {
        UNSPECIFIED = 0,
        EAN13,
        EAN8
    }

    /// <summary>
    /// Draws a barcode into an image file and returns its path. The type is the code the items
    /// store: "13" EAN-13, "8" EAN-8, "39" Code 39, "128" Code 128.
    /// </summary>
    public class LibreriaBarcode : IDisposable
    {
        private readonly System.Collections.Generic.List<string> filecreati = new();

        /// <summary>
        /// Returns the path of a BMP holding the code drawn at the given height and width, or an
        /// empty string when the code can't be drawn with that type.
        /// </summary>
        public string ConverterCodeBar(string codice, string tipo, int altezza, int larghezza, string formato)
        {
            if (string.IsNullOrEmpty(codice))
                return string.Empty;
            BarcodeFormat formatobarcode;
            switch ((tipo ?? string.Empty).Trim())
            {
                case "13": formatobarcode = BarcodeFormat.EAN_13; break;
                case "8": formatobarcode = BarcodeFormat.EAN_8; break;
                case "39": formatobarcode = BarcodeFormat.CODE_39; break;
                case "128": formatobarcode = BarcodeFormat.CODE_128; break;
                default: return string.Empty;
            }
            try
            {
                var writer = new BarcodeWriterPixelData
                {
                    Format = formatobarcode,
                    Options = new EncodingOptions { Height = Math.Max(1, altezza), Width = Math.Max(1, larghezza), Margin = 0, PureBarcode = false }
                };
                var pixel = writer.Write(codice);
                string percorso = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + "." + (string.IsNullOrEmpty(formato) ? "BMP" : formato).ToLower());
                ScriviBmp(percorso, pixel.Width, pixel.Height, pixel.Pixels);
                filecreati.Add(percorso);
                return percorso;
            }
            catch (ArgumentException)
            {
                // The code doesn't fit the type (wrong length or characters).
                return string.Empty;
            }
        }

        /// <summary>
        /// Completes an EAN-13 or EAN-8 code with its check digit: the first 12 (or 7) digits are
        /// kept and the check digit is put after them. A code of another type, shorter, or with
        /// other characters than digits is returned as it is.
        /// </summary>
        public string Encodectr(TYPE tipo, string codice)
        {
            int cifre = tipo == TYPE.EAN13 ? 12 : tipo == TYPE.EAN8 ? 7 : 0;
            if (cifre == 0 || codice == null || codice.Length < cifre || codice.Length > cifre + 1 || !codice.All(char.IsAsciiDigit))
                return codice;
            int somma = 0;
            // From the right, the digits weigh 3 and 1 in turn.
            for (int i = 0; i < cifre; i++)
                somma += (codice[cifre - 1 - i] - '0') * (i % 2 == 0 ? 3 : 1);
            return codice.Substring(0, cifre) + ((10 - somma % 10) % 10).ToString();
        }

        /// <summary>Writes 32-bit BGRA pixels as a bottom-up BMP file.</summary>
        private static void ScriviBmp(string percorso, int larghezza, int altezza, byte[] bgra)
        {
            int dimensionedati = larghezza * altezza * 4;
            using var bw = new BinaryWriter(File.Create(percorso));
            bw.Write((byte)'B'); bw.Write((byte)'M');
            bw.Write(54 + dimensionedati); bw.Write(0); bw.Write(54);
            bw.Write(40); bw.Write(larghezza); bw.Write(altezza); bw.Write((short)1); bw.Write((short)32);
            bw.Write(0); bw.Write(dimensionedati); bw.Write(2835); bw.Write(2835); bw.Write(0); bw.Write(0);
            for (int y = altezza - 1; y >= 0; y--)
                bw.Write(bgra, y * larghezza * 4, larghezza * 4);
        }

        public void Dispose()
        {
            // The images stay while the labels built from them are printed; Dispose only forgets
            // the list, since the caller keeps the path in PercorsoBarcode.
            filecreati.Clear();
        }
    }
}
