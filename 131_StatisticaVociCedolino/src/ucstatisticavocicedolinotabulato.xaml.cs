/*
 * Code-behind for the screen that edits the view model's current tabulato. Its buttons and
 * double-clicks forward to save, delete, print and move items between lists. Combo-box changes
 * reload activities, employees and tabulato items. The Loaded handler reads TabulatoCorrente and
 * TipoStampa, so the model must have both set before this control loads.
 */
using StatisticaVociCedolino.Model;
using StatisticaVociCedolino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Threading;
using Controlli;
using Libreria;

namespace StatisticaVociCedolino
{
    public partial class UCStatisticaVociCedolinoTabulato : UserControl
    {
        StatisticaVociCedolinoVVM model = null;

        public UCStatisticaVociCedolinoTabulato()
        {
            InitializeComponent();
        }

        public UCStatisticaVociCedolinoTabulato(StatisticaVociCedolinoVVM model)
            : this()
        {
            this.model = model;
            this.DataContext = model;
            // cbXDIP is shown only when both the global licence code and the print type code
            // match; otherwise it keeps its XAML visibility.
            if (Libreria.InfoGlobali.LicenzaUso == "985" && model.TipoStampa.Codice == "CDR") 
                cbXDIP.Visibility = Visibility.Visible;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // The tabulati are reloaded before EsciPage leaves this screen.
            model.CaricaTabulati();
            model.EsciPage();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaTabulato();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A tabulato with no name yet puts focus on txtNome, so the name can be typed first.
            if (string.IsNullOrEmpty(model.TabulatoCorrente.Nome))
                txtNome.Focus();
            // PassaTutte stays usable only for the CDR print type.
            if (model.TipoStampa.Codice != "CDR")
                btnPassaTutte.IsEnabled = false;                            
        }

        private void cboTipoVoce_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model == null)
                return;           

            model.CaricaVociTabulato();            
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            // Double-clicking a row removes it through CancellaVoce; an item that isn't a
            // TabulatoDettaglio arrives as null.
            TabulatoDettaglio voce = listView1.SelectedItem as TabulatoDettaglio;
            model.CancellaVoce(voce);
        }

        private void PassaVoce_Click(object sender, RoutedEventArgs e)
        {
            model.PassaVoce();
        }

        private void PassaTutte_Click(object sender, RoutedEventArgs e)
        {
            model.PassaTutte();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem == null)
                return;

            // Double-clicking a Segnalibri row hands it to PassaSegnalibro.
            Segnalibri voce = listView2.SelectedItem as Segnalibri;
            model.PassaSegnalibro(voce);
        }

        private void Salva_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaTabulato();
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaTabulato();
        }

        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model == null)
                return;
            model.CaricaAttivita();
        }

        private void cmbAttivita_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (model == null)
                return;

            model.CaricaDipendenti();
            // Unlike the direct-print screen, an activity change here reloads the tabulato's own
            // items with CaricaVociTabulato.
            model.CaricaVociTabulato();
        }
    }
}
