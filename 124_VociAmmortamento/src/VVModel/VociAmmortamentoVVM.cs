/*
 * Provides the WPF view model for the fixed-asset depreciation tables: a three-level tree of
 * groups ("G"), species ("S") and items ("V") kept in one flat list linked by IdParent, a
 * catalogue of voci with yearly coefficients, a list of raccordi, and printing. The constructor
 * loads all three lists from the provider and builds only the tree commands. Each Gestione method
 * builds its own page's commands and shows that page through InfoPage with the shared ListaUC
 * stack, and the matching EsciPage method disposes those commands and leaves the page. The Abilita
 * methods are the commands' can-execute checks and hold the validation rules, while swNuovo tells
 * every Aggiorna method whether the current record is new.
 */
using Controlli;
using Controlli.Command;
using LibreriaContabilita.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using VociAmmortamento.DataAccess;
using VociAmmortamento.Model;
using LibreriaContabilita.PianoConti;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System.Collections;
using System.Xml.Linq;
using Microsoft.SqlServer.Server;

namespace VociAmmortamento.VVModel
{
    /// <summary>
    /// Holds one current record per page (ItemCorrente, RaccordoCorrente, VoceCorrente,
    /// CoefficienteCorrente) plus one shared swNuovo flag, and raises PropertyChanged from every
    /// public setter so bound views refresh.
    /// </summary>
    public class VociAmmortamentoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Every load, save and delete goes through this provider; the view model itself runs no
        /// queries.
        /// </summary>
        VociAmmortamentoProvider provider;
        /// <summary>
        /// Passed to InfoPage.VediPage and InfoPage.EsciPage so that opening and leaving the
        /// management pages use the same stack.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();

        private Cespitigruppi itemcorrente;
        private Cespitiraccordi raccordocorrente;
        private Cespitivoci vocecorrente;
        private Cespiticoefficienti coefficientecorrente;
        /// <summary>
        /// One flag is shared by the tree, raccordi, voci and coefficienti pages. Each Gestione and
        /// EsciPage method resets it to false, so a half-finished insert on one page does not carry
        /// over to another.
        /// </summary>
        private bool swnuovo;
        private ObservableCollection<Cespitigruppi> listacespitigruppi;
        private ObservableCollection<Cespitivoci> listacespitivoci;
        private ObservableCollection<Cespitiraccordi> listacespitiraccordi;

