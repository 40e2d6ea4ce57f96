/*
 * Picker that shows the Tabelle list it is given and returns the chosen value through its own
 * ShowDialog. The window is its own data context, so the XAML binds to the public properties
 * below.
 */
#nullable disable
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniDefinizioniStandard.xaml
    /// </summary>
    public partial class WPFPrenotazioniDefinizioniStandard : Window
    {
        private string selezione { get; set; }
        private ObservableCollection<Tabelle> listadefinizionistandard { get; set; }
        private bool swtuttidettagli { get; set; }

        public string Selezione { get => selezione; set => selezione = value; }
        public ObservableCollection<Tabelle> ListaDefinizioniStandard { get => listadefinizionistandard; set => listadefinizionistandard = value; }
        public bool swTuttiDettagli { get => swtuttidettagli; set => swtuttidettagli = value; }

        public WPFPrenotazioniDefinizioniStandard(ObservableCollection<Tabelle> listadefinizionistandard)
        {
            ListaDefinizioniStandard = listadefinizionistandard;
            InitializeComponent();
            this.DataContext = this;
        }

        /// <summary>
        /// Hides Window.ShowDialog: it blocks until the window closes, then returns Selezione
        /// instead of a bool. A call made through a Window-typed reference runs the base version
        /// instead and returns no selection.
        /// </summary>
        public new string ShowDialog()
        {
            base.ShowDialog();
            return Selezione;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Cancelling returns null. OK, or closing the window any other way, keeps whatever
            // Selezione holds.
            Selezione = null;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Selects the first entry when the list is not empty, then gives the combo keyboard
            // focus.
            if (cmbDefinizione.Items.Count > 0) cmbDefinizione.SelectedItem = cmbDefinizione.Items[0];
            cmbDefinizione.Focus();
        }
    }
}
