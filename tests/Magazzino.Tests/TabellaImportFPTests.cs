using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using GestioneAnagrafica.Model;
using TabellaImportFP.VVModel;
using Tracciato = LibreriaModelStampe.Model.TabellaImportFP;

namespace Magazzino.Tests
{
    /// <summary>
    /// The supplier invoice import formats (293): saving (Aggiorna) takes the supplier code from
    /// the combo and refuses a second format for the same supplier and import type before it
    /// reaches the database. The constructor reads the database, so the model is made without it.
    /// </summary>
    public class TabellaImportFPTests
    {
        [Fact]
        public void Aggiorna_rifiuta_un_secondo_tracciato_dello_stesso_fornitore_e_tipo()
        {
            var model = (TabellaImportFPVVM)RuntimeHelpers.GetUninitializedObject(typeof(TabellaImportFPVVM));
            model.ListaTabellaImportFP = new ObservableCollection<Tracciato>
            {
                new Tracciato { Id = 1, Codice = "000042", TipoImport = "TXT" },
            };
            model.ItemClifor = new ClientiFornitori { Codice = 42 };
            model.ItemCorrente = new Tracciato { TipoImport = "TXT" };

            model.Aggiorna();

            Assert.Equal("000042", model.ItemCorrente.Codice);
            Assert.Equal(0, model.ItemCorrente.Id);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione! Fornitore già presente.", System.Windows.MessageBox.Shown);
        }
    }
}
