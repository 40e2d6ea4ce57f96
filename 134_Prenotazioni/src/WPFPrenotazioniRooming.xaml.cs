/*
 * Shows the rooming screen bound directly to the shared model; Esci closes it with DialogResult
 * true.
 */
using Libreria;
using Prenotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniRooming.xaml
    /// </summary>
    public partial class WPFPrenotazioniRooming : Window
    {
        private PrenotazioniVVM model;
        #region Construtors
        public WPFPrenotazioniRooming(PrenotazioniVVM model)
        {
            // Inizializza i componenti
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }
        #endregion
        #region EventHandlers

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor on crTipo as soon as the window opens.
            crTipo.Focus();
        }

        #endregion
    }
}
