using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;
using Intrastat.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Intrastat (307): the encoding of the telematic file's amounts and invoice dates, the rule
    /// that allows saving a line and the check of the VAT number's length by country. The records
    /// themselves read the declarant's registry row from the database, so the file is reached
    /// through the steps that write its fields. The view model's constructor reads the database
    /// and is skipped.
    /// </summary>
    public class IntrastatTests
    {
        private static IntrastatVVM Modello() => (IntrastatVVM)RuntimeHelpers.GetUninitializedObject(typeof(IntrastatVVM));

        private static object Chiama(IntrastatVVM model, string metodo, params object[] argomenti) =>
            typeof(IntrastatVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void ITotaliDelFileNegativiChiudonoConLaLetteraDellUltimaCifra()
        {
            var model = Modello();
            var memoria = new MemoryStream();
            using (var sw = new StreamWriter(memoria))
            {
                // As IntestaFileTelematico writes each total: formatted, then the record upper-cased.
                Chiama(model, "ScriviRecord", sw, (string)Chiama(model, "ImportoNegativo", 1234m));
                Chiama(model, "ScriviRecord", sw, (string)Chiama(model, "ImportoNegativo", -125m));
                Chiama(model, "ScriviRecord", sw, (string)Chiama(model, "ImportoNegativo", -3120m));
            }
            var righe = Encoding.UTF8.GetString(memoria.ToArray()).Split('\n', StringSplitOptions.RemoveEmptyEntries).Select(r => r.TrimEnd('\r')).ToArray();

            Assert.Equal(new[] { "0000000001234", "000000000012U", "000000000312P" }, righe);
        }

        [Fact]
        public void LaDataFatturaDelRecordServiziEGiornoMeseAnnoOZeri()
        {
            var model = Modello();

            Assert.Equal("070323", Chiama(model, "DataFattura", (DateTime?)new DateTime(2023, 3, 7)));
            Assert.Equal("000000", Chiama(model, "DataFattura", (DateTime?)null));
        }

        private static bool Salvabile(string modello, string operazione, int? meseriferimento = null, int? trimestreriferimento = null, int? progressivo = 1)
        {
            var model = Modello();
            model.IntrastatCorrente = new Intrastat.Model.Intrastat
            {
                IdAttivita = 1, Esercizio = 2024, Mese = 5, TipoModello = modello, TipoOperazione = operazione,
                Progressivo = progressivo, MeseRiferimento = meseriferimento, TrimestreRiferimento = trimestreriferimento
            };
            return (bool)Chiama(model, "AbilitaAggiornaCommand");
        }

        [Fact]
        public void UnaRettificaDiBeniSiSalvaSoloConIlPeriodoDiRiferimento()
        {
            Assert.True(Salvabile("CB", null));
            Assert.False(Salvabile("CB", null, progressivo: null));
            Assert.False(Salvabile("CB", "+"));
            Assert.True(Salvabile("CB", "+", meseriferimento: 3));
            Assert.True(Salvabile("AB", "-", trimestreriferimento: 1));
            // Services rectifications point at a declaration, not at a period; call of stock has none.
            Assert.True(Salvabile("CS", "-"));
            Assert.True(Salvabile("AS", "+"));
            Assert.True(Salvabile("CB", "C"));
        }

        [Fact]
        public void LaPartitaIvaHaLaLunghezzaDelPaese()
        {
            var model = Modello();
            model.ListaComuni = new ObservableCollection<Intrastat.Model.Comuni>
            {
                new Intrastat.Model.Comuni { Anno = 2024, CodiceCatastale = "Z112", CodiceIntra = "DE", LunghezzaPartitaIva = 9 },
                new Intrastat.Model.Comuni { Anno = 2024, CodiceCatastale = "Z110", CodiceIntra = "FR", LunghezzaPartitaIva = 11 }
            };
            model.IntrastatCorrente = new Intrastat.Model.Intrastat { Stato = "Z110", CodiceIva = "123456789" };
            Chiama(model, "ctrPartitaIva");
            model.IntrastatCorrente = new Intrastat.Model.Intrastat { Stato = "Z112", CodiceIva = "123456789" };
            Chiama(model, "ctrPartitaIva");
            // A country not in the list is not checked.
            model.IntrastatCorrente = new Intrastat.Model.Intrastat { Stato = "Z999", CodiceIva = "1" };
            Chiama(model, "ctrPartitaIva");

            lock (System.Windows.MessageBox.Shown)
            {
                Assert.Contains("Lunghezza Codice iva errato (11)", System.Windows.MessageBox.Shown);
                Assert.DoesNotContain(System.Windows.MessageBox.Shown, m => m.StartsWith("Lunghezza Codice iva errato (9)") || m.StartsWith("Lunghezza Codice iva errato ()"));
            }
        }
    }
}
