using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using GestioneDatabase.Model;
using GestioneDatabase.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The database catalogue (055_GestioneDatabase): the rows its table print (btnStampa) is
    /// built from, and the check that keeps a table with no database from being saved. The view
    /// model's constructor reads the database, so it is made without it.
    /// </summary>
    public class GestioneDatabaseTests
    {
        static GestioneDatabaseVVM NuovoModello() =>
            (GestioneDatabaseVVM)RuntimeHelpers.GetUninitializedObject(typeof(GestioneDatabaseVVM));

        [Fact]
        public void StampaRiportaTipoEFlagDeiCampi()
        {
            var vm = NuovoModello();
            typeof(GestioneDatabaseVVM).GetProperty("ListaTipiCampi").SetValue(vm, new ObservableCollection<TipiCampi>
            {
                new TipiCampi { Id = 2, Tipo = "nvarchar" },
                new TipiCampi { Id = 5, Tipo = "int" },
            });
            typeof(GestioneDatabaseVVM).GetProperty("ListaCampi").SetValue(vm, new ObservableCollection<Campi>
            {
                new Campi { Progressivo = 1, Nome = "Id", IdTipiCampi = 5, Isnull = false, PK = true, Auto = true },
                new Campi { Progressivo = 2, Nome = "Codice", IdTipiCampi = 2, Lunghezza = "10", Isnull = true, FK = "Codice.nazioni", Annotazioni = "ISO" },
            });

            vm.CaricaDatiPerStampa();

            Assert.Equal(2, vm.ListaPerStampa.Count);
            var id = vm.ListaPerStampa[0];
            Assert.Equal(("Id", "int", "N", "S", "S"), (id.Nome, id.TipoCampo, id.Isnull, id.Pk, id.Auto));
            var codice = vm.ListaPerStampa[1];
            Assert.Equal((2, "nvarchar", "10", "S", "N", "N", "Codice.nazioni", "ISO"),
                (codice.Progressivo, codice.TipoCampo, codice.Lunghezza, codice.Isnull, codice.Pk, codice.Auto, codice.Fk, codice.Annotazioni));
        }

        [Fact]
        public void TabellaSenzaDatabaseNonVieneSalvata()
        {
            var vm = NuovoModello();
            vm.TabellaCorrente = new TabelleDB { Nome = "clienti", DataBase = new DBase { Descrizione = "Tutti" } };
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            // With no provider, reaching the save would throw: the check must stop before it.
            vm.AggiornaTabelleDB();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Selezionare un database valido", System.Windows.MessageBox.Shown.Skip(prima));
        }
    }
}