        public event PropertyChangedEventHandler PropertyChanged;
        public Controlli.Command.DelegateCommand AggiornaCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoGruppoCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoRaccordoCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaRaccordoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaRaccordoCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovaVoceCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaVoceCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaVoceCommand { get; private set; }
        public Controlli.Command.DelegateCommand CoefficientiVoceCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoCoefficienteCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaCoefficienteCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCoefficienteCommand { get; private set; }
        /// <summary>
        /// The tree record being edited. It is replaced by a blank Cespitigruppi while a new node
        /// is entered and set to null after a save or delete.
        /// </summary>
        public Cespitigruppi ItemCorrente { get { return itemcorrente; } set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }
        public Cespitiraccordi RaccordoCorrente { get { return raccordocorrente; } set { raccordocorrente = value; OnPropertyChanged("RaccordoCorrente"); } }
        public Cespitivoci VoceCorrente { get { return vocecorrente; } set { vocecorrente = value; OnPropertyChanged("VoceCorrente"); } }
        public Cespiticoefficienti CoefficienteCorrente { get { return coefficientecorrente; } set { coefficientecorrente = value; OnPropertyChanged("CoefficienteCorrente"); } }
        /// <summary>
        /// When true, the Aggiorna methods add the saved record to the in-memory list, or rebuild
        /// the tree, because the record was not there before.
        /// </summary>
        public bool swNuovo { get { return swnuovo; } set { swnuovo = value; OnPropertyChanged("swNuovo"); } }
        /// <summary>
        /// Holds every group, species and voce row of the tree in one flat list; the hierarchy
        /// exists only through IdParent.
        /// </summary>
        public ObservableCollection<Cespitigruppi> ListaCespitiGruppi { get { return listacespitigruppi; } set { listacespitigruppi = value; OnPropertyChanged("ListaCespitiGruppi"); } }
        public ObservableCollection<Cespitivoci> ListaCespitiVoci { get { return listacespitivoci; } set { listacespitivoci = value; OnPropertyChanged("ListaCespitiVoci"); } }
        public ObservableCollection<Cespitiraccordi> ListaCespitiRaccordi { get { return listacespitiraccordi; } set { listacespitiraccordi = value; OnPropertyChanged("ListaCespitiRaccordi"); } }
        /// <summary>
        /// Filled once in the constructor and not refreshed afterwards by this class.
        /// </summary>
        public ObservableCollection<Pianoconti> ListaSchedeContabili { get; set; }
        public ObservableCollection<Tabelle> ListaTipiStampe { get; set; }
        /// <summary>
        /// Must be assigned before DescrizioneRaccordoFiltro is set, because its setter writes the
        /// Filter straight onto this view. GestioneRaccordi assigns it first for that reason.
        /// </summary>
        public ICollectionView ListaRaccordiView;
        private string descrizioneraccordofiltro;
        /// <summary>
        /// Setting a new filter text reassigns the Filter delegate. In WPF this makes the view
        /// apply the filter again, so the raccordi grid narrows as the user types.
        /// </summary>
        public string DescrizioneRaccordoFiltro
        {
            get { return descrizioneraccordofiltro; }
            set
            {
                descrizioneraccordofiltro = value;
                ListaRaccordiView.Filter = ListaRaccordiViewFiltro;
                OnPropertyChanged("DescrizioneRaccordoFiltro");
            }
        }
        /// <summary>
        /// Must be assigned before DescrizioneFiltro is set; GestioneVoci and CancellaVoce assign
        /// it before any filter is applied.
        /// </summary>
        public ICollectionView ListaVociView;
        private string descrizionefiltro;
        /// <summary>
        /// Works like DescrizioneRaccordoFiltro, but for the voci grid.
        /// </summary>
        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set
            {
                descrizionefiltro = value;
                ListaVociView.Filter = ListaVociViewFiltro;
                OnPropertyChanged("DescrizioneFiltro");
            }
        }
        /// <summary>
        /// Used both as the report parameter "Esercizio" and as the cut-off year when a coefficient
        /// is picked for each voce in Stampe.
        /// </summary>
        private int eserciziostampa;
        public int EsercizioStampa { get { return eserciziostampa; } set { eserciziostampa = value; OnPropertyChanged("EsercizioStampa"); } }
        private string tipostampa;
        public string TipoStampa { get { return tipostampa; } set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        /// <summary>
        /// Starts as null, and the tree methods dereference UCVA and its grdTipo, treeGruppi and
        /// btnNuovo without checks, so it must be set before any tree command runs.
        /// </summary>
        public UCVociAmmortamento UCVA = null;
        public UCVociAmmortamentoGruppoSpecie UCVAGS = null;
        /// <summary>
        /// Replaced with a new control each time a voce node is selected or created, rather than
        /// reused.
        /// </summary>
        public UCVociAmmortamentoVoce UCVAV = null;
        public UCVociAmmortamentoGestioneRaccordi UCVAGR = null;
        public UCVociAmmortamentoGestioneVoci UCVAGV = null;
        public UCVociAmmortamentoGestioneCoefficienti UCVAGC = null;

        /// <summary>
        /// Loads groups, raccordi and voci up front. The commands for raccordi, voci and
        /// coefficienti stay null until their Gestione method runs.
        /// </summary>
        public VociAmmortamentoVVM(VociAmmortamentoProvider provider)
        {
            this.provider = provider;
            ListaCespitiGruppi = provider.LeggiCespitiGruppi();
            ListaCespitiRaccordi = provider.LeggiCespitiRaccordi();
            ListaCespitiVoci = provider.LeggiCespitiVoci();
            // Fills the list of accounting sub-accounts from the chart of accounts once. The
            // arguments are passed as they stand to GestorePianoConti.
            ListaSchedeContabili = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            // Offers three print types. Stampe handles "C" and "V", while "U" ends without output.
            ListaTipiStampe = new ObservableCollection<Tabelle>();
            ListaTipiStampe.Add(new Tabelle() { Codice = "C", Descrizione = "Coefficienti" });
            ListaTipiStampe.Add(new Tabelle() { Codice = "V", Descrizione = "Voci" });
            ListaTipiStampe.Add(new Tabelle() { Codice = "U", Descrizione = "Utilizzo Voci" });
            ItemCorrente = null;
            swNuovo = false;
            // A new group can always be started, even while another insert is under way, because
            // NuovoGruppo overwrites ItemCorrente.
            NuovoGruppoCommand = new DelegateCommand((o) => NuovoGruppo(), (o) => true);
            NuovoCommand = new DelegateCommand((o) => NuovoElemento(), (o) => AbilitaNuovoCommand());
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
        }

        /// <summary>
        /// Adding a child needs a selected node and no insert in progress. For example, after
        /// NuovaSpecie sets swNuovo, the button stays disabled until Aggiorna or Cancella resets
        /// it.
        /// </summary>
        private bool AbilitaNuovoCommand()
        {
            bool sw = true;
            if (ItemCorrente == null)
                sw = false;   // Nessun Item Selezionato
            if (swNuovo)
                sw = false;   // Sto aggiungendo un elemento
            return sw;
        }

        /// <summary>
        /// Enables saving only for a record that has the fields its type needs and that would not
        /// duplicate another row. A null ItemCorrente, or a Tipo other than G, S or V, leaves sw
        /// false or true as set by the checks below.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool sw = true;
            if (ItemCorrente != null)
            {
                switch (ItemCorrente.Tipo)
                {
                    // A group needs a code and a description, and bridator code must be unique among
                    // all rows in ListaCespitiGruppi, of any type, other than itself.
                    case "G": if (ItemCorrente != null && (string.IsNullOrEmpty(ItemCorrente.Codice) || string.IsNullOrEmpty(ItemCorrente.Descrizione)))
                            sw = false;
                        else
                        {
                            if (ListaCespitiGruppi.Where(x => x.Codice == ItemCorrente.Codice && x.Id != ItemCorrente.Id).Count() > 0)
                                sw = false;
                        }
                        ; break;
                    // Unlike a group, a species code only has to be unique among its siblings. For
                    // example, species "01" may exist under group 3 and under group 4, but not
                    // twice under group 3.
                    case "S":
                        if (ItemCorrente != null && (string.IsNullOrEmpty(ItemCorrente.Codice) || string.IsNullOrEmpty(ItemCorrente.Descrizione)))
                            sw = false;
                        else
                        {
                            if (ListaCespitiGruppi.Where(x => x.Codice == ItemCorrente.Codice && x.IdParent == ItemCorrente.IdParent && x.Id != ItemCorrente.Id).Count() > 0)
                                sw = false;
                        }
                        ; break;
                    // A voce node needs a catalogue voce chosen; when IdVoce.IsNullOrZero() is
                    // true, saving stays disabled.
                    case "V": if (ItemCorrente != null && ItemCorrente.IdVoce.IsNullOrZero())
                            sw = false;
                        else
                        {
                            // The same catalogue voce cannot be linked twice under the same
                            // species, but it may appear under different species.
                            if (ListaCespitiGruppi.Where(x => x.IdVoce == ItemCorrente.IdVoce && x.IdParent == ItemCorrente.IdParent && x.Id != ItemCorrente.Id).Count() > 0)
                                sw = false;
                        }
                        ;break;
                }
            }
            else
                sw = false;

            return sw;
        }

        /// <summary>
        /// Only a row that already has an Id can be deleted; a record still being inserted has Id
        /// 0.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool sw = true;
            if (ItemCorrente == null || ItemCorrente.Id == 0)
                sw = false;
            return sw;
        }

        /// <summary>
        /// Clears the detail panel, then creates the child kind that fits the selected node. With a
        /// "V" node selected, no case matches and the panel is simply left empty.
        /// </summary>
        private void NuovoElemento()
        {
            if (UCVA.grdTipo != null)
                UCVA.grdTipo.Children.Clear();
            switch (ItemCorrente.Tipo)
            {
                case "G": NuovaSpecie(); break;
                case "S": NuovaVoce(); break;
            }

        }
        /// <summary>
        /// Starts a root-level record, whatever is selected in the tree, and shows the shared
        /// group/species form with the group label.
        /// </summary>
        private void NuovoGruppo()
        {
            if (UCVA.grdTipo != null)
                UCVA.grdTipo.Children.Clear();
            UCVAGS = new UCVociAmmortamentoGruppoSpecie(this);
            UCVA.grdTipo.Children.Add(UCVAGS);
            UCVAGS.lblCodice.Content = "Codice gruppo";
            // A group has no parent, so IdParent keeps bridator default and the group becomes a root in
            // CaricaTreeView.
            ItemCorrente = new Cespitigruppi();
			ItemCorrente.Tipo = "G";
            swNuovo= true;
            UCVAGS.txtCodice.Focus();
        }
        /// <summary>
        /// Called from NuovoElemento after the panel has been cleared, so it only adds the form.
        /// </summary>
        private void NuovaSpecie()
        {
            UCVAGS = new UCVociAmmortamentoGruppoSpecie(this);
            UCVA.grdTipo.Children.Add(UCVAGS);
            UCVAGS.lblCodice.Content = "Codice specie";
            // The parent Id must be read before ItemCorrente is replaced. For example, with group
            // Id 7 selected, the new species gets IdParent 7.
            int parent = ItemCorrente.Id;
			ItemCorrente = new Cespitigruppi();
			ItemCorrente.Tipo = "S";
            ItemCorrente.IdParent = parent;
			swNuovo = true;
            UCVAGS.txtCodice.Focus();
        }
        /// <summary>
        /// Uses the voce form, whose combo chooses the catalogue voce, instead of the code and
        /// description form.
        /// </summary>
        private void NuovaVoce()
        {
            UCVAV = new UCVociAmmortamentoVoce(this);
            UCVA.grdTipo.Children.Add(UCVAV);
            // Captures the selected species' Id before ItemCorrente is swapped for the blank voce
            // row.
            int parent = ItemCorrente.Id;
            ItemCorrente = new Cespitigruppi();
			ItemCorrente.Tipo = "V";
            ItemCorrente.IdParent = parent;
            swNuovo = true;
            UCVAV.cmbVoce.Focus();
        }

        /// <summary>
        /// Saves ItemCorrente, reloads the list, and then either patches the visible tree node in
        /// place or, for a new record, rebuilds the whole tree. It ends by clearing the selection
        /// and the insert flag.
        /// </summary>
        private void Aggiorna()
        {
                provider.AggiornaCespitiGruppo(ItemCorrente);
                // Reloading right after the save keeps the duplicate checks in
                // AbilitaAggiornaCommand in line with what is stored.
                ListaCespitiGruppi = provider.LeggiCespitiGruppi();
                // aggiorno il nodo del tree
                foreach (TreeViewItem tvi in UCVA.treeGruppi.Items)
                {
                    // Looks for the node by the "Tree" + Id name that CaricaTreeView and treenodi
                    // assign. It searches the roots, their children and their grandchildren, which
                    // covers the three levels G, S and V.
                    if (tvi.Name == "Tree" + ItemCorrente.Id.ToString())
                    {
                        // Rebuilds the header in the same "code - description" form used when the
                        // tree is loaded, and refreshes Tag so the node carries the saved object.
                        tvi.Header = ItemCorrente.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(ItemCorrente.Descrizione, 100, ' ');
                        tvi.Tag= ItemCorrente;
                        break;
                    }
                    else
                    {
                        foreach (TreeViewItem tst in tvi.Items)
                        {
                            if (tst.Name == "Tree" + ItemCorrente.Id.ToString())
                            {
                                tst.Header = ItemCorrente.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(ItemCorrente.Descrizione, 100, ' ');
                                tst.Tag = ItemCorrente;
                                break;
                            }
                            else
                            {
                                foreach (TreeViewItem tsti in tst.Items)
                                {
                                    if (tsti.Name == "Tree" + ItemCorrente.Id.ToString())
                                    {
                                        tsti.Header = ItemCorrente.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(ItemCorrente.Descrizione, 100, ' ');
                                        tsti.Tag = ItemCorrente;
                                        break;
                                    }
                                }
                            }
                        }

                    }
                }
                
                // Aggiorno tutto
                if (swNuovo)
                {
                    // A new record has no node yet, so the tree is built again from the freshly
                    // read list.
                    ListaCespitiGruppi = provider.LeggiCespitiGruppi();
                    CaricaTreeView(UCVA.treeGruppi);
                }
                // Clearing ItemCorrente disables update and delete until another node is selected.
                ItemCorrente = null;
                swNuovo = false;
         }

        /// <summary>
        /// Asks for confirmation with No as the default. It then deletes the whole subtree
        /// bottom-up before deleting the selected row.
        /// </summary>
        private void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                switch (ItemCorrente.Tipo)
                {
                    // For a group, it walks two levels down through the in-memory list: each
                    // species' voci are deleted before the species itself.
                    case "G":
                        // c'e specie
                        foreach (Cespitigruppi item in ListaCespitiGruppi.Where(x => x.IdParent == ItemCorrente.Id))
                        {
                            // c'e voce
                            foreach (Cespitigruppi itemv in ListaCespitiGruppi.Where(x => x.IdParent == item.Id))
                            {
                                provider.Cancella(itemv);
                            }
                            provider.Cancella(item);
                        }
                        break;
                    // For a species, only its direct voce rows are deleted.
                    case "S":
                        // c'e voce
                        foreach (Cespitigruppi itemv in ListaCespitiGruppi.Where(x => x.IdParent == ItemCorrente.Id))
                        {
                            provider.Cancella(itemv);
                        }
                        break;
                    case "V":
                        // non c'e voce
                        break;
                }
                // The selected row itself is deleted last, after all bridator descendants.
                provider.Cancella(ItemCorrente);
                // Reloads the list and redraws the tree so the deleted nodes disappear.
                ListaCespitiGruppi = provider.LeggiCespitiGruppi();
                CaricaTreeView(UCVA.treeGruppi);
                ItemCorrente = null;
                swNuovo = false;
            }

        }

        /// <summary>
        /// Prepares the raccordi page: a blank current record, the default view over the list with
        /// an empty filter, and the three raccordo commands, before the page is shown.
        /// </summary>
        internal void GestioneRaccordi()
        {
            RaccordoCorrente = new Cespitiraccordi();
            // This must come before the DescrizioneRaccordoFiltro assignment on the next line,
            // whose setter uses this view.
            ListaRaccordiView = CollectionViewSource.GetDefaultView(this.ListaCespitiRaccordi);
            DescrizioneRaccordoFiltro = string.Empty;
            // Commands are created each time the page opens; EsciPageRaccordi disposes them when
            // the page is left.
            this.NuovoRaccordoCommand = new DelegateCommand((o) => RaccordoNuovo(), (o) => true);
            this.AggiornaRaccordoCommand = new DelegateCommand((o) => AggiornaRaccordo(), (o) => AbilitaAggiornaRaccordoCommand());
            this.CancellaRaccordoCommand = new DelegateCommand((o) => CancellaRaccordo(), (o) => AbilitaCancellaRaccordoCommand());
            InfoPage.VediPage<UCVociAmmortamentoGestioneRaccordi>(ListaUC, this);
            swNuovo = false;

        }

        /// <summary>
        /// Keeps a raccordo when the filter text is empty, or when its Descrizione contains the
        /// text, ignoring case. For example, "ter" matches "Terreni".
        /// </summary>
        private bool ListaRaccordiViewFiltro(object item)
        {
            Cespitiraccordi r = (Cespitiraccordi)item;
            if (r == null)
                return false;
            // Descrizione is upper-cased without a null check, so a raccordo with a null
            // description and a non-empty filter would throw here.
            if ((!string.IsNullOrEmpty(DescrizioneRaccordoFiltro)) && (!r.Descrizione.ToUpper().Contains(DescrizioneRaccordoFiltro.ToUpper())))
                return false;
            return true;
        }

        /// <summary>
        /// A raccordo can be saved once it has both a code and a description; no uniqueness check
        /// is made.
        /// </summary>
        private bool AbilitaAggiornaRaccordoCommand()
        {
            bool sw = true;
            if (RaccordoCorrente == null)
                // Nessun Cespite Selezionato
                sw = false;
            else
            {
                if (string.IsNullOrEmpty(RaccordoCorrente.Codice) || string.IsNullOrEmpty(RaccordoCorrente.Descrizione))
                    // Cespite non selezionata
                    sw = false;
            }
            return sw;
        }

        /// <summary>
        /// Delete is blocked for an unsaved raccordo and for one that any catalogue voce points to
        /// through IdCespitiRaccordi.
        /// </summary>
        private bool AbilitaCancellaRaccordoCommand()
        {
            bool sw = true;
            if (RaccordoCorrente == null || RaccordoCorrente.Id == 0)
                // Nessun cespite Selezionata
                sw = false;
            else
            {
                if (ListaCespitiVoci.Where(x => x.IdCespitiRaccordi == RaccordoCorrente.Id).Count() > 0)
                    // Cespite Selezionata used
                    sw = false;
            }
            return sw;
        }

        /// <summary>
        /// Starts an insert by swapping in a blank raccordo and moving focus to its code box.
        /// UCVAGR must be set by then.
        /// </summary>
        private void RaccordoNuovo()
        {
            swNuovo = true;
            RaccordoCorrente = new Cespitiraccordi();
            UCVAGR.txtCodice.Focus();
        }


        /// <summary>
        /// After the save, a new raccordo is appended to the list instance itself, so it appears
        /// without a reload. A blank record then replaces the current one so the form is empty for
        /// the next entry.
        /// </summary>
        private void AggiornaRaccordo()
        {
                provider.AggiornaCespitiRaccordo(RaccordoCorrente);
                // Reads the field directly; it holds the same value as swNuovo.
                if (swnuovo)
                    ListaCespitiRaccordi.Add(RaccordoCorrente);
                swNuovo = false;
                RaccordoCorrente = new Cespitiraccordi();
        }

        /// <summary>
        /// Deletes after confirmation and reloads the list from the provider, replacing the
        /// collection.
        /// </summary>
        private void CancellaRaccordo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                provider.CancellaRaccordo(RaccordoCorrente);
                ListaCespitiRaccordi = provider.LeggiCespitiRaccordi();
                RaccordoCorrente = null;
                swNuovo = false;
                // The reread list is a new collection, so the view and bridator filter are bound again;
                // the old view would keep showing the stale list.
                ListaRaccordiView = CollectionViewSource.GetDefaultView(this.ListaCespitiRaccordi);
                ListaRaccordiView.Filter = ListaRaccordiViewFiltro;
            }
        }

        /// <summary>
        /// Sets up the voci page the same way GestioneRaccordi sets up the raccordi page, and adds
        /// the command that opens a voce's coefficients.
        /// </summary>
        internal void GestioneVoci()
        {
            VoceCorrente = new Cespitivoci();
            // Assigned before DescrizioneFiltro on the next line, whose setter applies the filter
            // to this view.
            ListaVociView = CollectionViewSource.GetDefaultView(this.ListaCespitiVoci);
            DescrizioneFiltro = string.Empty;
            this.NuovaVoceCommand = new DelegateCommand((o) => VoceNuova(), (o) => AbilitaNuovaVoceCommand());
            this.AggiornaVoceCommand = new DelegateCommand((o) => AggiornaVoce(), (o) => AbilitaAggiornaVoceCommand());
            this.CancellaVoceCommand = new DelegateCommand((o) => CancellaVoce(), (o) => AbilitaCancellaVoceCommand());
            this.CoefficientiVoceCommand = new DelegateCommand((o) => CoefficientiVoce(), (o) => AbilitaCoefficientiVoceCommand());
            InfoPage.VediPage<UCVociAmmortamentoGestioneVoci>(ListaUC, this);
            swNuovo = false;

        }

        /// <summary>
        /// Same rule as the raccordi filter: an empty text keeps every voce, otherwise Descrizione
        /// must contain the text, ignoring case.
        /// </summary>
        private bool ListaVociViewFiltro(object item)
        {
            Cespitivoci r = (Cespitivoci)item;
            if (r == null)
                return false;
            if ((!string.IsNullOrEmpty(DescrizioneFiltro)) && (!r.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper())))
                return false;
            return true;
        }

        /// <summary>
        /// Always returns true, so a new voce can be started at any time.
        /// </summary>
        private bool AbilitaNuovaVoceCommand()
        {
            bool sw = true;
            return sw;
        }

        /// <summary>
        /// Saving needs a code and a description; duplicate codes are not checked here.
        /// </summary>
        private bool AbilitaAggiornaVoceCommand()
        {
            bool sw = true;
            if (VoceCorrente == null)
                // Nessuna scheda Selezionata
                sw = false;
            else
            {
                if (string.IsNullOrEmpty(VoceCorrente.Codice) || string.IsNullOrEmpty(VoceCorrente.Descrizione))
                    sw = false;
            }
            return sw;
        }

        /// <summary>
        /// Disabled for an unsaved voce and for any voce that some tree row links to through
        /// IdVoce. CancellaVoce also asks the provider through ctrVoce.
        /// </summary>
        private bool AbilitaCancellaVoceCommand()
        {
            bool sw = true;
            if (VoceCorrente == null || VoceCorrente.Id == 0)
                // Nessuna Voce Selezionata
                sw = false;
            else
            {
                if (ListaCespitiGruppi.Where(x => x.IdVoce == VoceCorrente.Id).Count() > 0)
                    // Voce Selezionata used
                    sw = false;
            }
            return sw;
        }

        /// <summary>
        /// Coefficients can be managed only for a saved voce, because new coefficients take
        /// VoceCorrente.Id as their IdVoce.
        /// </summary>
        private bool AbilitaCoefficientiVoceCommand()
        {
            bool sw = true;
            if (VoceCorrente == null || VoceCorrente.Id == 0)
                // Nessuna Voce Selezionata
                sw = false;
            return sw;
        }

        /// <summary>
        /// Gives the new voce an empty coefficient list, because AggiornaCoefficiente and the
        /// coefficient checks read ListaCoefficienti from VoceCorrente.
        /// </summary>
        private void VoceNuova()
        {
            swNuovo = true;
            VoceCorrente = new Cespitivoci();
            VoceCorrente.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>();
            UCVAGV.txtCodice.Focus();
        }


        /// <summary>
        /// Same save pattern as AggiornaRaccordo: a new voce is appended to the list instance, and
        /// the form is reset with a blank voce.
        /// </summary>
        private void AggiornaVoce()
        {
            provider.AggiornaCespitiVoce(VoceCorrente);
            if (swnuovo)
                ListaCespitiVoci.Add(VoceCorrente);
            swNuovo = false;
            VoceCorrente = new Cespitivoci();
        }

        /// <summary>
        /// Two checks guard deletion: first the provider's ctrVoce usage check, which returns early
        /// with a message, then the user's confirmation.
        /// </summary>
        private void CancellaVoce()
        {
            if (provider.ctrVoce(VoceCorrente.Id))
            {
                MessageBox.Show("Voce utilizzata non cancellabile?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information);
                return;
            }

            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                provider.CancellaVoce(VoceCorrente);
                ListaCespitiVoci = provider.LeggiCespitiVoci();
                VoceCorrente = null;
                swNuovo = false;
                // The list was just replaced by a new collection, so the view and its filter are
                // bound to it again.
                ListaVociView = CollectionViewSource.GetDefaultView(this.ListaCespitiVoci);
                ListaVociView.Filter = ListaVociViewFiltro;
            }
        }

        /// <summary>
        /// Opens the coefficient page for the current voce. VoceCorrente stays set while that page
        /// is open and is dereferenced by every coefficient method.
        /// </summary>
        private void CoefficientiVoce()
        {
            CoefficienteCorrente = new Cespiticoefficienti();
            NuovoCoefficienteCommand = new DelegateCommand((o) => CoefficienteNuovo(), (o) => AbilitaNuovoCoefficienteCommand());
            AggiornaCoefficienteCommand = new DelegateCommand((o) => AggiornaCoefficiente(), (o) => AbilitaAggiornaCoefficienteCommand());
            CancellaCoefficienteCommand = new DelegateCommand((o) => CancellaCoefficiente(), (o) => AbilitaCancellaCoefficienteCommand());

            // The coefficient commands are built before the page is shown, so its buttons have
            // commands to bind to.
            InfoPage.VediPage<UCVociAmmortamentoGestioneCoefficienti>(ListaUC, this);
            swNuovo = false;
        }

        /// <summary>
        /// Always true: a new coefficient row can be started at any time.
        /// </summary>
        private bool AbilitaNuovoCoefficienteCommand()
        {
            bool sw = true;
            return sw;
        }

        /// <summary>
        /// Saving a coefficient needs a year, at least one of Aliquota, AnniMinimo or AnniMassimo,
        /// and a year not already used by another coefficient of the same voce.
        /// </summary>
        private bool AbilitaAggiornaCoefficienteCommand()
        {
            bool sw = true;
            if (CoefficienteCorrente == null)
                // Nessuna scheda Selezionata
                sw = false;
            else
            {
                if (CoefficienteCorrente.Anno == 0)
                    // Coefficiente non selezionata
                    sw = false;
                // All three values must be null or zero to block the save. For example, Aliquota 0
                // with AnniMinimo 5 is accepted.
                if (CoefficienteCorrente.Aliquota.IsNullOrZero() && CoefficienteCorrente.AnniMinimo.IsNullOrZero() && CoefficienteCorrente.AnniMassimo.IsNullOrZero())
                    // Coefficiente non selezionata
                    sw = false;
                // controlla gia presente in lista
                if (VoceCorrente.ListaCoefficienti != null)
                    if (VoceCorrente.ListaCoefficienti.Where(x => x.Anno == CoefficienteCorrente.Anno && !(x.Id == CoefficienteCorrente.Id)).Count() > 0)
                        sw = false;
            }
            return sw;
        }

        /// <summary>
        /// Only coefficients that already have an Id can be deleted.
        /// </summary>
        private bool AbilitaCancellaCoefficienteCommand()
        {
            bool sw = true;
            if (CoefficienteCorrente == null || CoefficienteCorrente.Id == 0)
                // Nessun Coefficiente Selezionata
                sw = false;
            return sw;
        }

        /// <summary>
        /// Links the blank coefficient to the open voce before the user types, so the save carries
        /// the right IdVoce.
        /// </summary>
        private void CoefficienteNuovo()
        {
            swNuovo = true;
            CoefficienteCorrente = new Cespiticoefficienti();
            CoefficienteCorrente.IdVoce = VoceCorrente.Id;
            UCVAGC.txtAnno.Focus();
        }


        /// <summary>
        /// Appends a new coefficient to the voce's own ListaCoefficienti, which Stampe later
        /// searches by year. It then blanks the form.
        /// </summary>
        private void AggiornaCoefficiente()
        {
            provider.AggiornaCespitiCoefficiente(CoefficienteCorrente);
            if (swnuovo)
                VoceCorrente.ListaCoefficienti.Add(CoefficienteCorrente);
            swNuovo = false;
            CoefficienteCorrente = new Cespiticoefficienti();
        }

        /// <summary>
        /// Removes the deleted coefficient from the in-memory list instead of reloading, keeping
        /// the voce's list in step with what was deleted.
        /// </summary>
        private void CancellaCoefficiente()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                provider.CancellaCoefficiente(CoefficienteCorrente);
                VoceCorrente.ListaCoefficienti.Remove(CoefficienteCorrente);
                CoefficienteCorrente = null;
                swNuovo = false;
            }
        }

        /// <summary>
        /// Defaults to the coefficient report for the current calendar year before the print page
        /// is shown.
        /// </summary>
        internal void GestioneStampa()
        {
            TipoStampa = "C";
            EsercizioStampa = DateTime.Now.Year;
            InfoPage.VediPage<UCVociAmmortamentoGestioneStampe>(ListaUC, this);
            swNuovo = false;
        }

        /// <summary>
        /// Builds the data for the chosen report in memory and hands it to ElsatixRepo along with
        /// its rdlc file name and the single "Esercizio" parameter.
        /// </summary>
        internal void Stampe()
        {
            List<ParametriReport> lpr = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "Esercizio";
            pr.Valore = EsercizioStampa.ToString();
            lpr.Add(pr);

            ElsatixRepo f;
            switch (TipoStampa)
            {
                case "C":
                    // Builds one flat row list with a row per group, species and linked voce. Each
                    // row carries sort keys so the report can show them nested.
                    ObservableCollection<ListaCoefficienti> olc = new ObservableCollection<ListaCoefficienti>();
                    int id = 0;
                    int ids = 0;
                    // Only rows typed "G" start a branch, so a species or voce whose parent is not
                    // a group is left out of this report.
                    foreach (var item in ListaCespitiGruppi.Where(x => x.Tipo == "G").OrderBy(o => o.Codice))
                    {
                        id=item.Id;
                        ids = 0;
                        ListaCoefficienti olt = new ListaCoefficienti();
                        olt.Tipo = "G";
                        olt.IdGruppo = item.Id;
                        olt.Codice = item.Codice;
                        olt.DescrizioneGruppo = item.Descrizione;
                        olt.GruppoOrdine = item.Codice;

                        olc.Add(olt);
                        // Species are matched to the group by IdParent, and voci to the species
                        // below; deeper rows are not read.
                        foreach (var items in ListaCespitiGruppi.Where(x => x.Tipo == "S" && x.IdParent == item.Id))
                        {
                            ids = items.Id;
                            ListaCoefficienti oltr = new ListaCoefficienti();
                            oltr.Tipo = "S";
                            oltr.IdGruppo = id;
                            oltr.IdSppecie = items.Id;
                            oltr.Codice = items.Codice;
                            oltr.DescrizioneSpecie = items.Descrizione;
                            oltr.GruppoOrdine = olt.GruppoOrdine;
                            oltr.SpecieOrdine = items.Codice;

                            olc.Add(oltr);
                            foreach (var itemv in ListaCespitiGruppi.Where(x => x.Tipo == "V" && x.IdParent == items.Id))
                            {
                                ListaCoefficienti oltrp = new ListaCoefficienti();
                                oltrp.Tipo = "V";
                                oltrp.IdGruppo = id;
                                oltrp.IdSppecie = ids;
                                // IdVoce.Value throws InvalidOperationException for a voce row
                                // with no voce, so every "V" row needs IdVoce set.
                                oltrp.IdVoce = itemv.IdVoce.Value;

                                // First throws if the linked voce is missing from
                                // ListaCespitiVoci.
                                Cespitivoci voce = ListaCespitiVoci.First(x => x.Id == itemv.IdVoce);
                                // Takes the latest coefficient not after the print year. For
                                // example, with rows for 2018 and 2022 and EsercizioStampa 2020,
                                // the 2018 values are printed.
                                Cespiticoefficienti coefficienti = voce.ListaCoefficienti.Where(x=> x.Anno <= EsercizioStampa).OrderByDescending(x => x.Anno).FirstOrDefault();
                                // With no coefficient up to that year, a blank Cespiticoefficienti
                                // supplies its default values, so the row still prints.
                                if (coefficienti == null)
                                    coefficienti = new Cespiticoefficienti();

                                oltrp.Codice = voce.Codice;
                                oltrp.DescrizioneVoce = voce.Descrizione;
                                oltrp.Aliquota = coefficienti.Aliquota;
                                oltrp.AnnoMinimo = coefficienti.AnniMinimo;
                                oltrp.AnnoMassimo = coefficienti.AnniMassimo;

                                oltrp.GruppoOrdine = olt.GruppoOrdine;
                                oltrp.SpecieOrdine = oltr.SpecieOrdine;
                                oltrp.VoceOrdine = voce.Codice;
                                olc.Add(oltrp);
                            }
                        }

                    }
                    // Items were added group by group, but the final order comes from this sort.
                    // Group rows have null SpecieOrdine and VoceOrdine and species rows have null
                    // VoceOrdine, and LINQ puts nulls first for strings, so each header sorts
                    // before bridator children.
                    olc = new ObservableCollection<ListaCoefficienti>
                        (olc.OrderBy(g => g.GruppoOrdine).ThenBy(s => s.SpecieOrdine).ThenBy(v => v.VoceOrdine));
                    // The report title, data source and rdlc layout are passed in a fixed order to
                    // ElsatixRepo, which is shown at once.
                    f = new ElsatixRepo("VociAmmortamento", olc, "VociAmmortamentoCoefficienti.rdlc", lpr);
                    f.Show();
                    break;
                // One row per catalogue voce, whether or not the tree uses it, with the same
                // year-based coefficient choice as the "C" report.
                case "V":
                    ObservableCollection<ListaVoci> olv = new ObservableCollection<ListaVoci>();
                    foreach (var item in ListaCespitiVoci)
                    {
                        ListaVoci listavoci = new ListaVoci();
                        // Looks the voce up again by Id; with unique Ids this is the current item
                        // itself.
                        Cespitivoci voce = ListaCespitiVoci.First(x => x.Id == item.Id);
                        Cespiticoefficienti coefficiente = voce.ListaCoefficienti.Where(x => x.Anno <= EsercizioStampa).OrderByDescending(x => x.Anno).FirstOrDefault();
                        if (coefficiente == null)
                            coefficiente = new Cespiticoefficienti();
                        listavoci.Codice = voce.Codice;
                        listavoci.Descrizione = voce.Descrizione;
                        listavoci.Aliquota = coefficiente.Aliquota;
                        listavoci.AnnoMinimo = coefficiente.AnniMinimo;
                        listavoci.AnnoMassimo = coefficiente.AnniMassimo;
                        olv.Add(listavoci);
                    }
                    // Sorted by voce code before printing, whatever the order of the loaded list.
                    olv = new ObservableCollection<ListaVoci>(olv.OrderBy(x => x.Codice));
                    f = new ElsatixRepo("VociAmmortamento", olv, "VociAmmortamentoVoci.rdlc", lpr);
                    f.Show();
                    break;
                // No output is produced for this print type.
                case "U":
                    break;
            }
        }

        /// <summary>
        /// Clears and refills the tree from ListaCespitiGruppi. Groups ordered by code form the
        /// roots, and treenodi attaches their descendants.
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreeVoci)
        {
            TreeVoci.Items.Clear();
            int idsel = 0;
            int ids = 0;
            foreach (Cespitigruppi item in ListaCespitiGruppi.Where(x => x.Tipo == "G").OrderBy(o => o.Codice))
            {

                TreeViewItem li = new TreeViewItem();
                // The "Tree" + Id name is what Aggiorna searches for when it patches a node, so
                // Ids must be unique for that lookup to find the right node.
                li.Name = "Tree" + item.Id.ToString();
                li.Header = item.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(item.Descrizione, 100, ' ');
                li.IsExpanded = false;
                // Tag holds the row itself so that selecting a node can supply the record behind
                // it.
                li.Tag = item;
                idsel = item.Id;
                ids = 0;
                // Children are attached before the root is added to the control.
                treenodi(li, item.Id, idsel, ids);
                TreeVoci.Items.Add(li);
            }
        }
        /// <summary>
        /// Adds every row whose IdParent equals idparent under li, in code order. Species headers
        /// use their own code and description, and voce headers use the linked catalogue voce.
        /// </summary>
        private void treenodi(TreeViewItem li, int idparent, int idgruppo, int idspecie)
        {

            // Recurses through any depth of children by IdParent, ordered by Codice. A row whose
            // IdParent points back to one of bridator ancestors would recurse without end.
            foreach (Cespitigruppi item in ListaCespitiGruppi.Where(x => x.IdParent == idparent).OrderBy(x => x.Codice))
            {
                // Names follow the same "Tree" + Id pattern as the roots.
                TreeViewItem ls = new TreeViewItem();
				ls.Name = "Tree" + item.Id.ToString();
				switch (item.Tipo) {
					case "S":
						ls.Header = item.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(item.Descrizione, 100, ' ');
						// idspecie is passed down only so that children of a species receive bridator
						// id; the recursion does not otherwise use idgruppo or idspecie.
						idspecie = item.Id;
						break;
					case "V":
                        // A voce node shows the catalogue voce's code and description, not its own
                        // row's. First throws if IdVoce matches no loaded voce.
                        Cespitivoci cv = ListaCespitiVoci.First(x => x.Id == item.IdVoce);
                        ls.Header = cv.Codice + FunzioniStringhe.PadRight(" - ", 3) + FunzioniStringhe.PadRight(cv.Descrizione, 100, ' ');
						break;
				}
				ls.IsExpanded = false;
				ls.Tag = item;
				// The child is filled before it is added to its parent node.
				treenodi(ls, item.Id, idgruppo, idspecie);
				li.Items.Add(ls);
			}
		}

        /// <summary>
        /// Called after a tree node becomes ItemCorrente. It swaps the detail panel to the form for
        /// that node's type and relabels the "new" button for the child kind it would create.
        /// </summary>
        internal void selezionatreeview()
        {
            if (UCVA.grdTipo != null)
                UCVA.grdTipo.Children.Clear();
            // ItemCorrente must be non-null here, because Tipo is read without a check.
            switch (ItemCorrente.Tipo)
            {
                case "G":
                    UCVAGS = new UCVociAmmortamentoGruppoSpecie(this);
                    UCVA.grdTipo.Children.Add(UCVAGS);
                    UCVAGS.lblCodice.Content = "Codice gruppo";
                    // The button text follows NuovoElemento's mapping: a selected group makes a
                    // species, and a selected species makes a voce.
                    UCVA.btnNuovo.Content = "Nuova _Specie";
					break;
                case "S":
                    UCVAGS = new UCVociAmmortamentoGruppoSpecie(this);
                    UCVA.grdTipo.Children.Add(UCVAGS);
                    UCVAGS.lblCodice.Content = "Codice specie";
                    UCVA.btnNuovo.Content = "Nuova _Voce";
                    break;
                // For a voce node the button text is left as the previous selection set it.
                case "V":
                    UCVAV = new UCVociAmmortamentoVoce(this);
                    UCVA.grdTipo.Children.Add(UCVAV);
                    break;
            }

        }

        /// <summary>
        /// Copies nothing and checks for subscribers, so raising the event with no listeners does
        /// nothing.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Disposes the four voci commands created by GestioneVoci, so it must follow that call;
        /// otherwise the commands are null and Dispose throws.
        /// </summary>
        public void EsciPageGestione()
        {
            this.NuovaVoceCommand.Dispose();
            this.AggiornaVoceCommand.Dispose();
            this.CancellaVoceCommand.Dispose();
            this.CoefficientiVoceCommand.Dispose();
            swNuovo = false;
            InfoPage.EsciPage(ListaUC);

        }

        /// <summary>
        /// Disposes the three commands created by GestioneRaccordi, clears the insert flag, and
        /// leaves the page through the shared stack.
        /// </summary>
        public void EsciPageRaccordi()
        {
            this.NuovoRaccordoCommand.Dispose();
            this.AggiornaRaccordoCommand.Dispose();
            this.CancellaRaccordoCommand.Dispose();
            swNuovo = false;
            InfoPage.EsciPage(ListaUC);

        }

        /// <summary>
        /// Pairs with CoefficientiVoce, which created the three coefficient commands disposed here.
        /// </summary>
        internal void EsciPageCoefficiente()
        {
            this.NuovoCoefficienteCommand.Dispose();
            this.AggiornaCoefficienteCommand.Dispose();
            this.CancellaCoefficienteCommand.Dispose();
            swNuovo = false;
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// The print page builds no commands, so leaving it only resets the flag and the page.
        /// </summary>
        internal void EsciPageStampa()
        {
            swNuovo = false;
            InfoPage.EsciPage(ListaUC);
        }

    }
}
