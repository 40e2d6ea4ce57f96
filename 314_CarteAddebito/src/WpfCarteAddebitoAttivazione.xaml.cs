/*
 * Runs a modal dialog that activates the card held in the shared view model's ItemCorrente. The
 * caller sees DialogResult true only after every OK check passes. Focus handlers drive a cascade:
 * leaving the structure loads recipients, leaving the room reloads guests, and the guest or entity
 * combos set DestinatarioCorrente. On OK the code is normalised, checked against other
 * activations, dates and hours are checked, and then the holder is filled in from the filters.
 * Leaving the code box can derive the user type from the code prefix.
 */
using CarteAddebito.Model;
using CarteAddebito.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CarteAddebito
{
    /// <summary>
    /// Interaction logic for WPFCarteAddebitoAttivazione.xaml
    /// </summary>
    public partial class WPFCarteAddebitoAttivazione : Window
    {
        private CarteAddebitoVVM model = null;

        public WPFCarteAddebitoAttivazione()
        {
            InitializeComponent();
        }

        public WPFCarteAddebitoAttivazione(CarteAddebitoVVM model)
        {
            InitializeComponent();
            // The dialog works on the same view model instance as its caller, so edits to
            // ItemCorrente are visible there.
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtCodice.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // The empty check comes before ToUpper, so a null code cannot be dereferenced.
            if (string.IsNullOrEmpty(model.ItemCorrente.Codice)) 
                return;
            // The normalised code is written back before any other check. For example, " ab1 "
            // becomes "AB1" and stays so even if a later check keeps the dialog open.
            model.ItemCorrente.Codice = this.model.ItemCorrente.Codice.ToUpper().Trim();
            // A code of only spaces is empty after trimming and is rejected here.
            if (string.IsNullOrWhiteSpace(model.ItemCorrente.Codice)) 
                return;
            // A false result means the code is already active on another card.
            if(!this.model.ControlloAltraAttivazione(model.ItemCorrente.Codice))
            {
                MessageBox.Show("Carta già attiva!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Checks run in order. The first failure shows bridator message and leaves the dialog open
            // with DialogResult unset.
            if (model.ItemCorrente.DataFine < model.ItemCorrente.DataInizio)
            {
                MessageBox.Show("Date non valide!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Hours are compared on their own, apart from the dates.
            if (model.ItemCorrente.OraFine < model.ItemCorrente.OraInizio)
            {
                MessageBox.Show("Fascia oraria non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The holder is filled in only when no external recipient is set. The guest filter
            // wins over the entity filter.
            if (model.DestinatarioEsterno == null)
            {
                if (this.model.OspiteFiltro != null)
                {
                    model.ItemCorrente.IdComponente = this.model.OspiteFiltro.Id;
                    model.ItemCorrente.Titolare = this.model.OspiteFiltro.Descrizione;
                }
                else if (this.model.EntitaFiltro != null)
                {
                    model.ItemCorrente.IdComponente = this.model.EntitaFiltro.Id;
                    model.ItemCorrente.Titolare = this.model.EntitaFiltro.Descrizione;
                }
                // StrutturaFiltro is read without a null check, so a structure must be chosen
                // before OK.
                model.ItemCorrente.IdStruttura = this.model.StrutturaFiltro.Id;
                // If neither filter is set, IdComponente keeps whatever value ItemCorrente already
                // had. Only a null or zero value stops the dialog here.
                if (FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.IdComponente))
                {
                    MessageBox.Show("Manca titolare carta!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Closing without setting DialogResult makes ShowDialog return false.
            this.Close();
        }

        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the structure combo with nothing selected does not reload the recipients.
            if (this.cmbStrutturaRicettiva.SelectedItem == null) return;
            this.model.CaricaDestinatari();
        }

        private void txtCamera_GotFocus(object sender, RoutedEventArgs e)
        {
            this.model.ListaOspiti = null;
        }

        private void txtCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            var camera = this.txtCamera.Text.ToString();
            if (string.IsNullOrEmpty(camera)) return;
            // The match is an exact, case-sensitive comparison against each recipient's Camera.
            int Conta = this.model.ListaDestinatari.Where(x => x.Camera == camera).Count();
            if (Conta == 0)
            {
                // Marking the event handled cancels the focus change, so focus stays in the room
                // box. For example, typing "101" when no recipient has Camera "101" keeps focus
                // there. An empty box lets focus leave.
                e.Handled = true;
            }
        }

        private void txtCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs only once focus has actually left, so it follows a room that passed the check
            // above.
            this.model.CaricaOspiti();
        }

        private void cmbOspite_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbOspite.SelectedItem == null) return;
            bool Cambiato = false;
            var ospite = cmbOspite.SelectedItem as Destinatari;
            // The entry with Id 0 is not taken as a guest. The second entry of ListaOspiti becomes
            // the current recipient in its place.
            if (ospite.Id != 0)
            {
                if (this.model.DestinatarioCorrente != ospite) Cambiato = true;
                this.model.DestinatarioCorrente = ospite;
            }
            else
            {
                this.model.DestinatarioCorrente = this.model.ListaOspiti[1];
            }
        }

        private void cmbEntita_LostFocus(object sender, RoutedEventArgs e)
        {
            if (this.cmbEntita.SelectedItem != null)
            {
                // Picking an entity clears the room filter and the guest list, so the entity alone
                // becomes the current recipient.
                this.model.CameraFiltro = string.Empty;
                this.model.ListaOspiti = null;
                this.model.DestinatarioCorrente = this.cmbEntita.SelectedItem as Destinatari;
            }
        }

        private void txtCodice_KeyUp(object sender, KeyEventArgs e)
        {
            // Releasing Tab in the code box sends focus on to the charge combo.
            if(e.Key == Key.Tab)
                this.cmbAddebito.Focus();
        }

        private void TxtCodice_LostFocus(object sender, RoutedEventArgs e)
        {
            // Under licence "862", or in debug mode on a database whose name contains "renrilor",
            // the code prefix sets the user type. The prefix test is upper-cased, so "fc12" gives
            // "A". Unknown prefixes give "O".
            if ((InfoGlobali.LicenzaUso == "862" || (InfoGlobali.ModalitaDebug && InfoGlobali.DatabaseCorrente.ToLower().Contains("renrilor"))) && !string.IsNullOrEmpty(model.ItemCorrente.Codice))
            {
                if (model.ItemCorrente.Codice.ToUpper().StartsWith("FC"))
                    model.ItemCorrente.TipoUtilizzatore = "A";
                else if (model.ItemCorrente.Codice.ToUpper().StartsWith("BC"))
                    model.ItemCorrente.TipoUtilizzatore = "E";
                else if (model.ItemCorrente.Codice.ToUpper().StartsWith("SE"))
                    model.ItemCorrente.TipoUtilizzatore = "D";
                else if (model.ItemCorrente.Codice.ToUpper().StartsWith("CU"))
                    model.ItemCorrente.TipoUtilizzatore = "P";
                else
                    model.ItemCorrente.TipoUtilizzatore = "O";
            }
        }
    }
}
