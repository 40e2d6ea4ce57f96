using System.Reflection;
using System.Runtime.CompilerServices;
using LineeVenditeAcquisti.Model;
using LineeVenditeAcquisti.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The sales/purchase lines: the save (LineeVenditeAcquistiVVM.AbilitaAggiornaCommand) is enabled
    /// only by a line with a description, and the duplicate (DuplicaCommand) is saved as a new row.
    /// The constructor reads the lines from the database, so the model is made without it.
    /// </summary>
    public class LineeVenditeAcquistiTests
    {
        [Fact]
        public void LaDescrizioneEObbligatoria()
        {
            var linea = new Lineavenditeacquisti();
            Assert.Equal("V", linea.TipoLinea);
            Assert.Null(linea["TipoLinea"]);
            Assert.False(linea.IsValid);
            Assert.Equal("Campo obbligatorio", linea["Descrizione"]);

            linea.Descrizione = "Vendite Italia";
            Assert.Null(linea["Descrizione"]);
            Assert.True(linea.IsValid);
        }

        [Fact]
        public void IlDuplicatoSiInserisceComeNuovaRiga()
        {
            var model = (LineeVenditeAcquistiVVM)RuntimeHelpers.GetUninitializedObject(typeof(LineeVenditeAcquistiVVM));
            var origine = new Lineavenditeacquisti { Id = 7, Descrizione = "Acquisti CEE", TipoLinea = "A", IdIvaArt15 = "15", scIdMerci = 42 };
            model.ItemCorrente = origine;

            typeof(LineeVenditeAcquistiVVM).GetMethod("Duplica", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(model, null);

            Assert.NotSame(origine, model.ItemCorrente);
            Assert.Equal(0, model.ItemCorrente.Id);
            Assert.Equal(("Acquisti CEE", "A", "15", (int?)42), (model.ItemCorrente.Descrizione, model.ItemCorrente.TipoLinea, model.ItemCorrente.IdIvaArt15, model.ItemCorrente.scIdMerci));
            Assert.True(model.NuovoItem);
            Assert.Equal(7, origine.Id);
        }
    }
}
