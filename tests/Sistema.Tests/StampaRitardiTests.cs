using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using StampaRitardi.Model;
using StampaRitardi.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The late-payment letters (005_StampaRitardi): the letters and the account check print only
    /// the rows of the customers ticked on the selection page. The view model's constructor reads
    /// the company from the database, so it is made without it.
    /// </summary>
    public class StampaRitardiTests
    {
        [Fact]
        public void SpuntareUnClienteSelezionaSoloLeSueScadenze()
        {
            var model = (StampaRitardiVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampaRitardiVVM));
            model.ListaLettera = new ObservableCollection<StampaLettera>
            {
                new StampaLettera { IdClifor = 1, NumeroDocumento = "10" },
                new StampaLettera { IdClifor = 2, NumeroDocumento = "11" },
                new StampaLettera { IdClifor = 1, NumeroDocumento = "12" },
            };
            model.ListaVerifica = new ObservableCollection<StampaVerifica>
            {
                new StampaVerifica { IdClifor = 1 },
                new StampaVerifica { IdClifor = 2 },
            };

            model.SelezioneStampaCliente(1, true);

            Assert.Equal(new[] { "10", "12" }, model.ListaLettera.Where(x => x.swStampa).Select(x => x.NumeroDocumento));
            Assert.Equal(new[] { 1 }, model.ListaVerifica.Where(x => x.swStampa).Select(x => x.IdClifor));
            Assert.Equal(new[] { "10", "12" }, model.ElencoScadenze.Select(x => x.NumeroDocumento));

            model.SelezioneStampaCliente(1, false);
            Assert.DoesNotContain(model.ListaLettera, x => x.swStampa);
        }
    }
}
