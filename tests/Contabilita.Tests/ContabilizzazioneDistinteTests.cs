/*
 * Tests how bill batches are posted to the ledger, calling the view model's private steps by name
 * on an instance built without its constructor. ScriviPNC adds lines to the current entry's
 * ListaConti. It merges an amount into an existing line with the same account and sign, and
 * otherwise numbers the new line one above the highest Rigo. ContabilizzaDistinta must stop before
 * starting an entry when the causal for the phase cannot be found.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using ContabilizzazioneDistinte.VVModel;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The posting of bill batches (148): the ledger lines ScriviPNC writes for a batch, and the
    /// checks ContabilizzaDistinta makes before it numbers and saves an entry. The view model's
    /// constructor and the saving go to the database, so the model is made without them.
    /// </summary>
    public class ContabilizzazioneDistinteTests
    {
        private static ContabilizzazioneDistinteVVM Modello()
        {
            // Skipping the constructor leaves every field unset, so each test sets only what the
            // step it calls reads.
            var model = (ContabilizzazioneDistinteVVM)RuntimeHelpers.GetUninitializedObject(typeof(ContabilizzazioneDistinteVVM));
            // ScriviPNC appends to PNCorrente.ListaConti, so an empty list must be there first.
            model.PNCorrente = new Primanota { ListaConti = new ObservableCollection<Primanotaconti>() };
            return model;
        }

        /// <summary>
        /// Reaches private instance methods by name, so renaming one or changing its parameters
        /// breaks these tests when they run, not when they compile.
        /// </summary>
        private static void Chiama(ContabilizzazioneDistinteVVM model, string metodo, params object[] argomenti) =>
            typeof(ContabilizzazioneDistinteVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        /// <summary>
        /// The causal's additional-description settings ("F" with "Presentazione") are what the
        /// tests expect to see copied into each line's DescrizioneRigo.
        /// </summary>
        private static void ScriviPNC(ContabilizzazioneDistinteVVM model, string tipoconto, int idscheda, decimal? dare, decimal? avere, string segno) =>
            Chiama(model, "ScriviPNC", tipoconto, idscheda, new Causalicontabili { DescrizioneAggiuntivaRigoTipo = "F", DescrizioneAggiuntivaRigoDescrizione = "Presentazione" }, dare, avere, segno, false, null, null, null, "");

        [Fact]
        public void LaPresentazioneDaUnRigoBancaEUnRigoPerCliente()
        {
            // As the presentation writes them: the bank's account takes the batch, each bill the
            // other side of its customer's account.
            var model = Modello();
            ScriviPNC(model, "G", 50, 1000M, 0, "D");
            ScriviPNC(model, "C", 7, 0, 300M, "A");
            // Customer 7 appears twice with sign "A", so its 300 and 200 merge into one line of
            // 500, which leaves three lines in total.
            ScriviPNC(model, "C", 8, 0, 500M, "A");
            ScriviPNC(model, "C", 7, 0, 200M, "A");

            var righe = model.PNCorrente.ListaConti;
            Assert.Equal(3, righe.Count);
            Assert.Equal((1, "G", 50, 1000M), (righe[0].Rigo, righe[0].TipoConto, righe[0].IdScheda, righe[0].ImportoDare.Value));
            Assert.Equal((2, 7, 500M), (righe[1].Rigo, righe[1].IdScheda, righe[1].ImportoAvere.Value));
            Assert.Equal((3, 8, 500M), (righe[2].Rigo, righe[2].IdScheda, righe[2].ImportoAvere.Value));
            // The single bank debit of 1000 equals the credits 500 + 500, so the entry balances.
            Assert.Equal(righe.Sum(x => x.ImportoDare), righe.Sum(x => x.ImportoAvere));
            Assert.All(righe, x => Assert.Equal("Presentazione", x.DescrizioneRigo));
        }

        [Fact]
        public void LoStessoContoConAltroSegnoPrendeUnRigoDopoIlPiuAlto()
        {
            var model = Modello();
            model.PNCorrente.ListaConti.Add(new Primanotaconti { Rigo = 1, TipoConto = "G", IdScheda = 50, SegnoCausale = "D", ImportoDare = 100M });
            // Rigo values 1 and 3 leave a gap, so the next line follows the highest value rather
            // than the count of lines.
            model.PNCorrente.ListaConti.Add(new Primanotaconti { Rigo = 3, TipoConto = "G", IdScheda = 60, SegnoCausale = "A", ImportoAvere = 100M });

            ScriviPNC(model, "G", 50, 0, 100M, "A");

            var nuovo = model.PNCorrente.ListaConti.Last();
            Assert.Equal((4, 50, "A", 100M), (nuovo.Rigo, nuovo.IdScheda, nuovo.SegnoCausale, nuovo.ImportoAvere.Value));
            Assert.Equal(100M, model.PNCorrente.ListaConti[0].ImportoDare);
        }

        [Theory]
        [InlineData(null)]
        [InlineData(99)]
        public void SenzaLaCausaleDellaFaseNonSiScriveNulla(int? idcausale)
        {
            // A collection with no causal set, or one that is not among the causals read.
            var model = Modello();
            // PNCorrente starts null so the assertion can show that no entry was begun.
            model.PNCorrente = null;
            var distinta = new Distintaeffetti { Id = 4, NumeroDistinta = 12, ListaEffetti = new ObservableCollection<Effetti>() };
            model.ListaDistinte = new ObservableCollection<Distintaeffetti> { distinta };
            // Only causal 1 is loaded, so an IdCausaleIncassoDistinta of null or 99 finds nothing
            // for the collection phase ("I").
            model.ListaCausali = new ObservableCollection<Causalicontabili> { new Causalicontabili { Id = 1 } };
            model.DGMagazzino = new Dgmagazzino { IdCausalePresentazioneDistinta = 1, IdCausaleIncassoDistinta = idcausale };
            model.TipoContabFiltro = "I";

            Chiama(model, "ContabilizzaDistinta", 4);

            Assert.Null(model.PNCorrente);
            Assert.Null(distinta.IdPrimaNotaIncasso);
            // Shown is shared by every test class, so it is read under the same lock.
            lock (System.Windows.MessageBox.Shown) Assert.Contains("Impostare  la causale per la contabilizzazione", System.Windows.MessageBox.Shown);
        }
    }
}
