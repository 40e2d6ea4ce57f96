using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Inventario.Model;
using Inventario.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The warehouse inventory (243): the difference that the adjustments post, the inventory
    /// date that follows the year, and the gates of the load and the adjustments. The constructor
    /// reads the database, so the model is made without it.
    /// </summary>
    public class InventarioTests
    {
        private static ListaStampa Riga(string stato, decimal? alladata, decimal? inventariata) =>
            new ListaStampa { StatoInventario = stato, QuantitaAllaData = alladata, QuantitaInventariata = inventariata };

        [Fact]
        public void Differenza_da_rettificare_solo_per_le_righe_inventariate()
        {
            Assert.Equal(2m, Riga("I", 10, 12).QtaDaInventariare);
            Assert.Equal(-3m, Riga("I", 10, 7).QtaDaInventariare);
            Assert.Equal(0m, Riga("I", 10, 10).QtaDaInventariare);
            // A negative book stock counted as zero gives a positive adjustment.
            Assert.Equal(4m, Riga("I", -4, 0).QtaDaInventariare);
            // Rows not counted ("S" or no state) post nothing, whatever their quantities.
            Assert.Null(Riga("S", 10, 12).QtaDaInventariare);
            Assert.Null(Riga(null, 10, 12).QtaDaInventariare);
        }

        [Fact]
        public void La_data_di_inventario_segue_l_esercizio()
        {
            var model = (InventarioVVM)RuntimeHelpers.GetUninitializedObject(typeof(InventarioVVM));
            model.StampaDataInventario = new DateTime(2023, 6, 30);

            model.StampaEsercizio = 2023;
            Assert.Equal(new DateTime(2023, 6, 30), model.StampaDataInventario);
            model.StampaEsercizio = 2022;
            Assert.Equal(new DateTime(2022, 12, 31), model.StampaDataInventario);
            model.StampaEsercizio = DateTime.Now.Year;
            Assert.Equal(DateTime.Today, model.StampaDataInventario.Date);
        }

        [Fact]
        public void Caricamento_con_deposito_rettifiche_con_righe_inventariate_e_documento()
        {
            var model = (InventarioVVM)RuntimeHelpers.GetUninitializedObject(typeof(InventarioVVM));
            bool Carica() => (bool)typeof(InventarioVVM).GetMethod("AbilitaCaricaDati", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

            Assert.False(Carica());
            Assert.False(model.swRettifiche);

            model.StampaIdDeposito = 1;
            model.ListaStampa = new ObservableCollection<ListaStampa> { Riga("S", 5, 0), Riga("I", 5, 3) };
            Assert.True(Carica());
            // Counted rows but no adjustment document chosen.
            Assert.False(model.swRettifiche);

            model.IdRettiticaNegativa = 7;
            Carica();
            Assert.True(model.swRettifiche);

            model.ListaStampa = new ObservableCollection<ListaStampa> { Riga("S", 5, 0) };
            Carica();
            Assert.False(model.swRettifiche);
        }
    }
}
