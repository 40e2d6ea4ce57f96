/*
 * Builds the view model that lists business sectors (Settoriattivita) and edits one sector at a
 * time together with three kinds of child rows: per-structure account links
 * (Settoriattivitaconti), balance-sheet taxonomy links (TipoRaccordo "B") and notes links
 * (TipoRaccordo "N"). The constructor loads the lookup lists first, then LeggiAttivita reads the
 * sectors from SettoriAttivitaProvider and fills each child row's display fields from those
 * lookups. Aggiungi or Modifica opens the edit page through InfoPage and the ListaUC stack.
 * EsciPageGestione pops that page and reloads everything from the provider. Each child row type
 * has its own DelegateCommand set; each command's can-execute predicate reads ItemCorrente,
 * ItemCorrenteConti or ItemCeeCorrente. The switches swConti, swStruttura and swCee tell the edit
 * page which row editor is active.
 */
using System;
using System.Collections.ObjectModel;
using Controlli.Command;
using System.ComponentModel;
using System.Collections.Generic;
using System.Linq;
using SettoriAttivita.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;
using SettoriAttivita.Model;
using LibreriaContabilita.PianoConti;
using System.Windows.Controls;
using Pianoconti = LibreriaContabilita.Model.Pianoconti;

namespace SettoriAttivita.VVModel
{
    public class SettoriAttivitaVVM : ZENRELORModel
    {

        #region "Proprietà del metodo"
        /// <summary>
        /// Sector being edited. Aggiungi sets a fresh instance and Modifica sets the instance taken
        /// from ListaSettoriAttivita. Most command predicates read it without a null check, so it
        /// must be set before the edit page queries them.
        /// </summary>
        Settoriattivita itemcorrente;
        public Settoriattivita ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// Shared by the CEE and NI editors: NuovoCEE, NuovoNI, ModificaCEE and ModificaNI all put
        /// their row here, and TipoRaccordo tells the two kinds apart.
        /// </summary>
        Raccorditassonomia itemceecorrente;
        public Raccorditassonomia ItemCeeCorrente
        {
            get { return itemceecorrente; }
            set
            {
                itemceecorrente = value;
                OnPropertyChanged("ItemCeeCorrente");
            }
        }
        /// <summary>
        /// Set to true when a CEE or NI row is opened for editing and back to false after a
        /// successful save or delete.
        /// </summary>
        bool swcee;
        public bool swCee
        {
            get { return swcee; }
            set
            {
                swcee = value;
                OnPropertyChanged("swCee");
            }
        }

