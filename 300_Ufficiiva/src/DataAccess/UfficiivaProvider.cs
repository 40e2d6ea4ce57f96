/*
 * Reads every ufficifinanziari row through a LibreriaFilesContext and returns a new
 * ObservableCollection of Ufficifinanziari, one entry per row, each filled by
 * Libreria.GestioneDB.CopiaProprieta.
 */
using System.Collections.ObjectModel;
using Libreria.DataContext;
using Ufficiiva.Model;

namespace Ufficiiva.DataAccess
{
    public class UfficiivaProvider
    {

        public UfficiivaProvider()
        {
        }

        public ObservableCollection<Ufficifinanziari> GetUffiva()
        {
            ObservableCollection<Ufficifinanziari> listaUffiva = new ObservableCollection<Ufficifinanziari>();
            // The context is disposed when this block ends, so all rows are read inside it.
            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.ufficifinanziari uffiva in ctx.ufficifinanziari)
                {
                    Ufficifinanziari uffivaLocale = new Ufficifinanziari();
                    Libreria.GestioneDB.CopiaProprieta<Libreria.Model.ufficifinanziari, Ufficifinanziari>(uffiva, uffivaLocale);
                    listaUffiva.Add(uffivaLocale);
                }
            }

            return listaUffiva;
        }
    }
}
