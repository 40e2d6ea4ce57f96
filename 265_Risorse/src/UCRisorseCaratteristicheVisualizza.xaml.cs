/*
 * Code-behind for a user control bound to a shared RisorseVVM that narrows the model's room list
 * to those having a chosen feature, or resets it. Both handlers assign a new ListaCamereDettaglio
 * collection instead of clearing the old one.
 */
using Risorse.Model;
using Risorse.VVModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;

namespace Risorse
{
    public partial class UCRisorseCaratteristicheVisualizza : UserControl
    {
        /// <summary>
        /// Also set as DataContext, so the XAML bindings and these handlers act on the same view
        /// model instance.
        /// </summary>
        RisorseVVM model = null;
        public UCRisorseCaratteristicheVisualizza()
        {
            InitializeComponent();
        }

        public UCRisorseCaratteristicheVisualizza(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnFiltraCaratteristica_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Starting from an empty collection on each click means an earlier filter's results
            // never carry over.
            model.ListaCamereDettaglio = new ObservableCollection<Model.Risorse>();
            // Rooms with no features are skipped. A room is kept when any of bridator features has the
            // same Id as the chosen filter feature.
            foreach (var item in model.ListaCamere.Where(x => x.DettaglioCaratteristiche != null && x.DettaglioCaratteristiche.Count != 0))
            {
                // Example: with filter Id 3, a room whose features have Ids {1, 3} is added and
                // one with {2} is not.
                if (item.DettaglioCaratteristiche.FirstOrDefault(x => x.Id == model.CaratteristicaFiltro.Id) != null)
                    model.ListaCamereDettaglio.Add(item);
            }
        }

        private void btnPulisciSelezione_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Uses the same non-empty-features test as the filter, so rooms without features never
            // appear in either view.
            model.ListaCamereDettaglio = new ObservableCollection<Model.Risorse>(model.ListaCamere.Where(x => x.DettaglioCaratteristiche != null && x.DettaglioCaratteristiche.Count != 0));
        }
    }
}
