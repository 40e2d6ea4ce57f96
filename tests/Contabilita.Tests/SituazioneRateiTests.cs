/*
 * Each test builds a relationship's row with SituazioneRateiProvider.CaricaSituazione from
 * in-memory 730 data, annual data, payslip footers and instalment tuples, then checks the
 * forecast, operated and residual amounts. The last test makes the view model without its
 * constructor and calls the two private CSV helpers by name on one ControlloRatei item. The tests
 * share only the fixed relationship.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using Libreria.Model;
using SituazioneRatei.DataAccess;
using SituazioneRatei.Model;
using SituazioneRatei.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The accruals situation: its print (SituazioneRateiProvider.CaricaSituazione builds each
    /// relationship's row from what the database gave) and the general check's CSV columns
    /// (SituazioneRateiVVM's IntestaValore and AggiungiValore, reached by name).
    /// </summary>
    public class SituazioneRateiTests
    {
        /// <summary>
        /// Shared by both print tests: its Id and ProgressivoAssunzione come back as the row's
        /// IdRapportoLavoro and Matricola.
        /// </summary>
        private static readonly rapportilavoro Rapporto = new rapportilavoro { Id = 7, ProgressivoAssunzione = 12, DataAssunzione = new DateTime(2020, 3, 1) };

        [Fact]
        public void Stampa_ConfrontaIl730ELeRateConICedolini()
        {
            // Worked figures: the forecast 400 is 300 + 100 from the 730. The operated 250 is 100
            // + 50 + 100 from the footers. The residual is 400 - 250 = 150. The credit of 50 is
            // matched by AFCreditoIrpef 50, which leaves 0.
            var dati730 = new rapportilavoro730 { IrpefDaTrattenere = 300, IrpefDaTrattenereConiuge = 100, IrpefDaRimborsare = 50 };
            var piedi = new[]
            {
                new cedolinipiede { AFIrpef = 100, AFIrpefConiuge = 50, AFCreditoIrpef = 50, ImpostaRegionaleAnnoPrecedente = 40 },
                new cedolinipiede { AFIrpef = 100, ImpostaRegionaleAnnoPrecedente = 40 },
            };
            // The regional surcharge's residual is the annual 120 less 40 on each of the two
            // footers, so 40. The loan tuple is 1200 with 300 paid, so its residual is 900.
            var riga = SituazioneRateiProvider.CaricaSituazione(Rapporto, "ROSSI MARIO", new rapportilavorodatiannuali { AddizionaleRegionaleAnnoPrecedente = 120 }, dati730, piedi,
                new[] { ("Prestito", 1200m, (decimal?)300m) });

            Assert.Equal((7, "ROSSI MARIO", 12), (riga.IdRapportoLavoro, riga.Nome, riga.Matricola));
            Assert.Equal((400m, 250m, 150m), (riga.AFIrpefPrevisto, riga.AFIrpefOperato, riga.AFIrpefResiduo));
            Assert.Equal(0m, riga.AFCreditoIrpefResiduo);
            Assert.Equal(40m, riga.AddizionaleRegionaleResiduo);
            Assert.Null(riga.AFCedolareSeccaPrevisto);
            Assert.Equal(("Prestito", 900m), (riga.Rateo01Descrizione, riga.Rateo01Residuo));
            // Only one instalment tuple is passed, so the second slot stays empty.
            Assert.Null(riga.Rateo02Descrizione);
        }

        [Fact]
        public void Stampa_Senza730ConPiuDiDieciRate()
        {
            // Eleven instalments, each with a null paid amount. The tenth slot is expected to hold
            // R10 with its full 100 as residual.
            var ratei = Enumerable.Range(1, 11).Select(i => ("R" + i, 100m, (decimal?)null));
            // With no annual data and no 730, the forecasts are null. The solidarity residual is 0
            // forecast less 10 withheld, so -10.
            var riga = SituazioneRateiProvider.CaricaSituazione(Rapporto, "BIANCHI", null, null, new[] { new cedolinipiede { AFContributoSolidarieta = 10 } }, ratei);

            Assert.Null(riga.AFContributoSolidarietaPrevisto);
            Assert.Equal(-10m, riga.AFContributoSolidarietaResiduo);
            Assert.Null(riga.AddizionaleRegionalePrevisto);
            Assert.Equal(("R10", 100m), (riga.Rateo10Descrizione, riga.Rateo10Residuo));
        }

        [Fact]
        public void ControlloGenerale_ColonneDovutoEOperato()
        {
            // The instance is made without its constructor; the two helpers need no loaded state.
            var model = (SituazioneRateiVVM)RuntimeHelpers.GetUninitializedObject(typeof(SituazioneRateiVVM));
            object Chiama(string metodo, params object[] argomenti) =>
                typeof(SituazioneRateiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
            var item = new ControlloRatei { AFIrpefPrevisto = 100, AddizionaleComunaleOperato = 30 };

            // One field name gives a "dov." and an "op." header. AggiungiValore writes the
            // forecast and the operated value in that order, leaving a column empty where its
            // value is null.
            Assert.Equal("AFIrpef dov.;AFIrpef op.;", Chiama("IntestaValore", "AFIrpef"));
            Assert.Equal("100;;", Chiama("AggiungiValore", item, "AFIrpef"));
            Assert.Equal(";30;", Chiama("AggiungiValore", item, "AddizionaleComunale"));
        }
    }
}
