/*
 * Checks the stand-alone helpers of Varie with fixed inputs and expected outputs, from numbering
 * keys and tax amounts to due-date schedules, check-digit codes, text cleanup and file handling.
 * Nearly every test only calls Varie and asserts. One clears the static InfoGlobali.LicenzaUso,
 * which stays cleared for the rest of the process. Another works in a uniquely named temporary
 * folder that it deletes in finally.
 */
using System.Text;
using Libreria.Model;

namespace Libreria.Tests
{
    public class VarieTests
    {
        [Fact]
        public void ChiaveNumerazione_CampiAPosizioneFissa()
        {
            // The fields are zero-padded to 4, 4, 4 and 8 digits (0001, 0002, 2024, 00000012), 20
            // characters in all, and the suffix is appended unpadded.
            Assert.Equal("00010002202400000012A", Varie.ChiaveNumerazione(1, 2, 2024, 12, "A"));
            Assert.Equal("00000000000000000000", Varie.ChiaveNumerazione(0, 0, 0, 0, null));
            Assert.Equal(20, Varie.ChiaveNumerazione(12, 3, 2023, 0, "").Length);
        }

        [Fact]
        public void FormatoSezionale_PrefissoCifreSuffisso()
        {
            // 42 is padded to NumeroCifre = 4 as 0042 between prefix and suffix; with no settings
            // it is written as is.
            Assert.Equal("A/0042/24", Varie.FormatoSezionale(new numerazioni { Prefisso = "A/", NumeroCifre = 4, Suffisso = "/24" }, 42));
            Assert.Equal("42", Varie.FormatoSezionale(new numerazioni(), 42));
        }

        /// <summary>
        /// Without scorporo the tax is importo × aliquota / 100, so 10.99 × 22% = 2.4178 rounds to
        /// 2.42. With scorporo the tax is taken out of a gross amount: 122 - 122 / 1.22 = 22, and
        /// 12.2 - 12.2 / 1.10 = 1.109 rounds to 1.11.
        /// </summary>
        [Theory]
        [InlineData(100, 22, false, 2, 22)]
        [InlineData(122, 22, true, 2, 22)]
        [InlineData(10.99, 22, false, 2, 2.42)]
        [InlineData(12.2, 10, true, 2, 1.11)]
        [InlineData(100, 0, false, 2, 0)]
        public void CalcoloImposta_SuImponibileOScorporata(decimal importo, decimal aliquota, bool scorporo, int decimali, decimal atteso)
        {
            Assert.Equal(atteso, Varie.CalcoloImposta(importo, aliquota, scorporo, decimali));
        }

        /// <summary>
        /// Two instalments, at 30 and 60 days, at 50 percent each; InizioScadenza selects the date
        /// rule, "D" or "F" in these tests.
        /// </summary>
        private static tipipagamenti Pagamento(string inizio) => new tipipagamenti
        {
            Codice = "RB3060",
            InizioScadenza = inizio,
            GiorniScadenza01 = 30,
            PercentualeScadenza01 = 50,
            GiorniScadenza02 = 60,
            PercentualeScadenza02 = 50
        };

        [Fact]
        public void CalcoloScadenze_RateDallaPosizioneUno()
        {
            // Results start at index 1: index 0 stays DateTime.MinValue, and nothing is written
            // after the last rate.
            var date = new DateTime[100];
            var importi = new decimal[100];
            Varie.CalcoloScadenze(Pagamento("D"), date, importi, 1000.01m, 0, new DateTime(2024, 1, 15));
            Assert.Equal(DateTime.MinValue, date[0]);
            // 15 January plus 30 days is 14 February, and plus 60 is 15 March in leap 2024.
            Assert.Equal(new DateTime(2024, 2, 14), date[1]);
            Assert.Equal(new DateTime(2024, 3, 15), date[2]);
            Assert.Equal(DateTime.MinValue, date[3]);
            // 1000.01 / 2 = 500.005 rounds to 500.01 for the first rate and the second gets
            // 500.00, so the two add up exactly to the total.
            Assert.Equal(500.01m, importi[1]);
            Assert.Equal(500.00m, importi[2]);
            Assert.Equal(1000.01m, importi[1] + importi[2]);
        }

