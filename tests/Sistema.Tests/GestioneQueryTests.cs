using System.Data;
using System.IO;
using System.Runtime.CompilerServices;
using GestioneQuery.Model;
using GestioneQuery.VVModel;

namespace Sistema.Tests
{
    /// <summary>
    /// The stored queries (163_GestioneQuery): the export of a query's result (btnEsporta) and the
    /// check that keeps a query with no name or no SQL from being saved (btnAggiorna). The view
    /// model's constructor reads the queries from the database, so it is made without it.
    /// </summary>
    public class GestioneQueryTests
    {
        [Fact]
        public void EsportaScriveIntestazioniERigheSeparateDaPuntoEVirgola()
        {
            var dt = new DataTable();
            dt.Columns.Add("Codice", typeof(int));
            dt.Columns.Add("Nome", typeof(string));
            dt.Columns.Add("Importo", typeof(decimal));
            dt.Rows.Add(1, "Rossi", 12.5m);
            dt.Rows.Add(2, DBNull.Value, 7m);
            string percorso = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".csv");
            try
            {
                GestioneQueryVVM.Esporta(percorso, new object[] { "Codice", "Nome", "Importo" }, dt);

                string[] righe = File.ReadAllLines(percorso);
                Assert.Equal(new[] { "Codice;Nome;Importo", "1;Rossi;" + 12.5m, "2;;7" }, righe);
            }
            finally
            {
                File.Delete(percorso);
            }
        }

        [Fact]
        public void QuerySenzaComandoNonVieneSalvata()
        {
            var model = (GestioneQueryVVM)RuntimeHelpers.GetUninitializedObject(typeof(GestioneQueryVVM));
            model.DocumentoCorrente = new Formule { Nome = "Clienti per provincia", Tipo = "SQL" };
            model.QueryCorrente = new Query();

            // No provider is set: a save would fail, so the check must stop it first.
            model.AggiornaQuery();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Completare i dati!", System.Windows.MessageBox.Shown);
        }
    }
}
