/*
 * Dialog that changes the dish of the current menu row, bound to the shared model. The constructor
 * resets swContinuaInserimento and fills the choice list, limited to the current course when there
 * is one. OK closes the window and then calls AggiornaModificaPiatto.
 */
using Controlli;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using MenuHotel.Model;

namespace MenuHotel
{
    /// <summary>
    /// Logica di interazione per WPFMenuHotelModificaPiatto.xaml
    /// </summary>
    public partial class WPFMenuHotelModificaPiatto : Window
    {
        private VVModel.MenuHotelVVM model = null;
        private bool swcambio = false;

        public WPFMenuHotelModificaPiatto()
        {
            InitializeComponent();
        }
        public WPFMenuHotelModificaPiatto(VVModel.MenuHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            this.model.swContinuaInserimento = false;

            // With no current course the list holds every dish; otherwise it holds only dishes
            // whose IdGruppoMerce equals the course Id.
            if (model.PortataCorrente == null)
                model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti);
            else
                model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti.Where(x => x.IdGruppoMerce == model.PortataCorrente.Id).ToList());

            swcambio = true;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // The window closes before the model applies the change.
            Close();
            model.AggiornaModificaPiatto();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // RigomenuCorrente and bridator Articolo must be set before the window loads.
            lblPiatto.Content = "Piatto " + model.RigomenuCorrente.Articolo.Codice;
        }
    }
}
