using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using Corrispettivi.Model;
using Corrispettivi.VVModel;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Daily takings (065): the lines that the posting writes, the checks of a day's takings and of
    /// its account rows, the job/site check and the year check of the activity. The view model's
    /// constructor reads the database, so it is made without it and its steps are reached by name.
    /// </summary>
    public class CorrispettiviTests
    {
        private static CorrispettiviVVM Modello()
        {
            var model = (CorrispettiviVVM)RuntimeHelpers.GetUninitializedObject(typeof(CorrispettiviVVM));
            model.PNCorrente = new Primanota { ListaConti = new ObservableCollection<Primanotaconti>() };
            return model;
        }

        private static void ScriviPNC(CorrispettiviVVM model, int idscheda, decimal dare, decimal avere, string segno, int? idcentrocosto, string codiceiva)
        {
            var causale = new Causalicontabili { DescrizioneAggiuntivaRigoTipo = "F", DescrizioneAggiuntivaRigoDescrizione = "Corrispettivi" };
            typeof(CorrispettiviVVM).GetMethod("ScriviPNC", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(model, new object[] { "G", idscheda, causale, dare, avere, segno, true, idcentrocosto, null, null, codiceiva });
        }

        private static bool Chiama(CorrispettiviVVM model, string metodo, params object[] valori)
        {
            return (bool)typeof(CorrispettiviVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, valori);
        }

        private static List<string> Messaggi(int dopo)
        {
            lock (MessageBox.Shown) return MessageBox.Shown.Skip(dopo).ToList();
        }

        [Fact]
        public void LaRegistrazioneSommaIRighiPerContoCentroDiCostoECodiceIva()
        {
            var model = Modello();
            // The day's cash debit, then the revenue split by VAT rate, as RegistraPNAliquote writes it.
            ScriviPNC(model, 50, 305m, 0, "D", null, "");
            ScriviPNC(model, 60, 0, 122m, "A", 1, "22");
            ScriviPNC(model, 60, 0, 110m, "A", 1, "10");
            ScriviPNC(model, 60, 0, 61m, "A", 1, "22");
            ScriviPNC(model, 60, 0, 12m, "A", 2, "22");

            var righi = model.PNCorrente.ListaConti;
            Assert.Equal(new[] { 1, 2, 3, 4 }, righi.Select(r => r.Rigo));
            Assert.Equal(305m, righi[0].ImportoDare);
            Assert.Equal(new decimal?[] { 183m, 110m, 12m }, righi.Skip(1).Select(r => r.ImportoAvere));
            Assert.Equal(new[] { "22", "10", "22" }, righi.Skip(1).Select(r => r.CodiceIvaorrispettivi));
            Assert.Equal(new int?[] { 1, 1, 2 }, righi.Skip(1).Select(r => r.IdCentrocosto));
            Assert.All(righi, r => Assert.Equal("Corrispettivi", r.DescrizioneRigo));
            Assert.Equal(4, model.Rigo);
        }

        [Fact]
        public void IlCorrispettivoDelGiornoChiedeAttivitaSezionaleDataECodiceIva()
        {
            var giorno = new Corrispettivi.Model.Corrispettivi { IdAttivita = 3, Sezionale = 1, DataCorrispettivi = new DateTime(2024, 3, 1) };
            Assert.Equal("Campo obbligatorio", giorno["CodiceIva"]);
            Assert.False(giorno.IsValid);

            // The amount is not required: an empty day is saved as no row.
            giorno.CodiceIva = "22";
            Assert.Null(giorno["CodiceIva"]);
            Assert.True(giorno.IsValid);

            giorno.Sezionale = 0;
            Assert.Equal("Campo obbligatorio", giorno["Sezionale"]);
            Assert.False(giorno.IsValid);
        }

        [Fact]
        public void IlRigoContiChiedeContoEImportoDiversoDaZero()
        {
            var rigo = new Corrispettiviconti { IdAttivita = 3, Sezionale = 1, DataCorrispettivi = new DateTime(2024, 3, 1), IdSchedaContabile = 60 };
            // A new row is a collection ("I") until its type is chosen.
            Assert.Equal("I", rigo.TipoRigo);
            Assert.Equal("Campo obbligatorio", rigo["Importo"]);
            Assert.False(rigo.IsValid);

            // A used deposit may carry a negative amount.
            rigo.Importo = -20m;
            Assert.Null(rigo["Importo"]);
            Assert.True(rigo.IsValid);

            rigo.IdSchedaContabile = 0;
            Assert.Equal("Campo obbligatorio", rigo["IdSchedaContabile"]);
            Assert.False(rigo.IsValid);
        }

        [Fact]
        public void IlCantiereDeveEssereQuelloDellaCommessa()
        {
            var model = Modello();
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 5, Cantiere = 9 }
            };

            Assert.True(Chiama(model, "ctrCantiere", 5, 9));
            Assert.False(Chiama(model, "ctrCantiere", 5, 8));
            // Without a job or a site there is nothing to match.
            Assert.True(Chiama(model, "ctrCantiere", 5, null));
            Assert.True(Chiama(model, "ctrCantiere", null, 8));
        }

        [Fact]
        public void LEsercizioDellAttivitaDeveAvereISuoiDatiAnnuali()
        {
            var model = Modello();
            var anno2024 = new Aziendeattivitadatiannuali { Anno = 2024, swVentilazione = false };
            model.AttivitaCorrente = new Aziendeattivita { ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali> { anno2024 } };
            model.SezionaleFiltro = 3;
            int messaggi = Messaggi(0).Count;

            Assert.False(Chiama(model, "CtrEsercizio", 2023));
            Assert.Contains("Mancano dati esercizio contabile", Messaggi(messaggi));
            Assert.Null(model.DatiAnnuali);

            // Without ventilation the register chosen stays.
            Assert.True(Chiama(model, "CtrEsercizio", 2024));
            Assert.Same(anno2024, model.DatiAnnuali);
            Assert.Equal(3, model.SezionaleFiltro);
        }
    }
}
