using System.Linq;
using System.Windows.Controls;
using Controlli;
using System.Windows;
using Edilizia.VVModel;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per UCEdiliziaGestione.xaml
    /// </summary>
    public partial class UCEdiliziaGestione : UserControl
    {
        private EdiliziaVVM model;
        /// <summary>
        /// The passed model becomes the DataContext, so the month selector and the list bind to
        /// this shared instance.
        /// </summary>
        public UCEdiliziaGestione(EdiliziaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public UCEdiliziaGestione()
        {
        }

        /// <summary>
        /// A selection loads the worker's current record, bridator employee and bridator linked data into the
        /// model, then switches to the worker detail view.
        /// </summary>
        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Clearing the selection also raises this event, and there is no record to open then.
            if (listView1.SelectedItem == null)
                return;

            model.DatoEdileCorrente = listView1.SelectedItem as Edilizia.Model.Datiedililavoratore;
            model.DipendenteCorrente = model.Dipendenti.FirstOrDefault(x => x.Id == model.DatoEdileCorrente.IdRapportoLavoro);
            model.DatoPrevComp = model.GetDatoPrevComp(model.DatoEdileCorrente.Id);

            // Runs last, because the detail view reads the three values that were just set.
            model.MostraGestioneLavoratore();
        }
    }
}
