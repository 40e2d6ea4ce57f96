/*
 * Runs the WPF screens for the Schedecontabili records (accounts typed patrimoniale, economico or
 * ordine) and their Raccorditassonomia links, which tie each account to taxonomy entries
 * (ListaCEE) and to notes entries (ListaNI). The constructor fills fixed lookup tables, loads the
 * taxonomies through the provider, then loads the account list and turns each link's ids into
 * descriptions. Aggiungi or Modifica put an editable account in ItemCorrente and call
 * VediPageGestione, which builds fresh commands and pushes the detail page onto ListaUC. Aggiorna
 * or Cancella write through the provider and call EsciPageGestione, which reloads the list, pops
 * the page and disposes the commands. Inside the detail page, ItemCeeCorrente and swCee hold the
 * one link being edited, and the CEE and NI editors share them.
 */
namespace SchedeContabili.VVModel
{
    using SchedeContabili.DataAccess;
    using SchedeContabili.Model;
    using Libreria;
    using Libreria.GestioneTabelle;
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Data;
    using Controlli.Command;

    public class SchedeContabiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack shared with InfoPage: VediPageGestione pushes the detail page onto it and
        /// EsciPageGestione pops it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Detail page control. Several methods write its combo ItemsSource, focus its controls or
        /// enable its code box directly, so it must be set before any of them run.
        /// </summary>
        public UCSchedeContabiliGestione UCSC;

        private ObservableCollection<Schedecontabili> listaschedecontabili;
        private Schedecontabili itemcorrente;

        private Raccorditassonomia itemceecorrente;
        /// <summary>
        /// Backing field for the bindable Precaricato flag. Per-account preloaded status is read
        /// from ItemCorrente.Precaricato instead.
        /// </summary>
        private bool precaricato = true;
        /// <summary>
        /// True while a link (CEE or NI) is open for editing. The New and Modify methods set it,
        /// and a successful save or delete clears it.
        /// </summary>
        private bool swcee = false;
        /// <summary>
        /// Fiscal year used to filter and create CEE links. The constructor sets it to the previous
        /// calendar year.
        /// </summary>
        private int esercizio;
        /// <summary>
        /// Tells provider.Aggiorna whether to insert (true) or update (false). It also disables
        /// Delete for an account that has not been saved yet.
        /// </summary>
        public bool NuovoItem = false;

        private ObservableCollection<Schedecontabili> listaCostoIndeducibile;
        private ObservableCollection<Schedecontabili> listaCostoRicavo;

        private string tipofiltro;
        private ObservableCollection<Tassonomiabilanci> listatassonomia;
        private ObservableCollection<Tassonomiabilanci> listacee;

        private ObservableCollection<Raccorditassonomia> listaraccordi;
        /// <summary>
        /// Data access used for every read and write. Each write returns false on failure, and
        /// callers then stop without leaving the page.
        /// </summary>
        private SchedeContabiliProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// These commands are null until VediPageGestione first builds them. They are rebuilt each
        /// time the detail page opens.
        /// </summary>
        public DelegateCommand DuplicaCommand { get; private set; }

        public DelegateCommand AggiornaCommand { get; private set; }

        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand NuovoCEECommand { get; private set; }
        public DelegateCommand AggiornaCEECommand { get; private set; }
        public DelegateCommand CancellaCEECommand { get; private set; }
        public DelegateCommand NuovoNICommand { get; private set; }
        public DelegateCommand AggiornaNICommand { get; private set; }
        public DelegateCommand CancellaNICommand { get; private set; }

        public ObservableCollection<Schedecontabili> ListaSchedecontabili
        {
            get
            {
                return this.listaschedecontabili;
            }

            set
            {
                this.listaschedecontabili = value;
                this.OnPropertyChanged("ListaSchedecontabili");
            }
        }
        public Schedecontabili ItemCorrente
        {
            get
            {
                return itemcorrente;
            }

            set
            {
                this.itemcorrente = value;
                this.OnPropertyChanged("ItemCorrente");
            }
        }
        public Raccorditassonomia ItemCeeCorrente
        {
            get { return this.itemceecorrente; }
            set
            {
                this.itemceecorrente = value;
                this.OnPropertyChanged("ItemCeeCorrente");
            }
        }

