/*
 * Supplies the document-type list by asking the shared table manager for one fixed table number
 * and returning its collection unchanged.
 */
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;

namespace TipiDocumenti.DataAccess
{
    public class TipiDocumentiProvider
    {
        public TipiDocumentiProvider()
        {

        }

        public ObservableCollection<Tabelle> GetTipiDocumenti()
        {
            int tabella = 73;
            
            var retVal = GestoreTabelle.GetTabelle(tabella);
            return retVal;
        }
    }
}
