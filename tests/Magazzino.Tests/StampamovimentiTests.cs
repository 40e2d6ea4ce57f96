using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using ClosedXML.Excel;
using Stampamovimenti.Model;
using Stampamovimenti.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The movements print (317): the contract and site check of its filters and the templates of
    /// its two customer exports. The constructor, the print and the exports read the database, so
    /// the model is made without it and only the check runs.
    /// </summary>
    public class StampamovimentiTests
    {
        [Fact]
        public void Cantiere_accettato_solo_se_e_quello_dell_appalto()
        {
            var model = (StampamovimentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampamovimentiVVM));
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa>
            {
                new Aziendeappaltocommessa(),
                new Aziendeappaltocommessa { Id = 1, Cantiere = 5 },
            };
            Assert.True(model.ctrCantiere(0, 6, "T"));
            Assert.True(model.ctrCantiere(1, null, "T"));
            Assert.True(model.ctrCantiere(1, 5, "T"));
            Assert.False(model.ctrCantiere(1, 6, "T"));
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Cantiere non appartenente all'appalto", System.Windows.MessageBox.Shown);
        }

        [Theory]
        [InlineData("Sutter", "Sconto")]
        [InlineData("Ecolab", "CAP destinazione")]
        public void Modello_export_ha_le_intestazioni_nella_prima_riga_e_le_righe_libere(string nome, string ultimacolonna)
        {
            // The exports read the template under this name and write their lines from row 2.
            using var risorsa = typeof(StampamovimentiVVM).Assembly.GetManifestResourceStream("Stampamovimenti.Modelli." + nome + ".XLS");
            Assert.NotNull(risorsa);
            using var wb = new XLWorkbook(risorsa);
            var ws = wb.Worksheet(1);
            Assert.Equal("Agente", ws.Cell("A1").GetString());
            Assert.Equal(ultimacolonna, ws.Row(1).LastCellUsed().GetString());
            Assert.Equal(1, ws.LastRowUsed().RowNumber());
        }
    }
}
