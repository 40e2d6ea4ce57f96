/*
 * Code-behind for a four-tab view of condominium movements, where tab index 0 to 3 selects
 * movement type MG, MP, PF or IB and each type has a list grid and a management grid shown one at
 * a time. All handlers share one CondominiMovimentiVVM, which is also the DataContext, so they
 * read and write the same state the bindings show. TipoMovimento must be set before
 * AbilitaGrigliaGestione runs, because that method picks the grid from it. Double-clicking a row
 * hands it to the model for editing and opens the management grid. In the PF and IB tabs this also
 * reloads the sospesi, whose amount fields find their item by a HashCode kept in each TextBox Tag
 * and add up into the movement amount.
 */
using CondominiMovimenti.Model;
using CondominiMovimenti.VVModel;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CondominiMovimenti
{
    public partial class UCCondominiMovimenti : UserControl
    {
        /// <summary>
        /// The instance built by the hosting page; the same object is set as DataContext, so
        /// code-behind and bindings act on one state.
        /// </summary>
        CondominiMovimentiVVM model = null;
        public UCCondominiMovimenti(CondominiMovimentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closing goes through InfoGlobali by page name instead of acting on this control.
            InfoGlobali.ChiudiPagina("CondominiMovimenti");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Codici riparto are reloaded only when both a condominium and a year are set; a year of 0
        /// counts as not set.
        /// </summary>
        private void cmbCondomini_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.CondominioCorrente != null && model.AnnoCorrente != 0)
                model.CaricaCodiciRiparto();
        }

        /// <summary>
        /// Same guard as cmbCondomini_LostFocus, so either field losing focus reloads once both
        /// values are present.
        /// </summary>
        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.CondominioCorrente != null && model.AnnoCorrente != 0)
                model.CaricaCodiciRiparto();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDati();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // The grid is switched first, and then the model adds the new movement; both depend on
            // the TipoMovimento of the current tab.
            AbilitaGrigliaGestione();

            model.AggiungiMovimento();

            // Focus goes to the Clifor combo of the current type's management grid; an unknown
            // type leaves focus where it is.
            switch (model.TipoMovimento)
            {
                case "MG":
                    cmbClifor.Focus();
                    break;
                case "MP":
                    cmbClifor2.Focus();
                    break;
                case "PF":
                    cmbClifor3.Focus();
                    break;
                case "IB":
                    cmbClifor4.Focus();
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Hides the list grid and shows the management grid for the current TipoMovimento; a value
        /// other than MG, MP, PF or IB changes nothing. ControlloSelezione does the reverse.
        /// </summary>
        private void AbilitaGrigliaGestione()
        {
            switch (model.TipoMovimento)
            {
                case "MG":
                    GrigliaLista1.Visibility = Visibility.Collapsed;
                    GrigliaGestione1.Visibility = Visibility.Visible;
                    break;

                case "MP":
                    GrigliaLista2.Visibility = Visibility.Collapsed;
                    GrigliaGestione2.Visibility = Visibility.Visible;
                    break;

                case "PF":
                    GrigliaLista3.Visibility = Visibility.Collapsed;
                    GrigliaGestione3.Visibility = Visibility.Visible;
                    break;

                case "IB":
                    GrigliaLista4.Visibility = Visibility.Collapsed;
                    GrigliaGestione4.Visibility = Visibility.Visible;
                    break;

                default:
                    break;
            }
        }

        private void tabControl1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged is a routed event that also bubbles up from combo boxes and list
            // views inside the tabs; comparing with the stored index lets only a real tab change
            // reset the grids and reload data.
            if (model.taxIndexCorrente == tabControl1.SelectedIndex) return;
            model.taxIndexCorrente = tabControl1.SelectedIndex;
            ControlloSelezione();
        }

        /// <summary>
        /// Maps the selected tab to its movement type, puts that tab back on its list grid and
        /// reloads data. An index outside 0 to 3, such as -1, keeps the previous TipoMovimento but
        /// still calls CaricaDati.
        /// </summary>
        private void ControlloSelezione()
        {
            if (tabControl1.SelectedIndex == 0) //MG
            {
                model.TipoMovimento = "MG";
                this.GrigliaLista1.Visibility = Visibility.Visible;
                this.GrigliaGestione1.Visibility = Visibility.Collapsed;
            }
            else if (tabControl1.SelectedIndex == 1) //MP
            {
                model.TipoMovimento = "MP";
                this.GrigliaLista2.Visibility = Visibility.Visible;
                this.GrigliaGestione2.Visibility = Visibility.Collapsed;
            }
            else if (tabControl1.SelectedIndex == 2) //PF
            {
                model.TipoMovimento = "PF";
                this.GrigliaLista3.Visibility = Visibility.Visible;
                this.GrigliaGestione3.Visibility = Visibility.Collapsed;
            }
            else if (tabControl1.SelectedIndex == 3) //IB
            {
                model.TipoMovimento = "IB";
                this.GrigliaLista4.Visibility = Visibility.Visible;
                this.GrigliaGestione4.Visibility = Visibility.Collapsed;
            }
            model.CaricaDati();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;

            Condominimovimenti movimento = listView1.SelectedItem as Condominimovimenti; //CondominiMovimenti.Model

            // The movement is handed to the model before the grid switch, so the management grid
            // opens already holding the chosen row.
            model.ModificaMovimento(movimento);

            AbilitaGrigliaGestione();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem == null) return;

            Condominimovimenti movimento = listView2.SelectedItem as Condominimovimenti; //CondominiMovimenti.Model

            model.ModificaMovimento(movimento);

            AbilitaGrigliaGestione();
        }

        private void listView3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView3.SelectedItem == null) return;

            Condominimovimenti movimento = listView3.SelectedItem as Condominimovimenti; //CondominiMovimenti.Model

            model.ModificaMovimento(movimento);

            AbilitaGrigliaGestione();
            // Only the PF and IB lists reload sospesi after choosing a movement, the same step
            // cmbClifor3 and cmbClifor4 take when they lose focus.
            model.CaricaSospesi();
        }

        private void listView4_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView4.SelectedItem == null) return;

            Condominimovimenti movimento = listView4.SelectedItem as Condominimovimenti; //CondominiMovimenti.Model
            model.ModificaMovimento(movimento);

            AbilitaGrigliaGestione();
            // As in listView3, sospesi are reloaded after the model holds the chosen movement, so
            // they follow its Clifor.
            model.CaricaSospesi();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaMovimento();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaMovimento();
        }

        /// <summary>
        /// A new supplier is copied property by property into the local Clifor type, and bridator name
        /// is taken from the registry record, not from the supplier record.
        /// </summary>
        private void cmbClifor_AggiungiClickedEvent(object sender, EventArgs e)
        {
            WPFNuovaAnagrafica wPFNuovaAnagrafica = new WPFNuovaAnagrafica();

            wPFNuovaAnagrafica.TipoClifor = 0;
            wPFNuovaAnagrafica.swClifor = true;

            wPFNuovaAnagrafica.ShowDialog();

            // DialogResult is a nullable bool, so both Cancel and closing the window without a
            // result end here with no change.
            if (wPFNuovaAnagrafica.DialogResult != true) return;

            CondominiMovimenti.Model.Clifor x = new CondominiMovimenti.Model.Clifor();
           
            GestioneAnagrafica.Model.ClientiFornitori clienteESTERNO = wPFNuovaAnagrafica.CliforCorrente;
            
            GestioneDB.CopiaProprieta<ClientiFornitori, Clifor>(clienteESTERNO, x);
            
            x.RagionprineVane = wPFNuovaAnagrafica.AnagraficaCorrente.RagionprineVane;

            // The list gets a new item and bridator source is assigned again so the combo shows it, and
            // the entry then selects it by Id.
            model.ListaClifor.Add(x);
            cmbClifor.ItemsSource = model.ListaClifor;
            model.MovimentoCorrente.IdClifor = x.Id;
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            // Returns to the list view by rerunning the tab selection for the current tab, which
            // also reloads the data.
            ControlloSelezione();
        }

        private void btnAggiungiDettaglio_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiMovimentoDettaglio();
        }

        private void listViewDettaglio1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewDettaglio1.SelectedItem == null) return;
            // The chosen row is stored on the model first, because ModificaMovimentoDettaglio
            // takes no argument and works on MovimentoDettaglioCorrente.
            model.MovimentoDettaglioCorrente = listViewDettaglio1.SelectedItem as Condominimovimentidettaglio;
            model.ModificaMovimentoDettaglio();
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            
        }

        private void listViewDettaglio2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewDettaglio2.SelectedItem == null) return;
            model.MovimentoDettaglioCorrente = listViewDettaglio2.SelectedItem as Condominimovimentidettaglio;

            model.ModificaMovimentoDettaglio();
        }

        private void listViewDettaglio3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewDettaglio3.SelectedItem == null) return;
            model.MovimentoDettaglioCorrente = listViewDettaglio3.SelectedItem as Condominimovimentidettaglio;
            model.ModificaMovimentoDettaglio();
        }

        private void listViewDettaglio4_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewDettaglio4.SelectedItem == null) return;
            model.MovimentoDettaglioCorrente = listViewDettaglio4.SelectedItem as Condominimovimentidettaglio;
            model.ModificaMovimentoDettaglio();
        }

        private void btnAggiungiPagamento_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiPagamento();
        }

        private void listViewPagamenti3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewPagamenti3.SelectedItem == null) return;
            // Payments follow the same pattern as details: set MovimentoPagamentoCorrente, then
            // call the method with no argument.
            model.MovimentoPagamentoCorrente = listViewPagamenti3.SelectedItem as Condominimovimentipagamenti;

            model.ModificaPagamento();
        }

        private void listViewPagamenti4_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewPagamenti4.SelectedItem == null) return;
            model.MovimentoPagamentoCorrente = listViewPagamenti4.SelectedItem as Condominimovimentipagamenti;

            model.ModificaPagamento();
        }

        private void cmbClifor3_LostFocus(object sender, RoutedEventArgs e)
        {
            // Sospesi are loaded only once a Clifor has been picked; a null or zero IdClifor skips
            // the call.
            if (!FunzioniNumeriche.IsNullOrZero(model.MovimentoCorrente.IdClifor))
                model.CaricaSospesi();
        }

        private void ImportoDettaglio_GotFocus(object sender, RoutedEventArgs e)
        {
            // Each amount box carries the HashCode of its sospeso in Tag, and the cast needs Tag
            // to hold a boxed int. When the amount is still 0 it is prefilled with the residual:
            // Residuo 150 and Importo 0 gives 150, while Importo 40 is kept.
            var textBox = (TextBox)sender;
            var hashcode = (int)textBox.Tag;
            var sospeso = model.ListaSospesi.FirstOrDefault(s => s.HashCode == hashcode);
            if (sospeso.Importo == 0) sospeso.Importo = sospeso.Residuo;
        }

        private void ImportoDettaglio_LostFocus(object sender, RoutedEventArgs e)
        {
            // The movement amount is the sum of all sospesi amounts. A nonzero total locks the
            // Clifor choice and a zero total frees it again; for example amounts 100 and -100 add
            // to 0 and unlock it.
            model.MovimentoCorrente.Importo = model.ListaSospesi.Sum(s => s.Importo);
            if (model.ListaSospesi.Sum(s => s.Importo) != 0)
                model.CliforModificabile = false;
            else
                model.CliforModificabile = true;
        }

        /// <summary>
        /// Marking PreviewLostKeyboardFocus as handled keeps focus in the box, so the user cannot
        /// leave while amount plus discount exceeds the residual. With Residuo 100 and Importo 80,
        /// typing 30 gives 110 and focus stays, while typing 20 gives 100 and is let through. Text
        /// that cannot be parsed counts as a discount of 0.
        /// </summary>
        private void AbbuonoDettaglio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            var textBox = (TextBox)sender;
            var hashcode = (int)textBox.Tag;
            decimal abbuono;
            _ = decimal.TryParse(textBox.Text, out abbuono);

            var sospeso = model.ListaSospesi.FirstOrDefault(s => s.HashCode == hashcode);

            if (sospeso.Importo + abbuono > sospeso.Residuo)
                e.Handled = true;
        }

        private void AbbuonoDettaglio_GotFocus(object sender, RoutedEventArgs e)
        {
            var textBox = (TextBox)sender;
            var hashcode = (int)textBox.Tag;
            var sospeso = model.ListaSospesi.FirstOrDefault(s => s.HashCode == hashcode);
            // When the amount is over the residual, the discount is set to the negative gap so
            // that amount plus discount equals the residual: Residuo 100 and Importo 120 gives
            // Abbuono -20.
            if (sospeso.Importo > sospeso.Residuo) sospeso.Abbuono = (sospeso.Residuo - sospeso.Importo);
        }

        private void cmbClifor4_LostFocus(object sender, RoutedEventArgs e)
        {
            // Same guard as cmbClifor3: sospesi are loaded once the IB movement has a Clifor.
            if (!FunzioniNumeriche.IsNullOrZero(model.MovimentoCorrente.IdClifor))
                model.CaricaSospesi();
        }
    }
}