        /// <summary>
        /// Account row being edited; Modifica sets it to null, which disables the update and delete
        /// account commands.
        /// </summary>
        Settoriattivitaconti itemcorrenteconti;
        public Settoriattivitaconti ItemCorrenteConti
        {
            get { return itemcorrenteconti; }
            set
            {
                itemcorrenteconti = value;
                OnPropertyChanged("ItemCorrenteConti");
            }
        }
        /// <summary>
        /// Selections for the three account pickers; AggiornaConto copies their Id into
        /// ItemCorrenteConti, and a null selection clears the link.
        /// </summary>
        Pianoconti contocliente;
        public Pianoconti ContoCliente
        {
            get { return contocliente; }
            set
            {
                contocliente = value;
                OnPropertyChanged("ContoCliente");
            }
        }
        Pianoconti contofornitore;
        public Pianoconti ContoFornitore
        {
            get { return contofornitore; }
            set
            {
                contofornitore = value;
                OnPropertyChanged("ContoFornitore");
            }
        }
        Pianoconti contosocio;
        public Pianoconti ContoSocio
        {
            get { return contosocio; }
            set
            {
                contosocio = value;
                OnPropertyChanged("ContoSocio");
            }
        }
        /// <summary>
        /// Fiscal year. CaricaRaccordi uses it to filter the CEE links, CaricaListaCEE uses it to
        /// filter the taxonomies offered, and NuovoCEE stamps it on each new link.
        /// </summary>
        int esercizio;
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }
        /// <summary>
        /// Structures loaded once in the constructor; LeggiAttivita resolves each account row's
        /// CodiceStruttura against it.
        /// </summary>
        public ObservableCollection<Pianoconti> ListaStrutture { get; set; }
        ObservableCollection<Pianoconti> listasottoconticlienti;
        /// <summary>
        /// The three sub-account lists are reloaded per structure by LeggiAttivita and
        /// ModificaConti, so they always reflect the structure read last.
        /// </summary>
        public ObservableCollection<Pianoconti> ListaSottocontiClienti
        {
            get { return listasottoconticlienti; }
            set
            {
                listasottoconticlienti = value;
                OnPropertyChanged("ListaSottocontiClienti");
            }
        }
        ObservableCollection<Pianoconti> listasottocontifornitori;
        public ObservableCollection<Pianoconti> ListaSottocontiFornitori
        {
            get { return listasottocontifornitori; }
            set
            {
                listasottocontifornitori = value;
                OnPropertyChanged("ListaSottocontiFornitori");
            }
        }
        ObservableCollection<Pianoconti> listasottocontisoci;
        public ObservableCollection<Pianoconti> ListaSottocontiSoci
        {
            get { return listasottocontisoci; }
            set
            {
                listasottocontisoci = value;
                OnPropertyChanged("ListaSottocontiSoci");
            }
        }
        /// <summary>
        /// Built in the constructor from the taxonomies whose Tipo is null. Id is the taxonomy Id
        /// and Codice is its Tassonomia text, so IdTassonomia values resolve against this list.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }
        /// <summary>
        /// Static choice lists filled in the constructor; the "Non gestito" entry has a null
        /// Codice.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCEESegno { get; set; }
        public ObservableCollection<Tabelle> ListaCEETipoCEE { get; set; }
        public ObservableCollection<Tassonomiabilanci> ListaTassonomie { get; set; }
        public ObservableCollection<Tassonomiani> ListaTassonomieNi { get; set; }
        public ObservableCollection<Tassonomiabilanci> ListaTassonomia
        {
            get { return listatassonomia; }
            set
            {
                listatassonomia = value;
                OnPropertyChanged("ListaTassonomia");
            }
        }
        public ObservableCollection<Tassonomiabilanci> ListaCee
        {
            get { return listacee; }
            set
            {
                listacee = value;
                OnPropertyChanged("ListaCee");
            }
        }
        /// <summary>
        /// CEE links of ItemCorrente for the current Esercizio only, rebuilt by CaricaRaccordi; NI
        /// links are not included here.
        /// </summary>
        public ObservableCollection<Raccorditassonomia> ListaRaccordi
        {
            get { return listaraccordi; }
            set
            {
                listaraccordi = value;
                OnPropertyChanged("ListaRaccordi");
            }
        }
        ObservableCollection<Raccorditassonomia> listaraccordi;
        ObservableCollection<Tassonomiabilanci> listacee;
        ObservableCollection<Tassonomiabilanci> listatassonomia;
        SettoriAttivitaProvider provider;
        /// <summary>
        /// Edit page. Only Modifica assigns it, and the focus calls and CaricaListaCEE use its
        /// combo boxes directly.
        /// </summary>
        public UCSettoriAttivitaGestione UCSAG;
        ObservableCollection<Settoriattivita> listasettoriattivita;
        public ObservableCollection<Settoriattivita> ListaSettoriAttivita
        {
            get
            {
                return listasettoriattivita;
            }
            set
            {
                listasettoriattivita = value;
                OnPropertyChanged("ListaSettoriAttivita");
            }
        }
        /// <summary>
        /// Page stack handed to InfoPage to show and leave the edit page.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// True only after Aggiungi. It makes Aggiorna check for a duplicate code and is passed to
        /// provider.Aggiorna.
        /// </summary>
        public bool NuovoItem = false;
        #endregion

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoContoCommand { get; private set; }
        public DelegateCommand AggiornaContoCommand { get; private set; }
        public DelegateCommand CancellaContoCommand { get; private set; }
        public DelegateCommand NuovoCEECommand { get; private set; }
        public DelegateCommand AggiornaCEECommand { get; private set; }
        public DelegateCommand CancellaCEECommand { get; private set; }
        public DelegateCommand NuovoNICommand { get; private set; }
        public DelegateCommand AggiornaNICommand { get; private set; }
        public DelegateCommand CancellaNICommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Order matters here. LeggiAttivita resolves rows with First against ListaStrutture,
        /// ListaTipoBilancio, ListaTassonomie and ListaTassonomieNi, so those lists must be loaded
        /// before it runs. A row whose Id has no match throws InvalidOperationException.
        /// </summary>
        public SettoriAttivitaVVM(SettoriAttivitaProvider provider)
        {
            this.provider = provider;
            ListaCEESegno = new ObservableCollection<Tabelle>();
            ListaCEESegno.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaCEESegno.Add(new Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaCEESegno.Add(new Tabelle { Codice = "-", Descrizione = "Sottrae" });
            ListaCEETipoCEE = new ObservableCollection<Tabelle>();
            // The codes C, F and S match the last argument of the three GetSottocontiPco calls
            // below: clients, suppliers and partners.
            ListaCEETipoCEE.Add(new Tabelle { Codice = "C", Descrizione = "Clienti" });
            ListaCEETipoCEE.Add(new Tabelle { Codice = "F", Descrizione = "Fornitori" });
            ListaCEETipoCEE.Add(new Tabelle { Codice = "S", Descrizione = "Soci" });
            // Initial sub-account lists with no structure filter; LeggiAttivita replaces them
            // whenever a sector has account rows.
            ListaSottocontiClienti = GestorePianoConti.GetSottocontiPco(null, null, "C", "C");
            ListaSottocontiFornitori = GestorePianoConti.GetSottocontiPco(null, null, "C", "F");
            ListaSottocontiSoci = GestorePianoConti.GetSottocontiPco(null, null, "C", "S");
            ListaStrutture = provider.GetStrutture();
            ListaTassonomie = provider.GetTassonomie();
            ListaTassonomieNi = provider.GetTassonomieNi();
            ListaTipoBilancio = new ObservableCollection<Tabelle>();
            foreach (Tassonomiabilanci item in ListaTassonomie.Where(x => x.Tipo == null))
            {
                ListaTipoBilancio.Add(new Tabelle { Id = item.Id, Codice = item.Tassonomia, Descrizione = item.Descrizione });
            }
            LeggiAttivita();
            // The second lambda of each DelegateCommand is its can-execute predicate and is
            // evaluated against the current selection state.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            NuovoContoCommand = new DelegateCommand(o => NuovoConto(), o => AbilitaNuovoContoCommand());
            AggiornaContoCommand = new DelegateCommand(o => AggiornaConto(), o => AbilitaAggiornaContoCommand());
            CancellaContoCommand = new DelegateCommand(o => CancellaConto(), o => AbilitaCancellaContoCommand());
            NuovoCEECommand = new DelegateCommand(o => NuovoCEE(), o => AbilitaNuovoCEECommand());
            AggiornaCEECommand = new DelegateCommand(o => AggiornaCEE(), o => AbilitaAggiornaCEECommand());
            CancellaCEECommand = new DelegateCommand(o => CancellaCEE(), o => AbilitaCancellaCEECommand());
            NuovoNICommand = new DelegateCommand(o => NuovoNI(), o => AbilitaNuovoNICommand());
            AggiornaNICommand = new DelegateCommand(o => AggiornaNI(), o => AbilitaAggiornaNICommand());
            CancellaNICommand = new DelegateCommand(o => CancellaNI(), o => AbilitaCancellaNICommand());
            // Set after LeggiAttivita, so it does not affect the initial read. For a current year
            // N it becomes N - 1, and new CEE links default to that year.
            Esercizio = DateTime.Now.Year - 1;
        }

        /// <summary>
        /// Replaces ListaSettoriAttivita with a fresh provider read and fills the display-only
        /// fields of every child row. Edits that were not saved to in-memory items are therefore
        /// discarded on each call.
        /// </summary>
        private void LeggiAttivita()
        {
            ListaSettoriAttivita = provider.GetSettoriAttivita();
            foreach (Settoriattivita item in ListaSettoriAttivita)
            {
                foreach (Settoriattivitaconti itemc in item.ListaConti)
                {
                    itemc.CodiceStruttura = ListaStrutture.First(x => x.Id == itemc.IdStruttura).Codice;
                    // Reloads the three lists for this row's structure so the Id lookups below
                    // search that structure's sub-accounts. As a side effect, the public lists end
                    // up holding the last row's structure.
                    ListaSottocontiClienti = GestorePianoConti.GetSottocontiPco(itemc.IdStruttura, null, "C", "C");
                    ListaSottocontiFornitori = GestorePianoConti.GetSottocontiPco(itemc.IdStruttura, null, "C", "F");
                    ListaSottocontiSoci = GestorePianoConti.GetSottocontiPco(itemc.IdStruttura, null, "C", "S");
                    // Unset links (null or zero) are skipped. A set Id that is missing from the
                    // list leaves the description untouched because FirstOrDefault returns null.
                    if (!itemc.IdContoCliente.IsNullOrZero())
                    {
                        Pianoconti item1 = ListaSottocontiClienti.FirstOrDefault(x => x.Id == itemc.IdContoCliente);
                        if (item1 != null) itemc.DescrizioneCliente = item1.Descrizione;
                    }
                    if (!itemc.IdContoFornitore.IsNullOrZero())
                    {
                        Pianoconti item1 = ListaSottocontiFornitori.FirstOrDefault(x => x.Id == itemc.IdContoFornitore);
                        if (item1 != null) itemc.DescrizioneFornitore = item1.Descrizione;
                    }
                    if (!itemc.IdContoSocio.IsNullOrZero())
                    {
                        Pianoconti item1 = ListaSottocontiSoci.FirstOrDefault(x => x.Id == itemc.IdContoSocio);
                        if (item1 != null) itemc.DescrizioneSocio = item1.Descrizione;
                    }
                }
                foreach (Raccorditassonomia itemr in item.ListaCEE)
                {
                    // Unlike the account lookups, these use First, so a CEE link whose taxonomy Id
                    // is absent from the lookup lists throws.
                    itemr.Tassonomia = ListaTipoBilancio.First(x => x.Id == itemr.IdTassonomia).Codice;
                    if (!itemr.IdTassonomiaPositivo.IsNullOrZero()) itemr.Positivo = ListaTassonomie.First(x => x.Id == itemr.IdTassonomiaPositivo).Descrizione;
                    if (!itemr.IdTassonomiaNegativo.IsNullOrZero()) itemr.Negativo = ListaTassonomie.First(x => x.Id == itemr.IdTassonomiaNegativo).Descrizione;
                }
                foreach (Raccorditassonomia itemr in item.ListaNI)
                {
                    if (!itemr.IdTassonomiaNi.IsNullOrZero()) itemr.NotaIntegrativa = ListaTassonomieNi.First(x => x.Id == itemr.IdTassonomiaNi).Descrizione;
                }
            }
        }

        #region Command CRUD
        /// <summary>
        /// Enabled when the sector is valid and, if it is marked predefined, no other sector
        /// (different Id) is also predefined. Two sectors flagged this way disable saving until one
        /// of the flags is cleared.
        /// </summary>
        bool AbilitaAggiornaCommand()
        {
            bool swRisultato = true;
            swRisultato = ItemCorrente.IsValid;
            if (ItemCorrente.swPredefinito == true && ListaSettoriAttivita.Where(x => x.swPredefinito == true && x.Id != ItemCorrente.Id).Count() != 0) swRisultato = false;
            return swRisultato;
        }
        bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            else return false;
        }
        /// <summary>
        /// Id 0 marks a sector not yet stored, so deletion is offered only for saved sectors.
        /// </summary>
        bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0) return false;
            else return true;
        }
        #endregion

        void AggiornaStato()
        {
            OnPropertyChanged("ListaSettoriAttivita");
        }

        /// <summary>
        /// Starts a new sector with empty account pickers and NuovoItem set, then shows the edit
        /// page. UCSAG is not created here.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Settoriattivita();
            NuovoItem = true;
            ContoCliente = new Pianoconti();
            ContoFornitore = new Pianoconti();
            ContoSocio = new Pianoconti();
            VediPageGestione();
        }
        public void Modifica(Settoriattivita item)
        {
            // A new edit page is built on each call and bound to this view model.
            UCSAG = new UCSettoriAttivitaGestione(this);
            ItemCorrente = item;
            ItemCorrenteConti = null;
            NuovoItem = false;
            VediPageGestione();
        }
        public void EsciPageGestione()
        {
            LeggiAttivita();
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Rebuilds the CEE link view and closes any account editor before the page is pushed onto
        /// ListaUC.
        /// </summary>
        public void VediPageGestione()
        {
            CaricaRaccordi();
            swConti = false;
            InfoPage.VediPage<UCSettoriAttivitaGestione>(ListaUC, this);
        }
        /// <summary>
        /// Starts from an empty list so a sector with a null ListaCEE still shows an empty grid.
        /// Example: with Esercizio N, only links whose Esercizio equals N are kept.
        /// </summary>
        internal void CaricaRaccordi()
        {
            ListaRaccordi = new ObservableCollection<Raccorditassonomia>();
            if (ItemCorrente.ListaCEE != null) ListaRaccordi = new ObservableCollection<Raccorditassonomia>(ItemCorrente.ListaCEE.Where(x => x.Esercizio == Esercizio));
        }
        /// <summary>
        /// For a new sector, a code already present in ListaSettoriAttivita stops the save with a
        /// message. Edits of existing sectors skip this check.
        /// </summary>
        public void Aggiorna()
        {
            #region "Controllo esistenza codice"
            if (NuovoItem)
            {
                if (ListaSettoriAttivita.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
                {
                    MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            #endregion
            // The page is left and the list reloaded only when the provider reports success; on
            // failure the user stays on the edit page.
            if (provider.Aggiorna(ItemCorrente, NuovoItem))
            {
                EsciPageGestione();
                AggiornaStato();
            }
        }
        public void Cancella()
        {
            // The dialog defaults to No, and answering No returns before the provider is called.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (provider.Cancella(ItemCorrente))
            {
                EsciPageGestione();
                AggiornaStato();
            }
        }

        #region Gestione Conti
        /// <summary>
        /// Loads the sub-accounts for the selected row's structure, then takes the matching row
        /// from ItemCorrente.ListaConti by the sector and structure pair. First throws if no row
        /// matches.
        /// </summary>
        internal void ModificaConti(Settoriattivitaconti selectedItem)
        {
            ListaSottocontiClienti = GestorePianoConti.GetSottocontiPco(selectedItem.IdStruttura, null, "C", "C");
            ListaSottocontiFornitori = GestorePianoConti.GetSottocontiPco(selectedItem.IdStruttura, null, "C", "F");
            ListaSottocontiSoci = GestorePianoConti.GetSottocontiPco(selectedItem.IdStruttura, null, "C", "S");
            ItemCorrenteConti = ItemCorrente.ListaConti.First(x => x.IdSettore == selectedItem.IdSettore && x.IdStruttura == selectedItem.IdStruttura);
            // FirstOrDefault leaves a picker null when the stored Id is unset or not among that
            // structure's sub-accounts.
            ContoCliente = ListaSottocontiClienti.FirstOrDefault(x => x.Id == ItemCorrenteConti.IdContoCliente);
            ContoFornitore = ListaSottocontiFornitori.FirstOrDefault(x => x.Id == ItemCorrenteConti.IdContoFornitore);
            ContoSocio = ListaSottocontiSoci.FirstOrDefault(x => x.Id == ItemCorrenteConti.IdContoSocio);
            // swStruttura false here and true in NuovoConto separates editing an existing row from
            // creating one.
            swConti = true;
            swStruttura = false;
        }
        /// <summary>
        /// New account rows need a saved sector because the sector Id is copied into IdSettore.
        /// </summary>
        bool AbilitaNuovoContoCommand()
        {
            bool swRisultato = true;
            if (ItemCorrente.Id == 0) swRisultato = false;
            return swRisultato;
        }
        bool AbilitaAggiornaContoCommand()
        {
            bool swRisultato = true;
            if (!swConti) swRisultato = false;
            if (ItemCorrenteConti == null) swRisultato = false;
            return swRisultato;
        }
        bool AbilitaCancellaContoCommand()
        {
            bool swRisultato = true;
            if (!swConti) swRisultato = false;
            if (ItemCorrenteConti == null) swRisultato = false;
            return swRisultato;
        }
        /// <summary>
        /// Prepares an unsaved row tied to the current sector and focuses the structure combo.
        /// UCSAG must already exist, which only Modifica ensures.
        /// </summary>
        public void NuovoConto()
        {
            ItemCorrenteConti = new Settoriattivitaconti();
            ItemCorrenteConti.IdSettore = ItemCorrente.Id;
            ContoCliente = new Pianoconti();
            ContoFornitore = new Pianoconti();
            ContoSocio = new Pianoconti();
            swConti = true;
            swStruttura = true;
            UCSAG.cmbstruttura.Focus();
        }
        public void AggiornaConto()
        {
            // A null selection clears the link; an empty Pianoconti from NuovoConto carries bridator
            // default Id instead.
            if (ContoCliente != null) ItemCorrenteConti.IdContoCliente = ContoCliente.Id;
            else ItemCorrenteConti.IdContoCliente = null;
            // The same null rule applies to the supplier and partner links.
            if (ContoFornitore != null) ItemCorrenteConti.IdContoFornitore = ContoFornitore.Id;
            else ItemCorrenteConti.IdContoFornitore = null;
            if (ContoSocio != null) ItemCorrenteConti.IdContoSocio = ContoSocio.Id;
            else ItemCorrenteConti.IdContoSocio = null;
            // The page is left and the list reloaded whatever AggiornaConti returns.
            provider.AggiornaConti(ItemCorrenteConti);
            EsciPageGestione();
            AggiornaStato();
        }
        public void CancellaConto()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Only a successful delete leaves the page and reloads the list.
            if (provider.CancellaConto(ItemCorrenteConti))
            {
                EsciPageGestione();
                AggiornaStato();
            }
        }
        #endregion

        #region Gestione CEE
        /// <summary>
        /// Enables the account row editor. VediPageGestione clears it, and NuovoConto and
        /// ModificaConti set it.
        /// </summary>
        bool swconti;
        public bool swConti
        {
            get { return swconti; }
            set
            {
                swconti = value;
                OnPropertyChanged("swConti");
            }
        }
        bool swstruttura;
        public bool swStruttura
        {
            get { return swstruttura; }
            set
            {
                swstruttura = value;
                OnPropertyChanged("swStruttura");
            }
        }

        /// <summary>
        /// Creating a CEE link also needs a non-empty code and description on the sector, not just
        /// a saved Id.
        /// </summary>
        bool AbilitaNuovoCEECommand()
        {
            bool swRisultato = true;
            // A link needs a saved sector with code and description, because bridator IdSettoreAttivita
            // is the sector Id.
            if (ItemCorrente == null || string.IsNullOrEmpty(ItemCorrente.Codice) || string.IsNullOrEmpty(ItemCorrente.Descrizione) || ItemCorrente.Id == 0) swRisultato = false;
            return swRisultato;
        }
        /// <summary>
        /// Blocks a second link in the same year with the same taxonomy and the same positive (or
        /// negative) target, excluding the link itself by Id. Example: an existing link in year N
        /// with positive target 5 disables saving a different link in year N with the same taxonomy
        /// and positive target 5.
        /// </summary>
        bool AbilitaAggiornaCEECommand()
        {
            bool swRisultato = true;
            if (ItemCeeCorrente == null) swRisultato = false;
            else
            {
                if (!ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero())
                {
                    if (ItemCorrente.ListaCEE.Where(z => z.IdTassonomia == ItemCeeCorrente.IdTassonomia && z.IdTassonomiaPositivo == ItemCeeCorrente.IdTassonomiaPositivo && z.Esercizio == Esercizio && z.Id != ItemCeeCorrente.Id).Count() > 0) swRisultato = false;
                }
                if (!ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero())
                {
                    if (ItemCorrente.ListaCEE.Where(z => z.IdTassonomia == ItemCeeCorrente.IdTassonomia && z.IdTassonomiaNegativo == ItemCeeCorrente.IdTassonomiaNegativo && z.Esercizio == Esercizio && z.Id != ItemCeeCorrente.Id).Count() > 0) swRisultato = false;
                }
                if (ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero() && ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero())
                {
                    // Ritorno comunque negativo se non c'è la tassonomia di riferimento
                    swRisultato = false;
                }
            }
            return swRisultato;
        }
        bool AbilitaCancellaCEECommand()
        {
            bool swRisultato = true;
            if (ItemCeeCorrente == null) swRisultato = false;
            else
            {
                if (ItemCeeCorrente.Id == 0) swRisultato = false;
            }
            return swRisultato;
        }
        /// <summary>
        /// New balance links default to the taxonomy coded "CEEA" in ListaTipoBilancio; First
        /// throws if no such entry exists. Tipo "C", TipoRaccordo "B" and the current Esercizio are
        /// also preset.
        /// </summary>
        public void NuovoCEE()
        {
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente.IdTassonomia = ListaTipoBilancio.First(x => x.Codice == "CEEA").Id;
            ItemCeeCorrente.Tipo = "C";
            ItemCeeCorrente.TipoRaccordo = "B";
            ItemCeeCorrente.IdSettoreAttivita = ItemCorrente.Id;
            ItemCeeCorrente.Esercizio = Esercizio;
            swCee = true;
            UCSAG.cmbTassonomia.Focus();
        }
        /// <summary>
        /// Fills the display fields the grid shows, using the same lookups as LeggiAttivita.
        /// </summary>
        public void AggiornaCEE()
        {
            ItemCeeCorrente.Tassonomia = ListaTipoBilancio.First(x => x.Id == ItemCeeCorrente.IdTassonomia).Codice;
            if (!ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero()) ItemCeeCorrente.Positivo = ListaTassonomie.First(x => x.Id == ItemCeeCorrente.IdTassonomiaPositivo).Descrizione;
            if (!ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero()) ItemCeeCorrente.Negativo = ListaTassonomie.First(x => x.Id == ItemCeeCorrente.IdTassonomiaNegativo).Descrizione;
            // A link with Id 0 is new, so it is appended to the sector's list before saving;
            // CaricaRaccordi after a successful save then includes it.
            if (ItemCeeCorrente.Id == 0) ItemCorrente.ListaCEE.Add(ItemCeeCorrente);
            if (provider.AggiornaCee(ItemCeeCorrente))
            {
                CaricaRaccordi();
                ItemCeeCorrente = new Raccorditassonomia();
                swCee = false;
            }
        }
        /// <summary>
        /// Takes the instance held in ListaCEE itself rather than the passed item, so edits apply
        /// in place. CancellaCEE also relies on this, because Remove must find that same instance.
        /// </summary>
        public void ModificaCEE(Raccorditassonomia item)
        {
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente = ItemCorrente.ListaCEE.First(x => x.Id == item.Id);
            swCee = true;
            UCSAG.cmbTassonomia.Focus();
        }
        public void CancellaCEE()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The link is removed from memory and the view rebuilt only after the provider
            // confirms the delete.
            if (provider.CancellaCee(ItemCeeCorrente))
            {
                ItemCorrente.ListaCEE.Remove(ItemCeeCorrente);
                ItemCeeCorrente = new Raccorditassonomia();
                swCee = false;
                CaricaRaccordi();
            }
        }
        /// <summary>
        /// Fills the positive and negative target combos with taxonomies that belong to the chosen
        /// balance type and have a non-calculated year entry for Esercizio. When no type is chosen
        /// (IdTassonomia 0), the list stays empty.
        /// </summary>
        internal void CaricaListaCEE()
        {
            Tassonomiabilanci item = new Tassonomiabilanci();
            ListaCee = new ObservableCollection<Tassonomiabilanci>();
            if (ItemCeeCorrente.IdTassonomia != 0)
            {
                string tipo = "AP";
                // Tipo "F" selects "PP" and every other Tipo selects "AP". Only taxonomies with a
                // non-null Tipo equal to that code qualify, unlike ListaTipoBilancio, which takes
                // the ones with a null Tipo.
                if (ItemCeeCorrente.Tipo == "F") tipo = "PP";
                ListaCee = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == ListaTipoBilancio.First(y =>y.Id == ItemCeeCorrente.IdTassonomia).Codice && x.Tipo!=null
                && x.ListaAnni.Where(y => y.swCalcolato == false && y.Anno == Esercizio).Count() != 0 && x.Tipo == tipo));
                // A blank Tassonomiabilanci at index 0 gives the combos an empty choice.
                ListaCee.Insert(0, item);
            }
            // Both combos share one list and are set on the page directly rather than through a
            // bound property.
            UCSAG.cmbCeePositivo.ItemsSource = ListaCee;
            UCSAG.cmbCeeNegativo.ItemsSource = ListaCee;
        }

        #endregion

        #region Gestione NI

        bool AbilitaNuovoNICommand()
        {
            bool swRisultato = true;
            if (ItemCorrente == null || string.IsNullOrEmpty(ItemCorrente.Codice) || string.IsNullOrEmpty(ItemCorrente.Descrizione) || ItemCorrente.Id == 0) swRisultato = false;
            return swRisultato;
        }
        /// <summary>
        /// Blocks a notes link that repeats another link's Tipo and notes taxonomy (different Id),
        /// and requires a notes taxonomy to be chosen.
        /// </summary>
        bool AbilitaAggiornaNICommand()
        {
            bool swRisultato = true;
            if (ItemCeeCorrente == null) swRisultato = false;
            else
            {
                if (ItemCorrente.ListaNI.Where(z => z.Tipo == ItemCeeCorrente.Tipo && z.IdTassonomiaNi==ItemCeeCorrente.IdTassonomiaNi && z.Id != ItemCeeCorrente.Id).Count() > 0) swRisultato = false;
                if (ItemCeeCorrente.IdTassonomiaNi.IsNullOrZero()) swRisultato = false;
            }
            return swRisultato;
        }
        bool AbilitaCancellaNICommand()
        {
            bool swRisultato = true;
            if (ItemCeeCorrente == null) swRisultato = false;
            else
            {
                if (ItemCeeCorrente.Id == 0) swRisultato = false;
            }
            return swRisultato;
        }

        /// <summary>
        /// Notes links use TipoRaccordo "N" and default to the "+" sign. No Esercizio is set, so
        /// CaricaRaccordi does not list them.
        /// </summary>
        public void NuovoNI()
        {
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente.IdTassonomia = ListaTipoBilancio.First(x => x.Codice == "CEEA").Id;
            ItemCeeCorrente.Tipo = "C";
            ItemCeeCorrente.TipoRaccordo = "N";
            ItemCeeCorrente.SegnoNi = "+";
            ItemCeeCorrente.IdSettoreAttivita = ItemCorrente.Id;
            swCee = true;
            UCSAG.cmbTipocontoNI.Focus();
        }
        /// <summary>
        /// Like AggiornaCEE, a new link (Id 0) is added to ListaNI before the save. The same
        /// provider method stores both kinds of link.
        /// </summary>
        public void AggiornaNI()
        {
            if (!ItemCeeCorrente.IdTassonomiaNi.IsNullOrZero()) ItemCeeCorrente.NotaIntegrativa = ListaTassonomieNi.First(x => x.Id == ItemCeeCorrente.IdTassonomiaNi).Descrizione;
            if (ItemCeeCorrente.Id == 0) ItemCorrente.ListaNI.Add(ItemCeeCorrente);
            if (provider.AggiornaCee(ItemCeeCorrente))
            {
                ItemCeeCorrente = new Raccorditassonomia();
                swCee = false;
            }
        }
        /// <summary>
        /// As in ModificaCEE, the instance is taken from ListaNI so that edits and a later Remove
        /// act on the stored object.
        /// </summary>
        public void ModificaNI(Raccorditassonomia item)
        {
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente = ItemCorrente.ListaNI.First(x => x.Id == item.Id);
            swCee = true;
            UCSAG.cmbTipocontoNI.Focus();
        }
        public void CancellaNI()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Removal from ListaNI and the reset of the editor happen only after the provider
            // confirms the delete.
            if (provider.CancellaCee(ItemCeeCorrente))
            {
                ItemCorrente.ListaNI.Remove(ItemCeeCorrente);
                ItemCeeCorrente = new Raccorditassonomia();
                swCee = false;
            }
        }
        #endregion

    }
}
