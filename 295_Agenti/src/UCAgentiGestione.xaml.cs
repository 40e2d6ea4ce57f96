/*
 * Code-behind for a WPF user control that edits one agent held by an AgentiVVM view-model, across
 * tabs for linked customers, sub-agents and commissions. The constructor binds the view-model as
 * DataContext and shows optional controls only when a dated module check passes. Handlers set the
 * view-model's current items and its sw flags: tab entry resets flags to false, and starting an
 * add or edit sets them to true. Adding any child row requires a saved agent (Id other than 0). In
 * the commission form, each LostFocus handler stores the chosen id and then a ctr helper updates
 * the flags of the other fields and moves focus.
 */
using LibreriaMagazzino.DataAccess;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Agenti.Model;
using Agenti.VVModel;
using Libreria;

namespace Agenti
{
    /// <summary>
    /// Interaction logic for UCAgentiGestione.xaml
    /// </summary>
    public partial class UCAgentiGestione
    {
        /// <summary>
        /// Set only by the second constructor; every handler reads and writes through it.
        /// </summary>
        private AgentiVVM model = null;

        /// <summary>
        /// Loads no XAML and sets no model or DataContext.
        /// </summary>
        public UCAgentiGestione()
        {
        }
        public UCAgentiGestione(AgentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // The grouping label and combo start hidden and disabled and are turned on only when
            // the module check for today returns true.
            lblRaggruppamento.Visibility = Visibility.Hidden;
            cmbRaggruppamento.Visibility = Visibility.Hidden;
            cmbRaggruppamento.IsEnabled = false ;
            // Raggruppamento vendite per agente
            if (Libreria.Varie.controlloattivazionemodulo(106, DateTime.Today) == true)
            {
                lblRaggruppamento.Visibility = Visibility.Visible;
                cmbRaggruppamento.Visibility = Visibility.Visible;
                cmbRaggruppamento.IsEnabled = true;
            }
       }

        private void tbcAgenti_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // The sender is the TabControl that raised the event and is passed on, since the
            // helper reads its SelectedIndex.
            VediTabcontrol(sender);
        }

        private void VediTabcontrol(object sender)
        {
            System.Windows.Controls.TabControl tab = sender as System.Windows.Controls.TabControl;
            // SelectionChanged is a routed event that also bubbles up from lists and combo boxes
            // inside the tabs; comparing with the stored NumeroTabControl lets the resets below
            // run only when the tab index actually changes.
            if (!(tab.SelectedIndex == this.model.NumeroTabControl))
            {
                // On entering a tab bridator edit fields are closed; the sub-agent list is reloaded
                // each time that tab is shown.
                this.model.NumeroTabControl = tab.SelectedIndex;
                switch (tab.SelectedIndex)
                {
                    case 0:
                        this.model.swAgenteclifor = false;
                        break;
                    case 1:
                        this.model.LeggiSubAgenti();
                        this.model.swSubagente = false;
                        break;
                    case 2:
                        this.model.swProvvigioni = false;
                        this.model.swProvvigioniarticolo = false;
                        this.model.swProvvigionicategoria = false;
                        this.model.swProvvigionicliente = false;
                        this.model.swProvvigionilistino = false;
                        break;
                }
            }

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An agent with Id 0 is not yet saved and gets a fixed height of 162; a saved agent
            // instead has swAgenteclifor set to false.
            if (model.ItemCorrente.Id == 0)
                this.Height = 162;
            else
                model.swAgenteclifor = false;
            // The excise checkbox follows the same pattern as the grouping combo: hidden and
            // disabled unless the module check passes.
            cbxAccise.Visibility = Visibility.Hidden;
            cbxAccise.IsEnabled = false;  
            if (Libreria.Varie.controlloattivazionemodulo(73, DateTime.Today) != false)
            {
                cbxAccise.Visibility = Visibility.Visible;
                cbxAccise.IsEnabled = true;
            }
            cboFornitore.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiungiCliente_Click(object sender, RoutedEventArgs e)
        {
            // Customer links carry the agent's Id in IdAgenti, so they cannot be created while
            // that Id is still 0.
            if (model.ItemCorrente.Id == 0)
            {
                MessageBox.Show("Prima di aggiungere clienti bisogna salvare l'agente!");
                return;
            }

            model.swAgenteclifor = true;
            model.AgenteCliforCorrente = new Agenticlifor
            {
                IdAgenti = model.ItemCorrente.Id
            };
            cboCodiceClifor.Focus();
        }

        private void lstAgentiClienti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAgentiClienti.SelectedItem == null) return;

