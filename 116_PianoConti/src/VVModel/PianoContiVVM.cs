/*
 * Edits a chart of accounts held as a tree of Model.Pianoconti records. A structure (TipoLivello
 * null) owns ledgers ("M"), ledgers own accounts ("C"), and accounts own sub-accounts ("S"), each
 * sub-account pointing to an accounting card through IdSchedeContabili. The provider returns one
 * flat list, ListaPianoConti, linked by IdParent. CaricaTreeView walks that list from
 * StrutturaCorrente to fill the tree control and ListaPcoCorrente, which the enable checks and the
 * new-code generators then read. Choosing a level goes through selezionatreeview, which sets the
 * current ledger or account, swaps the detail control and recreates that level's commands. Saves,
 * deletes and copies call the provider, then reload the list and rebuild the tree.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace PianoConti.VVModel
{
    /// <summary>
    /// Holds the selection shared by every detail control: StrutturaCorrente, MastroCorrente,
    /// ContoCorrente, and ItemCorrente, the record bound to the open form. The UC fields are not
    /// created here, so the views must assign them before any method that reaches UCPC.treePco,
    /// UCPC.DettaglioPco or a txtCodice/cmbSottoconto focus runs.
    /// </summary>
    public class PianoContiVVM : INotifyPropertyChanged
    {
        #region variabili

        /// <summary>
        /// Handed to Libreria.InfoPage.EsciPage by EsciPageGestione. It is never assigned in this
        /// class, so the owner of the page has to set it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// The accounting-card window's content. VisualizzaListe and GetContiCosti write combo
        /// ItemsSource values straight into it, so it must be set before either runs.
        /// </summary>
        public WPFPianoContiSchedaContabile UCSC;

        private Model.Pianoconti filtropianoconti;
        /// <summary>
        /// Print and Duplicate are the only commands built in the constructor. Both share
        /// AbilitaStampaCommand, so they stay disabled until the current structure is a saved one
        /// (non-zero Id).
        /// </summary>
        public Controlli.Command.DelegateCommand StampaCommand { get; private set; }
        public Controlli.Command.DelegateCommand DuplicaCommand { get; private set; }

        /// <summary>
        /// The level commands below stay null until the matching Attiva* method runs. Each call
        /// replaces them with new DelegateCommand objects, and the bindings are then refreshed.
        /// </summary>
        public Controlli.Command.DelegateCommand MastroStrutturaCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoStrutturaCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaStrutturaCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaStrutturaCommand { get; private set; }

        public Controlli.Command.DelegateCommand ContoMastroCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoMastroCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaMastroCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaMastroCommand { get; private set; }

        public Controlli.Command.DelegateCommand SottocontoContoCommand { get; private set; }
        public Controlli.Command.DelegateCommand NuovoContoCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaContoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaContoCommand { get; private set; }
        public Controlli.Command.DelegateCommand SpostaContoCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoSottocontoCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaSottocontoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaSottocontoCommand { get; private set; }
        public Controlli.Command.DelegateCommand SpostaSottocontoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CambiaSottocontoCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Detail controls for the page and its four levels. The Nuovo* methods move focus into the
        /// code field of the matching control, and CaricaTreeView callers pass UCPC.treePco.
        /// </summary>
        public UCPianoConti UCPC = null;
        public UCPianoContiStruttura UCPCST = null;
        public UCPianoContiMastro UCPCMA = null;
        public UCPianoContiConti UCPCCO = null;
        public UCPianoContiSottoconti UCPCSO = null;
        /// <summary>
        /// Set true by the Nuovo* methods and by DuplicaStruttura, and false whenever a level form
        /// is shown. Apart from those writes the views are left to read it.
        /// </summary>
        public bool NuovoItem = false;

        public Model.Pianoconti FiltroPianoConti
        {
            get { return this.filtropianoconti; }
            set
            {
                this.filtropianoconti = value;
                this.OnPropertyChanged("FiltroPianoConti");
            }
        }

        private Model.Pianoconti itemcorrente;
        /// <summary>
        /// The record under edit. Every Abilita* check reads it. AbilitaAggiornaCommand also writes
        /// its IsDuplicate flag each time it is evaluated.
        /// </summary>
        public Model.Pianoconti ItemCorrente
        {
            get { return this.itemcorrente; }
            set
            {
                this.itemcorrente = value;
                this.OnPropertyChanged("ItemCorrente");
            }
        }

        private Model.Pianoconti strutturacorrente;
        /// <summary>
        /// Root of the tree on show. Its Id is the IdParent of the ledgers, so CaricaTreeView,
        /// GetElenco, DuplicaStruttura and CancellaPianoConti all start their walks from it.
        /// </summary>
        public Model.Pianoconti StrutturaCorrente
        {
            get { return this.strutturacorrente; }
            set
            {
                this.strutturacorrente = value;
                this.OnPropertyChanged("StrutturaCorrente");
            }
        }

        private Model.Pianoconti mastrocorrente;
        /// <summary>
        /// Set by selezionatreeview when a ledger, account or sub-account is opened. NuovoConto
        /// takes its Id and Tipo, and the sub-account picker is filtered by its Tipo.
        /// </summary>
        public Model.Pianoconti MastroCorrente
        {
            get { return this.mastrocorrente; }
            set
            {
                this.mastrocorrente = value;
                this.OnPropertyChanged("MastroCorrente");
            }
        }

        private Model.Pianoconti contocorrente;
        /// <summary>
        /// Parent account for sub-accounts. NuovoSottoconto copies its Id and Tipo, and
        /// AggiungiSchedaContabile takes its Natura as the default for a new card.
        /// </summary>
        public Model.Pianoconti ContoCorrente
        {
            get { return this.contocorrente; }
            set
            {
                this.contocorrente = value;
                this.OnPropertyChanged("ContoCorrente");
            }
        }

        private LibreriaContabilita.Model.Schedecontabili schedacontabilicorrente;
        public LibreriaContabilita.Model.Schedecontabili SchedaContabiliCorrente
        {
            get { return this.schedacontabilicorrente; }
            set
            {
                this.schedacontabilicorrente = value;
                this.OnPropertyChanged("SchedaContabiliCorrente");
            }
        }

        private bool precaricato = true;
        /// <summary>
        /// A view-level flag, distinct from ItemCorrente.Precaricato. Each of the four Nuovo*
        /// methods sets it to true.
        /// </summary>
        public bool Precaricato
        {
            get { return this.precaricato; }
            set
            {
                this.precaricato = value;
                this.OnPropertyChanged("Precaricato");
            }
        }

        private ObservableCollection<LibreriaContabilita.Model.Schedecontabili> listasottoconti;
        /// <summary>
        /// All accounting cards, loaded with GetSchedecontabili(null) in the constructor and again
        /// after a card is added or edited. AggiornaSottoconto looks card descriptions up here.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Schedecontabili> ListaSottoconti
        {
            get { return this.listasottoconti; }
            set
            {
                this.listasottoconti = value;
                this.OnPropertyChanged("ListaSottoconti");
            }
        }

        private ObservableCollection<LibreriaContabilita.Model.Schedecontabili> elencosottoconti;
        /// <summary>
        /// The subset of ListaSottoconti whose Tipo equals MastroCorrente.Tipo. It is rebuilt each
        /// time a sub-account form opens or a card changes, so the picker only offers cards of the
        /// ledger's type.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Schedecontabili> ElencoSottoconti
        {
            get { return this.elencosottoconti; }
            set
            {
                this.elencosottoconti = value;
                this.OnPropertyChanged("ElencoSottoconti");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoPco { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoCF { get; set; }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaNatura;
        /// <summary>
        /// Starts with only the "Non gestito" entry. VisualizzaNatura then replaces it with
        /// ListaNaturaPO or ListaNaturaE according to ItemCorrente.Tipo.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaNatura
        {
            get { return listaNatura; }
            set
            {
                this.listaNatura = value;
                this.OnPropertyChanged("ListaNatura");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaNaturaPO { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaNaturaE { get; set; }

        #endregion

        #region oggetti
        private LibreriaContabilita.PianoConti.GestorePianoConti GestoreLc;

        private ObservableCollection<Model.Pianoconti> listaStrutture;
        /// <summary>
        /// Structures from provider.GetStrutture, in the order the provider returns them. The first
        /// becomes the default selection in LeggiPianoConti, and the last one's Codice + 1 is the
        /// code proposed by NuovoStruttura.
        /// </summary>
        public ObservableCollection<Model.Pianoconti> ListaStrutture
        {
            get { return this.listaStrutture; }
            set
            {
                this.listaStrutture = value;
                this.OnPropertyChanged("ListaStrutture");
            }
        }

        private ObservableCollection<Model.Pianoconti> listaPcoCorrente;
        /// <summary>
        /// Rebuilt by CaricaTreeView to hold every node under the current structure. The duplicate
        /// checks, the next-code logic in NuovoMastro and NuovoConto, and the delete confirmations
        /// all read it. GetElenco also appends the structure's ledgers to it.
        /// </summary>
        public ObservableCollection<Model.Pianoconti> ListaPcoCorrente
        {
            get { return this.listaPcoCorrente; }
            set
            {
                this.listaPcoCorrente = value;
                this.OnPropertyChanged("ListaPcoCorrente");
            }
        }

        /// <summary>
        /// Every node of every structure, as returned by provider.GetPianoConti. The tree, the
        /// print list and the recursive delete and copy walks are all derived from it through
        /// IdParent.
        /// </summary>
        public ObservableCollection<Model.Pianoconti> ListaPianoConti { get; set; }
        public ObservableCollection<Model.Pianoconti> ElencoPianoConti { get; set; }
        /// <summary>
        /// Move targets offered by the move and change dialogs. SpostaConto fills it with ledgers,
        /// SpostaSottoconto and CambiaSottoconto with accounts, always leaving out the item's
        /// current parent.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaConti { get; set; }
        /// <summary>
        /// The same three types as ListaTipoPco, with an extra first entry whose code and
        /// description are both null, giving an empty choice.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoPcoFiltro { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCtrSaldo { get; set; }
        #endregion

        private DataAccess.PianoContiProvider provider;
        /// <summary>
        /// Builds the fixed lookup lists, loads the cards, then calls LeggiPianoConti to select the
        /// first structure. The tree itself is not filled here. CaricaTreeView needs UCPC, which
        /// the view supplies later.
        /// </summary>
        public PianoContiVVM(DataAccess.PianoContiProvider provider)
        {
            this.provider = provider;
            ListaTipoPco = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoPco.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaTipoPco.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Economico" });
            ListaTipoPco.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "Ordine" });
            // Entries come from Libreria table 97 via GestoreTabelle.GetTabelle. The
            // ValoreNullo.Codice0 and "A" arguments are passed through as they stand.
            ListaTipoCF = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(97, Libreria.GestioneTabelle.ValoreNullo.Codice0, "A");
            this.ListaNatura = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The null-code entry lets a record carry no nature. VisualizzaListe falls back to
            // null for the same reason.
            this.ListaNatura.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            this.ListaNaturaPO = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaNaturaPO.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            this.ListaNaturaPO.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Attivo" });
            this.ListaNaturaPO.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Passivo" });
            this.ListaNaturaE = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaNaturaE.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            this.ListaNaturaE.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Costo" });
            this.ListaNaturaE.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Ricavo" });

            ListaTipoPcoFiltro = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoPcoFiltro.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione =  null });
            ListaTipoPcoFiltro.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaTipoPcoFiltro.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Economico" });
            ListaTipoPcoFiltro.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "Ordine" });
            ListaCtrSaldo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCtrSaldo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaCtrSaldo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Saldo positivo" });
            ListaCtrSaldo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Saldo negativo" });
            ListaCtrSaldo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Saldo" });

            // Cards are loaded before LeggiPianoConti so that ListaSottoconti is ready when the
            // first sub-account form filters it.
            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSchedecontabili(null);
            LeggiPianoConti();
            StampaCommand = new Controlli.Command.DelegateCommand(o => StampaStruttura(), o => this.AbilitaStampaCommand());
            DuplicaCommand = new Controlli.Command.DelegateCommand(o => DuplicaStruttura(), o => this.AbilitaStampaCommand());
        }

        /// <summary>
        /// False for a missing structure or one with Id 0. For example, after NuovoStruttura the
        /// current structure is a fresh record with Id 0, so Print and Duplicate stay off until
        /// AggiornaStruttura replaces it with the saved copy.
        /// </summary>
        private bool AbilitaStampaCommand()
        {
            if (this.StrutturaCorrente == null || StrutturaCorrente.Id == 0) return false;
            return true;
        }

        /// <summary>
        /// Enables the command that opens the level below. A Precaricato item passes only in debug
        /// mode. A ClienteFornitore value other than null or "N" disables it even in debug mode,
        /// because that test runs second and overrides the first.
        /// </summary>
        private bool AbilitaLivelloCommand()
        {
            bool swabilita = false;
            if (this.ItemCorrente != null)
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false; else swabilita = true;
                if (this.ItemCorrente.ClienteFornitore != null && this.ItemCorrente.ClienteFornitore != "N") swabilita = false;
            }
            return swabilita;
        }

        /// <summary>
        /// Creating a record is never restricted.
        /// </summary>
        private bool AbilitaNuovoCommand()
        {
                return true;
        }

        /// <summary>
        /// Decides whether the form may be saved. It returns false when no tree has been loaded, or
        /// for a Precaricato item outside debug mode. Otherwise it starts from
        /// ItemCorrente.IsValid, and a sub-account that already has a card is accepted even when
        /// not valid. It then looks for a clash inside ListaPcoCorrente by level. A clash disables
        /// the save and sets IsDuplicate, which the form can show.
        /// </summary>
        private bool AbilitaAggiornaCommand(string tipolivello)
        {
            if (this.ListaPcoCorrente == null) return false;

            bool swabilita = false;
            if (this.ItemCorrente != null)
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false;
                else
                {
                    swabilita = this.ItemCorrente.IsValid;
                    if (this.ItemCorrente.TipoLivello == "S")
                        if (this.ItemCorrente.IdSchedeContabili.HasValue) swabilita = true;
                    this.ItemCorrente.IsDuplicate = false;
                    int conta = 0;
                    // A Codice of 0 skips the search. NuovoSottoconto never sets Codice, so a new
                    // sub-account is not checked here. AggiornaSottoconto repeats its card check
                    // before saving.
                    if (this.ItemCorrente.Codice != 0)
                    {
                        switch (tipolivello)
                        {

                            // A ledger clashes with another ledger of the same code, but only once
                            // it has been saved (Id non-zero), so a new ledger is never flagged
                            // here. For example, editing ledger Id 7 with code 3 while ledger Id 9
                            // also has code 3 gives conta 1, so the save is blocked.
                            case "M":
                                conta = this.ListaPcoCorrente.Where(x => x.Codice == this.ItemCorrente.Codice && x.TipoLivello == "M" && x.Id != this.ItemCorrente.Id && this.ItemCorrente.Id != 0).Count();
                                break;
                            // An account clashes only with an account of the same code under
                            // MastroCorrente. The same number under another ledger is allowed.
                            case "C":
                                conta = this.ListaPcoCorrente.Where(x => x.Codice == this.ItemCorrente.Codice && x.TipoLivello == "C" && x.IdParent == this.MastroCorrente.Id
                                                                      && x.Id != this.ItemCorrente.Id && this.ItemCorrente.Id != 0).Count();
                                break;
                            // A sub-account clashes with any other sub-account in the structure
                            // linked to the same card, whatever its Id.
                            case "S":
                                conta = this.ListaPcoCorrente.Where(x => x.TipoLivello == "S" && x.IdSchedeContabili == this.ItemCorrente.IdSchedeContabili
                                                                      && x.Id != this.ItemCorrente.Id).Count();
                                break;
                        }
                    }
                    if (conta != 0)
                    {
                        swabilita = false;
                        this.ItemCorrente.IsDuplicate = true;
                    }
                }
                // Sub-account saves also need swCancellaSottoconto. NuovoSottoconto sets it true,
                // and selezionatreeview sets it from provider.ctrSottoconto for an existing one.
                if (this.ItemCorrente.TipoLivello == "S" && swCancellaSottoconto == false) swabilita = false;
            }
            return swabilita;
        }

        /// <summary>
        /// Enables deletion. The checks, in order: the list must be loaded, the item must exist, it
        /// must not be Precaricato outside debug mode, and it must be saved. A ledger or account
        /// that still has children in ListaPianoConti is refused. Only a structure, whose
        /// TipoLivello is null, passes with children, and CancellaPianoConti then removes them.
        /// Sub-accounts also need swCancellaSottoconto.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool swabilita = true;
            if (this.ListaPianoConti == null) return false;
            if (this.ItemCorrente == null) swabilita = false;
            else
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false;
                else
                {
                    if (this.ItemCorrente == null || this.ItemCorrente.Id == 0) swabilita = false; else swabilita = true;
                }
            if (this.ListaPianoConti.Where(x => x.IdParent == this.ItemCorrente.Id).Count() != 0 && this.ItemCorrente.TipoLivello != null) swabilita = false;

                if (this.ItemCorrente.TipoLivello == "S" && swCancellaSottoconto == false) swabilita = false;
            }
            return swabilita;
        }

        /// <summary>
        /// Same rule as the change and move-account checks: an existing item, not Precaricato
        /// unless in debug mode, and already saved.
        /// </summary>
        private bool AbilitaSpostaCommand()
        {
            bool swabilita = true;
            if (this.ItemCorrente == null) swabilita = false;
            else
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false; else
                {
                    if (this.ItemCorrente == null || this.ItemCorrente.Id == 0) swabilita = false; else swabilita = true;
                }
            }
            return swabilita;
        }
        private bool AbilitaCambiaCommand()
        {
            bool swabilita = true;
            if (this.ItemCorrente == null) swabilita = false;
            else
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false; else
                {
                    if (this.ItemCorrente == null || this.ItemCorrente.Id == 0) swabilita = false; else swabilita = true;
                }
            }
            return swabilita;
        }

        private bool AbilitaSpostaContoCommand()
        {
            bool swabilita = true;
            if (this.ItemCorrente == null) swabilita = false;
            else
            {
                if (this.ItemCorrente.Precaricato == true && !Libreria.InfoGlobali.ModalitaDebug) swabilita = false; else
                {
                    if (this.ItemCorrente == null || this.ItemCorrente.Id == 0) swabilita = false; else swabilita = true;
                }
            }
            return swabilita;
        }
        /// <summary>
        /// Opens the level below node Id. The first child of Id found in ListaPianoConti becomes
        /// the current item, and the Livello form is shown. If there is no child, ItemCorrente is
        /// null and the form opens with no current record.
        /// </summary>
        public void VisualizzaLivello(string Livello, int Id)
        {
            this.ItemCorrente = this.ListaPianoConti.Where(x => x.IdParent == Id).FirstOrDefault();
            selezionatreeview(Livello);
        }

        /// <summary>
        /// Deletes the current structure with everything under it. Before any confirmation it
        /// checks each sub-account three levels down (ledger, then account, then sub-account) with
        /// provider.ctrSottoconto. Any false answer stops the delete with a message. Otherwise the
        /// user confirms, twice if the item has children in ListaPcoCorrente.
        /// </summary>
        internal void CancellaPianoConti()
        {
            if (ItemCorrente.Id != 0)
            {
                bool swok = true;
                foreach (var item in this.ListaPianoConti.Where(x => x.IdParent == this.StrutturaCorrente.Id))
                {
                    foreach (var itemc in this.ListaPianoConti.Where(x => x.IdParent == item.Id))
                    {
                        foreach (var itemm in this.ListaPianoConti.Where(x => x.IdParent == itemc.Id))
                        {
                            if (itemm.Id != 0)
                            {
                                if (itemm.TipoLivello == "S")
                                {
                                    if (!provider.ctrSottoconto((int)itemm.IdSchedeContabili)) swok = false;
                                }
                            }
                        }
                    }
                }
                if (!swok)
                {
                    MessageBox.Show("Presenza di sottoconti utilizzati. Struttura non cancellabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                else
                {
                    bool swchiedi = true;
                    // swchiedi starts true and turns false when children exist. Only a Yes to the
                    // sub-level question sets it back, so a No there ends the method silently.
                    if (this.ListaPcoCorrente.Where(x => x.IdParent == ItemCorrente.Id).Count() > 0) swchiedi = false;
                    if (!swchiedi) if (MessageBox.Show("Presenza di sottolivelli. Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) swchiedi = true;
                    if (swchiedi)
                    {
                        if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
                                      MessageBoxResult.No) return;
                        // Each branch is removed bottom-up by CancellaPco before bridator top node, and
                        // the structure is deleted last.
                        foreach (var item in ListaPianoConti.Where(x => x.IdParent == StrutturaCorrente.Id).OrderBy(o => o.Codice))
                        {
                            // Entries with Id 0 are skipped, so only stored ledgers are passed on
                            // to the provider.
                            if (item.Id != 0)
                            {
                                int? id = item.Id;
                                CancellaPco(id);
                                provider.Cancella(item);
                            }
                        }
                        // The structure row is removed only after all its branches.
                        // LeggiPianoConti then selects the first remaining structure, or an empty
                        // one, and the tree is rebuilt from it.
                        provider.Cancella(StrutturaCorrente);
                        this.LeggiPianoConti();
                        CaricaTreeView(UCPC.treePco);
                    }
                }
            }
        }

        /// <summary>
        /// Removes the whole subtree under id, depth first. Each child's own children go before the
        /// child itself, and the record for id is left to the caller. Children come from
        /// ListaPianoConti as loaded, which is not refreshed during the walk.
        /// </summary>
        private void CancellaPco(int? id)
        {
            foreach (var itemm in this.ListaPianoConti.Where(x => x.IdParent == id).OrderBy(o => o.Codice))
            {
                CancellaPco(itemm.Id);
                provider.Cancella(itemm);
            }
        }

        /// <summary>
        /// Deletes the selected ledger, account or sub-account and its subtree. A false
        /// ctrSottoconto answer blocks it. The confirmations match CancellaPianoConti, and
        /// CancellaPco clears the children before the item itself is removed.
        /// </summary>
        internal void CancellaPianoContiLivello()
        {
            if (ItemCorrente.Id != 0)
            {
                bool swok = true;
                // The usage check covers only the levels below the selected item. A ledger checks
                // bridator grandchildren, an account bridator children, a sub-account itself.
                switch (ItemCorrente.TipoLivello)
                {
                    case "M":
                        foreach (var itemc in this.ListaPianoConti.Where(x => x.IdParent == ItemCorrente.Id))
                        {
                            foreach (var itemm in this.ListaPianoConti.Where(x => x.IdParent == itemc.Id))
                            {
                                if (itemm.Id != 0)
                                {
                                    if (itemm.TipoLivello == "S")
                                    {
                                        if (!provider.ctrSottoconto((int)itemm.IdSchedeContabili)) swok = false;
                                    }
                                }
                            }
                        }
                        break;
                    case "C":
                        foreach (var itemm in this.ListaPianoConti.Where(x => x.IdParent == ItemCorrente.Id))
                        {
                            if (itemm.Id != 0)
                            {
                                if (itemm.TipoLivello == "S")
                                {
                                    if (!provider.ctrSottoconto((int)itemm.IdSchedeContabili)) swok = false;
                                }
                            }
                        }
                        break;
                    // A sub-account checks only its own card.
                    case "S":
                        if (!provider.ctrSottoconto((int)ItemCorrente.IdSchedeContabili)) swok = false;
                        break;
                }
                if (!swok)
                {
                    MessageBox.Show("Presenza di sottoconti utilizzati. Livello non cancellabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                else
                {
                    
                    bool swchiedi = true;
                    if (this.ListaPcoCorrente.Where(x => x.IdParent == ItemCorrente.Id).Count() > 0) swchiedi = false;
                    if (!swchiedi) if (MessageBox.Show("Presenza di sottolivelli. Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) swchiedi = true;
                    if (swchiedi)
                    {
                        if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
                                      MessageBoxResult.No) return;
                        CancellaPco(ItemCorrente.Id);
                        provider.Cancella(ItemCorrente);
                        // LeggiPianoConti resets StrutturaCorrente to the first structure in
                        // ListaStrutture, so the rebuilt tree shows that structure, not
                        // necessarily the one just edited.
                        this.LeggiPianoConti();
                        CaricaTreeView(UCPC.treePco);
                    }
                }
            }
        }
        /// <summary>
        /// Reloads structures and nodes. StrutturaCorrente falls back to an empty record when no
        /// structure exists, so later code can read its Id without a null check. ItemCorrente gets
        /// StrutturaCorrente.Clone() rather than the listed object. The tree is not rebuilt here,
        /// so callers follow with CaricaTreeView when needed.
        /// </summary>
        private void LeggiPianoConti()
        {
            this.ListaStrutture = provider.GetStrutture();
            this.StrutturaCorrente = new Model.Pianoconti();
            this.ItemCorrente = new Model.Pianoconti();
            if (this.ListaStrutture.Count != 0) this.StrutturaCorrente = this.ListaStrutture[0];
           this.ItemCorrente = (Model.Pianoconti)this.StrutturaCorrente.Clone();

            this.ListaPianoConti = provider.GetPianoConti();
        }

        /// <summary>
        /// Builds the structure-level commands. The level command opens the first ledger of
        /// StrutturaCorrente. The save check gets null, which matches no case in
        /// AbilitaAggiornaCommand's switch, so a structure's code is never checked for duplicates.
        /// </summary>
        internal void AttivaStrutturaCommand()
        {
            this.MastroStrutturaCommand = new Controlli.Command.DelegateCommand(o => VisualizzaLivello("M", StrutturaCorrente.Id), o => this.AbilitaLivelloCommand());
            this.NuovoStrutturaCommand = new Controlli.Command.DelegateCommand(o => NuovoStruttura(), o => this.AbilitaNuovoCommand());
            this.AggiornaStrutturaCommand = new Controlli.Command.DelegateCommand(o => AggiornaStruttura(), o => this.AbilitaAggiornaCommand(null));
            this.CancellaStrutturaCommand = new Controlli.Command.DelegateCommand(o => CancellaPianoConti(), o => this.AbilitaCancellaCommand());
            // The level's view is made before its commands: every binding reads them again.
            this.OnPropertyChanged(null);
        }

        /// <summary>
        /// Starts a new structure. The proposed code is the last listed structure's Codice + 1, or
        /// 1 when there are none. For example, codes listed as 1, 2, 5 give 6. UCPCST must be set,
        /// since focus moves to its code field.
        /// </summary>
        public void NuovoStruttura()
        {
            this.StrutturaCorrente = new Model.Pianoconti() ;
            this.ItemCorrente = new Model.Pianoconti();
            if (this.ListaStrutture.Count()== 0) ItemCorrente.Codice = 1; else ItemCorrente.Codice = this.ListaStrutture.Last().Codice + 1;
            this.ItemCorrente.TipoLivello = null;
            this.NuovoItem = true;
            this.Precaricato = true;
            this.UCPCST.txtCodice.Focus();
        }

        /// <summary>
        /// Nothing changes if provider.Aggiorna returns false. After a save only ListaStrutture is
        /// reloaded, not ListaPianoConti. StrutturaCorrente becomes a clone of the saved item,
        /// which lets AbilitaStampaCommand see a non-zero Id.
        /// </summary>
        internal void AggiornaStruttura()
        {

            if (!provider.Aggiorna(ItemCorrente)) return;
            this.ListaStrutture = provider.GetStrutture();
            StrutturaCorrente = (Model.Pianoconti)this.ItemCorrente.Clone(); ;
            this.CaricaTreeView(UCPC.treePco);
        }

        /// <summary>
        /// Copies the current structure under a new code. The new code is the smallest positive one
        /// with no saved structure. For example, with codes 1, 2 and 4 the loop stops at conta 3
        /// and names the copy "Struttura n. 3". Each ledger is then copied with its subtree, and
        /// the new structure becomes current.
        /// </summary>
        private void DuplicaStruttura()
        {
            if (MessageBox.Show("Confermi la duplicazione del piano dei conti?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                this.NuovoItem = true;
                int conta = 0;
                bool swok = false;
                Model.Pianoconti itemw = new Model.Pianoconti();
                while (!swok)
                {
                    conta++;
                    itemw = this.ListaStrutture.Where(x => x.Codice == conta).FirstOrDefault();
                    // A missing code, or a match with Id 0, counts as free.
                    if (itemw == null || itemw.Id == 0) swok = true;
                }
                itemw = new Model.Pianoconti();
                itemw.Codice = conta;
                itemw.Descrizione = "Struttura n. " + conta.ToString();
                provider.Aggiorna( itemw);
                // The new structure's Id is read right after Aggiorna and used as the parent of
                // the copied ledgers.
                int ida = itemw.Id;
                foreach (var item in ListaPianoConti.Where(x => x.IdParent == StrutturaCorrente.Id).OrderBy(o => o.Codice))
                {
                    if (item.Id != 0)
                    {
                        int? id = item.Id;
                        Model.Pianoconti item1 = new Model.Pianoconti();
                        Libreria.GestioneDB.CopiaProprieta(item, item1);
                        // Clearing Id makes the copy a new record, as with every record this class
                        // creates. IdParent then points to the new structure.
                        item1.Id = 0;
                        item1.IdParent = ida;
                        provider.Aggiorna(item1);

                        // The original id and the copy's new id are passed together, so each
                        // copied child is attached to the copy, not to the source.
                        duplicanodi(item1.Id, id);
                    }
                }
                LeggiPianoConti();
                StrutturaCorrente = itemw;
                CaricaTreeView(UCPC.treePco);
            }
        }

        /// <summary>
        /// Copies every descendant of id in ascending Codice, giving each copy idparent, the id of
        /// its parent's copy. It recurses with the copy's Id and the source Id, so the new tree
        /// keeps the same shape.
        /// </summary>
        private void duplicanodi(int idparent,int? id)
        {
            foreach (var itemm in this.ListaPianoConti.Where(x => x.IdParent == id).OrderBy(o => o.Codice))
            {
                int? idn = itemm.Id;
                Model.Pianoconti item1 = new Model.Pianoconti();
                Libreria.GestioneDB.CopiaProprieta(itemm, item1);
                item1.Id = 0;
                item1.IdParent = idparent;
                provider.Aggiorna(item1);
                duplicanodi(item1.Id, idn);
            }
        }

        /// <summary>
        /// Shows the structure form on a clone of StrutturaCorrente and rebuilds the tree. The
        /// structure commands are activated even when StrutturaCorrente is null.
        /// </summary>
        internal void VisualizzaStruttura()
        {
            if (this.StrutturaCorrente != null)
            {
                this.ItemCorrente = this.StrutturaCorrente.Clone() as Model.Pianoconti;
                this.NuovoItem = false;
                var uc = new UCPianoContiStruttura(this);
                if (UCPC != null) UCPC.DettaglioPco.Children.Clear();
                UCPC.DettaglioPco.Children.Add(uc);
                CaricaTreeView(UCPC.treePco);
            }
            this.AttivaStrutturaCommand();
        }

        /// <summary>
        /// Ledger-level commands. The level command opens the first account of MastroCorrente. The
        /// save check runs the "M" duplicate search.
        /// </summary>
        internal void AttivaMastroCommand()
        {
            this.ContoMastroCommand = new Controlli.Command.DelegateCommand(o => VisualizzaLivello("C", MastroCorrente.Id), o => this.AbilitaLivelloCommand());
            this.NuovoMastroCommand = new Controlli.Command.DelegateCommand(o => NuovoMastro(), o => this.AbilitaNuovoCommand());
            this.AggiornaMastroCommand = new Controlli.Command.DelegateCommand(o => AggiornaMastro(), o => this.AbilitaAggiornaCommand("M"));
            this.CancellaMastroCommand = new Controlli.Command.DelegateCommand(o => CancellaPianoContiLivello(), o => this.AbilitaCancellaCommand());
            this.OnPropertyChanged(null);

        }
        public bool AbilitaAggiornaM()
        {
            return true;
        }
        /// <summary>
        /// Proposes the next ledger code: the last ledger in ListaPcoCorrente plus 1, or 1 if there
        /// are none. Ledgers sit there in ascending Codice, so ledgers 1, 2 and 7 give 8. The new
        /// ledger hangs under StrutturaCorrente.
        /// </summary>
        public void NuovoMastro()
        {
            this.ItemCorrente = new Model.Pianoconti();
            this.ItemCorrente.TipoLivello = "M";
            if (this.ListaPcoCorrente.Where(x => x.TipoLivello == "M").Count() == 0) ItemCorrente.Codice = 1; else ItemCorrente.Codice = this.ListaPcoCorrente.Where(x => x.TipoLivello == "M").Last().Codice + 1;
            this.ItemCorrente.IdParent = StrutturaCorrente.Id;
            this.NuovoItem = true;
            this.Precaricato = true;
            this.UCPCMA.txtCodice.Focus();
        }

        /// <summary>
        /// Saves a ledger. For a saved ledger, tipo is read from the entry with the same Id in
        /// ListaPcoCorrente before the save. It stays null for a new ledger, which skips the type
        /// propagation below.
        /// </summary>
        internal void AggiornaMastro()
        {
            string tipo = null;
            int id = 0;
            Model.Pianoconti cc = new Model.Pianoconti();
            if (this.ItemCorrente.Id != 0)
            {
                cc = this.ListaPcoCorrente.Where(x => x.Id == this.ItemCorrente.Id).FirstOrDefault();
                tipo = cc.Tipo;
            }
            if (!provider.Aggiorna(ItemCorrente)) return;
            // A type change on a saved ledger is pushed down to bridator accounts and their
            // sub-accounts.
            if (ItemCorrente.TipoLivello == "M" && tipo != null)
            {
                if (ItemCorrente.Tipo != tipo )
                {
                    MessageBox.Show("ATTENZIONE!!!!, cambio tipo mastro. Verificare i sottoconti", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    id = this.ItemCorrente.Id;
                    AggiornaTipo(id, ItemCorrente.Tipo);
                }
            }
            // Only ListaPianoConti is reloaded. The tree rebuild then refreshes ListaPcoCorrente
            // before MastroCorrente takes the saved values.
            this.ListaPianoConti = provider.GetPianoConti();
            this.CaricaTreeView(UCPC.treePco);
            this.MastroCorrente = (Model.Pianoconti)this.ItemCorrente.Clone() ;
        }

        /// <summary>
        /// Writes tipo to every child of id found in ListaPcoCorrente and saves each one. It
        /// recurses only into accounts, so a call on a ledger reaches its accounts and, through
        /// them, their sub-accounts.
        /// </summary>
        private void AggiornaTipo(int id, string tipo)
        {
            this.NuovoItem = false;
            int id1 = 0;
            foreach (var itemc in this.ListaPcoCorrente.Where(x => x.IdParent == id))
            {
                itemc.Tipo = tipo;
                provider.Aggiorna(itemc);
                if (itemc.TipoLivello == "C")
                {
                    id1 = itemc.Id;
                    AggiornaTipo(id1, tipo);
                }
            }
        }
        /// <summary>
        /// Account-level commands. The level command opens the first sub-account of ContoCorrente.
        /// Move uses the same enable rule as the sub-account commands.
        /// </summary>
        internal void AttivaContoCommand()
        {
            this.SottocontoContoCommand = new Controlli.Command.DelegateCommand(o => VisualizzaLivello("S", ContoCorrente.Id), o => this.AbilitaLivelloCommand());
            this.NuovoContoCommand = new Controlli.Command.DelegateCommand(o => NuovoConto(), o => this.AbilitaNuovoCommand());
            this.AggiornaContoCommand = new Controlli.Command.DelegateCommand(o => AggiornaConto(), o => this.AbilitaAggiornaCommand("C"));
            this.CancellaContoCommand = new Controlli.Command.DelegateCommand(o => CancellaPianoContiLivello(), o => this.AbilitaCancellaCommand());
            this.SpostaContoCommand = new Controlli.Command.DelegateCommand(o => SpostaConto(), o => this.AbilitaSpostaContoCommand());
            this.OnPropertyChanged(null);
        }
        /// <summary>
        /// Opens the sub-account form and recreates its commands. The card picker is filtered by
        /// MastroCorrente.Tipo. NuovoItem is true when no item was found.
        /// </summary>
        public void SottocontoConto()
        {
            var uc = new UCPianoContiSottoconti(this);
            UCPC.DettaglioPco.Children.Clear();
            UCPC.DettaglioPco.Children.Add(uc);
            this.ItemCorrente = this.ListaPianoConti.Where(x => x.IdParent == this.StrutturaCorrente.Id).FirstOrDefault();
            this.ElencoSottoconti = new ObservableCollection<LibreriaContabilita.Model.Schedecontabili>(this.ListaSottoconti.Where(x => x.Tipo == this.MastroCorrente.Tipo));
            if (this.ItemCorrente == null)  this.NuovoItem = true; else this.NuovoItem = false;
            this.AttivaSottocontoCommand();

        }

        /// <summary>
        /// Proposes the next account code: the last child of MastroCorrente in ListaPcoCorrente
        /// plus 1, or 1 if none. Siblings are in ascending Codice, so accounts 1, 3 and 4 give 5.
        /// The account inherits the ledger's Tipo.
        /// </summary>
        public void NuovoConto()
        {
            this.ItemCorrente = new Model.Pianoconti();
            this.ItemCorrente.TipoLivello = "C";
            if (this.ListaPcoCorrente.Where(x => x.IdParent == MastroCorrente.Id).Count() == 0) ItemCorrente.Codice = 1; else ItemCorrente.Codice = this.ListaPcoCorrente.Where(x => x.IdParent == MastroCorrente.Id).Last().Codice + 1;
            this.ItemCorrente.IdParent = MastroCorrente.Id;
            this.ItemCorrente.Tipo = this.MastroCorrente.Tipo;
            this.NuovoItem = true;
            this.Precaricato = true;
            this.UCPCCO.txtCodice.Focus();
        }

        /// <summary>
        /// Saves the account. If the provider refuses, nothing is reloaded. Otherwise the tree is
        /// rebuilt and ContoCorrente takes the saved values.
        /// </summary>
        internal void AggiornaConto()
        {
            if (!provider.Aggiorna(ItemCorrente)) return;
            this.ListaPianoConti = provider.GetPianoConti();
            this.CaricaTreeView(UCPC.treePco);
            this.ContoCorrente = (Model.Pianoconti)this.ItemCorrente.Clone();

        }
        /// <summary>
        /// The move dialog offers every ledger of the structure except the account's current
        /// parent. On a true DialogResult, AggiornaConto stores whatever the dialog set on
        /// ItemCorrente.
        /// </summary>
        public void SpostaConto()
        {
            this.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Pianoconti>(LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(StrutturaCorrente.Id, null, "M", null).Where(x => x.Id != this.ItemCorrente.IdParent));
            WPFPianoContiSpostaSottoconto wnd = new WPFPianoContiSpostaSottoconto(this);
            wnd.ShowDialog();
            if (wnd.DialogResult != true) return;
            this.AggiornaConto();

        }
        /// <summary>
        /// Sub-account commands. Save and delete depend on swCancellaSottoconto, while move and
        /// change only need a saved item that is not Precaricato outside debug mode.
        /// </summary>
        internal void AttivaSottocontoCommand()
        {
            this.NuovoSottocontoCommand = new Controlli.Command.DelegateCommand(o => NuovoSottoconto(), o => this.AbilitaNuovoCommand());
            this.AggiornaSottocontoCommand = new Controlli.Command.DelegateCommand(o => AggiornaSottoconto(), o => this.AbilitaAggiornaCommand("S"));
            this.CancellaSottocontoCommand = new Controlli.Command.DelegateCommand(o => CancellaPianoContiLivello(), o => this.AbilitaCancellaCommand());
            this.SpostaSottocontoCommand = new Controlli.Command.DelegateCommand(o => SpostaSottoconto(), o => this.AbilitaSpostaCommand());
            this.CambiaSottocontoCommand = new Controlli.Command.DelegateCommand(o => CambiaSottoconto(), o => this.AbilitaCambiaCommand());
            this.OnPropertyChanged(null);
        }
        /// <summary>
        /// A new sub-account gets its parent and Tipo from ContoCorrente but no Codice.
        /// swCancellaSottoconto is set true so that the save can be enabled before any card is
        /// checked.
        /// </summary>
        public void NuovoSottoconto()
        {
            this.ItemCorrente = new Model.Pianoconti();
            this.ItemCorrente.TipoLivello = "S";
            this.ItemCorrente.IdParent = ContoCorrente.Id;
            this.ItemCorrente.Tipo = this.ContoCorrente.Tipo;
            this.NuovoItem = true;
            this.Precaricato = true;
            this.swCancellaSottoconto = true;
            this.UCPCSO.cmbSottoconto.Focus();
        }

        /// <summary>
        /// Saves a sub-account. The method returns silently if another sub-account in the structure
        /// already uses the same card. It also saves nothing when the card is missing from
        /// ListaSottoconti. Otherwise the description is copied from the card before saving, so the
        /// node always shows the card's name.
        /// </summary>
        internal void AggiornaSottoconto()
        {
            int conta = this.ListaPcoCorrente.Where(x => x.TipoLivello == "S" && x.IdSchedeContabili == this.ItemCorrente.IdSchedeContabili
                    && x.Id != ItemCorrente.Id).Count();
            if (conta != 0) return;
            if (this.ListaSottoconti.FirstOrDefault(x => x.Id == this.ItemCorrente.IdSchedeContabili) != null)
            {
                this.ItemCorrente.Descrizione = this.ListaSottoconti.First(x => x.Id == this.ItemCorrente.IdSchedeContabili).Descrizione;
                if (!provider.Aggiorna(ItemCorrente)) return;
                this.ListaPianoConti = provider.GetPianoConti();
                this.CaricaTreeView(UCPC.treePco);
            }
        }

        /// <summary>
        /// Opens the card window on a new card, prefilled with the ledger's Tipo and the account's
        /// Natura. The card is stored only when the dialog returns true and code, description and
        /// Tipo are all set. It is then linked to ItemCorrente, but the sub-account itself is not
        /// saved here.
        /// </summary>
        internal void AggiungiSchedaContabile()
        {
            this.SchedaContabile = new Model.Schedecontabili();
            SchedaContabile.Tipo = MastroCorrente.Tipo;
            SchedaContabile.Natura = ContoCorrente.Natura;
            // Bridator code is the last listed card's code plus one, or 1 for an empty list.
            if (this.ListaSottoconti.Count != 0) SchedaContabile.Codice = this.ListaSottoconti.Last().Codice + 1; else SchedaContabile.Codice = 1;
            WPFPianoContiSchedaContabile wnd = new WPFPianoContiSchedaContabile(this);
            wnd.ShowDialog();
            if (wnd.DialogResult != true) return;
            if (SchedaContabile.Codice != 0 && !string.IsNullOrEmpty(SchedaContabile.Descrizione) && !string.IsNullOrEmpty(SchedaContabile.Tipo))
            {
                provider.AggiornaSottoconto(SchedaContabile);
                ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSchedecontabili(null);
                this.ElencoSottoconti = new ObservableCollection<LibreriaContabilita.Model.Schedecontabili>(this.ListaSottoconti.Where(x => x.Tipo == this.MastroCorrente.Tipo));
                // The Id of the card just saved by the provider becomes the current sub-account's
                // link.
                ItemCorrente.IdSchedeContabili = SchedaContabile.Id;

                this.UCPCSO.cmbSottoconto.Focus();
            }
        }

        /// <summary>
        /// Loads the card linked to the current sub-account, lets the window edit it and stores it.
        /// The card lists are then reloaded, and the link is re-set to the card's Id.
        /// </summary>
        internal void ModificaSchedaContabile()
        {
            this.SchedaContabile = this.provider.LeggiSchedeContabili(null).Where(x => x.Id == ItemCorrente.IdSchedeContabili).First();
            WPFPianoContiSchedaContabile wnd = new WPFPianoContiSchedaContabile(this);
            wnd.ShowDialog();
            provider.AggiornaSottoconto(SchedaContabile);
            ListaSottoconti = LibreriaContabilita.PianoConti.GestorePianoConti.GetSchedecontabili(null);
            this.ElencoSottoconti = new ObservableCollection<LibreriaContabilita.Model.Schedecontabili>(this.ListaSottoconti.Where(x => x.Tipo == this.MastroCorrente.Tipo));
            ItemCorrente.IdSchedeContabili = SchedaContabile.Id;

            this.UCPCSO.cmbSottoconto.Focus();
        }

        /// <summary>
        /// Chooses the nature list for the card window from the card's Tipo: "E" gets cost/revenue,
        /// and any other Tipo, including null, gets assets/liabilities. A nature that is not in the
        /// chosen list is cleared. For example, a card of Tipo "E" with Natura "A" ends up with
        /// null.
        /// </summary>
        public void VisualizzaListe()
        {
            if (this.SchedaContabile != null)
            {
                string xxnatura = this.SchedaContabile.Natura;
                switch (this.SchedaContabile.Tipo)
                {
                    case "E":
                        this.UCSC.cmbNatura.ItemsSource = this.ListaNaturaE;
                        if (this.ListaNaturaE.Where(x => x.Codice == xxnatura).Count() == 0) xxnatura = null;
                        break;
                    default:
                        this.UCSC.cmbNatura.ItemsSource = this.ListaNaturaPO;
                        if (this.ListaNaturaPO.Where(x => x.Codice == xxnatura).Count() == 0) xxnatura = null;
                        break;
                }
                this.SchedaContabile.Natura = xxnatura;
            }
        }

        /// <summary>
        /// Fills two card combos. Both hold every card whose Codice differs from
        /// ItemCorrente.Codice, sorted by description, and the first keeps only cards of Tipo "E".
        /// Each list gets a blank first entry, so that no card can be chosen.
        /// </summary>
        public void GetContiCosti()
        {
            if (this.ItemCorrente!= null)
            {
                ObservableCollection<Model.Schedecontabili> ListastrutturaCostoRicavo = new ObservableCollection<Model.Schedecontabili>();
                ListastrutturaCostoRicavo = provider.LeggiSchedeContabili(null);
                this.ListaCostoIndeducibile = new ObservableCollection<Model.Schedecontabili>(ListastrutturaCostoRicavo.Where(x => x.Codice != this.ItemCorrente.Codice && x.Tipo == "E").OrderBy(o => o.Descrizione));
                this.ListaCostoIndeducibile.Insert(0, new Model.Schedecontabili());
                this.ListaCostoRicavo = new ObservableCollection<Model.Schedecontabili>(ListastrutturaCostoRicavo.Where(x => x.Codice != this.ItemCorrente.Codice ).OrderBy(o => o.Descrizione));
                this.ListaCostoRicavo.Insert(0, new Model.Schedecontabili());
                UCSC.cmbIndeducibile.ItemsSource = this.ListaCostoIndeducibile;
                UCSC.cmbRicavo.ItemsSource = this.ListaCostoRicavo;
            }
        }
        private ObservableCollection<Model.Schedecontabili> listaschedecontabili;

        public ObservableCollection<Model.Schedecontabili> ListaSchedeContabili
        {
            get { return this.listaschedecontabili; }
            set
            {
                this.listaschedecontabili = value;
                this.OnPropertyChanged("ListaSchedeContabili");
            }
        }

        /// <summary>
        /// The card the card window edits. AggiungiSchedaContabile and ModificaSchedaContabile
        /// assign it before opening the window.
        /// </summary>
        private Model.Schedecontabili schedacontabile;
        public Model.Schedecontabili SchedaContabile
        {
            get { return this.schedacontabile; }
            set
            {
                this.schedacontabile = value;
                this.OnPropertyChanged("SchedaContabile");
            }
        }

        private ObservableCollection<Model.Schedecontabili> listaCostoIndeducibile;
        public ObservableCollection<Model.Schedecontabili> ListaCostoIndeducibile
        {
            get { return this.listaCostoIndeducibile; }
            set
            {
                this.listaCostoIndeducibile = value;
                this.OnPropertyChanged("ListaCostoIndeducibile");
            }
        }

        private ObservableCollection<Model.Schedecontabili> listaCostoRicavo;
        public ObservableCollection<Model.Schedecontabili> ListaCostoRicavo
        {
            get { return this.listaCostoRicavo; }
            set
            {
                this.listaCostoRicavo = value;
                this.OnPropertyChanged("ListaCostoRicavo");
            }
        }
        /// <summary>
        /// The move dialog lists every account of the structure except the current parent. After a
        /// true result, AggiornaSottoconto saves the sub-account, which keeps the card rules.
        /// </summary>
        public void SpostaSottoconto()
        {
            this.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Pianoconti>(LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(StrutturaCorrente.Id, null,"C", null).Where 
                (x => x.Id != this.ItemCorrente.IdParent ));

            WPFPianoContiSpostaSottoconto wnd = new WPFPianoContiSpostaSottoconto(this);
            wnd.ShowDialog();
            if (wnd.DialogResult != true) return;
            this.AggiornaSottoconto();
        }

        /// <summary>
        /// Same target list as SpostaSottoconto, but the dialog feeds CodiceSottoconto, which
        /// AggiornaCambiaSottoconto then applies.
        /// </summary>
        public void CambiaSottoconto()
        {
            this.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Pianoconti>(LibreriaContabilita.PianoConti.GestorePianoConti.GetSottocontiPco(StrutturaCorrente.Id, null, "C", null).Where
                 (x => x.Id != this.ItemCorrente.IdParent));
            WPFPianoContiCambiaSottoconto wnd = new WPFPianoContiCambiaSottoconto(this);
            wnd.ShowDialog();
            if (wnd.DialogResult != true) return;
            this.AggiornaCambiaSottoconto();

        }
        /// <summary>
        /// The provider is called with the old card Id before ItemCorrente is relinked. Reversing
        /// the two steps would pass it the new Id twice. AggiornaSottoconto then saves under the
        /// new card's description.
        /// </summary>
        private void AggiornaCambiaSottoconto()
        {
            bool swok = provider.AggiornaCambioSottoconto(this.StrutturaCorrente.Id, this.ItemCorrente.IdSchedeContabili, this.CodiceSottoconto);
            this.ItemCorrente.IdSchedeContabili = this.CodiceSottoconto;
            this.AggiornaSottoconto();
        }

        /// <summary>
        /// Gate for saving and deleting sub-accounts. NuovoSottoconto sets it true, and
        /// selezionatreeview sets it from provider.ctrSottoconto for the selected sub-account.
        /// </summary>
        private bool swcancellasottoconto;
        public bool swCancellaSottoconto
        {
            get { return this.swcancellasottoconto; }
            set
            {
                this.swcancellasottoconto = value;
                this.OnPropertyChanged("swCancellaSottoconto");
            }
        }

        /// <summary>
        /// Filled by the change-card dialog and assigned to IdSchedeContabili, so it holds a card
        /// Id.
        /// </summary>
        private int codicesottoconto;
        public int CodiceSottoconto
        {
            get { return this.codicesottoconto; }
            set { this.codicesottoconto = value;
                this.OnPropertyChanged("CodiceSottoconto");
            }
        }


        /// <summary>
        /// Replaces the detail panel with the print control.
        /// </summary>
        private void StampaStruttura()
        {
            var uc = new UCPianoContiStampa(this);
            UCPC.DettaglioPco.Children.Clear();
            UCPC.DettaglioPco.Children.Add(uc);
        }

        /// <summary>
        /// Adds the structure form without clearing the detail panel first, then recreates the
        /// structure commands.
        /// </summary>
        public void StrutturaPco()
        {
            var uc = new UCPianoContiStruttura(this);
            UCPC.DettaglioPco.Children.Add(uc);
            this.AttivaStrutturaCommand();
        }


        /// <summary>
        /// Builds the flat print list and opens the report "PianoConti.rdlc". Its one parameter,
        /// "struttura", is the two-digit code, two spaces and the description. For example, code 3
        /// with description "Bilancio" gives "03  Bilancio".
        /// </summary>
        public void StampaPco()
        {
            GetElenco();
            Main.ParametriReport param = new Main.ParametriReport();
            param.Nome = "struttura";
            param.Valore = StrutturaCorrente.Codice.ToString("00") + "  " + StrutturaCorrente.Descrizione;
            List<Main.ParametriReport> listapar = new List<Main.ParametriReport>();
            listapar.Add(param);

            Main.ElsatixRepo wnd = new Main.ElsatixRepo("PianoConti", ElencoPianoConti, "PianoConti.rdlc", listapar);
            wnd.ShowDialog();
        }
        /// <summary>
        /// Lists the structure depth first, each level in ascending Codice, so parents come before
        /// their children. Copies are used because GetCodiceStampa changes the description, and the
        /// tree records must not change.
        /// </summary>
        internal void GetElenco()
        {
            ElencoPianoConti = new ObservableCollection<Model.Pianoconti>();
            foreach (var itemp in this.ListaPianoConti.Where(x => x.IdParent == this.StrutturaCorrente.Id).OrderBy(o => o.Codice))
            {
                if (itemp.Id != 0)
                {
                    Model.Pianoconti item = new Model.Pianoconti();
                    Libreria.GestioneDB.CopiaProprieta(itemp, item);
                    GetCodiceStampa(item);
                    ElencoPianoConti.Add(item);
                    treenodistampa(itemp.Id);
                    ListaPcoCorrente.Add(itemp);
                }
            }
        }

        /// <summary>
        /// Adds copies of every descendant of idparent, each followed at once by its own subtree.
        /// </summary>
        private void treenodistampa(int idparent)
        {
            foreach (var itemp in this.ListaPianoConti.Where(x => x.IdParent == idparent).OrderBy(o => o.Codice))
            {
                Model.Pianoconti item = new Model.Pianoconti();
                Libreria.GestioneDB.CopiaProprieta(itemp, item);
                GetCodiceStampa(item);
                ElencoPianoConti.Add(item);
                treenodistampa(itemp.Id);
            }
        }

        /// <summary>
        /// Indents by level. A ledger gets no prefix and a two-digit code. An account gets four
        /// spaces and two digits. A sub-account gets eight spaces and six digits. For example, an
        /// account with code 5 and description "Cassa" gives CodiceStampa "    05" and Descrizione
        /// "    Cassa". Other levels get empty strings.
        /// </summary>
        private void GetCodiceStampa(Model.Pianoconti item)
        {
            string primo = "";
            string secondo = "";
            switch (item.TipoLivello)
            {
                case "M":
                    secondo = item.Codice.ToString("00");
                    break;
                case "C":
                    secondo = item.Codice.ToString("00");
                    primo = "    ";
                    break;
                case "S":
                    secondo = item.Codice.ToString("000000");
                    primo = "        ";
                    break;

            }
            item.CodiceStampa = primo  + secondo;
            item.Descrizione = primo + item.Descrizione;
        }


        /// <summary>
        /// Clears the tree and ListaPcoCorrente, then rebuilds both from the ledgers of
        /// StrutturaCorrente in ascending Codice. A ledger coded 12 shows "000012" at the start of
        /// its header. Each node's Tag holds its record, and its Name is "Tree" plus the Id.
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreePianoConti)
        {
            TreePianoConti.Items.Clear();
            this.ListaPcoCorrente = new ObservableCollection<Model.Pianoconti>();
            foreach (var itemp in this.ListaPianoConti.Where(x => x.IdParent == this.StrutturaCorrente.Id).OrderBy(o => o.Codice))
            {
                // Nodes with Id 0 are left out of both the tree and ListaPcoCorrente.
                if (itemp.Id != 0)
                {
                    TreeViewItem item = new TreeViewItem();
                    item.Name = "Tree" + itemp.Id.ToString();
                    item.Header = itemp.Codice.ToString("000000") + Libreria.FunzioniStringhe.PadRight(" - ", 3) + Libreria.FunzioniStringhe.PadRight(itemp.Descrizione, 50, ' ') + Libreria.FunzioniStringhe.PadRight(8,' ') + 
                        Libreria.FunzioniStringhe.PadRight("- ", 2) + itemp.Tipo + Libreria.FunzioniStringhe.PadRight(" - ", 3) + itemp.Natura;
                    item.IsExpanded = true;
                    item.Tag = itemp;
                    // The subtree is added before the ledger itself, so in ListaPcoCorrente each
                    // parent follows its descendants, while siblings keep ascending Codice.
                    treenodi(item, itemp.Id);
                    TreePianoConti.Items.Add(item);
                    ListaPcoCorrente.Add(itemp);
                }
            }
        }

        /// <summary>
        /// Adds the children of idparent under li, recursively. Accounts get an extra padding
        /// argument of 4, where ledgers got 8, and every other level gets none.
        /// </summary>
        private void treenodi(TreeViewItem li, int idparent)
        {
            foreach (var itemp in this.ListaPianoConti.Where(x => x.IdParent == idparent).OrderBy(o => o.Codice))
            {
                var items = new TreeViewItem();
                items.Name = "Tree" + itemp.Id.ToString();
                if (itemp.TipoLivello == "C") 
                    items.Header = itemp.Codice.ToString("000000") + Libreria.FunzioniStringhe.PadRight(" - ", 3) + Libreria.FunzioniStringhe.PadRight(itemp.Descrizione, 50, ' ') + Libreria.FunzioniStringhe.PadRight(4, ' ') + Libreria.FunzioniStringhe.PadRight("- ", 2) + itemp.Tipo + Libreria.FunzioniStringhe.PadRight(" - ", 3) + itemp.Natura;
                else items.Header = itemp.Codice.ToString("000000") + Libreria.FunzioniStringhe.PadRight(" - ", 3) + Libreria.FunzioniStringhe.PadRight(itemp.Descrizione, 50, ' ') + Libreria.FunzioniStringhe.PadRight("- ", 2) + itemp.Tipo + Libreria.FunzioniStringhe.PadRight(" - ", 3) + itemp.Natura;
                items.IsExpanded = true;
                items.Tag = itemp;
                treenodi(items, itemp.Id);
                li.Items.Add(items);
                ListaPcoCorrente.Add(itemp);
            }
        }

        /// <summary>
        /// Clears the detail panel and opens the form for livello, setting the current records
        /// first. An account's ledger and a sub-account's account and ledger are found in
        /// ListaPianoConti through IdParent. Each branch ends by recreating that level's commands.
        /// Any other livello leaves the panel empty.
        /// </summary>
        internal void selezionatreeview(string livello)
        {
            this.UCPC.DettaglioPco.Children.Clear();
            switch (livello)
            {
                case null:
                    var ucs = new UCPianoContiStruttura(this);
                    UCPC.DettaglioPco.Children.Add(ucs);
                    AttivaStrutturaCommand();
                    break;
                case "M":
                    // MastroCorrente is replaced only when a record is selected. With none, the
                    // previous ledger stays current.
                    if (ItemCorrente != null) MastroCorrente = (Model.Pianoconti)ItemCorrente.Clone() ;
                    NuovoItem = false;
                    VisualizzaNatura();
                    var ucm = new UCPianoContiMastro(this);
                    UCPC.DettaglioPco.Children.Add(ucm);
                    AttivaMastroCommand();
                    break;
                case "C":
                    if (ItemCorrente != null)
                    {
                        ContoCorrente = (Model.Pianoconti)ItemCorrente.Clone() ;
                        MastroCorrente = this.ListaPianoConti.Where(x => x.Id == this.ContoCorrente.IdParent).First();
                        VisualizzaNatura();
                    }
                    NuovoItem = false;
                    var ucc = new UCPianoContiConti(this);
                    UCPC.DettaglioPco.Children.Add(ucc);
                    AttivaContoCommand();
                    break;
                case "S":
                    swCancellaSottoconto = true;
                    if (ItemCorrente != null)
                    {
                        ContoCorrente = this.ListaPianoConti.Where(x => x.Id == this.ItemCorrente.IdParent).First();
                        VisualizzaNatura();
                    }
                    MastroCorrente = this.ListaPianoConti.Where(x => x.Id == this.ContoCorrente.IdParent).First();

                    this.ElencoSottoconti = new ObservableCollection<LibreriaContabilita.Model.Schedecontabili>(this.ListaSottoconti.Where(x => x.Tipo == this.MastroCorrente.Tipo));

                    NuovoItem = false;
                    var ucso = new UCPianoContiSottoconti(this);
                    UCPC.DettaglioPco.Children.Add(ucso);
                    // The flag is true while the control is built, then reset. With a selected
                    // item it takes provider.ctrSottoconto for its card, and with none it stays
                    // false.
                    swCancellaSottoconto = false;
                    if (ItemCorrente != null) swCancellaSottoconto = provider.ctrSottoconto((int)ItemCorrente.IdSchedeContabili);
                    AttivaSottocontoCommand();
                    break;
                default: 
                    break;
            }

        }

        /// <summary>
        /// Raises PropertyChanged when anyone is subscribed. The Attiva* methods pass null to
        /// refresh every binding at once.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Reloads all nodes, then leaves the page through Libreria.InfoPage.EsciPage with ListaUC.
        /// </summary>
        public void EsciPageGestione()
        {
            ListaPianoConti = provider.GetPianoConti();
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }

        /// <summary>
        /// A Tipo of "E" gets the cost/revenue natures, and any other Tipo, null included, gets
        /// assets/liabilities. With no item, the list is left as it was.
        /// </summary>
        public void VisualizzaNatura()
        {
            if (this.ItemCorrente != null)
            {
                if (this.ItemCorrente.Tipo != "E") this.ListaNatura = this.ListaNaturaPO;
                if (this.ItemCorrente.Tipo == "E") this.ListaNatura = this.ListaNaturaE;
            }
        }

        /// <summary>
        /// Imports a chart of accounts from a fixed workbook into a new structure with code 1. Rows
        /// are read from row 2 until an empty first cell. The dots in column A set each row's
        /// level. Generated sub-account codes are written to column L, and the workbook is saved
        /// under a second fixed name.
        /// </summary>
        internal void ImportJalvero()
        {
            string nomefile00 = @"W:\Clienti\Jalvero\pdc.XLS";
            string nomefile = @"W:\Clienti\Jalvero\pdcnew.XLS";
            Libreria.FunzioniExcel xx = new Libreria.FunzioniExcel(nomefile00);

            string cella1 = string.Empty;
            string cella2 = string.Empty;
            int riga = 1;
            Model.Pianoconti item;
            int idp0 = 0;
            int idp1 = 0;
            int idp2 = 0;
            string sottotipo = string.Empty;
            int sottocodice = 0;
            bool swcli = false;
            bool swfor = false;

            item = new Model.Pianoconti();
            item.Codice = 1;
            item.Descrizione = "Struttura bilancio n. 1";
            provider.Aggiorna(item);
            // Every ledger read below hangs under this structure's Id, which is read right after
            // Aggiorna.
            idp0 = item.Id;

            while (true)
            {

                riga = riga + 1;
                cella1 = "A" + riga.ToString();
                cella2 = "L" + riga.ToString();
                object[,] valori = xx.LeggiCelle(cella1,cella2);
                // The loop ends at the first row where valori[1, 1] is null.
                if (valori[1, 1] == null)
                {
                    break;
                }
                string appo = ((object)xx.LeggiCella("A" + riga.ToString())).ToString().TrimEnd();
                // For example, "12" gives one part (ledger 12), "12.3" gives two (account 3 under
                // the last ledger read), and "12.3.7" gives three (a sub-account). Any count other
                // than one or two falls to the sub-account branch, which ignores the third part.
                string[] parti = appo.ToString().Split('.') ;
                item = new Model.Pianoconti();
                switch (parti.Length)
                {
                    case 1:
                        item.IdParent = idp0;
                        item.TipoLivello = "M";
                        item.Codice =Convert.ToInt32( parti[0] );
                        item.Descrizione = ((object)xx.LeggiCella("B" + riga.ToString())).ToString().TrimEnd();
                        // Column H sets the type used by this ledger and by every row after it. An
                        // unknown value only shows a message and keeps the previous type.
                        string sep = ((object)xx.LeggiCella("H" + riga.ToString())).ToString().TrimEnd().ToUpper();
                        switch (sep)
                        {
                            case "SP":
                                sottotipo = "P";
                                break;
                            case "CE":
                                sottotipo = "E";
                                break;
                            case "CDO":
                                sottotipo = "O";
                                break;
                            default:
                                MessageBox.Show("Tipo conto errato - " + sep);
                                break;
                        }
                        item.Tipo = sottotipo;
                        provider.Aggiorna(item);
                        idp1 = item.Id;
                        swcli = false;
                        swfor = false;
                        // These flags remain set until the next ledger row.
                        if (item.Codice == 11) swcli = true;
                        if (item.Codice == 33) swfor = true;
                        break;
                    case 2:
                        item.IdParent = idp1;
                        item.TipoLivello = "C";
                        item.Codice = Convert.ToInt32(parti[1]);
                        item.Descrizione = ((object)xx.LeggiCella("B" + riga.ToString())).ToString().TrimEnd();
                        item.Tipo = sottotipo;
                        // An account with a ClienteFornitore value other than "N" cannot be opened
                        // to bridator sub-accounts (see AbilitaLivelloCommand).
                        if (swcli && (item.Codice == 3 || item.Codice == 4)) item.ClienteFornitore = "C";
                        // Only accounts 3 and 4 under a flagged ledger get a ClienteFornitore
                        // value. Such accounts are also marked swCentroCosto.
                        if (swfor && (item.Codice == 3 || item.Codice == 4)) item.ClienteFornitore = "F";
                        if (!string.IsNullOrEmpty(item.ClienteFornitore)) item.swCentroCosto = true;
                        provider.Aggiorna(item);
                        idp2 = item.Id;
                        // sottocodice is never reset, so card codes run through the whole import.
                        // It jumps by 10 at each account once any card exists. For example, three
                        // cards get 1, 2 and 3, the next account moves the counter to 13, and its
                        // first card gets 14.
                        if (sottocodice !=0) sottocodice = sottocodice + 10;
                        break;
                    default:
                        sottocodice =  sottocodice + 1;
                        Model.Schedecontabili itemsot = new Model.Schedecontabili();
                        itemsot.Codice = sottocodice;
                        itemsot.Descrizione = ((object)xx.LeggiCella("B" + riga.ToString())).ToString().TrimEnd();
                        itemsot.Tipo = sottotipo;
                        if (valori[1, 7] != null)
                        {
                            string sep1 = ((object)xx.LeggiCella("I" + riga.ToString())).ToString().TrimEnd();
                            switch (sep1)
                            {
                                case "Attivo":
                                case "Attivo/Passivo (in base al saldo)":
                                    itemsot.Natura = "A";
                                    break;
                                case "Costi":
                                    itemsot.Natura = "C";
                                    break;
                                case "Passivo":
                                    itemsot.Natura = "P";
                                    break;
                                case "Ricavi":
                                    itemsot.Natura = "R";
                                    break;
                            }
                        }
                        itemsot.swCentroCosto = true;
                        provider.AggiornaSottoconto(itemsot);
                        // Column L gets the sheet's ledger and account parts plus the generated
                        // card code, for example "12.3.14".
                        xx.ScriviCellaTesto("L" + riga.ToString(), parti[0].ToString() + "." + parti[1].ToString() + "." + itemsot.Codice.ToString());

                        item.IdParent = idp2;
                        item.TipoLivello = "S";
                        item.Descrizione = itemsot.Descrizione;
                        item.Tipo = sottotipo;
                        item.Natura = itemsot.Natura;
                        // Each imported sub-account links to the card created from the same row
                        // and hangs under the last account read.
                        item.IdSchedeContabili = itemsot.Id;
                        item.swCentroCosto = true;
                        provider.Aggiorna(item);
                        break;
                }
            }
            xx.SaveAs(nomefile);
            xx.Close();
            // The message shows riga - 1. With data in rows 2 and 3 the loop stops at riga 4 and
            // shows 3.
            MessageBox.Show("Acquisizione terminata! " + (riga-1).ToString());
            CaricaTreeView(UCPC.treePco);

        }

    }
}
