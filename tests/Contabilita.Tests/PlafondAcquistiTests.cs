using System.Reflection;
using System.Runtime.CompilerServices;
using LibreriaContabilita;
using PlafondAcquisti.Model;
using PlafondAcquisti.VVModel;
using Aziende = GestioneAnagrafica.Model.Aziende;

namespace Contabilita.Tests
{
    /// <summary>
    /// The purchase plafond (121): Visualizza (CaricaDati, AbilitaVisualizzaCommand) and the months
    /// GetPlafond gives, the plafond, used and available (CalcoloPlafond, from the amounts it
    /// reads). The view model's constructor and GetPlafond's reading go to the database, so the
    /// model is made without them; the year check (SceltaAttivita) moves the screen's focus, so
    /// it is not run here.
    /// </summary>
    public class PlafondAcquistiTests
    {
        private static PlafondAcquistiVVM Modello()
        {
            var model = (PlafondAcquistiVVM)RuntimeHelpers.GetUninitializedObject(typeof(PlafondAcquistiVVM));
            model.AziendaCorrente = new Aziende { Id = 1 };
            return model;
        }

        private static object Chiama(PlafondAcquistiVVM model, string metodo) =>
            typeof(PlafondAcquistiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void SenzaPlafondGestitoVisualizzaNonDaMesi()
        {
            // What SceltaAttivita leaves when no activity is chosen: a blank year record.
            var model = Modello();
            model.Esercizio = 2024;
            model.DatiAnnuali = new Aziendeattivitadatiannuali();

            Chiama(model, "CaricaDati");

            Assert.Empty(model.ListaPlafond);
        }

        [Theory]
        [InlineData(true, 2002, true)]
        [InlineData(true, 2001, false)]
        [InlineData(false, 2025, false)]
        public void VisualizzaConAziendaEDal2002(bool azienda, int esercizio, bool abilitato)
        {
            var model = Modello();
            if (!azienda) model.AziendaCorrente = null;
            model.Esercizio = esercizio;

            Assert.Equal(abilitato, (bool)Chiama(model, "AbilitaVisualizzaCommand"));
        }

        [Fact]
        public void IlPlafondSolarePassaIlResiduoAlMeseDopo()
        {
            var importi = new Dictionary<(string registro, DateTime mese), decimal>
            {
                [("A", new DateTime(2024, 12, 1))] = 999M,
                [("A", new DateTime(2025, 1, 1))] = 3000M,
                // A credit note gives the plafond back.
                [("A", new DateTime(2025, 3, 1))] = -500M,
                [("V", new DateTime(2025, 3, 1))] = 8000M,
            };

            var lista = MovimentiContabili.CalcoloPlafond(2025, "S", 10000M, importi);

            Assert.Equal(12, lista.Count);
            Assert.Equal((1, 10000M, 3000M, 7000M), (lista[0].Mese, lista[0].ImportoBudget, lista[0].ImportoUtilizzato, lista[0].ImportoResiduo));
            Assert.Equal((7000M, 0M, 7000M), (lista[1].ImportoBudget, lista[1].ImportoUtilizzato, lista[1].ImportoResiduo));
            Assert.Equal((7000M, -500M, 7500M), (lista[2].ImportoBudget, lista[2].ImportoUtilizzato, lista[2].ImportoResiduo));
            Assert.Equal((12, 7500M), (lista[11].Mese, lista[11].ImportoResiduo));
        }

        [Fact]
        public void IlPlafondMobileEDeiDodiciMesiPrima()
        {
            var importi = new Dictionary<(string registro, DateTime mese), decimal>
            {
                [("V", new DateTime(2024, 2, 1))] = 100M,
                [("V", new DateTime(2024, 3, 1))] = 5000M,
                [("A", new DateTime(2024, 6, 1))] = 1000M,
                [("V", new DateTime(2025, 2, 1))] = 2000M,
                [("A", new DateTime(2025, 3, 1))] = 1500M,
            };

            var lista = MovimentiContabili.CalcoloPlafond(2025, "M", 99999M, importi);

            // January: March 2024 to December 2024 (February's sales too).
            Assert.Equal((4100M, 0M, 4100M), (lista[0].ImportoBudget, lista[0].ImportoUtilizzato, lista[0].ImportoResiduo));
            // March: March 2024 to February 2025; February 2024 drops out.
            Assert.Equal((6000M, 1500M, 4500M), (lista[2].ImportoBudget, lista[2].ImportoUtilizzato, lista[2].ImportoResiduo));
            // April: March 2025's purchases count, March 2024's sales drop out.
            Assert.Equal(2000M - 1000M - 1500M, lista[3].ImportoBudget);
        }
    }
}
