/*
 * Code-behind for an incassi view that forwards its actions to MovimentiMagazzinoVVM:
 * CalcoloIncassi, RegistraIncassi, an unlock through SbloccaIncassi, and exit. The model is the
 * DataContext, and the control keeps no other state of its own.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoListaAppIncassi : UserControl
    {
        private MovimentiMagazzinoVVM model = null;

        public UCMovimentiMagazzinoListaAppIncassi()
        {
        }

        public UCMovimentiMagazzinoListaAppIncassi(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageElencoMovimentiAppIncasso();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloIncassi();
        }

        private void btnRegistra_Click(object sender, RoutedEventArgs e)
        {
            model.RegistraIncassi();
        }

        /// <summary>
        /// Despite its name, this takes MouseButtonEventArgs, so it is wired to a mouse button
        /// event rather than to Click.
        /// </summary>
        private void btnSblocca_Click(object sender, MouseButtonEventArgs e)
        {
            model.SbloccaIncassi();
        }
    }
}
