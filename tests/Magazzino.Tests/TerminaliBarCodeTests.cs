using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using LibreriaModelStampe.Model;
using TerminaliBarCode.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The barcode terminal's save (TerminaliBarCodeVVM.Aggiorna): enabled only by a terminal with
    /// its code, file and barcode field, and refused for a code that another terminal holds.
    /// </summary>
    public class TerminaliBarCodeTests
    {
        [Fact]
        public void CodiceFileEPosizioneBarcodeSonoObbligatori()
        {
            var terminale = new Terminale { Codice = "T1", PercorsoFile = @"C:\dati\barcode.txt", PosizioneBarcode = 1 };
            Assert.Equal("Campo obbligatorio", terminale["LunghezzaBarcode"]);
            Assert.False(terminale.IsValid);

            terminale.LunghezzaBarcode = 13;
            // The quantity fields are optional.
            Assert.Null(terminale["PosizioneQuantita"]);
            Assert.True(terminale.IsValid);

            terminale.PercorsoFile = "";
            Assert.Equal("Campo obbligatorio", terminale["PercorsoFile"]);
            Assert.False(terminale.IsValid);
        }

        [Fact]
        public void UnCodiceGiaDiUnAltroTerminaleNonSiSalva()
        {
            var model = (TerminaliBarCodeVVM)RuntimeHelpers.GetUninitializedObject(typeof(TerminaliBarCodeVVM));
            model.ListaTerminaliBarcode = new ObservableCollection<Terminale> { new Terminale { Id = 4, Codice = "T1" } };
            model.ItemCorrente = new Terminale { Codice = "T1", PercorsoFile = "b.txt", PosizioneBarcode = 1, LunghezzaBarcode = 13 };

            // It stops at the message, before the table is written.
            model.Aggiorna();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Attenzione! Lettore già presente.", System.Windows.MessageBox.Shown);
        }
    }
}
