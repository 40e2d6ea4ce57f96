/*
 * Code-behind for the charges list. Picking a service fills the current charge, a double click on
 * a row makes it the current charge and enables editing, and the button clears the current charge
 * and recomputes the balances.
 */
using Controlli;
using Libreria;
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniAddebiti.xaml
    /// </summary>
    public partial class UCMatrimoniAddebiti : UserControl
    {
        MatrimoniEventiVVM model;
        public UCMatrimoniAddebiti(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void CambioServizio(object sender, ElementoEventArgs e)
        {
            ComboRicerca cbr = sender as ComboRicerca;

            if (cbr.SelectedItem != null)
            {
                Servizi serv= cbr.SelectedItem as Servizi;
                // Only the value and description are copied onto the current charge; the selected
                // service object itself is left unchanged.
                model.AddebitoCorrente.Valore = serv.Valore.ToDecimal();
                model.AddebitoCorrente.Addebito = serv.Descrizione;
            }



        }

        private void SelezionaAddebito(object sender, MouseButtonEventArgs e)
        {

            System.Windows.Controls.ListView lv = sender as System.Windows.Controls.ListView;

            if (lv != null && lv.SelectedItem != null)
            {
                model.AddebitoCorrente = lv.SelectedItem as Matrimoniaddebiti;
                // Editing is enabled only when a row was actually selected; a double click on
                // empty space changes nothing.
                model.swAbilitaAddebiti = true;
            }

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // With no current charge the click does nothing at all, and the balances are not
            // recomputed.
            if (model.AddebitoCorrente == null)
                return;

            model.AddebitoCorrente = null;
            model.swAbilitaAddebiti = false;
            model.AggiornaSaldi();


        }
    }
}
