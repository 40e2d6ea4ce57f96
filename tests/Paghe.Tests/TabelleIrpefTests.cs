/*
 * Calls the private list filters of the tax-tables view model by reflection, after setting their
 * private filter fields directly, to check that a regional row passes only when the chosen region
 * has its Id and a municipal row only when the chosen province has its Id.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using TabelleIrpef.Model;
using TabelleIrpef.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The tax tables (200): the regional and municipal lists show the rows of the region or province
    /// chosen, and nothing while none is chosen. The view model's constructor reads the database, so
    /// it is made without it.
    /// </summary>
    public class TabelleIrpefTests
    {
        /// <summary>
        /// Invokes a private instance filter with one row and returns its verdict.
        /// </summary>
        private static bool Filtro(TabelleIrpefVVM model, string metodo, object riga) =>
            (bool)typeof(TabelleIrpefVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new[] { riga });

        private static void Imposta(TabelleIrpefVVM model, string campo, object valore) =>
            typeof(TabelleIrpefVVM).GetField(campo, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, valore);

        [Fact]
        public void Le_righe_regionali_e_comunali_seguono_la_regione_e_la_provincia_scelte()
        {
            var model = (TabelleIrpefVVM)RuntimeHelpers.GetUninitializedObject(typeof(TabelleIrpefVVM));
            var lazio = new Regioni { Id = 12, Descrizione = "LAZIO" };
            var regionale = new IrpefRegionale { Regione = lazio, Anno = 2024, Reddito = 15000m, Aliquota = 1.73m };
            // On an uninitialized object the filter field is null, and the row is rejected.
            Assert.False(Filtro(model, "LIRFiltroRegione", regionale));
            // Matching is by Id alone: a Regioni carrying only Id 12 accepts the row of a fully
            // described region.
            Imposta(model, "regioneirfiltro", new Regioni { Id = 12 });
            Assert.True(Filtro(model, "LIRFiltroRegione", regionale));
            Imposta(model, "regioneirfiltro", new Regioni { Id = 3 });
            Assert.False(Filtro(model, "LIRFiltroRegione", regionale));

            var comunale = new IrpefComunale { Provincia = new Province { Id = 58, CodiceAuto = "RM" }, Aliquota1 = 0.9m };
            Assert.False(Filtro(model, "LICFiltroProvincia", comunale));
            Imposta(model, "provinceicfiltro", new Province { Id = 58 });
            Assert.True(Filtro(model, "LICFiltroProvincia", comunale));
            Imposta(model, "provinceicfiltro", new Province { Id = 59 });
            Assert.False(Filtro(model, "LICFiltroProvincia", comunale));
        }
    }
}
