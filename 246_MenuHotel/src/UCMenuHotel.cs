/*
 * Shows the hotel menu list bound to a shared MenuHotelVVM and turns user actions into calls on
 * it. A double click edits the chosen menu, leaving the structure combo reloads menus and dishes,
 * and the buttons add a menu, close, or open the print settings. The control keeps no state of its
 * own beyond the model reference.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using MenuHotel.VVModel;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for UCMenuHotel.xaml
    /// </summary>
    public partial class UCMenuHotel : UserControl
    {
        // Variabili interne
        private MenuHotelVVM model = null;        

        public UCMenuHotel()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The handlers below all call into model, so only this overload gives a working control;
        /// the parameterless one leaves model null.
        /// </summary>
        public UCMenuHotel(MenuHotelVVM model)
        {
            // Gestisco parametri
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// With no selected row, MenuCorrente keeps bridator previous value and Modifica still runs on
        /// it.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView1.SelectedItem != null)
                model.MenuCorrente = (Model.Articoli)this.listView1.SelectedItem;

            model.Modifica();
        }

        private void cboSR_LostFocus(object sender, RoutedEventArgs e)
        {
            // This runs on every focus loss, even when the selected structure did not change, so
            // both lists are reloaded each time.
            model.CaricaMenuHotel();
            model.CaricaPiatti();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Chiudi();
        }

        private void btnImpostazioni_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostazioniMenu();
        }
    }
}
