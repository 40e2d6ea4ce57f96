/*
 * Hosts the asset list that Page1 shows first. Its buttons start a new asset, print the list, open
 * the calculation, the register book or the posting screen, and close the page; a double-click
 * opens the selected asset by Id. Every action goes through the shared AnagraficaCespitiVVM.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using ControlliWPF = Controlli;
namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespiti.xaml
	/// </summary>

	public partial class UCAnagraficaCespiti : UserControl
	{
        AnagraficaCespitiVVM model = null;
        /// <summary>
        /// This control has no parameterless constructor, so it can only be created with a model.
        /// </summary>
        public UCAnagraficaCespiti(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The list screen hides the shared panel entirely; the detail and movement screens
            // rebuild it with CreaPannello.
            model.Pannello.Visibility = System.Windows.Visibility.Collapsed;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by its name, "AnagraficaCespiti", through the global helper
            // rather than by popping ListaUC.
            Libreria.InfoGlobali.ChiudiPagina("AnagraficaCespiti");
        }

        private void cmbAttivita_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // ctrAttivita runs only when an activity is selected.
            if (model.AttivitaCorrente != null)
                model.ctrAttivita();
        }


        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCespite();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElenco();
        }

        private void lstCespiti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Cespitianagrafica c = new Cespitianagrafica();
            c = (Cespitianagrafica)this.lstCespiti.SelectedItem;
            // An empty selection is ignored, so ModificaCespite always receives an Id from a real
            // row.
            if (c != null)
                model.ModificaCespite(c.Id);
        }

        private void btnCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloCespiti();
        }
        private void btnRegistro_Click(object sender, RoutedEventArgs e)
        {
            model.LibroCespiti();
        }

        private void btnContabilizzazione_Click(object sender, RoutedEventArgs e)
        {
            model.Contabilizzazione();
        }
	}
}
