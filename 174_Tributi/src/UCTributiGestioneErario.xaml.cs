/*
 * Entry panel bound to the shared TributiVVM. When the search combo loses focus it runs
 * ControlloMeseRate, then looks up the chosen code in ListaCodiciF24 and enables or disables the
 * office-code and deed-code boxes. The committente fiscal code is checked before focus may leave
 * its box.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tributi.VVModel;
using Tributi.Model;
using static GestioneAnagrafica.Varie;
namespace Tributi
{
    /// <summary>
    /// Logica di interazione per UCTributiGestioneErario.xaml
    /// </summary>
    public partial class UCTributiGestioneErario : UserControl
    {
        TributiVVM model = null;
        public UCTributiGestioneErario()
        {
        }
        public UCTributiGestioneErario(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = this.model;
            txtMese.Focus();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloMeseRate();
            // The first Tabf24 whose Codice equals the current line's Codice is used; with no
            // match both boxes keep their enabled state.
            Tabf24 tabf24 = model.ListaCodiciF24.Where(x => x.Codice == model.ItemCorrente.Codice).FirstOrDefault();
            if (tabf24 == null)
                return;
            // The swCodiceUfficio and swCodiceAtto flags of that code alone decide which of the
            // two boxes accept input.
            if (tabf24.swCodiceUfficio == true)
                txtCodiceUfficio.IsEnabled = true;
            else
                txtCodiceUfficio.IsEnabled = false;
            if (tabf24.swCodiceAtto == true)
                txtCodiceAtto.IsEnabled = true;
            else
                txtCodiceAtto.IsEnabled = false;
        }
        private void txtCommittente_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string strCodiceFiscale = txtCommittente.Text.ToString();
            if (string.IsNullOrEmpty(strCodiceFiscale))
                return;

            // Handling the preview event cancels the focus change, so an invalid code holds focus;
            // empty text skipped the check above.
            if (CodiceFiscale.ControlloValidita(strCodiceFiscale) == false)
            {
                txtCommittente.SetInvalid = true;
                e.Handled = true;
            }
            else
                txtCommittente.SetInvalid = false;
        }
    }
}
