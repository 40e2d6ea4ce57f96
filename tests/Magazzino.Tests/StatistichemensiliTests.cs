using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Statistichemensili.Model;
using Statistichemensili.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The monthly statistics (183): the rows the print sums each movement into (one per key and
    /// year, plus the DIFF row), the monthly sums, and the contract and site check. The
    /// constructor and the movement search read the database and the print opens the filter
    /// windows, so the model is made without them and its steps run on their own.
    /// </summary>
    public class StatistichemensiliTests
    {
        private const BindingFlags Priv = BindingFlags.NonPublic | BindingFlags.Instance;

        private static StatistichemensiliVVM Modello(string tipologia, string tipo)
        {
            var model = (StatistichemensiliVVM)RuntimeHelpers.GetUninitializedObject(typeof(StatistichemensiliVVM));
            model.StampaTipologia = tipologia;
            model.StampaTipo = tipo;
            model.ListaStampa = new ObservableCollection<ListaStampa>();
            model.ListaClientiFornitori = new ObservableCollection<ClientiFornitori>
            {
                new ClientiFornitori { Id = 7, Codice = 42, RagionprineVane = "Rossi" },
                new ClientiFornitori { Id = 8, Codice = 43, RagionprineVane = "Bianchi" },
            };
            return model;
        }

        private static ListaStampa Rigo(StatistichemensiliVVM model, ArticoliRicerca articolo, int idclifor, string anno) =>
            (ListaStampa)typeof(StatistichemensiliVVM).GetMethod("RicercaRigo", Priv, [typeof(ArticoliRicerca), typeof(ListaMovimenti), typeof(int), typeof(string)])
                .Invoke(model, [articolo, new ListaMovimenti { IdArticolo = articolo.Id, TipoRichiesta = "C" }, idclifor, anno]);

        private static void Somma(StatistichemensiliVVM model, ListaStampa rigo, string colonna, decimal valore, int segno) =>
            typeof(StatistichemensiliVVM).GetMethod("SommaValore", Priv).Invoke(model, [rigo, colonna, valore, segno]);

        private static readonly ArticoliRicerca Vite = new ArticoliRicerca { Id = 1, Codice = "V1", Descrizione = "Vite ", IdGruppoMerce = 3 };
        private static readonly ArticoliRicerca Dado = new ArticoliRicerca { Id = 2, Codice = "D1", Descrizione = "Dado", IdGruppoMerce = 3 };

        [Fact]
        public void Movimenti_sommati_nel_mese_del_rigo_di_articolo_cliente_e_anno()
        {
            var model = Modello("A", "D");
            var rigo = Rigo(model, Vite, 7, "2024");
            Somma(model, rigo, "Quantita03", 10, 1);
            Somma(model, Rigo(model, Vite, 7, "2024"), "Quantita03", 4, -1);
            Somma(model, Rigo(model, Vite, 7, "2024"), "Valore03", 25.5m, 1);
            Assert.Equal(6, rigo.Quantita03);
            Assert.Equal(25.5m, rigo.Valore03);
            Assert.Null(rigo.Quantita04);
            Assert.Equal("000042 Rossi", rigo.RagionprineVane);
            Assert.Equal("Vite", rigo.Descrizione);

            // Another year, the DIFF row, another customer and another article are rows of their own.
            Assert.NotSame(rigo, Rigo(model, Vite, 7, "2023"));
            Assert.NotSame(rigo, Rigo(model, Vite, 7, "DIFF"));
            Assert.NotSame(rigo, Rigo(model, Vite, 8, "2024"));
            Assert.NotSame(rigo, Rigo(model, Dado, 7, "2024"));
            Assert.Equal(5, model.ListaStampa.Count);
        }

        [Theory]
        [InlineData("A", "S", 2, 1)] // by article: the two customers of one article share a row
        [InlineData("C", "S", 1, 2)] // by customer: the two articles of one customer share a row
        [InlineData("G", "D", 1, 1)] // by product group, whatever the print type
        public void Sintetica_e_per_gruppo_accorpano_le_chiavi(string tipologia, string tipo, int righeArticoli, int righeClienti)
        {
            var model = Modello(tipologia, tipo);
            Rigo(model, Vite, 7, "2024");
            Rigo(model, Vite, 8, "2024");
            Assert.Equal(righeClienti, model.ListaStampa.Count);
            model.ListaStampa.Clear();
            Rigo(model, Vite, 7, "2024");
            Rigo(model, Dado, 7, "2024");
            Assert.Equal(righeArticoli, model.ListaStampa.Count);
        }

        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = Modello("A", "D");
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
            };
            Assert.True(model.ctrCantiere(null, 5, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }
    }
}
