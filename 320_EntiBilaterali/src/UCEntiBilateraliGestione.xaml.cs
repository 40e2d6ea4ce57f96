using System.Windows;
using System.Windows.Controls;

using EntiBilaterali.VVModel;
using EntiBilaterali.Model;



namespace EntiBilaterali
{
    public partial class UCEntiBilateraliGestione : System.Windows.Controls.UserControl
    {
        EntiBilateraliVVM model = null;
        
        public UCEntiBilateraliGestione()
        {

        }

        // UserControl usata per la gestione
        // Ha una referenza alla classe Model e fa il databinding con il Model
        // Alla richiesta di salvataggio chiede alla classe Dati chiede di aggiornare il database
        // La classe dati aggiorna il database e poi comunica al model l'esito positivo o negativo
        // A quel punto il model comunica alla classe Main di tornare indietro e di fare il refresh della griglia

        public UCEntiBilateraliGestione(EntiBilateraliVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on Codice, the first of the two required fields.
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving without saving reloads the list from the database, so edits already applied
            // to the shared record disappear from the display.
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (cmbBasi.SelectedValue == null)
                model.ItemCorrente.BaseImponibile = null;
            else model.ItemCorrente.BaseImponibile = cmbBasi.SelectedValue as byte?;
        }
    }
}