            // The flag is raised and the selected link made current before LeggiDestinazione runs;
            // the link is then assigned again, so whatever that call leaves in
            // AgenteCliforCorrente is replaced by the selected entry.
            model.swAgenteclifor = true;
            model.AgenteCliforCorrente = ((Agenticlifor)lstAgentiClienti.SelectedItem).Clone() as Agenticlifor;
            model.LeggiDestinazione();
            model.AgenteCliforCorrente = ((Agenticlifor)lstAgentiClienti.SelectedItem).Clone() as Agenticlifor;
        }

        private void cboCodiceClifor_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            // After the customer changes, the destination list is reread and the destination combo
            // is rebound to the resulting collection directly.
            model.LeggiDestinazione();
            cbodestinazione.ItemsSource = model.ListaCliforDestinazioni;
        }

        private void btnStampaCliente_Click(object sender, RoutedEventArgs e)
        {
            model.StampaClienti();
        }

        private void btnImportCliente_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaClienti();
        }
        private void btnAggiungiSubAgenti_Click(object sender, RoutedEventArgs e)
        {
            if (model.ItemCorrente.Id == 0)
            {
                MessageBox.Show("Prima di aggiungere sub-agenti bisogna salvare l'agente!");
                return;
            }

            // The agent being edited is left out of the choices so it cannot be bridator own sub-agent.
            model.ListaSubagenti = new ObservableCollection<ListaAgenti>(model.ElencoAgenti.Where(a=> a.Id!=model.ItemCorrente.Id));
            model.AgenteSubAgenteCorrente = new Agentisubagenti
            {
                IdAgente = model.ItemCorrente.Id
            };
            model.swSubagente = true;
        }

        private void lstAgentiSubAgenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAgentiSubAgenti.SelectedItem == null) return;
            model.AgenteSubAgenteCorrente = new Agentisubagenti();
            model.AgenteSubAgenteCorrente = ((Agentisubagenti)lstAgentiSubAgenti.SelectedItem).Clone() as Agentisubagenti;
            model.swSubagente = true;
        }
        private void btnAggiungiProvvigioni_Click(object sender, RoutedEventArgs e)
        {
            if (model.ItemCorrente.Id == 0)
            {
                MessageBox.Show("Prima di aggiungere sub-agenti bisogna salvare l'agente!");
                return;
            }

            // The new commission row carries only the agent id; all five commission flags are
            // raised and the customer combo gets focus as the first field.
            model.AgenteProvvigioneCorrente = new Agentiprovvigioni { IdAgente = model.ItemCorrente.Id };
            model.swProvvigioni = true;
            model.swProvvigioniarticolo = true;
            model.swProvvigionicategoria = true;
            model.swProvvigionicliente = true;
            model.swProvvigionilistino = true;
            cboClienteProvv.Focus();
        }
        private void cboClienteProvv_LostFocus(object sender, RoutedEventArgs e)
        {
            // With no selection the id is set to null, and ctrcliente then decides whether the
            // price list field is offered.
            if (cboClienteProvv.SelectedItem != null)
                model.AgenteProvvigioneCorrente.IdClifor = ((ClientiFornitori)cboClienteProvv.SelectedItem).Id;
            else
                model.AgenteProvvigioneCorrente.IdClifor = null;
            ctrcliente();
        }

        private void cmbListino_LostFocus(object sender, RoutedEventArgs e)
        {
            // Stores the price list id, or null when none is chosen, before ctrlistino updates the
            // customer flag.
            if (cboListino.SelectedItem != null)
                model.AgenteProvvigioneCorrente.IdListinoVendita = ((Listinovendita)cboListino.SelectedItem).Id;
            else
                model.AgenteProvvigioneCorrente.IdListinoVendita = null;
            ctrlistino();
        }

        private void cboArticolo_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cboArticolo.SelectedItem != null)
                model.AgenteProvvigioneCorrente.IdArticoli = ((Articoli)cboArticolo.SelectedItem).Id;
            else
                model.AgenteProvvigioneCorrente.IdArticoli = null;
            // The article id is passed as both arguments of CercaProduttore and bridator result
            // replaces the id just set.
            model.AgenteProvvigioneCorrente.IdArticoli =
                ArticoliProvider.CercaProduttore(model.AgenteProvvigioneCorrente.IdArticoli, model.AgenteProvvigioneCorrente.IdArticoli);
            ctrarticolo();

        }

        private void cmbcategoria_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cbocategoria.SelectedItem != null)
                model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni = ((Categoriaprovvigioni)cbocategoria.SelectedItem).Id;
            else
                model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni = null;
            ctrcategoria();
        }

        private void cmbproduttore_LostFocus(object sender, RoutedEventArgs e)
        {
            // The producer is only stored; no helper runs here.
            if (cboproduttore.SelectedItem != null)
                model.AgenteProvvigioneCorrente.IdProduttore = ((Produttori)cboproduttore.SelectedItem).Id;
            else
                model.AgenteProvvigioneCorrente.IdProduttore = null;
        }

        /// <summary>
        /// Acts only when the flag disagrees with the id. Example: a customer is chosen while
        /// swProvvigionilistino is true, so the flag becomes false and focus skips to the article;
        /// clearing the customer later sets it true and sends focus to the price list. Leaving the
        /// field again unchanged does nothing.
        /// </summary>
        private void ctrcliente()
        {
            if (model.AgenteProvvigioneCorrente.IdClifor == null)
            {
                if (!model.swProvvigionilistino)
                {
                    model.swProvvigionilistino = true;
                    cboListino.Focus();
                }
            }
            else
            {
                if (model.swProvvigionilistino)
                {
                    model.swProvvigionilistino = false;
                    cboArticolo.Focus();
                }
            }
        }

        /// <summary>
        /// Keyboard.Modifiers is read as focus leaves the field, so Shift held means moving
        /// backwards. With Shift and no price list, the customer field is re-enabled and refocused;
        /// with Shift and a price list nothing changes. Without Shift the customer flag is true
        /// exactly when the price list id is null.
        /// </summary>
        private void ctrlistino()
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
                if (model.AgenteProvvigioneCorrente.IdListinoVendita == null)
                {
                    model.swProvvigionicliente = true;
                    cboClienteProvv.Focus();
                }
            }
            else if (model.AgenteProvvigioneCorrente.IdListinoVendita != null)
                model.swProvvigionicliente = false;
            else
                model.swProvvigionicliente = true;
        }

        /// <summary>
        /// With Shift held nothing changes. Otherwise a set article clears swProvvigionicategoria
        /// and jumps to cbotipo, and a cleared article sets it again and jumps to the producer,
        /// each only if the flag was not already in that state.
        /// </summary>
        private void ctrarticolo()
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;

            if (model.AgenteProvvigioneCorrente.IdArticoli == null)
            {
                if (!model.swProvvigionicategoria)
                {
                    model.swProvvigionicategoria = true;
                    cboproduttore.Focus();
                }
            }
            else
            {
                if (model.swProvvigionicategoria)
                {
                    model.swProvvigionicategoria = false;
                    cbotipo.Focus();
                }
            }
        }

        /// <summary>
        /// Mirrors ctrlistino for category and article: with Shift and no category the article flag
        /// is set and focus goes to the producer; without Shift the article flag is true exactly
        /// when the category id is null.
        /// </summary>
        private void ctrcategoria()
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
                if (model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni == null)
                {
                    model.swProvvigioniarticolo = true;
                    cboproduttore.Focus();
                }
            }
            else if (model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni != null)
                model.swProvvigioniarticolo = false;
            else
                model.swProvvigioniarticolo = true;
        }
        private void lstProvvigioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstAgentiProvvigioni.SelectedItem == null) return;

            // All flags start true and are then cleared one by one according to which ids the
            // selected row holds.
            model.swProvvigioni = true;
            model.swProvvigioniarticolo = true;
            model.swProvvigionicategoria = true;
            model.swProvvigionicliente = true;
            model.swProvvigionilistino = true;
            // Fresh empty lookup objects replace those of any row edited earlier, so an id that is
            // null on this row leaves its combo blank.
            model.ClienteCorrente = new ClientiFornitori();
            model.ListinoCorrente = new Listinovendita();
            model.ArticoloCorrente = new Articoli();
            model.ProduttoreCorrente = new Produttori();
            model.CategoriaCorrente = new Categoriaprovvigioni();
            model.AgenteProvvigioneCorrente = ((Agentiprovvigioni)lstAgentiProvvigioni.SelectedItem).Clone() as Agentiprovvigioni;
            if (model.AgenteProvvigioneCorrente.IdClifor != null)
            {
                // First throws InvalidOperationException when no list entry has the stored id.
                model.ClienteCorrente = model.ListaClientiFornitori.First(x => x.Id == model.AgenteProvvigioneCorrente.IdClifor);
                // The flags set here match the ctr helpers: a customer clears the price list flag
                // and a price list clears the customer flag.
                model.swProvvigionilistino = false;
            }
            if (model.AgenteProvvigioneCorrente.IdListinoVendita != null)
            {
                model.ListinoCorrente = model.ListaListini.First(x => x.Id == model.AgenteProvvigioneCorrente.IdListinoVendita);
                model.swProvvigionicliente = false;
            }
            if (model.AgenteProvvigioneCorrente.IdArticoli != null)
            {
                model.ArticoloCorrente = model.ListaArticoli.First(x => x.Id == model.AgenteProvvigioneCorrente.IdArticoli);
                model.swProvvigionicategoria = false;
            }
            if (model.AgenteProvvigioneCorrente.IdProduttore != null)
            {
                model.ProduttoreCorrente =
                    model.ListaProduttori.First(x => x.Id == model.AgenteProvvigioneCorrente.IdProduttore);
                // Either an article or a producer clears the category flag, and a category clears
                // the article flag.
                model.swProvvigionicategoria = false;
            }
            if (model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni != null)
            {
                model.CategoriaCorrente = model.ListaCategorie.First(x => x.Id == model.AgenteProvvigioneCorrente.IdCategoriaProvvigioni);
                model.swProvvigioniarticolo = false;
            }
        }

        private void btnCMProvvigioni_Click(object sender, RoutedEventArgs e)
        {
            // No is the default button and answering No cancels before anything is deleted.
            if (MessageBox.Show("Confermi la cancellazione multipla?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Each selected row is deleted through the view-model one at a time.
            foreach (var elemento in lstAgentiProvvigioni.SelectedItems)
            {
                var agente = ((Agentiprovvigioni)elemento).Clone() as Agentiprovvigioni;
                model.CancellaProvvigioni(agente);
            }
            // The commission list is reread once, after all deletions.
            model.LeggiProvvigioni();
        }

        private void btnStmpaProvvigioni_Click(object sender, RoutedEventArgs e)
        {
            model.StampaProvvigioni();
        }
    }
}
