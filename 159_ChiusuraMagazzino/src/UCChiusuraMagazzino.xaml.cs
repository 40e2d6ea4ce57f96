/*
 * Hosts the closing form: the shared view model becomes its DataContext, and each button handler
 * forwards to one view-model operation, so the control keeps no state of its own beyond that model
 * reference.
 */
using ChiusuraMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ChiusuraMagazzino
{
    /// <summary>
    /// Interaction logic for UCChiusuraMagazzino.xaml
    /// </summary>
    public partial class UCChiusuraMagazzino : UserControl
    {
        ChiusuraMagazzinoVVM model = null;

        public UCChiusuraMagazzino(ChiusuraMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;            
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the hosting page by its key, ChiusuraMagazzino.
            Libreria.InfoGlobali.ChiudiPagina("ChiusuraMagazzino");            
        }

        private void btnChiusura_Click(object sender, RoutedEventArgs e)
        {
            model.EffettuazioneChiusura();
        }

        private void btnAzzera_Click(object sender, RoutedEventArgs e)
        {
            model.AzzeraChiusura();
        }

        /// <summary>
        /// Right-clicking the reset button deletes stock records directly, with no background
        /// worker and no confirmation step.
        /// </summary>
        private void btnAzzera_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.CancellaGiacenza();
        }
    }
}
