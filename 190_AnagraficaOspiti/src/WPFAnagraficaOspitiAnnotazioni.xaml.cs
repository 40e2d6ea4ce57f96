/*
 * Edits the free-text notes of one Anagrafica through a working copy. Testo gets the current
 * Annotazioni and the window binds to itself. Only Conferma copies Testo back, so Esci leaves the
 * record unchanged.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Interaction logic for WPFAnagraficaOspitiAnnotazioni.xaml
    /// </summary>
    public partial class WPFAnagraficaOspitiAnnotazioni : Window
    {
        GestioneAnagrafica.Model.Anagrafica anagrafica { get; set; }
        public string Testo { get; set; }
        public WPFAnagraficaOspitiAnnotazioni(GestioneAnagrafica.Model.Anagrafica anagrafica)
        {
            InitializeComponent();

            // Testo is filled before DataContext is set, so the first binding pass shows the
            // existing notes.
            this.Testo = anagrafica.Annotazioni;
            this.DataContext = this;
            this.anagrafica = anagrafica;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult is valid only when the window was opened with ShowDialog; false
            // tells the caller nothing was saved.
            DialogResult = false;
            Close();
        }

        private void Conferma_Click(object sender, RoutedEventArgs e)
        {
            anagrafica.Annotazioni = this.Testo;
            DialogResult = true;
            Close();
        }
    }
}
