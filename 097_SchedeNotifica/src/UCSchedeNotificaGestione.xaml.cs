/*
 * Code-behind for the record management view, bound to the shared SchedeNotificaVVM.
 * Double-clicking a row passes it to SelezioneScheda, and changing the structure reloads the
 * records. Changing the arrivals date filter first requires the password dialog to succeed, then
 * asks for a date and reloads the records with it.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica;
using Libreria;
using SchedeNotifica.VVModel;
using LibreriaStampe;
using SchedeNotifica.Model;
using System.Windows.Media;
using Controlli;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per UCSchedeNotificaGestione.xaml
    /// </summary>
    public partial class UCSchedeNotificaGestione : UserControl
    {

        SchedeNotificaVVM model = null;

        public UCSchedeNotificaGestione()
        {

        }

        public UCSchedeNotificaGestione(SchedeNotificaVVM model)
        {
            InitializeComponent();

            this.model = model;
			DataContext = model;

        }


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("SchedeNotifica");
        }

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
            
				// The as cast gives null when no row is selected, and SelezioneScheda receives
				// that null.
				model.SelezioneScheda(listView1.SelectedItem as Model.Schedine);
			
		}

		private void cmbStrutturaRicettiva_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
            // The null check skips the reload when the combo selection is cleared.
            if (cmbStrutturaRicettiva.SelectedItem != null)
                model.CaricaSchede();
        }

        private void btnCambiaData_Click(object sender, MouseButtonEventArgs e)
        {
            
            WPFInputPassword wpass = new WPFInputPassword("","O");
            wpass.ShowDialog();
            // A null result means the dialog closed without a result; both null and false abort.
            if (wpass.DialogResult == null || wpass.DialogResult == false)
                return;
            var am = new InputBox("Imposta la data", TipoTexbox.Data);
            // The proposed date is one day before the working date, e.g. working date 10th gives
            // 9th.
            am.Valore = model.DatiGeneraliHotel.DataLavoro.AddDays(-1);
            am.ShowDialog();
            // A null DialogResult still passes the first test, since only an explicit false counts
            // as cancel.
            if (am.DialogResult != false && am.Valore!=null && !am.ValoreData.IsNullOrZero())
            {
                model.DataArriviFiltro = am.ValoreData;
                txtDataFiltro.Foreground = Brushes.Black;
                // Reloading after setting DataArriviFiltro applies the new date.
                model.CaricaSchede();
            }
        }

       
    }
}
