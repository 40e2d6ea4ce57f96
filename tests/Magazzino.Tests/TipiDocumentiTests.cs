using System.Reflection;
using System.Runtime.CompilerServices;
using Libreria.GestioneTabelle;
using TipiDocumenti.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The document types' description filter (287), the predicate that the description box sets
    /// on the list's view: the text is found anywhere in the description whatever its case, an
    /// empty text keeps every row, and no text or no row hides it. The constructor reads table 73
    /// from the database and the view is WPF's, so the model is made without them and the
    /// predicate runs alone.
    /// </summary>
    public class TipiDocumentiTests
    {
        [Fact]
        public void Descrizione_cercata_ovunque_senza_badare_alle_maiuscole()
        {
            var model = (TipiDocumentiVVM)RuntimeHelpers.GetUninitializedObject(typeof(TipiDocumentiVVM));
            var filtro = typeof(TipiDocumentiVVM).GetMethod("LTipiDocumentiFiltroDati", BindingFlags.NonPublic | BindingFlags.Instance);
            var testo = typeof(TipiDocumentiVVM).GetField("descriztipidocumentifiltro", BindingFlags.NonPublic | BindingFlags.Instance);
            bool Mostra(Tabelle riga) => (bool)filtro.Invoke(model, new object[] { riga });
            var fattura = new Tabelle { Codice = "FT", Descrizione = "Fattura differita" };

            Assert.False(Mostra(fattura));
            testo.SetValue(model, "");
            Assert.True(Mostra(fattura));
            testo.SetValue(model, "DIFF");
            Assert.True(Mostra(fattura));
            Assert.False(Mostra(new Tabelle { Codice = "DDT", Descrizione = "Documento di trasporto" }));
            Assert.False(Mostra(null));
        }
    }
}
