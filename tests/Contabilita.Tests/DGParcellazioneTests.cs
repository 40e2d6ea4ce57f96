using System.Reflection;
using System.Runtime.CompilerServices;
using DGParcellazione.Model;
using DGParcellazione.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// General settings of the fee billing (185): the checks of a fee price list and its tiers,
    /// as the fields of the price-list screen ask them. The view model's constructor reads the
    /// database, so it is made without it, and with no provider.
    /// </summary>
    public class DGParcellazioneTests
    {
        [Fact]
        public void UnListinoSenzaDescrizioneNonSiSalva()
        {
            var model = (DGParcellazioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(DGParcellazioneVVM));
            model.Listino = new Testalistinoparcella { Codice = "L1" };

            // With no provider, a save would fail: the check stops it first.
            typeof(DGParcellazioneVVM).GetMethod("AggiornaListino", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

            lock (System.Windows.MessageBox.Shown) Assert.Contains("Impsotare codice e descrizione", System.Windows.MessageBox.Shown);
        }

        [Fact]
        public void IlListinoChiedeCodiceEDescrizione()
        {
            var listino = new Testalistinoparcella { Codice = "L1" };

            Assert.Null(listino["Codice"]);
            Assert.False(listino.IsValid);
            Assert.Equal("Campo obbligatorio", listino["Descrizione"]);

            listino.Descrizione = "Cedolini";
            Assert.Null(listino["Descrizione"]);
            Assert.True(listino.IsValid);
        }

        [Fact]
        public void LoScaglioneChiedeListinoLimiteEPrezzo()
        {
            var scaglione = new Dettagliolistinoparcella { IdTestata = 3, FinoA = 10 };

            Assert.Equal("Campo obbligatorio", scaglione["Prezzo"]);
            Assert.False(scaglione.IsValid);

            scaglione.Prezzo = 5.5m;
            Assert.Null(scaglione["FinoA"]);
            Assert.True(scaglione.IsValid);

            scaglione.IdTestata = 0;
            Assert.Equal("Campo obbligatorio", scaglione["IdTestata"]);
        }
    }
}
