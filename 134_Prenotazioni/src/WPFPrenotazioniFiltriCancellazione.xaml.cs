/*
 * Dialog for the deletion filters, bound directly to the shared PrenotazioniVVM, so whatever the
 * controls change goes straight into the model. OK only closes with DialogResult true; the window
 * itself keeps no copy to restore.
 */
using Controlli;
using Libreria;
using Prenotazioni.VVModel;
using System.ComponentModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniFiltriCancellazione.xaml
    /// </summary>
    public partial class WPFPrenotazioniFiltriCancellazione : Window
    {
        private PrenotazioniVVM model;

        public event PropertyChangedEventHandler PropertyChanged;
        public void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public WPFPrenotazioniFiltriCancellazione(PrenotazioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
