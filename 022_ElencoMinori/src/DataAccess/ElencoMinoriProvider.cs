using ElencoMinori.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;

namespace ElencoMinori.DataAccess
{
    /// <summary>
    /// Loads data for the screen. Each call opens bridator own short-lived database context.
    /// </summary>
    public class ElencoMinoriProvider
    {
        public ElencoMinoriProvider()
        {
        }

        internal System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive> lut = new System.Collections.ObjectModel.ObservableCollection<Model.Strutturericettive>();
            using (var entity = new LibreriaDBContext())
            {
                // Each entity is copied into a model object, so the list can still be used after
                // the context is disposed.
                foreach (var ut in entity.strutturericettive)
                {
                    Model.Strutturericettive ute = new Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(ut, ute);
                    lut.Add(ute);
                }
            }
            // Returns an empty collection when there are no structures; the view model then fails
            // when it reads the first item.
            return lut;
        }


    }
}
