/*
 * Main list view of the page, bound to the shared GestioneSospesiVVM and registered on it as UCP;
 * list double-clicks and button clicks become calls on that model. Row buttons carry an integer id
 * in Tag that selects which XML file, stock movement, accounting entry or document is opened.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using GestioneSospesi.VVModel;
using Libreria;
using LibreriaContabilita;
using Main;

namespace GestioneSospesi
{
	/// <summary>
	/// Logica di interazione per UCGestioneSospesi.xaml
	/// </summary>
	public partial class UCGestioneSospesi : UserControl
    {
        private GestioneSospesiVVM model = null;

        /// <summary>
        /// idfe serve per collegare l'allegato alla lista dei documenti --> model.VVMFE.ScaricaAttach(idfe)
        /// </summary>
        public int idfe = 0; 
        public UCGestioneSospesi(GestioneSospesiVVM model)
        {
            InitializeComponent();
            // Setting model.UCP lets the view-model reach back to this control; every handler
            // below works through the stored model.
            this.model = model;
            this.DataContext = model;
            model.UCP = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
            Libreria.InfoGlobali.ChiudiPagina("GestioneSospesi");
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            // The batch receipts button is visible only when module 2 is active for today and the
            // visibility level is exactly 9; otherwise it stays hidden but keeps bridator space in the
            // layout.
            if ((Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today) == true) && (InfoGlobali.LivelloVisibilita == 9))
                btnIncassi9.Visibility = Visibility.Visible;
            else
                btnIncassi9.Visibility = Visibility.Hidden;

            // Loaded fires each time the control enters the visual tree, so UCDocumento runs again
            // on every reload before focus returns to cboClifor.
            model.UCDocumento(false,"X");
            cboClifor.Focus();
		}

		private void lstPartite_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
            // SelectedItem is passed as it is, so a double-click with no selected row hands null
            // to Modifica.
            model.Modifica(lstPartite.SelectedItem);
		}
        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.Button btn = sender as System.Windows.Controls.Button;
            if (btn != null)
            {
                // The as int? conversion gives null when Tag is missing or is not a boxed int, and
                // then the click does nothing.
                int? id = btn.Tag as int?;
                if (id.HasValue)
                    model.LeggiXml(id);
            }
        }
        private void btnMM_Click(object sender, RoutedEventArgs e)
        {

            System.Windows.Controls.Button btn = sender as System.Windows.Controls.Button;
            if (btn != null)
            {
                int? id = btn.Tag as int?;
                if (id.HasValue)
                    model.LeggiMovimento(id);
            }
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoStampa();
        }
        private void btnDoc_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Controls.Button btn = sender as System.Windows.Controls.Button;
            if (btn != null)
            {
                int? id = btn.Tag as int?;
                if (id.HasValue)
                    LibreriaContabilita.Varie.RichiamoDocumenti((int)id);
            }
        }
        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.ControlloPartite();
        }

		private void cmbAzienda_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
            // Runs whenever the company combo loses keyboard focus, even when the selection did
            // not change.
            model.CambioAzienda();
		}

		private void btnIncassi9_Click(object sender, RoutedEventArgs e)
		{
            model.VediPageIncassi9();
		}

		private void Chiudi_Click(object sender, RoutedEventArgs e)
		{
            model.ChiudiDocumento();
		}

		private void Allegati_Click(object sender, RoutedEventArgs e)
		{
            // Passes whatever idfe holds at click time; the field is public and starts at 0.
            model.VVMFE.ScaricaAttach(idfe);
		}
	}
}
