/*
 * Checks FunzioniExcel.CsvSerializer, which writes objects either as comma-separated text or as an
 * xlsx sheet read back with ClosedXML. Column order comes from the OrdineClasse attribute. xUnit
 * creates a new class instance per test, so each test gets its own temporary folder, deleted in
 * Dispose.
 */
using ClosedXML.Excel;

namespace Libreria.Tests
{
    public class FunzioniExcelTests : IDisposable
    {
        /// <summary>
        /// Codice is declared second but has order 1, so it becomes the first column. Note has no
        /// order: in text it still appears last, while the sheet leaves it out.
        /// </summary>
        public class Riga
        {
            [OrdineClasse(Valore = 2)]
            public string Descrizione { get; set; }
            [OrdineClasse(Valore = 1)]
            public string Codice { get; set; }
            [OrdineClasse(Valore = 3)]
            public decimal? Importo { get; set; }
            [OrdineClasse(Valore = 4)]
            public DateTime? Data { get; set; }
            public string Note { get; set; }
        }

        readonly string cartella = Directory.CreateTempSubdirectory("funzioniexcel").FullName;

        public void Dispose() => Directory.Delete(cartella, true);

        static List<Riga> Righe() => new List<Riga>()
        {
            new Riga() { Codice = "001", Descrizione = "Vite, testa piana", Importo = 12.50M, Data = new DateTime(2024, 3, 27), Note = "dice \"urgente\"" },
            new Riga() { Codice = "002", Descrizione = "Dado", Importo = null, Data = null, Note = null },
        };

        [Fact]
        public void CsvSerializer_ScriveIntestazioneERigheNellOrdineDegliAttributi()
        {
            var testo = new StringWriter();
            var cultura = System.Globalization.CultureInfo.CurrentCulture;
            try
            {
                // The invariant culture gives a decimal point and a month/day/year date. The
                // finally block restores the culture for other tests on the same thread.
                System.Globalization.CultureInfo.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture;
                FunzioniExcel.CsvSerializer.Serialize(testo, Righe());
            }
            finally
            {
                System.Globalization.CultureInfo.CurrentCulture = cultura;
            }

            var righe = testo.ToString().Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries);
            Assert.Equal("Codice,Descrizione,Importo,Data,Note", righe[0]);
            // A value containing a comma is quoted.
            Assert.StartsWith("001,\"Vite, testa piana\",12.50,03/27/2024", righe[1]);
            // Quotes inside a value are doubled within the quoted field.
            Assert.EndsWith(",\"dice \"\"urgente\"\"\"", righe[1]);
            // Null values are written as empty quoted fields.
            Assert.Equal("002,Dado,\"\",\"\",\"\"", righe[2]);
        }

        [Fact]
        public void CsvSerializer_NelFoglioExcelSoloIMembriConOrdine()
        {
            string file = Path.Combine(cartella, "righe.xlsx");

            FunzioniExcel.CsvSerializer.Serialize(file, Righe());

            using var wb = new XLWorkbook(file);
            var ws = wb.Worksheet(1);
            Assert.Equal(new[] { "Codice", "Descrizione", "Importo", "Data" }, Enumerable.Range(1, 4).Select(c => ws.Cell(1, c).GetString()));
            Assert.True(ws.Cell(1, 5).IsEmpty());
            // In the sheet the code "001" becomes the number 1, and amount and date keep their
            // types.
            Assert.Equal(1d, ws.Cell(2, 1).GetDouble());
            Assert.Equal("Vite, testa piana", ws.Cell(2, 2).GetString());
            Assert.Equal(12.5d, ws.Cell(2, 3).GetDouble());
            Assert.Equal(new DateTime(2024, 3, 27), ws.Cell(2, 4).GetDateTime());
            // The null amount and date of the second row leave their cells empty.
            Assert.True(ws.Cell(3, 3).IsEmpty());
            Assert.True(ws.Cell(3, 4).IsEmpty());
        }

        [Fact]
        public void CsvSerializer_ComeTestoLeCelleRestanoStringheConIlPuntoDecimale()
        {
            string file = Path.Combine(cartella, "testo.xlsx");
            var cultura = System.Globalization.CultureInfo.CurrentCulture;
            try
            {
                // Under it-IT the decimal separator is a comma. Text mode must still write "12.50"
                // and a year/month/day date.
                System.Globalization.CultureInfo.CurrentCulture = new System.Globalization.CultureInfo("it-IT");
                FunzioniExcel.CsvSerializer.Serialize(file, Righe(), true);
            }
            finally
            {
                System.Globalization.CultureInfo.CurrentCulture = cultura;
            }

            using var wb = new XLWorkbook(file);
            var ws = wb.Worksheet(1);
            Assert.Equal("001", ws.Cell(2, 1).GetString());
            // The "@" text format keeps the leading zeros of "001".
            Assert.Equal("@", ws.Cell(2, 1).Style.NumberFormat.Format);
            Assert.Equal("12.50", ws.Cell(2, 3).GetString());
            Assert.Equal("2024/03/27", ws.Cell(2, 4).GetString());
        }
    }
}
