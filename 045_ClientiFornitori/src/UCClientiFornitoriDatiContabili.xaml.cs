/*
 * Code-behind for a panel that shares the ClientiFornitoriVVM passed to its constructor with its
 * sibling panels through DataContext. Loading reports the panel height to the model and syncs the
 * exemption state with the exemption combo. The exemption combo reruns that sync on every change.
 * The search combo's add action creates a registry entry through the model.
 */
using ClientiFornitori.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiContabili.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiContabili : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiContabili()
        {
        }

        public UCClientiFornitoriDatiContabili(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            //Controllo abilitazione ed accesso esenzione iva
            ControlloEsenzione(false);
            //Prima maschera testo da inserire
            cmbSettoriattivita.Focus();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        private void cboEsenzioneiva_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            ControlloEsenzione(true);
        }
        /// <summary>
        /// Sets StatoEsenzione to whether an exemption is selected. Focus is false on load so the
        /// first field keeps the initial focus instead of the date field.
        /// </summary>
        private void ControlloEsenzione(bool focus)
        {
            //Esenzioni Iva
            if (cboEsenzioneiva.SelectedValue != null)
            {
                model.StatoEsenzione = true;
                if (focus) txtDataesenzione.Focus();
            }
            else
            {
                model.StatoEsenzione = false;
            }
        }
        private void ComboRicerca_AggiungiClickedEvent(object sender, System.EventArgs e)
        {
            int IdAnagrafica = model.AggiungiAnagrafica();
            // A zero id counts as no entry created. Otherwise ItemsSource is reassigned first so
            // the new entry is in the list before its id becomes the fiscal representative.
            if (IdAnagrafica != 0)
            {
                cmbRappFisc.ItemsSource = model.ListaAnagrafica;
                model.ItemCorrente.IdRappresentanteFiscale = IdAnagrafica;
            }
        }
    }
}
