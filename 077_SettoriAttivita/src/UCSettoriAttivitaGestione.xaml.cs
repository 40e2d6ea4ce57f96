/*
 * Edit form for one activity sector that shares its SettoriAttivitaVVM with the list screen and
 * registers itself on the model as UCSAG. On load it shows or hides the accounting tab and the
 * group and regime checkboxes from module, licence and debug settings. Entering the structure box
 * loads client, supplier and member sub-accounts for the current structure and fills any unset
 * account. Taxonomy and Esercizio changes make the model reload its lists, and double-clicks pass
 * the selected row to the model.
 */
using Libreria;
using SettoriAttivita.Model;
using SettoriAttivita.VVModel;
using Pianoconti = LibreriaContabilita.Model.Pianoconti;
using LibreriaContabilita.PianoConti;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace SettoriAttivita
{
    /// <summary>
    /// Logica di interazione per UCSettoriAttivitaGestione.xaml
    /// </summary>
    public partial class UCSettoriAttivitaGestione : UserControl
    {
        private SettoriAttivitaVVM model = null;

        public UCSettoriAttivitaGestione()
        {
        }

        public UCSettoriAttivitaGestione(SettoriAttivitaVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = this.model;

            // The model keeps a reference to this instance in UCSAG.
            model.UCSAG = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            bool? Contabilita = Varie.controlloattivazionemodulo(2); // contabilita
            // The accounting tab is only considered in module 2 or debug mode. There a null
            // activation result shows the tab just as true does, and only false collapses it.
            if (InfoGlobali.ModuloUtente == 2 || InfoGlobali.ModalitaDebug)
            {
                switch (Contabilita)
                { 
                    case null: tabContabilita.Visibility = Visibility.Visible; break;
                    case true: tabContabilita.Visibility = Visibility.Visible; break;
                    case false: tabContabilita.Visibility = Visibility.Collapsed; break;
                }
            }
            else
                tabContabilita.Visibility = Visibility.Collapsed;

            //Per il gruppo della licenza inserisco la possibile visiblita dei checkbox
            if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.ModuloUtente == 13 || InfoGlobali.ModalitaDebug)
            {
                // Debug mode alone shows both checkboxes, because && binds tighter than ||.
                // Otherwise the licence and the module must both match.
                cbxGruppi.Visibility = Visibility.Visible;
                cbxRegime.Visibility = Visibility.Visible;
            }
            else
            {
                cbxGruppi.Visibility = Visibility.Collapsed;
                cbxRegime.Visibility = Visibility.Collapsed;
            }

            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstEC_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaConti((Settoriattivitaconti)lstConti.SelectedItem);
        }

        private void cmbstruttura_GotFocus(object sender, RoutedEventArgs e)
        {
            //Se è attivo mi lascia inserire il codice diastasivo altrimenti con il disabilitato la struttura la imposto io
            txtstruttura.IsEnabled = true;
        }

        private void txtstruttura_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Disabling the box makes it read-only again until cmbstruttura_GotFocus re-enables
            // it.
            txtstruttura.IsEnabled = false;

            // With Shift held, the box is still disabled, but the sub-account lists and defaults
            // stay as they were.
            if(Keyboard.Modifiers == ModifierKeys.Shift) return;

            // The three calls differ only in the last argument, "C", "F" or "S", matching the
            // client, supplier and member lists they fill.
            model.ListaSottocontiClienti = GestorePianoConti.GetSottocontiPco(model.ItemCorrenteConti.IdStruttura, null, "C", "C");
            model.ListaSottocontiFornitori = GestorePianoConti.GetSottocontiPco(model.ItemCorrenteConti.IdStruttura, null, "C", "F");
            model.ListaSottocontiSoci = GestorePianoConti.GetSottocontiPco(model.ItemCorrenteConti.IdStruttura, null, "C", "S");

            // An Id of 0 counts as unset and gets the first entry of the new list, or null if that
            // list is empty. A nonzero account is kept even if the new list lacks it.
            if (model.ContoCliente.Id == 0)
                model.ContoCliente = model.ListaSottocontiClienti.FirstOrDefault();

            if (model.ContoFornitore.Id == 0)
                model.ContoFornitore = model.ListaSottocontiFornitori.FirstOrDefault();

            if (model.ContoSocio.Id == 0)
                model.ContoSocio = model.ListaSottocontiSoci.FirstOrDefault();

            cmbsottocontoclienti.Focus();
        }

        private void lstCEE_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaCEE((Raccorditassonomia)lstCEE.SelectedItem);
        }

        private void cmbTassonomia_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every selection change reloads the CEE list.
            model.CaricaListaCEE();
        }

        private void lstNI_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaNI((Raccorditassonomia)lstNI.SelectedItem);
        }

        private void txtEsercizio_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the box always reloads the mappings, even when the value did not change.
            model.CaricaRaccordi();
        }
    }
}
