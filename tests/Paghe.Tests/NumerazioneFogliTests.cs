using System.Runtime.CompilerServices;
using NumerazioneFogli.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The sheet numbering (034): the print stops, with its message and the button still enabled,
    /// on a free register with no description and on a last sheet before the first. The view
    /// model's constructor reads the database, so it is made without it.
    /// </summary>
    [Collection("Errore validazione")]
    public class NumerazioneFogliTests
    {
        [Fact]
        public void La_stampa_si_ferma_senza_descrizione_del_registro_libero_o_con_fogli_al_contrario()
        {
            var model = (NumerazioneFogliVVM)RuntimeHelpers.GetUninitializedObject(typeof(NumerazioneFogliVVM));
            model.swStampa = true;
            model.StampaTipoRegistro = "14";
            model.StampaNumeroIniziale = 1;
            model.StampaNumeroFinale = 10;
            int prima;
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            model.Stampa();

            model.StampaDescrizione = "Registro prova";
            model.StampaNumeroFinale = 0;
            model.Stampa();
            // Other tests may show messages meanwhile: each of these two must be among the new ones.
            lock (System.Windows.MessageBox.Shown)
            {
                var nuovi = System.Windows.MessageBox.Shown.Skip(prima).ToList();
                Assert.Contains("Inserire descrizione registro", nuovi);
                Assert.Contains("Numero fogli errati", nuovi);
            }
            Assert.True(model.swStampa);
        }
    }
}