        [Fact]
        public void CalcoloScadenze_FineMeseEIvaNellaPrimaRata()
        {
            var date = new DateTime[100];
            var importi = new decimal[100];
            var pagamento = Pagamento("F");
            pagamento.IvaPrimaRata = "P";
            Varie.CalcoloScadenze(pagamento, date, importi, 1220m, 220m, new DateTime(2024, 1, 15));
            // With "F" each date moves to its month end: 14 February becomes 29 February and 15
            // March becomes 31 March.
            Assert.Equal(new DateTime(2024, 2, 29), date[1]);
            Assert.Equal(new DateTime(2024, 3, 31), date[2]);
            // With IvaPrimaRata "P" the 220 of tax goes wholly into the first rate and the 1000 of
            // taxable amount is split, giving 500 + 220 = 720, then 500.
            Assert.Equal(720m, importi[1]);
            Assert.Equal(500m, importi[2]);
        }

        [Fact]
        public void CalcoloScadenze_DataSostitutiva()
        {
            var date = new DateTime[100];
            var importi = new decimal[100];
            var pagamento = Pagamento("F");
            // Le scadenze di agosto passano al 10 settembre.
            pagamento.GiornoSostituitoDal01 = 1; pagamento.MeseSostituitoDal01 = 8;
            pagamento.GiornoSostituitoAl01 = 31; pagamento.MeseSostituitoAl01 = 8;
            pagamento.GiornoSostitutivo01 = 10; pagamento.MeseSostitutivo01 = 9;
            // 10 July + 30 = 9 August, whose month end 31 August falls in the 1 to 31 August
            // window and becomes 10 September; + 60 = 8 September gives 30 September, outside the
            // window.
            Varie.CalcoloScadenze(pagamento, date, importi, 100m, 0, new DateTime(2024, 7, 10));
            Assert.Equal(new DateTime(2024, 9, 10), date[1]);
            Assert.Equal(new DateTime(2024, 9, 30), date[2]);
        }

        [Theory]
        [InlineData(500, 0, "2024-03-01", 2.00)]
        [InlineData(500, 0, "2013-01-10", 1.81)]
        [InlineData(77.47, 0, "2024-03-01", null)]
        [InlineData(500, 90, "2024-03-01", null)]
        public void CalcoloBolliDocumenti_SoloSenzaIvaOltre7747(decimal totale, decimal imposta, string data, double? atteso)
        {
            // Stamp duty applies only with no tax and a total above 77.47: 77.47 itself and a tax
            // of 90 both give null. The amount depends on the document date: 2.00 in 2024, 1.81 in
            // 2013.
            Assert.Equal((decimal?)atteso, Varie.CalcoloBolliDocumenti("RD", totale, imposta, DateTime.Parse(data), null));
        }

        [Theory]
        [InlineData("2024-04-01", true)]
        [InlineData("2025-04-21", true)]
        [InlineData("2024-12-25", true)]
        [InlineData("2024-04-25", true)]
        [InlineData("2024-03-31", false)]
        [InlineData("2024-01-02", false)]
        public void GiornoFestivo_DateFisseELunediDellAngelo(string data, bool atteso)
        {
            // Easter Monday is found for 2024 (1 April) and 2025 (21 April), while Easter Sunday,
            // 31 March 2024, is not reported.
            Assert.Equal(atteso, Varie.GiornoFestivo(DateTime.Parse(data)));
        }

        /// <summary>
        /// Rebuilds the checksum as Base64 of the UTF-8 text of module id, short date in the
        /// current culture and quantity; a checksum passed in replaces it.
        /// </summary>
        private static moduliattivianno Anno(int idmodulo, DateTime scadenza, int quantita, string checksum = null) => new moduliattivianno
        {
            Anno = scadenza.Year,
            DataScadenza = scadenza,
            Quantita = quantita,
            CheckSum = checksum ?? Convert.ToBase64String(Encoding.UTF8.GetBytes(idmodulo.ToString() + scadenza.ToShortDateString() + quantita.ToString()))
        };

