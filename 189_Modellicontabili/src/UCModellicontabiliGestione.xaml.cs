/*
 * Edits the view-model's ItemCorrente across two tabs: index 0 holds the account rows and index 1
 * the IVA rows. The constructor stores itself in model.UCG so the view-model can reach the open
 * editor. The handlers keep dependent state in step. The model type sets swRegistro and the active
 * tab. Leaving the structure combo reloads the sub-accounts and rows. The account type decides
 * which of IdConto or IdClifor stays set. A double-click copies a list row, through Clone(), into
 * the ModelloContabileConti or ModelloContabileIVA slot.
 */
using LibreriaContabilita.Model;
using Modellicontabiliconti = Modellicontabili.Model.Modellicontabiliconti;
using Modellicontabiliiva = Modellicontabili.Model.Modellicontabiliiva;
using LibreriaContabilita.PianoConti;
using Main;
using Modellicontabili.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Modellicontabili
{
    /// <summary>
    /// Logica di interazione per UCModellicontabiliGestione.xaml
    /// </summary>
    public partial class UCModellicontabiliGestione : UserControl
    {
        ModellicontabiliVVM model = null;
        /// <summary>
        /// Skips InitializeComponent and leaves model null, so only the constructor taking the
        /// view-model prepares the control.
        /// </summary>
        public UCModellicontabiliGestione()
        {
        }

        public UCModellicontabiliGestione(ModellicontabiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCG = this;
        }

        private void tbcModelli_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            VediTabcontrol(sender);
        }
        private void VediTabcontrol(object sender)
        {
            var tctrl = sender as TabControl;
            // NumeroTabControl keeps the last index handled, so the body runs only when the tab
            // actually changes.
            if (tctrl.SelectedIndex != model.NumeroTabControl)
            {
                model.NumeroTabControl = tctrl.SelectedIndex;
                switch (tctrl.SelectedIndex)
                {
                    case 0: //Conti
                        break;
                    case 1: //Iva
                        break;
                }
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An Id of 0 marks an item not yet saved; such an item gets a fixed height of 162.
            if (model.ItemCorrente.Id==0) this.Height = 162;
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipoModello_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.ListaTipiModelli == null) return;

            // First throws when no type in ListaTipiModelli has the current TipoModello code.
            // Sottotipo "I" turns swRegistro on. Any other value also clears AggiornamentoIva and
            // returns to the Conti tab.
            if (model.ListaTipiModelli.First(x => x.Codice == model.ItemCorrente.TipoModello).Sottotipo == "I")
            {
                model.swRegistro=true;
            }
            else
            {
                model.swRegistro = false;
                model.ItemCorrente.AggiornamentoIva = null;
                tbcModelli.SelectedIndex = 0;
            }
            model.ctrTipoModello();
            
        }

        private void btnAggiungiIva_Click(object sender, RoutedEventArgs e)
        {
            // IVA rows are linked through IdModellicontabili, which needs a saved item with a
            // nonzero Id.
            if (model.ItemCorrente.Id == 0)
            {
                MessageBox.Show("Prima di aggiungere clienti bisogna salvare il modello!");
                return;
            }
            model.ModelloContabileIVA = new Modellicontabiliiva();
            model.ModelloContabileIVA.IdModellicontabili = model.ItemCorrente.Id; 
            cmbCodiceIva.Focus();
        }

        private void lstCodiciIva_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstCodiciIva.SelectedItem == null) return;
            model.ModelloContabileIVA = (lstCodiciIva.SelectedItem as Modellicontabiliiva).Clone() as Modellicontabiliiva;
        }

        private void cmbStruttura_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // idp is taken before the reload, and it is the structure whose sub-accounts are
            // fetched.
            int idp = model.IdStruttura;
            if (model.IdStruttura == 0) 
                model.StrutturaUnica(); 
            else 
                model.Strutture();
            // With no structure chosen, the first nonzero Id is used instead. For example, with
            // Ids {0, 5, 7}, idp becomes 5, while StrutturaCorrente below is the entry with Id 0.
            if (model.IdStruttura==0) idp = model.ListaStrutture.FirstOrDefault(x => x.Id != 0).Id;
            model.StrutturaCorrente = model.ListaStrutture.First(x => x.Id == model.IdStruttura);
            model.ListaSottoconti = GestorePianoConti.GetSottocontiPco(idp, null, "S");
            cmbConto.ItemsSource = model.ListaSottoconti;
            // These run after ListaSottoconti is replaced, so they work on the new structure's
            // accounts.
            model.PreparaConti();
            model.CaricaTipiRighi();
            model.LeggiConti();
        }

        private void btnAggiungiConti_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiConto();
        }

        private void cmbTipoRigo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

            // SelectionChanged is a bubbling routed event; marking it handled stops it from
            // reaching handlers further up, such as the tab control's.
            if (!model.ctrTiporigo())
                e.Handled = true;

        }

        private void lstConti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstConti.SelectedItem == null) return;

            model.ModelloContabileConti = new Modellicontabiliconti();
            // The edit slot receives what Clone() returns rather than the list row itself.
            model.ModelloContabileConti = (lstConti.SelectedItem as Modellicontabiliconti).Clone() as Modellicontabiliconti;

            
        }

        private void cmbTipoConto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // TipoConto "G" uses IdConto through cmbConto; any other type uses IdClifor through
            // cmbClifor. The id of the unused kind is cleared, so at most one of them stays set.
            if (model.ModelloContabileConti!=null )
                if (model.ModelloContabileConti.TipoConto != "G")
                {
                    model.ModelloContabileConti.IdConto = null;
                    cmbConto.IsEnabled = false;
                    cmbClifor.IsEnabled = true;
                }
                else
                {
                    model.ModelloContabileConti.IdClifor = null;
                    cmbClifor.IsEnabled = false;
                    cmbConto.IsEnabled = true;
                }
        }

        private void btnImportaConti_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaConti();
        }

        private void btnCancellaStruttura_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaStruttura();
        }
    }
}
