/*
 * Vehicle view over the shared view model: focus starts on the filter box when loaded, and the
 * buttons apply the vehicle filter, print the vehicle list or close this secondary page through
 * the model.
 */
using AnagraficaOspiti.DataAccess;
using AnagraficaOspiti.Model;
using AnagraficaOspiti.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaOspitiVisualizzaVeicoli.xaml
    /// </summary>
    public partial class UCAnagraficaOspitiVisualizzaVeicoli : UserControl
    {
        AnagraficaOspitiVVM model = null;
        public UCAnagraficaOspitiVisualizzaVeicoli()
        {
            InitializeComponent();
        }
        public UCAnagraficaOspitiVisualizzaVeicoli(AnagraficaOspitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtFiltro.Focus();
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.EsciPageSecondaria();
        }

        /// <summary>
        /// Each button only forwards to the model; the control keeps no state besides the model
        /// reference.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaVeicoliFiltro();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaVeicoli();
        }
    }
}