        [Fact]
        public void ModuloAnnoValido_ScadenzaECodiceDiControllo()
        {
            var anno = Anno(84, new DateTime(2024, 12, 31), 5);
            Assert.True(Varie.ModuloAnnoValido(84, anno, new DateTime(2024, 6, 1)));
            Assert.False(Varie.ModuloAnnoValido(84, anno, new DateTime(2025, 1, 1)));
            // Un codice di un altro modulo, o una quantità cambiata, non passa.
            Assert.False(Varie.ModuloAnnoValido(85, anno, new DateTime(2024, 6, 1)));
            anno.Quantita = 50;
            Assert.False(Varie.ModuloAnnoValido(84, anno, new DateTime(2024, 6, 1)));
            // An empty checksum fails even with a valid id, date and quantity.
            Assert.False(Varie.ModuloAnnoValido(84, Anno(84, new DateTime(2024, 12, 31), 5, ""), new DateTime(2024, 6, 1)));
        }

        [Fact]
        public void ControlloAttivazione_SenzaLicenzaNonAttivo()
        {
            // LicenzaUso is static, so this null stays in place for other tests in the same run.
            InfoGlobali.LicenzaUso = null;
            Assert.False(Varie.controlloattivazionemodulo(84, DateTime.Today));
            Assert.Equal(0, Varie.LeggiQuantitaModulo(71, 2024));
        }

        /// <summary>
        /// Spaces and lowercase are accepted; a changed check digit and a missing character fail. A
        /// 22-character British IBAN passes, so the expected length depends on the country.
        /// </summary>
        [Theory]
        [InlineData("IT60X0542811101000000123456", true)]
        [InlineData("it60 x054 2811 1010 0000 0123 456", true)]
        [InlineData("IT61X0542811101000000123456", false)]
        [InlineData("IT60X054281110100000012345", false)]
        [InlineData("GB82WEST12345698765432", true)]
        [InlineData("", false)]
        public void ControlloIban(string iban, bool atteso)
        {
            Assert.Equal(atteso, Varie.ControlloIban(iban));
        }

        [Fact]
        public void CalcoloCinRid_IdentificativoCreditoreSepa()
        {
            // The id is "IT", two check digits, "ZZZ" and the 16-digit code: 2 + 2 + 3 + 16 = 23
            // characters.
            string id = Varie.CalcoloCinRid("0000012345678901");
            Assert.StartsWith("IT", id);
            Assert.EndsWith("ZZZ0000012345678901", id);
            Assert.Equal(23, id.Length);
            // Come per l'IBAN: il codice seguito da paese e cifre di controllo dà resto 1 modulo 97.
            string numero = string.Concat(("0000012345678901" + "IT" + id.Substring(2, 2)).Select(c => char.IsLetter(c) ? (c - 'A' + 10).ToString() : c.ToString()));
            Assert.Equal(1, (int)(System.Numerics.BigInteger.Parse(numero) % 97));
            // Changing only the last digit of the code changes the check digits.
            Assert.NotEqual(id.Substring(2, 2), Varie.CalcoloCinRid("0000012345678902").Substring(2, 2));
        }

        [Theory]
        [InlineData("nome.cognome@esempio.it", true)]
        [InlineData("nome@esempio", false)]
        [InlineData("nome esempio@esempio.it", false)]
        [InlineData(null, false)]
        public void EmailValida(string email, bool atteso)
        {
            // The domain needs a dot and the address no spaces; null gives false rather than an
            // exception.
            Assert.Equal(atteso, Varie.EmailValida(email));
        }

        [Fact]
        public void CorreggiDescrizioneXml_EntitaRiservate()
        {
            Assert.Equal("A &amp; B &lt;C&gt; &quot;D&quot; &apos;E&apos;", Varie.CorreggiDescrizioneXml("A & B <C> \"D\" 'E'"));
            // Null passes through as null here, while CorreggiDescrizione below turns it into an
            // empty string.
            Assert.Null(Varie.CorreggiDescrizioneXml(null));
        }

        [Fact]
        public void CorreggiDescrizione_SenzaAccenti()
        {
            Assert.Equal("Nicolo Perche Citta", Varie.CorreggiDescrizione("Nicolò Perché Città"));
            Assert.Equal(string.Empty, Varie.CorreggiDescrizione(null));
        }

