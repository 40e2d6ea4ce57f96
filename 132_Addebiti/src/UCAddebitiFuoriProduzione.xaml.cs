/*
 * Shows a charge list loaded through the shared AddebitiVVM, which is also the DataContext for
 * bindings. The list loads when the control appears and again on Visualizza, while right-clicking
 * Visualizza calls CaricaTutti instead. Passaggi and the reparto change go straight to the model.
 * Exit clears the list and hands the shared control stack to Libreria.InfoPage.EsciPage.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Addebiti.VVModel;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per UCAddebitiFuoriProduzione.xaml
    /// </summary>
    public partial class UCAddebitiFuoriProduzione : UserControl
    {
        /// <summary>
        /// Set only by the constructor taking a model; every handler uses it, so that constructor
        /// must be the one used at runtime.
        /// </summary>
        AddebitiVVM model = null;

        public UCAddebitiFuoriProduzione()
        {
            InitializeComponent();
        }

        public UCAddebitiFuoriProduzione(AddebitiVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The charge list is cleared before leaving so the previous control reloads bridator own
            // charges rather than showing these.
            model.ListaAddebiti = null;
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnPassaggi_Click(object sender, RoutedEventArgs e)
        {
            model.PassaggiAddebiti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaFuoriProduzione();

            txtDataInizio.Focus();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaFuoriProduzione();
        }

        private void btnCambioReparto_Click(object sender, RoutedEventArgs e)
        {
            model.CambiaReparto();
        }

        private void btnVisualizza_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CaricaTutti();
        }
    }
}
