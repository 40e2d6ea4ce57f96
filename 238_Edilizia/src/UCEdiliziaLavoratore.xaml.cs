/*
 * Code-behind for a worker detail view bound to the shared EdiliziaVVM; picking a row in either
 * list stores the row's Clone() result in the model, then asks the model to show the matching
 * view.
 */
using System.Linq;
using Controlli;
using Edilizia.Model;
using Edilizia.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per UCEdiliziaLavoratore.xaml
    /// </summary>
    public partial class UCEdiliziaLavoratore : UserControl
    {
        public EdiliziaVVM model { get; set; }
        public UCEdiliziaLavoratore()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Needs the shared model: the selection handlers write into it and call bridator methods to
        /// open the dialogs.
        /// </summary>
        public UCEdiliziaLavoratore(EdiliziaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// The null check also covers the selection being cleared, so the cast below never runs on
        /// null.
        /// </summary>
        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            model.DatoCantiereCorrente = ((Datiedililavorocantiere)listView1.SelectedItem).Clone() as Datiedililavorocantiere;
            // The employee lookup runs only when none is set yet, matching IdAnagrafe against the
            // current worker record's IdRapportoLavoro.
            if (model.DipendenteCorrente == null)
                model.DipendenteCorrente = model.Dipendenti.FirstOrDefault(x => x.IdAnagrafe == model.DatoEdileCorrente.IdRapportoLavoro);
            model.MostraDatiCantiereLavoro();
        }

        private void listView2_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView2.SelectedItem == null)
                return;

            // As with the first list, the Clone() result, not the list row, becomes the model's
            // current sickness record.
            model.DatoMalattiaCorrente = ((Datiedilimalattia)listView2.SelectedItem).Clone() as Datiedilimalattia;
            model.MostraDatiMalattia();
        }
    }
}