        public bool Precaricato
        {
            get
            {
                return this.precaricato;
            }

            set
            {
                this.precaricato = value;
                this.OnPropertyChanged("Precaricato");
            }
        }

        public bool swCee
        {
            get
            {
                return this.swcee;
            }

            set
            {
                this.swcee = value;
                this.OnPropertyChanged("swCee");
            }
        }

        public int Esercizio
        {
            get
            {
                return this.esercizio;
            }

            set
            {
                this.esercizio = value;
                this.OnPropertyChanged("Esercizio");
            }
        }

        public ObservableCollection<Tabelle> ListaTipoPco { get; set; }
        public ObservableCollection<Tabelle> ListaTipoPcoFiltro { get; set; }

        public ObservableCollection<Tabelle> ListaNaturaPO { get; set; }

        public ObservableCollection<Tabelle> ListaNaturaE { get; set; }

        public ObservableCollection<Tabelle> ListaCtrSaldo { get; set; }

        public ObservableCollection<Schedecontabili> ListaCostoIndeducibile
        {
            get
            {
                return this.listaCostoIndeducibile;
            }

            set
            {
                this.listaCostoIndeducibile = value;
                this.OnPropertyChanged("ListaCostoIndeducibile");
            }
        }

        public ObservableCollection<Schedecontabili> ListaCostoRicavo
        {
            get
            {
                return this.listaCostoRicavo;
            }

            set
            {
                this.listaCostoRicavo = value;
                this.OnPropertyChanged("ListaCostoRicavo");
            }
        }

        public string TipoFiltro
        {
            get { return this.tipofiltro; }
            set
            {
                this.tipofiltro = value;
                this.OnPropertyChanged("TipoFiltro");
            }
        }

        public ObservableCollection<Tassonomiabilanci> ListaTassonomie { get; set; }
        public ObservableCollection<Tassonomiani> ListaTassonomieNi { get; set; }

        public ObservableCollection<Tassonomiabilanci> ListaTassonomia
        {
            get
            {
                return this.listatassonomia;
            }

            set
            {
                this.listatassonomia = value;
                this.OnPropertyChanged("ListaTassonomia");
            }
        }

