/*
 * Edit control for one union and its profiles, sharing the list's SindacatiVVM so its bindings and
 * commands act on ItemCorrente. Buttons delegate to the view-model, except Nuovo, which resets the
 * form in place; the IBAN box is checked on focus loss.
 */
using Libreria;
using Sindacati.VVModel;

using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Sindacati
{
    /// <summary>
    /// Logica di interazione per UCSindacatiGestione.xaml
    /// </summary>
    public partial class UCSindacatiGestione : UserControl
    {          
        private SindacatiVVM model = null;
               
        public UCSindacatiGestione() { }

        public UCSindacatiGestione(SindacatiVVM model)
        {
            InitializeComponent();

            this.model = model;                       

            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void txtIban_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string iban = txtIban.Text.ToString();

            // An empty IBAN is allowed; otherwise an entry that is not 27 characters long, such as
            // a 26-character one, or that Varie.ControlloIban rejects marks the event handled,
            // which in WPF cancels the focus change and keeps the cursor in the box.
            if (!string.IsNullOrEmpty(iban))
                if (iban.Length != 27 || !Varie.ControlloIban(iban))
                    e.Handled = true;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // Same reset as SindacatiVVM.Aggiungi but without navigating, since this control is
            // already shown; DescrizioneComune is cleared because the new record does not refresh
            // it.
            model.ItemCorrente = new Model.Sindacati();
            model.NuovoItem = true;
            model.DescrizioneComune = string.Empty;
            txtDescrizione.Focus();
        }

        private void btnNuovoprofilo_Click(object sender, RoutedEventArgs e)
        {
            // Profiles are added only to a union already saved with a non-zero Id, since
            // AggiornaProfilo passes ItemCorrente along with the profile.
            if (model.ItemCorrente.Id == 0)
                return;
           
            model.AggiungiProfilo();           
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            model.ModificaProfilo((Model.SindacatiProfili)listView1.SelectedItem);
        }
    }
}
