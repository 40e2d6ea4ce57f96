using System.Linq;
using System.Windows;
using System.Windows.Controls;
using DatiStatistici.Model;
using DatiStatistici.VVModel;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaPaghe;

namespace DatiStatistici.DataAccess
{
    public partial class DatiStatisticiProvider
    {

        #region LEGGI CONTRATTO
        /// <summary>
        /// Legge il contratto passato
        /// </summary>
        internal string LeggiContratto(string codice)
        {
            // Falls back to the code itself, so callers always get a non-empty label when no
            // contract matches, including a null code.
            string ret = codice;

            
            using (LibreriaDBContext DB = new LibreriaDBContext())
            {
                // Takes the first match by CNEL code; with duplicate codes, which description
                // comes back is not fixed.
                contratti contratto = DB.contratti.FirstOrDefault(x => x.CodiceCNEL == codice);

                if (contratto != null)
                    ret = contratto.Descrizione;
            }

            return ret;
        }
        #endregion
    }
}