        [Theory]
        [InlineData("ABC", 5, "ABC  ")]
        [InlineData("ABCDEFG", 5, "ABCDE")]
        [InlineData(null, 3, "   ")]
        public void ControllaCaratteri_LunghezzaFissa(string valore, int lunghezza, string atteso)
        {
            // The value is padded on the right with spaces or cut to the length; null becomes all
            // spaces.
            Assert.Equal(atteso, Varie.ControllaCaratteri(valore, lunghezza));
        }

        [Fact]
        public void Release_ConfrontoParteAParte()
        {
            // Each part is padded to six digits so that plain string comparison orders releases by
            // number: "1.9" against "1.10" compares 000009 with 000010.
            Assert.Equal("000001.000002.000010", Varie.SplittaRelease("1.2.10"));
            Assert.True(Varie.ConfrontaRelease("1.2.10", "1.2.9") > 0);
            Assert.Equal(0, Varie.ConfrontaRelease("1.2.3", "1.2.3"));
            Assert.True(Varie.ConfrontaRelease("1.9", "1.10") < 0);
        }

        [Fact]
        public void ControlloPassword_VuotaOSbagliataNonPassa()
        {
            Assert.True(Varie.ControlloPassword("segreta", "segreta"));
            // The comparison is case-sensitive, and an empty pair does not pass.
            Assert.False(Varie.ControlloPassword("Segreta", "segreta"));
            Assert.False(Varie.ControlloPassword("", ""));
            Assert.False(Varie.ControlloPassword("qualsiasi", "", ""));
            // With "RD" as third argument, the value of Calcoloppp passes against an empty stored
            // password; with "" as third argument an arbitrary text does not.
            Assert.True(Varie.ControlloPassword(Varie.Calcoloppp().ToString(), "", "RD"));
        }

        [Theory]
        [InlineData("pdf", "File PDF (*.pdf)|*.pdf|Tutti i file (*.*)|*.*")]
        [InlineData("xls*", "File XLS (*.xls*)|*.xls*|Tutti i file (*.*)|*.*")]
        [InlineData("*.*", "Tutti i file (*.*)|*.*")]
        [InlineData(null, "Tutti i file (*.*)|*.*")]
        public void FiltroFile_PerEstensione(string estensione, string atteso)
        {
            // The label shows the extension in capitals; "*.*" or null gives only the catch-all
            // filter.
            Assert.Equal(atteso, Varie.FiltroFile(estensione));
        }

        [Fact]
        public void ImpostaParametro_MancanteDiventaDBNull()
        {
            // A null value becomes DBNull.Value, and the DbType given is kept.
            var p = Varie.ImpostaParametro("@id", null, System.Data.DbType.Int32);
            Assert.Equal(DBNull.Value, p.Value);
            Assert.Equal(System.Data.DbType.Int32, p.DbType);
            Assert.Equal(5, Varie.ImpostaParametro("@id", 5, System.Data.DbType.Int32).Value);
        }

        [Fact]
        public void SvuotaECopiaCartella()
        {
            string radice = Path.Combine(Path.GetTempPath(), "varie_" + Guid.NewGuid().ToString("N"));
            string origine = Path.Combine(radice, "origine");
            Directory.CreateDirectory(Path.Combine(origine, "sotto"));
            File.WriteAllText(Path.Combine(origine, "a.txt"), "a");
            File.WriteAllText(Path.Combine(origine, "sotto", "b.txt"), "b");
            try
            {
                string destinazione = Path.Combine(radice, "destinazione");
                // The copy is recursive, as the file in the subfolder shows; emptying then removes
                // all entries but keeps the folder itself.
                Varie.CopiaCartella(origine, destinazione);
                Assert.Equal("b", File.ReadAllText(Path.Combine(destinazione, "sotto", "b.txt")));
                Varie.SvuotaCartella(destinazione);
                Assert.True(Directory.Exists(destinazione));
                Assert.Empty(Directory.GetFileSystemEntries(destinazione));
            }
            finally
            {
                Directory.Delete(radice, true);
            }
        }
    }
}
