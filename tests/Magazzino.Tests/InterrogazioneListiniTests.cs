using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using InterrogazioneListini.Model;
using InterrogazioneListini.VVModel;
using Libreria.GestioneTabelle;
using ArticoloListino = InterrogazioneListini.Model.ListaArticoli;

namespace Magazzino.Tests
{
    /// <summary>
    /// The price list enquiry (003): the customer's price list, the checks made before a price is
    /// calculated and the search of the article list. The constructor and the calculation read
    /// the database, so the model is made without it and only the steps that don't reach it run.
    /// </summary>
    public class InterrogazioneListiniTests
    {
        private static InterrogazioneListiniVVM Modello()
        {
            var model = (InterrogazioneListiniVVM)RuntimeHelpers.GetUninitializedObject(typeof(InterrogazioneListiniVVM));
            model.ListaListiniVendita = new ObservableCollection<Listinovendita>
            {
                new Listinovendita { Id = 1, Codice = "A" },
                new Listinovendita { Id = 2, Codice = "B" },
            };
            model.ListaClienti = new ObservableCollection<Clienti>
            {
                new Clienti { Id = 10, IdListinoVendita = 2 },
                new Clienti { Id = 11, IdListinoVendita = null },
            };
            return model;
        }

        [Fact]
        public void LeggiCliente_prende_il_listino_del_cliente_e_lascia_quello_scelto_se_non_ne_ha()
        {
            var model = Modello();
            model.IdCliente = 10;
            model.LeggiCliente();
            Assert.Equal(2, model.ListinoVendita.Id);

            model.IdCliente = 11;
            model.LeggiCliente();
            Assert.Equal(2, model.ListinoVendita.Id);
        }

        [Fact]
        public void CalcoloPrezzoVendita_chiede_il_listino_al_cliente_e_il_fornitore_al_fornitore()
        {
            var model = Modello();
            var articolo = new ArticoloListino { Id = 5 };

            model.TipoSoggetto = new Tabelle { Codice = "C" };
            model.CalcoloPrezzoVendita(articolo);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Impostare una fascia di sconto", System.Windows.MessageBox.Shown);

            // A price list is enough for a customer, not for a supplier: it needs IdCliente.
            model.TipoSoggetto = new Tabelle { Codice = "F" };
            model.ListinoVendita = model.ListaListiniVendita[0];
            model.CalcoloPrezzoVendita(articolo);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Impostare un fornitore", System.Windows.MessageBox.Shown);
            // Refused before the article is read.
            Assert.Null(model.ItemArticolo);
        }

        [Fact]
        public void Il_filtro_cerca_per_codice_descrizione_o_barcode()
        {
            var model = Modello();
            MethodInfo filtro = typeof(InterrogazioneListiniVVM).GetMethod("ListaArticoliViewFiltro", BindingFlags.NonPublic | BindingFlags.Instance);
            bool Passa(string tipo, string testo, ArticoloListino a)
            {
                typeof(InterrogazioneListiniVVM).GetField("tipoRicercaAnagrafica", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, new Tabelle { Codice = tipo });
                typeof(InterrogazioneListiniVVM).GetField("filtroArticolo", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, testo);
                return (bool)filtro.Invoke(model, new object[] { a });
            }
            var vite = new ArticoloListino { Codice = "VT10", Descrizione = "Vite a testa piana", CodiceBarre = "8001234" };
            var dado = new ArticoloListino { Codice = "dd5", Descrizione = "Dado" };

            Assert.True(Passa("D", "TESTA", vite));
            Assert.False(Passa("D", "testa", dado));
            // The code search upper-cases the typed text only.
            Assert.True(Passa("C", "vt1", vite));
            Assert.False(Passa("C", "dd", dado));
            Assert.True(Passa("B", "1234", vite));
            Assert.False(Passa("B", "1234", dado));
            // An empty filter lets every article through.
            Assert.True(Passa("B", "", dado));
        }
    }
}
