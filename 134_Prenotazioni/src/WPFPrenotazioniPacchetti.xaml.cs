/*
 * Lets the user pick one package from a supplied list. DataContext is the window itself, so the
 * XAML works with ListaPacchetti and Pacchetto. The hiding ShowDialog returns Pacchetto once the
 * window closes.
 */
using Controlli;
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.IO.IsolatedStorage;
using System.Windows;
using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniPacchetti.xaml
    /// </summary>
    public partial class WPFPrenotazioniPacchetti : Window
    {
        private Pacchetti pacchetto;
        private ObservableCollection<Pacchetti> listapacchetti;
        public Pacchetti Pacchetto { get => pacchetto; set => pacchetto = value; }
        public ObservableCollection<Pacchetti> ListaPacchetti { get => listapacchetti; set => listapacchetti = value; }

        public WPFPrenotazioniPacchetti(ObservableCollection<Pacchetti> listapacchetti)
        {
            // Assigned before InitializeComponent, so the list is already there when the XAML is
            // built.
            this.ListaPacchetti = listapacchetti;
            InitializeComponent();
            this.DataContext = this;
        }

        /// <summary>
        /// OK keeps Pacchetto as it is, Annulla sets it to null, and closing the window any other
        /// way also leaves it unchanged.
        /// </summary>
        public Pacchetti ShowDialog()
        {
            base.ShowDialog();
            return this.Pacchetto;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
                this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            pacchetto = null;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // The list passed in must hold at least one package, because Items[0] is read directly
            // to preselect the first one.
            this.cmbPacchetti.SelectedItem = this.cmbPacchetti.Items[0];
            this.cmbPacchetti.Focus();
        }
    }
}