        public ObservableCollection<Tassonomiabilanci> ListaCee
        {
            get
            {
                return this.listacee;
            }

            set
            {
                this.listacee = value;
                this.OnPropertyChanged("ListaCee");
            }
        }

        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }

        public ObservableCollection<Tabelle> ListaCEESegno { get; set; }

        public ObservableCollection<Raccorditassonomia> ListaRaccordi
        {
            get { return this.listaraccordi; }
            set
            {
                this.listaraccordi = value;
                this.OnPropertyChanged("ListaRaccordi");
            }
        }

        /// <summary>
        /// Default WPF view over ListaSchedecontabili. It must be fetched again whenever that
        /// collection is replaced, because the view belongs to the old instance.
        /// </summary>
        public ICollectionView ListaSchedaContabileView;
        private string filtroschedacontabile = null;
        public string FiltroSchedaContabile
        {
            get => filtroschedacontabile;
            set
            {
                filtroschedacontabile = value;
                // Re-fetching the view and reassigning Filter makes WPF run the predicate again on
                // the current collection, so the list narrows as the user types.
                ListaSchedaContabileView = CollectionViewSource.GetDefaultView(this.ListaSchedecontabili);
                ListaSchedaContabileView.Filter = new Predicate<object>(this.ListaSchedaContabileViewFiltro);
                OnPropertyChanged(nameof(FiltroSchedaContabile));
            }
        }
        /// <summary>
        /// Case-insensitive substring match on Descrizione. An empty or null filter keeps every
        /// row. Example: "cassa" keeps "CASSA CONTANTI" and drops "BANCA".
        /// </summary>
        private bool ListaSchedaContabileViewFiltro(object item)
        {
            var val = (Schedecontabili)item;
            if (val == null) return false;
            if (!string.IsNullOrEmpty(FiltroSchedaContabile))
                if (!val.Descrizione.ToUpper().Contains(FiltroSchedaContabile.ToUpper())) return false;
            return true;
        }

        /// <summary>
        /// The lookup tables are fixed lists. A row with a null Codice is the "not handled" or "no
        /// filter" choice, so a combo bound to it can store null.
        /// </summary>
        public SchedeContabiliVVM(SchedeContabiliProvider provider)
        {
            this.provider = provider;

            ListaTipoPco = new ObservableCollection<Tabelle>();
            ListaTipoPco.Add(new Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaTipoPco.Add(new Tabelle() { Codice = "E", Descrizione = "Economico" });
            ListaTipoPco.Add(new Tabelle() { Codice = "O", Descrizione = "Ordine" });

            ListaTipoPcoFiltro = new ObservableCollection<Tabelle>();
            // A blank first row lets TipoFiltro be null, which GetSchedecontabili receives as "no
            // type filter".
            ListaTipoPcoFiltro.Add(new Tabelle() { Codice = null, Descrizione = null });
            ListaTipoPcoFiltro.Add(new Tabelle() { Codice = "P", Descrizione = "Patrimoniale" });
            ListaTipoPcoFiltro.Add(new Tabelle() { Codice = "E", Descrizione = "Economico" });
            ListaTipoPcoFiltro.Add(new Tabelle() { Codice = "O", Descrizione = "Ordine" });

            ListaNaturaPO = new ObservableCollection<Tabelle>();
            ListaNaturaPO.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaNaturaPO.Add(new Tabelle() { Codice = "A", Descrizione = "Attivo" });
            ListaNaturaPO.Add(new Tabelle() { Codice = "P", Descrizione = "Passivo" });

            ListaNaturaE = new ObservableCollection<Tabelle>();
            ListaNaturaE.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaNaturaE.Add(new Tabelle() { Codice = "C", Descrizione = "Costo" });
            ListaNaturaE.Add(new Tabelle() { Codice = "R", Descrizione = "Ricavo" });

            ListaCtrSaldo = new ObservableCollection<Tabelle>();
            ListaCtrSaldo.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "P", Descrizione = "Saldo positivo" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "N", Descrizione = "Saldo negativo" });
            ListaCtrSaldo.Add(new Tabelle() { Codice = "S", Descrizione = "Saldo" });

            ListaCEESegno = new ObservableCollection<Tabelle>();
            ListaCEESegno.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaCEESegno.Add(new Tabelle() { Codice = "+", Descrizione = "Somma" });
            ListaCEESegno.Add(new Tabelle() { Codice = "-", Descrizione = "Sottrae" });

            ListaCostoIndeducibile = new ObservableCollection<Schedecontabili>();
            ListaCostoRicavo = new ObservableCollection<Schedecontabili>();
            // Both taxonomy lists must be loaded before LeggiSchedeContabili, which turns link ids
            // into descriptions by looking them up here.
            ListaTassonomie = provider.GetTassonomie();
            ListaTassonomieNi = provider.GetTassonomieNi();

            ListaTipoBilancio = new ObservableCollection<Tabelle>();

            // Taxonomy entries with a null Tipo act as balance types (header rows). They become
            // ListaTipoBilancio, whose Codice is the taxonomy code used elsewhere, such as "CEEA".
            foreach (Tassonomiabilanci item in this.ListaTassonomie.Where(x => x.Tipo == null))
            {
                this.ListaTipoBilancio.Add(new Tabelle() { Id = item.Id, Codice = item.Tassonomia, Descrizione = item.Descrizione });
            }

            // This must come after ListaTipoBilancio is filled. LeggiSchedeContabili returns early
            // while that list is null, and it calls First on it, which throws when a link's
            // IdTassonomia has no match.
            LeggiSchedeContabili();

            Esercizio = DateTime.Now.Year - 1;
            // The view starts with no filter. One is attached the first time FiltroSchedaContabile
            // is set or the detail page closes.
            ListaSchedaContabileView = CollectionViewSource.GetDefaultView(this.ListaSchedecontabili);
        }

        /// <summary>
        /// Save is allowed only when code, description and type are filled. A preloaded account is
        /// read-only unless debug mode is on. Otherwise the code must be unique: with the current
        /// item Id 5 and Codice 10, another account with Codice 10 and Id 7 disables Save. Because
        /// of the else-if, the uniqueness test is skipped when the preloaded rule already applies.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            var res = true;
            if (ListaSchedecontabili == null) return false;
            if (ItemCorrente.Codice == 0 ||
                string.IsNullOrEmpty(ItemCorrente.Descrizione) ||
                string.IsNullOrEmpty(ItemCorrente.Tipo))
                res = false;
            if (ItemCorrente.Precaricato is true && !Libreria.InfoGlobali.ModalitaDebug)
                res = false;
            else if (ListaSchedecontabili.Where(z => z.Codice == ItemCorrente.Codice && z.Id != ItemCorrente.Id).Count() > 0)
                res = false;
            return res;
        }

        /// <summary>
        /// Delete needs a selected account that is not preloaded (outside debug mode) and has been
        /// saved at least once.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            var res = true;
            if (ItemCorrente == null)
                res = false;
            else if (ItemCorrente != null && ItemCorrente.Precaricato is true && !Libreria.InfoGlobali.ModalitaDebug)
                res = false;
            else if (NuovoItem)
                res = false;
            return res;
        }

        /// <summary>
        /// Adding a CEE link needs the same filled fields and preloaded rule as Save, but not a
        /// unique code.
        /// </summary>
        private bool AbilitaNuovoCEECommand()
        {
            var res = true;
            if (ItemCorrente.Codice == 0 ||
                string.IsNullOrEmpty(ItemCorrente.Descrizione) ||
                string.IsNullOrEmpty(ItemCorrente.Tipo))
                res = false;
            if (ItemCorrente.Precaricato is true && !Libreria.InfoGlobali.ModalitaDebug)
                res = false;
            return res;
        }

        /// <summary>
        /// Each check can only clear res, so any one failing rule disables the command. The link
        /// must also name a positive or a negative entry: with both null or zero, Save stays
        /// disabled.
        /// </summary>
        private bool AbilitaAggiornaCEECommand()
        {
            var res = true;
            if (ItemCorrente.Precaricato is true && !Libreria.InfoGlobali.ModalitaDebug)
                res = false;
            if (ItemCeeCorrente == null)
                res = false;
            else
            {
                // A link is a duplicate when another link of the same account has the same
                // taxonomy, the same positive item and the same fiscal year. Excluding bridator own Id
                // lets an existing link be saved again unchanged.
                if (!ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero())
                    if (ItemCorrente.ListaCEE.Where(z => z.IdTassonomia == ItemCeeCorrente.IdTassonomia && z.IdTassonomiaPositivo == ItemCeeCorrente.IdTassonomiaPositivo && z.Esercizio == this.Esercizio && z.Id != ItemCeeCorrente.Id).Count() > 0)
                        res = false;
                if (!ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero())
                    if (ItemCorrente.ListaCEE.Where(z => z.IdTassonomia == ItemCeeCorrente.IdTassonomia && z.IdTassonomiaNegativo == ItemCeeCorrente.IdTassonomiaNegativo && z.Esercizio == this.Esercizio && z.Id != ItemCeeCorrente.Id).Count() > 0)
                        res = false;
                if (ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero() && ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero())
                    res = false;
            }
            return res;
        }

        /// <summary>
        /// Deleting a link needs one that already exists in storage (Id not 0), on an account that
        /// is not preloaded outside debug mode.
        /// </summary>
        private bool AbilitaCancellaCEECommand()
        {
            var res = true;
            if (ItemCeeCorrente == null)
                res = false;
            else if (ItemCorrente != null && ItemCorrente.Precaricato is true && !Libreria.InfoGlobali.ModalitaDebug)
                res = false;
            else if (ItemCeeCorrente.Id == 0)
                res = false;
            return res;
        }

        private bool AbilitaPannelloCommand()
        {
            return ItemCorrente.IsValid;
        }

        /// <summary>Crea un nuovo oggetto</summary>
        public void Aggiungi()
        {
            ItemCorrente = new Schedecontabili();
            NuovoItem = true;
            if (ListaSchedecontabili.Count() != 0)
                ItemCorrente.Codice = ListaSchedecontabili.Last().Codice + 1;
            else
                ItemCorrente.Codice = 1;
            VediPageGestione();
        }

        /// <summary>Modifica l'oggetto selezionato</summary>
        /// <param name="item">Oggetto selezionato</param>
        public void Modifica(Schedecontabili item)
        {
            this.ItemCorrente = new Schedecontabili();
            GestioneDB.CopiaProprieta(item, this.ItemCorrente);
            this.ItemCorrente.ListaCEE = new ObservableCollection<Raccorditassonomia>();
            this.ItemCorrente.ListaNI = new ObservableCollection<Raccorditassonomia>();
            foreach (Raccorditassonomia itemr in item.ListaCEE)
            {
                Raccorditassonomia ritem = new Raccorditassonomia();
                GestioneDB.CopiaProprieta(itemr, ritem);
                this.ItemCorrente.ListaCEE.Add(ritem);
            }
            foreach (Raccorditassonomia itemr in item.ListaNI)
            {
                Raccorditassonomia ritem = new Raccorditassonomia();
                GestioneDB.CopiaProprieta(itemr, ritem);
                this.ItemCorrente.ListaNI.Add(ritem);
            }
            this.NuovoItem = false;
            // Clears the link editor state that may remain from a previous account.
            swCee = false;
            VediPageGestione();
            // Both calls write to UCSC controls: VisualizzaListe picks the nature list for the
            // account type, and GetContiCosti fills the related-account combos.
            VisualizzaListe();
            GetContiCosti();
        }
        /// <summary>Cancella l'oggetto</summary>
        public void Cancella()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!this.provider.Cancella(ItemCorrente)) return;
            this.EsciPageGestione();
        }
        public void Duplica()
        {
            Schedecontabili newitem = new Schedecontabili();
            // Zeroing Id together with setting NuovoItem makes the next save an insert. Codice 0
            // keeps Save disabled until the user types a new code in the code box enabled below.
            newitem = (Schedecontabili)this.ItemCorrente.Clone();
            newitem.Codice = 0;
            ItemCorrente = new Schedecontabili();
            ItemCorrente = newitem;
            ItemCorrente.Id = 0;
            NuovoItem = true;
            UCSC.txtCodice.IsEnabled = true;
        }

        /// <summary>Salva o aggiorna l'oggetto</summary>
        public void Aggiorna()
        {
            // On failure the page stays open with the user's edits intact.
            if (!this.provider.Aggiorna(ItemCorrente, this.NuovoItem)) return;
            this.EsciPageGestione();
        }

        public void NuovoCEE()
        {
            // A new link defaults to the "CEEA" balance type, takes the account's type and id, and
            // belongs to the current Esercizio. First throws if no balance type has code "CEEA".
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente.IdTassonomia = ListaTipoBilancio.First(x => x.Codice == "CEEA").Id;
            ItemCeeCorrente.Tipo = ItemCorrente.Tipo;
            ItemCeeCorrente.IdSchedaContabile = ItemCorrente.Id;
            ItemCeeCorrente.Esercizio = Esercizio;
            swCee = true;
            UCSC.cmbTassonomia.Focus();
        }

        public void AggiornaCEE()
        {
            // The descriptions are filled in before saving so the grid shows readable text without
            // a reload.
            ItemCeeCorrente.Tassonomia = ListaTipoBilancio.First(x => x.Id == ItemCeeCorrente.IdTassonomia).Codice;
            if (!ItemCeeCorrente.IdTassonomiaPositivo.IsNullOrZero())
                ItemCeeCorrente.Positivo = ListaTassonomie.First(x => x.Id == ItemCeeCorrente.IdTassonomiaPositivo).Descrizione;
            if (!ItemCeeCorrente.IdTassonomiaNegativo.IsNullOrZero())
                ItemCeeCorrente.Negativo = ListaTassonomie.First(x => x.Id == ItemCeeCorrente.IdTassonomiaNegativo).Descrizione;
            // A new link (Id 0) is added to ListaCEE before the provider call, so it stays in the
            // list even if the save returns false. In that case the method stops with the editor
            // still open.
            if (ItemCeeCorrente.Id == 0) ItemCorrente.ListaCEE.Add(ItemCeeCorrente);
            if (!provider.AggiornaCee(ItemCeeCorrente)) return;
            // Rebuilds the year-filtered ListaRaccordi so the saved link appears in the grid.
            this.CaricaRaccordi();
            ItemCeeCorrente = new Raccorditassonomia();
            swCee = false;
        }

        public void ModificaCEE(Raccorditassonomia item)
        {
            ItemCeeCorrente = new Raccorditassonomia();
            // Takes the list's own instance, not a copy, so edits in the editor change the row in
            // ListaCEE directly. CancellaCEE's Remove then finds the same reference.
            ItemCeeCorrente = ItemCorrente.ListaCEE.First(x => x.Id == item.Id);
            swCee = true;
            UCSC.cmbTassonomia.Focus();
        }

        public void CancellaCEE()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!this.provider.CancellaCee(ItemCeeCorrente)) return;
            ItemCorrente.ListaCEE.Remove(ItemCeeCorrente);
            ItemCeeCorrente = new Raccorditassonomia();
            CaricaRaccordi();
            swCee = false;
        }

        /// <summary>
        /// Builds the choices for the positive and negative combos. An entry qualifies when its
        /// taxonomy code equals the chosen balance type's code, it is not a header (Tipo not null),
        /// it has a non-calculated year row for Esercizio, and its type fits the account. For an
        /// economic account Tipo must be "E". For others, the second character of Tipo must equal
        /// the account type, e.g. "XP" fits an account of type "P".
        /// </summary>
        internal void CaricaListaCEE()
        {
            var emptyitem = new Tassonomiabilanci();
            ListaCee = new ObservableCollection<Tassonomiabilanci>();
            // With no balance type chosen, the combos get an empty list.
            if (this.ItemCeeCorrente.IdTassonomia != 0)
            {
                ListaCee = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == ListaTipoBilancio.First(y => y.Id == ItemCeeCorrente.IdTassonomia).Codice && x.Tipo != null &&
                       x.ListaAnni.Count(y => y.swCalcolato == false && y.Anno == Esercizio) != 0 &&
                       ((ItemCorrente.Tipo == "E" && x.Tipo == "E") || (this.ItemCorrente.Tipo != "E" && x.Tipo.Trim().Length != 1 && x.Tipo.Substring(1, 1) == ItemCorrente.Tipo))));
                // The blank entry at index 0 lets the user leave positive or negative unset.
                ListaCee.Insert(0, emptyitem);
            }
            UCSC.cmbCeePositivo.ItemsSource = ListaCee;
            UCSC.cmbCeeNegativo.ItemsSource = ListaCee;
        }

        /// <summary>
        /// ListaRaccordi shows only the current account's CEE links for Esercizio. It is always
        /// replaced with a new collection, empty when nothing matches.
        /// </summary>
        internal void CaricaRaccordi()
        {
            ListaRaccordi = new ObservableCollection<Raccorditassonomia>();
            if (ItemCorrente != null && ItemCorrente.ListaCEE != null && ItemCorrente.ListaCEE.Count(x => x.Esercizio == Esercizio) != 0)
                ListaRaccordi = new ObservableCollection<Raccorditassonomia>(ItemCorrente.ListaCEE.Where(x => x.Esercizio == Esercizio));
        }

        /// <summary>
        /// NI links need an account that already exists in storage (Id not 0), since the new link
        /// stores that Id.
        /// </summary>
        private bool AbilitaNuovoNICommand()
        {
            var res = true;
            if (ItemCorrente == null || ItemCorrente.Codice == 0 ||
                string.IsNullOrEmpty(ItemCorrente.Descrizione) ||
                ItemCorrente.Id == 0)
                res = false;
            return res;
        }

        /// <summary>
        /// An account may link each NI entry only once, not counting the link itself, and an NI
        /// entry must be chosen.
        /// </summary>
        private bool AbilitaAggiornaNICommand()
        {
            var res = true;
            if (ItemCeeCorrente == null)
                res = false;
            else
            {
                if (ItemCorrente.ListaNI.Where(z => z.IdTassonomiaNi == ItemCeeCorrente.IdTassonomiaNi && z.Id != ItemCeeCorrente.Id).Count() > 0)
                    res = false;
                if (ItemCeeCorrente.IdTassonomiaNi.IsNullOrZero())
                    res = false;
            }
            return res;
        }

        private bool AbilitaCancellaNICommand()
        {
            var res = true;
            if (ItemCeeCorrente == null)
                res = false;
            else if (ItemCeeCorrente.Id == 0)
                res = false;
            return res;
        }

        /// <summary>
        /// NI links default to Tipo "G", TipoRaccordo "N" and sign "+". Unlike NuovoCEE, no
        /// Esercizio is set here.
        /// </summary>
        public void NuovoNI()
        {
            ItemCeeCorrente = new Raccorditassonomia();
            ItemCeeCorrente.IdTassonomia = ListaTipoBilancio.First(x => x.Codice == "CEEA").Id;
            ItemCeeCorrente.Tipo = "G";
            ItemCeeCorrente.TipoRaccordo = "N";
            ItemCeeCorrente.SegnoNi = "+";
            ItemCeeCorrente.IdSchedaContabile = ItemCorrente.Id;
            swCee = true;
            UCSC.cmbTassonomiaNI.Focus();
        }

        public void AggiornaNI()
        {
            // The description is filled in before saving so the NI grid shows it. As with CEE
            // links, a new one joins ListaNI before the provider call.
            if (!ItemCeeCorrente.IdTassonomiaNi.IsNullOrZero())
                ItemCeeCorrente.NotaIntegrativa = ListaTassonomieNi.First(x => x.Id == ItemCeeCorrente.IdTassonomiaNi).Descrizione;
            if (ItemCeeCorrente.Id == 0) ItemCorrente.ListaNI.Add(ItemCeeCorrente);
            if (!provider.AggiornaCee(ItemCeeCorrente)) return;
            ItemCeeCorrente = new Raccorditassonomia();
            swCee = false;
        }

        public void ModificaNI(Raccorditassonomia item)
        {
            // Unlike ModificaCEE, this edits a copy, so the list row changes only when the list is
            // reloaded.
            this.ItemCeeCorrente = new Raccorditassonomia();
            GestioneDB.CopiaProprieta(item, this.ItemCeeCorrente);
            swCee = true;
            UCSC.cmbTassonomiaNI.Focus();
        }

        public void CancellaNI()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!this.provider.CancellaCee(ItemCeeCorrente)) return;
            ItemCorrente.ListaNI.Remove(ItemCeeCorrente);
            ItemCeeCorrente = new Raccorditassonomia();
            swCee = false;
        }

        /// <summary>
        /// Binds the nature combo to the list for the account type: costo/ricavo for "E",
        /// attivo/passivo otherwise. A Natura missing from that list is cleared. Example: an
        /// account moved from "E" with Natura "C" to "P" gets null, because "C" is not in
        /// ListaNaturaPO.
        /// </summary>
        public void VisualizzaListe()
        {
            if (ItemCorrente != null)
            {
                string val = ItemCorrente.Natura;
                string tipo = ItemCorrente.Tipo;
                switch (ItemCorrente.Tipo)
                {
                    case "E":
                        UCSC.cmbNatura.ItemsSource = ListaNaturaE;
                        if (ListaNaturaE.Where(x => x.Codice == val).Count() == 0)
                            val = null;
                        break;
                    default:
                        UCSC.cmbNatura.ItemsSource = ListaNaturaPO;
                        if (ListaNaturaPO.Where(x => x.Codice == val).Count() == 0)
                            val = null;
                        break;
                }
                ItemCorrente.Natura = val;
            }
        }

        /// <summary>
        /// Reloads every account with no type filter and leaves out the current code, so an account
        /// cannot point to itself. The indeducible list keeps only economic accounts. Both lists
        /// are sorted by description and start with a blank record meaning "none", and the
        /// giroconto combo shares the costo/ricavo list.
        /// </summary>
        public void GetContiCosti()
        {
            if (ItemCorrente != null)
            {
                ObservableCollection<Schedecontabili> cc = new ObservableCollection<Schedecontabili>();
                //Conti Costi indeducibili
                cc = provider.GetSchedecontabili(null);
                ListaCostoIndeducibile = new ObservableCollection<Schedecontabili>(cc.Where(x => x.Codice != ItemCorrente.Codice && x.Tipo == "E").OrderBy(o => o.Descrizione));
                ListaCostoIndeducibile.Insert(0, new Schedecontabili());
                ListaCostoRicavo = new ObservableCollection<Schedecontabili>(cc.Where(x => x.Codice != ItemCorrente.Codice).OrderBy(o => o.Descrizione));
                ListaCostoRicavo.Insert(0, new Schedecontabili());
                UCSC.cmbIndeducibile.ItemsSource = ListaCostoIndeducibile;
                UCSC.cmbRicavo.ItemsSource = ListaCostoRicavo;
                UCSC.cmbGiroconto.ItemsSource = ListaCostoRicavo;
            }
        }

        /// <summary>
        /// Replaces ListaSchedecontabili with a fresh load for TipoFiltro, then fills each link's
        /// display text from its ids. Each First throws when an id is missing from the lookup
        /// lists.
        /// </summary>
        internal void LeggiSchedeContabili()
        {
            if (ListaTipoBilancio == null) return;
            ListaSchedecontabili = provider.GetSchedecontabili(TipoFiltro);
            foreach (Schedecontabili item in ListaSchedecontabili)
            {
                //Decodifiche
                foreach (Raccorditassonomia itemr in item.ListaCEE)
                {
                    itemr.Tassonomia = ListaTipoBilancio.First(x => x.Id == itemr.IdTassonomia).Codice;
                    if (!itemr.IdTassonomiaPositivo.IsNullOrZero())
                        itemr.Positivo = ListaTassonomie.First(x => x.Id == itemr.IdTassonomiaPositivo).Descrizione;
                    if (!itemr.IdTassonomiaNegativo.IsNullOrZero())
                        itemr.Negativo = ListaTassonomie.First(x => x.Id == itemr.IdTassonomiaNegativo).Descrizione;
                }
                foreach (Raccorditassonomia itemr in item.ListaNI)
                {
                    if (!itemr.IdTassonomiaNi.IsNullOrZero())
                        itemr.NotaIntegrativa = ListaTassonomieNi.First(x => x.Id == itemr.IdTassonomiaNi).Descrizione;
                }
            }
        }

        /// <summary>Notifico quando cambia aggiornando il file Xaml</summary>
        /// <param name="propertyName"></param>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>Rimuove l'oggetto in cima alla lista e visualizza quello precedente</summary>
        public void EsciPageGestione()
        {
            // Reloading comes first, so the list page shows saved data and the view below binds to
            // the new collection.
            LeggiSchedeContabili();
            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            NuovoCEECommand.Dispose();
            AggiornaCEECommand.Dispose();
            CancellaCEECommand.Dispose();
            NuovoNICommand.Dispose();
            AggiornaNICommand.Dispose();
            CancellaNICommand.Dispose();
            // ListaSchedecontabili was replaced by LeggiSchedeContabili, so the view and bridator
            // filter must be bound again to the new collection.
            ListaSchedaContabileView = CollectionViewSource.GetDefaultView(this.ListaSchedecontabili);
            ListaSchedaContabileView.Filter = new Predicate<object>(this.ListaSchedaContabileViewFiltro);
        }

        /// <summary>Mostra la pagina per la gestione dell'oggetto e functions x command</summary>
        public void VediPageGestione()
        {
            // Fills the year-filtered link grid for the account about to be shown.
            CaricaRaccordi();
            // The commands are created before the page is pushed, as the properties raise no
            // change and the page's buttons read them once, when it takes this model.
            // Duplicate shares the Save condition, so only a valid, unique, editable account can
            // be copied.
            DuplicaCommand = new DelegateCommand(o => this.Duplica(), o => this.AbilitaAggiornaCommand());
            AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => this.AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => this.Cancella(), o => this.AbilitaCancellaCommand());
            NuovoCEECommand = new DelegateCommand(o => this.NuovoCEE(), o => this.AbilitaNuovoCEECommand());
            AggiornaCEECommand = new DelegateCommand(o => this.AggiornaCEE(), o => this.AbilitaAggiornaCEECommand());
            CancellaCEECommand = new DelegateCommand(o => this.CancellaCEE(), o => this.AbilitaCancellaCEECommand());
            NuovoNICommand = new DelegateCommand(o => this.NuovoNI(), o => this.AbilitaNuovoNICommand());
            AggiornaNICommand = new DelegateCommand(o => this.AggiornaNI(), o => this.AbilitaAggiornaNICommand());
            CancellaNICommand = new DelegateCommand(o => this.CancellaNI(), o => this.AbilitaCancellaNICommand());
            InfoPage.VediPage<UCSchedeContabiliGestione>(ListaUC, this);
        }
    }
}
