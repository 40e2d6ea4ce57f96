using CalcoloCedolini.Argument;
using CalcoloCedolini.Model;
using Libreria;
using Libreria.Argument;
using Libreria.Classi;
using Libreria.Classi.DataContextClass;
using Libreria.DataContext;
using Libreria.GestioneProgressBar;
using Libreria.GestioneTabelle;
using Libreria.Interfacce;
using Libreria.Model;
using Libreria.StampaModelli;
using Main.Report.Bll;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        public Dgpaghe DGpaghe = new Dgpaghe();
        public ObservableCollection<Tabelle> ListaTipiIncassi = new ObservableCollection<Tabelle>();
      
        public CalcoloCedoliniProvider()
        {
            // FirstOrDefault leaves DGpaghe null when the settings table is empty, replacing the
            // instance created by the field initializer. The context passed here is never disposed
            // by this line.
            this.DGpaghe = GestioneDB.CaricaDati<Dgpaghe, dgpaghe>(new LibreriaDBContext()).FirstOrDefault();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Each payment type becomes one Tabelle entry in query order; nothing clears the
                // list first.
                foreach (tipiincassi item in context.tipiincassi)
                {
                    Tabelle tabelle = new Tabelle();
                    tabelle.Id = item.Id;
                    tabelle.Descrizione = item.Descrizione;
                    // A null flag counts as not selected, so only types explicitly flagged true
                    // start selected.
                    tabelle.Selezionato = ((item.swCoordinteCedolino.HasValue) ? item.swCoordinteCedolino.Value : false);

                    ListaTipiIncassi.Add(tabelle);
                }
            }

        }
        

    }


}
