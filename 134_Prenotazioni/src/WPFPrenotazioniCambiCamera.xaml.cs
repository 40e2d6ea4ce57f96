using Prenotazioni.Model;
using System.Collections.ObjectModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Picks one of the change rooms of a stay for the current guest.
    /// </summary>
    public partial class WPFPrenotazioniCambiCamera : Window
    {
        private bool swconfermato;
        public ObservableCollection<Prenotazionirisorse> ListaCamere { get; set; }
        public Prenotazionirisorse Camera { get; set; }

        public WPFPrenotazioniCambiCamera(ObservableCollection<Prenotazionirisorse> listacamere)
        {
            ListaCamere = listacamere;
            InitializeComponent();
            DataContext = this;
        }

        /// <summary>
        /// Hides Window.ShowDialog so that it returns the chosen room, or null if cancelled.
        /// </summary>
        public new Prenotazionirisorse ShowDialog()
        {
            base.ShowDialog();
            return swconfermato ? Camera : null;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (Camera == null) return;
            swconfermato = true;
            Close();
        }
    }
}
