/*
 * Tests the ledger lines an unpaid bill writes, calling the view model's private ScriviPNC by name
 * on an instance built without its constructor. A line with the same account and sign as an
 * existing one absorbs the amount. Any other line is numbered one above the highest Rigo, and a
 * zero amount writes nothing.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using EffettiInsoluti.VVModel;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// Unpaid bills (140): the lines of the ledger entry that an unpaid bill posts. The view
    /// model's constructor reads the database, so it is made without it.
    /// </summary>
    public class EffettiInsolutiTests
    {
        /// <summary>
        /// Its additional description "Insoluto" is expected in every line's DescrizioneRigo.
        /// </summary>
        private static readonly Causalicontabili Causale = new Causalicontabili { DescrizioneAggiuntivaRigoTipo = "F", DescrizioneAggiuntivaRigoDescrizione = "Insoluto" };

        /// <summary>
        /// Rows passed in seed ListaConti so merging and numbering can be checked against lines
        /// already present.
        /// </summary>
        private static EffettiInsolutiVVM Modello(params Primanotaconti[] righi)
        {
            var model = (EffettiInsolutiVVM)RuntimeHelpers.GetUninitializedObject(typeof(EffettiInsolutiVVM));
            model.PNCorrente = new Primanota { ListaConti = new ObservableCollection<Primanotaconti>(righi) };
            return model;
        }

        private static void ScriviPNC(EffettiInsolutiVVM model, string tipoconto, int idscheda, decimal dare, decimal avere, string segno)
        {
            typeof(EffettiInsolutiVVM).GetMethod("ScriviPNC", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(model, new object[] { tipoconto, idscheda, Causale, dare, avere, segno, false, 0, 0, 0, "" });
        }

        [Fact]
        public void LInsolutoAccreditaLaBancaConGliOneriEAddebitaClienteEOneri()
        {
            var model = Modello();
            // As InsolutoEffetto writes it: a bill of 100.00 with 5.00 of bank charges.
            ScriviPNC(model, "G", 10, 0, 105m, "A");
            ScriviPNC(model, "C", 7, 100m, 0, "D");
            ScriviPNC(model, "G", 11, 5m, 0, "D");

            var righi = model.PNCorrente.ListaConti;
            Assert.Equal(new[] { 1, 2, 3 }, righi.Select(r => r.Rigo));
            Assert.Equal(new[] { "G", "C", "G" }, righi.Select(r => r.TipoConto));
            Assert.Equal(righi.Sum(r => r.ImportoDare), righi.Sum(r => r.ImportoAvere));
            Assert.All(righi, r => Assert.Equal("Insoluto", r.DescrizioneRigo));

            // With no bank charges the charges line is not written.
            var senzaoneri = Modello();
            // Both amounts are zero, so no line is written at all.
            ScriviPNC(senzaoneri, "G", 11, 0, 0, "D");
            Assert.Empty(senzaoneri.PNCorrente.ListaConti);
        }

        [Fact]
        public void LoStessoContoESegnoSiSommanoEIRighiProseguonoDalPiuAlto()
        {
            var model = Modello(new Primanotaconti { Rigo = 1, TipoConto = "C", IdScheda = 7, SegnoCausale = "D", ImportoDare = 100m },
                                new Primanotaconti { Rigo = 3, TipoConto = "G", IdScheda = 10, SegnoCausale = "A", ImportoAvere = 100m });

            ScriviPNC(model, "C", 7, 20m, 0, "D");
            ScriviPNC(model, "C", 7, 0, 20m, "A");

            var righi = model.PNCorrente.ListaConti;
            Assert.Equal(3, righi.Count);
            Assert.Equal(120m, righi[0].ImportoDare);
            Assert.Equal(4, righi[2].Rigo);
            Assert.Equal(20m, righi[2].ImportoAvere);
        }
    }
}
