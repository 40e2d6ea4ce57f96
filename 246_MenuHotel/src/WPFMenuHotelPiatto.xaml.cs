/*
 * Dialog that picks a dish for the current menu row. The constructor resets swContinuaInserimento
 * and builds the choice list from the current course. Changing the course combo refilters the same
 * list. OK and a double-click share one path: the chosen dish is stored on the row, and the row is
 * added to the menu list if it is new.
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
    /// Logica di interazione per WPFMenuHotelPiatto.xaml
    /// </summary>
    public partial class WPFMenuHotelPiatto : Window
    {
        private VVModel.MenuHotelVVM model = null;
        /// <summary>
        /// Stays false until the constructor has built the initial list, so combo changes raised
        /// during construction are ignored.
        /// </summary>
        private bool swcambio = false;

        public WPFMenuHotelPiatto()
        {
            InitializeComponent();
        }
        public WPFMenuHotelPiatto(VVModel.MenuHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            this.model.swContinuaInserimento = false;

            if (model.PortataCorrente == null)
                model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti);
            else
                model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti.Where(x => x.IdGruppoMerce == model.PortataCorrente.Id).ToList());

            swcambio = true;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            Close();

            // Articolo is set even when no dish is chosen; in that case IdArticoloFiglio keeps its
            // previous value.
            model.RigomenuCorrente.Articolo = model.PiattoCorrente;
            if (model.PiattoCorrente != null) model.RigomenuCorrente.IdArticoloFiglio = model.PiattoCorrente.Id;

            // Progressivo identifies the row, so confirming a row that is already listed only
            // updates its dish instead of adding a duplicate.
            if (model.ListaPiattiMenu.FirstOrDefault(x => x.Progressivo == model.RigomenuCorrente.Progressivo) == null)
                model.ListaPiattiMenu.Add(model.RigomenuCorrente);

            // Set only on confirmation; a window closed any other way leaves the false written by
            // the constructor.
            model.swContinuaInserimento = true;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            listViewRicerca1.Focus();
        }

        private void cmbPortate_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (swcambio == true)
            {
                Gruppimerce gruppo = null;
                if (cmbPortate.SelectedItem != null) gruppo = cmbPortate.SelectedItem as Gruppimerce;

                // A cleared or non-Gruppimerce selection shows every dish; otherwise only dishes
                // whose IdGruppoMerce matches the group Id are shown.
                if (gruppo == null)
                    model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti);
                else
                    model.ListaPiattiScelta = new ObservableCollection<Articoli>(model.ListaPiatti.Where(x => x.IdGruppoMerce == gruppo.Id).ToList());
            }
        }
        private void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            // This is the same confirmation as OK, triggered by a double-click in the list.
            Close();

            model.RigomenuCorrente.Articolo = model.PiattoCorrente;
            if (model.PiattoCorrente != null) model.RigomenuCorrente.IdArticoloFiglio = model.PiattoCorrente.Id;

            if (model.ListaPiattiMenu.FirstOrDefault(x => x.Progressivo == model.RigomenuCorrente.Progressivo) == null)
                model.ListaPiattiMenu.Add(model.RigomenuCorrente);

            model.swContinuaInserimento = true;
        }
    }
}
