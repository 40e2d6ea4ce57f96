using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using CondominiMovimenti.Model;
using CondominiMovimenti.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The save checks of the condominium movements (CondominiMovimentiVVM.AggiornaMovimento, behind
    /// Aggiorna): each type's required fields, the collection type of a paid expense, and the
    /// payments of a bill adding up to its amount. The constructor reads the database, so the model
    /// is made without it and without a provider: a movement that passes the checks reaches the
    /// provider and fails there, one that doesn't is stopped with a message.
    /// </summary>
    public class CondominiMovimentiTests
    {
        private static CondominiMovimentiVVM Modello(string tipo, Condominimovimenti movimento)
        {
            var model = (CondominiMovimentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(CondominiMovimentiVVM));
            model.TipoMovimento = tipo;
            model.MovimentoCorrente = movimento;
            model.ListaSospesi = new ObservableCollection<Libreria.PartiteAperte.Scadenze>();
            return model;
        }

        private static void Aggiorna(CondominiMovimentiVVM model)
        {
            typeof(CondominiMovimentiVVM).GetMethod("AggiornaMovimento", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        private static void AggiornaArrivaAlSalvataggio(CondominiMovimentiVVM model)
        {
            var errore = Assert.Throws<TargetInvocationException>(() => Aggiorna(model));
            Assert.IsType<NullReferenceException>(errore.InnerException);
        }

        private static Condominimovimenti Spesa()
        {
            var movimento = new Condominimovimenti { Tipo = "MG", IdClifor = 5, Data = new DateTime(2024, 3, 1), Riferimento = "FT 12", Importo = 300M };
            movimento.ListaDettaglio.Add(new Condominimovimentidettaglio { IdTabella = 1, Importo = 300M });
            return movimento;
        }

        [Fact]
        public void SpeseEQuoteVuolonoIDatiObbligatori()
        {
            var movimento = Spesa();
            var model = Modello("MG", movimento);
            AggiornaArrivaAlSalvataggio(model);

            movimento.Riferimento = null;
            Aggiorna(model);
            movimento.Riferimento = "FT 12";
            movimento.ListaDettaglio.Clear();
            Aggiorna(model);
            lock (MessageBox.Shown) Assert.Contains("Dati incompleti!", MessageBox.Shown);

            // The expenses of the units (MP) need no reference, but an amount.
            var quota = Spesa();
            quota.Riferimento = null;
            var modelmp = Modello("MP", quota);
            AggiornaArrivaAlSalvataggio(modelmp);
            quota.Importo = 0M;
            Aggiorna(modelmp);
        }

        [Fact]
        public void UnaSpesaPagataVuoleIlTipoDiIncasso()
        {
            var movimento = Spesa();
            movimento.swPagato = true;
            var model = Modello("MG", movimento);

            Aggiorna(model);
            lock (MessageBox.Shown) Assert.Contains("Indicare il tipo di pagamento!", MessageBox.Shown);

            movimento.IdTipoIncasso = 2;
            AggiornaArrivaAlSalvataggio(model);
        }

        [Fact]
        public void IPagamentiDiUnaBollettaCopronoIlSuoImporto()
        {
            var bolletta = new Condominimovimenti { Tipo = "PF", IdClifor = 5, Data = new DateTime(2024, 3, 1), Importo = 100M };
            bolletta.ListaPagamenti.Add(new Condominimovimentipagamenti { IdTipoIncasso = 1, Importo = 60M });
            var model = Modello("PF", bolletta);

            Aggiorna(model);
            lock (MessageBox.Shown) Assert.Contains("Dati incompleti!", MessageBox.Shown);

            bolletta.ListaPagamenti.Add(new Condominimovimentipagamenti { IdTipoIncasso = 2, Importo = 40M });
            AggiornaArrivaAlSalvataggio(model);
        }
    }
}
