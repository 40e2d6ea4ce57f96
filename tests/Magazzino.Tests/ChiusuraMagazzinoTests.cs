using System.Reflection;
using System.Runtime.CompilerServices;
using ChiusuraMagazzino.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// Year-end warehouse closing (159): the LIFO valuation is offered but refused before the
    /// closing starts. The closing itself reads the stock and writes the new year's rows in the
    /// database, and the constructor reads it too, so the model is made without it.
    /// </summary>
    public class ChiusuraMagazzinoTests
    {
        [Fact]
        public void Chiusura_a_LIFO_rifiutata_senza_avviare_il_calcolo()
        {
            var model = (ChiusuraMagazzinoVVM)RuntimeHelpers.GetUninitializedObject(typeof(ChiusuraMagazzinoVVM));
            model.StampaTipoValore = "L";
            model.swCalcolo = true;
            typeof(ChiusuraMagazzinoVVM).GetMethod("EffettuazioneChiusura", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Tipo valorizzazione non implementata", System.Windows.MessageBox.Shown);
            // The inputs stay enabled: no closing was started.
            Assert.True(model.swCalcolo);
        }
    }
}
