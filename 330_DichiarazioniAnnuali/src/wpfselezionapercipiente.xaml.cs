/*
 * Dialog over the model's recipient list. ShowDialog returns the chosen Percipiente, or null.
 * swNuovoPercipiente tells the caller the user asked to create a new recipient instead of choosing
 * one.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria.LibreriaGlobale;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Interaction logic for WPFSelezionaPercipiente.xaml
    /// </summary>
    public partial class WPFSelezionaPercipiente : Window
    {
        /// <summary>
        /// Backing field for swNuovoPercipiente; true only after the new-recipient button is
        /// pressed during the current showing.
        /// </summary>
        bool swnuovopercipiente = false;
        public bool swNuovoPercipiente
        {
            get
            {
                return swnuovopercipiente;
            }
            set
            {
                swnuovopercipiente = value;
            }
        }
        Percipiente percipiente = null;
        public WPFSelezionaPercipiente(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.DataContext = model;
        }
        public Percipiente ShowDialog()
        {
            // The flag is reset on each showing, but the percipiente field is not, so a reused
            // window keeps its earlier choice.
            swNuovoPercipiente = false;
            this.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            base.ShowDialog();
            return (percipiente);
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Cancel returns null even if a recipient was chosen earlier.
            percipiente = null;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            selezionepercipiente();
        }
        private void selezionepercipiente()
        {
            // With no selected row, percipiente keeps its previous value and the window still
            // closes.
            Percipiente perc = lstpercipienti.SelectedItem as Percipiente;
            if (perc != null)
                percipiente = perc;
            Close();
        }
        private void SelezionaPercipiente(object sender, MouseButtonEventArgs e)
        {
            selezionepercipiente();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // Closes without touching percipiente, so the caller must check the flag before using
            // the returned value.
            swNuovoPercipiente = true;
            Close();
        }
    }
}
