/*
 * Backs a WPF screen that lists accounting templates and edits one template's header, its VAT-code
 * rows and its account rows. Each account row belongs to a chart-of-accounts structure or to the
 * "Unico" entry, which has Id 0. The constructor loads the templates, the lookup tables and the
 * commands; Modifica, Aggiungi or RichiamoEsterno then fill ItemCorrente and show the management
 * control through the ListaUC stack. Aggiorna saves the header and calls CaricaTipiRighi, which
 * limits the row types to the template type and, when the selected structure has no rows, writes a
 * default set of rows through InserisciTipi. After each row change the rows are re-read from the
 * provider, and most methods read ItemCorrente, StrutturaCorrente and IdStruttura as shared state.
 */
using Modellicontabili.DataAccess;
using Modellicontabili.Model;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using System.Windows.Controls;
using LibreriaContabilita.PianoConti;
using LibreriaContabilita.Model;
using Modellicontabiliconti = Modellicontabili.Model.Modellicontabiliconti;
using Modellicontabiliiva = Modellicontabili.Model.Modellicontabiliiva;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using Libreria.GestioneTabelle;
using System.Windows.Controls.Primitives;
using GestioneAnagrafica.Model;
using Libreria;

namespace Modellicontabili.VVModel

{
    public class ModellicontabiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of displayed user controls, shared with InfoPage. The constructor never creates
        /// it, so it must be assigned from outside before VediPageGestione, EsciPageGestione or
        /// Aggiorna run. Aggiorna expects the management control to be on top of the stack.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        #region Command

        /// <summary>
        /// The CanExecute predicates of the three header commands read ItemCorrente without a null
        /// check, so a template must be set before the UI queries them.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }

        public DelegateCommand CancellaCommand { get; private set; }

        public DelegateCommand DuplicaCommand { get; private set; }

        /// <summary>
        /// The VAT and account row commands test their editor object for null first, so they stay
        /// disabled until a row is selected or created.
        /// </summary>
        public DelegateCommand AggiornaIvaCommand { get; private set; }

        public DelegateCommand CancellaIvaCommand { get; private set; }

        public DelegateCommand AggiornaContiCommand { get; private set; }

        public DelegateCommand CancellaContiCommand { get; private set; }

        #endregion

        #region PropertyChanged

        /// <summary>
        /// Raised by OnPropertyChanged from every notifying setter below, using the property name
        /// as a literal string. Renaming a property without changing its string breaks the binding
        /// silently.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
                
        #endregion

        #region Proprietà     

        private Model.Modellicontabili itemcorrente;
        /// <summary>
        /// The template being edited. Modifica, Aggiungi and Duplica replace it as a whole. The
        /// header commands read its Id, Codice and IsValid, and the row methods read its ListaConti
        /// and ListaIva.
        /// </summary>
        public Model.Modellicontabili ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private Model.Modellicontabiliiva modellocontabileiva;
        /// <summary>
        /// VAT row in the editor. AggiornaIva saves it as it is, and IvaDuplicato compares its
        /// CodiceIva and Id with the template's other VAT rows.
        /// </summary>
        public Model.Modellicontabiliiva ModelloContabileIVA
        {
            get { return modellocontabileiva; }
            set
            {
                modellocontabileiva = value;
                OnPropertyChanged("ModelloContabileIVA");
            }
        }

        private Model.Modellicontabiliconti modellocontabileconti;
        /// <summary>
        /// Account row in the editor. AggiungiConto creates it with defaults, and AggiornaConti
        /// saves it and then replaces it with an empty row.
        /// </summary>
        public Model.Modellicontabiliconti ModelloContabileConti
        {
            get { return modellocontabileconti; }
            set
            {
                modellocontabileconti = value;
                OnPropertyChanged("ModelloContabileConti");
            }
        }

        private LibreriaContabilita.Model.Pianoconti strutturacorrente;
        /// <summary>
        /// Selected structure. PreparaConti filters the grid by its Id, and InserisciTipi and
        /// AggiungiConto stamp its Id on new rows. An Id of 0 means the inserted "Unico" entry.
        /// </summary>
        public LibreriaContabilita.Model.Pianoconti StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }

        private int idstruttura;
        /// <summary>
        /// Structure id used by the import, delete and seeding checks. Neither setter updates the
        /// other: CaricaTipiRighi forces it to 0 and CancellaStruttura moves it without touching
        /// StrutturaCorrente, so the two values can differ.
        /// </summary>
        public int IdStruttura
        {
            get { return idstruttura; }
            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }
        /// <summary>
        /// Structure assigned to the current company, read once in the constructor to choose the
        /// starting StrutturaCorrente.
        /// </summary>
        public int? IdStrutturaAzienda { get; set; }


        private bool swregistro;
        public bool swRegistro
        {
            get { return swregistro; }
            set
            {
                swregistro = value;
                OnPropertyChanged("swRegistro");
            }
        }

        private bool swesistenzaconti;
        /// <summary>
        /// Set to true by the constructor and by Aggiungi. PreparaConti sets it to false as soon as
        /// the filtered ListaConti holds rows, and nothing in this class sets it back to true while
        /// a template stays open.
        /// </summary>
        public bool swEsistenzaConti
        {
            get { return swesistenzaconti; }
            set
            {
                swesistenzaconti = value;
                OnPropertyChanged("swEsistenzaConti");
            }
        }

        private bool swrichiamoesterno;
        /// <summary>
        /// True only after RichiamoEsterno. EsciPageGestione then closes the whole page by name
        /// instead of going back to the template list.
        /// </summary>
        public bool swRichiamoEsterno
        {
            get { return swrichiamoesterno; }
            set
            {
                swrichiamoesterno = value;
                OnPropertyChanged("swRichiamoEsterno");
            }
        }

        private string filtromodellicontabili = null;
        /// <summary>
        /// The setter fetches the default view again because LeggiModelli replaces ElencoModelli
        /// with a new collection, and WPF keeps a separate default view for each collection.
        /// Assigning Filter makes the view re-evaluate every item, so each new filter text takes
        /// effect at once.
        /// </summary>
        public string FiltroModelliContabili
        {
            get { return filtromodellicontabili; }
            set
            {
                filtromodellicontabili = value;
                ListaModelliContabiliView = CollectionViewSource.GetDefaultView(ElencoModelli);
                ListaModelliContabiliView.Filter = ListaModelliContabiliViewFiltro;
                OnPropertyChanged("FiltroModelliContabili");
            }
        }

        private int numerotabcontrol;
        public int NumeroTabControl
        {
            get { return numerotabcontrol; }
            set
            {
                numerotabcontrol = value;
                OnPropertyChanged("NumeroTabControl");
            }
        }
        /// <summary>
        /// Data-access object passed to the constructor. Every save, delete and re-read of
        /// templates, account rows and VAT rows goes through it.
        /// </summary>
        private Modellicontabili.DataAccess.ModellicontabiliProvider provider;
        /// <summary>
        /// Management control reference. AggiungiConto focuses its cmbTipoRigo, so it must be
        /// assigned before a row is added.
        /// </summary>
        public UCModellicontabiliGestione UCG;

        private ObservableCollection<Model.Modellicontabili> elencomodelli;
        /// <summary>
        /// Every template, sorted by Descrizione. ModdelloDuplicato and RichiamoEsterno search it,
        /// and it is refreshed only by LeggiModelli, which runs in the constructor and in
        /// EsciPageGestione.
        /// </summary>
        public ObservableCollection<Model.Modellicontabili> ElencoModelli
        {
            get { return elencomodelli; }
            set
            {
                elencomodelli = value;
                OnPropertyChanged("ElencoModelli");
            }
        }

        private ObservableCollection<Model.Modellicontabiliconti> listaconti;
        /// <summary>
        /// The rows of ItemCorrente.ListaConti whose IdPianoConti equals StrutturaCorrente.Id.
        /// ctrTiporigo and ContiDuplicato check only this subset, so the duplicate rules apply per
        /// structure.
        /// </summary>
        public ObservableCollection<Model.Modellicontabiliconti> ListaConti
        {
            get { return listaconti; }
            set
            {
                listaconti = value;
                OnPropertyChanged("ListaConti");
            }
        }
        /// <summary>
        /// Lookup tables loaded once in the constructor. ListaTipiModelli supplies the Sottotipo
        /// that ctrTipoModello reads. ListaTipoRigo is the full set of row types from which
        /// CaricaTipiRighi picks and from which PreparaConti takes descriptions.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiModelli { get; set; }
        public ObservableCollection<Tabelle> ListaRegistriIva { get; set; }

        /// <summary>
        /// Options for how a template updates VAT. The constructor fills it with the codes null,
        /// "+" and "-", which CaricaTipiRighi compares against AggiornamentoIva.
        /// </summary>
        public ObservableCollection<Tabelle> ListaAggiorna { get; set; }

        public ObservableCollection<Tabelle> ListaCodiciIva { get; set; }

        public ObservableCollection<Tabelle> ListaTipoRigo { get; set; }

        public ObservableCollection<Tabelle> ListaSegno { get; set; }

        public ObservableCollection<Tabelle> ListaTipoConto { get; set; }

        /// <summary>
        /// Structures from GestorePianoConti, with "Unico" (Id 0) inserted at index 0. Because of
        /// that position, First(x =&gt; x.Id != n) returns "Unico" whenever n is not 0.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaStrutture { get; set; }

        /// <summary>
        /// Filled by ImportaConti with every structure except IdStruttura, and offered in the
        /// import dialog.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaStruttureImport { get; set; }

        /// <summary>
        /// Sub-accounts used to describe general-account rows. PreparaConti loads them only while
        /// the list is null or empty, so later structure changes keep using the list that was
        /// loaded first.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        private ObservableCollection<Tabelle> elencotiporigo;
        /// <summary>
        /// Row types allowed for the current template type, rebuilt from an empty list each time
        /// CaricaTipiRighi runs.
        /// </summary>
        public ObservableCollection<Tabelle> ElencoTipoRigo
        {
            get { return elencotiporigo; }
            set
            {
                elencotiporigo = value;
                OnPropertyChanged("ElencoTipoRigo");
            }
        }

        private LibreriaContabilita.Model.Pianoconti strutturaimport;
        /// <summary>
        /// Source structure chosen in the import dialog. ImportaConti clears it before showing the
        /// dialog, so a null value afterwards means the user picked nothing.
        /// </summary>
        public LibreriaContabilita.Model.Pianoconti StrutturaImport
        {
            get { return strutturaimport; }
            set
            {
                strutturaimport = value;
                OnPropertyChanged("StrutturaImport");
            }
        }

        /// <summary>
        /// Default view over ElencoModelli. It is reassigned whenever ElencoModelli is replaced,
        /// because a view kept from the old collection would no longer show the current items.
        /// </summary>
        public ICollectionView ListaModelliContabiliView;

        /// <summary>
        /// Case-insensitive substring match on Descrizione, done by upper-casing both sides. For
        /// example, the filter "iva" accepts "Fatture IVA". A null or empty filter accepts every
        /// item, and a null item is rejected.
        /// </summary>
        private bool ListaModelliContabiliViewFiltro(object item)
        {
            Modellicontabili.Model.Modellicontabili swItem = (Modellicontabili.Model.Modellicontabili)item;

            if (swItem == null)
                return false;

            if (!String.IsNullOrEmpty(FiltroModelliContabili))
                if (!swItem.Descrizione.ToUpper().Contains(FiltroModelliContabili.ToUpper()))
                    return false;

            return true;
        }

        #endregion

        #region Contruttore

        /// <summary>
        /// The order matters here. The provider is stored before LeggiModelli reads it, and
        /// ListaStrutture (including "Unico") is built before StrutturaCorrente is chosen from it.
        /// StrutturaCorrente.Id is read right after the choice, so a structure must be found.
        /// </summary>
        public ModellicontabiliVVM(ModellicontabiliProvider provider)
        {
            swRichiamoEsterno = false;
            //Istanzio la classe relativa al DAL
            this.provider = provider;
            // Uses the provider assigned on the line above.
            LeggiModelli();
            ListaStrutture = GestorePianoConti.GetStrutture();
            // Puts "Unico" first with Id 0. Modifica, PreparaConti and CancellaStruttura all rely
            // on Id 0 meaning this entry.
            ListaStrutture.Insert(0, new Pianoconti { Id = 0, Descrizione = "Unico", TipoLivello = null });
            ListaTipiModelli = GestoreTabelle.GetTabelle(106, ValoreNullo.NonAccettato);
            ListaRegistriIva = GestoreTabelle.GetTabelle(107, ValoreNullo.Accettato, "I");
            ListaTipoRigo = GestoreTabelle.GetTabelle(108, ValoreNullo.NonAccettato);            
            ListaTipoConto = GestoreTabelle.GetTabelle(97, ValoreNullo.NonAccettato);
            ListaCodiciIva = provider.GetCodiciIva();
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            // When the stored company structure passes the IsNullOrZero check, that structure is
            // selected. Otherwise the first structure other than "Unico" is selected.
            IdStrutturaAzienda = provider.GetStrutturabilancio(InfoGlobali.IdAziendaCorrente);
            if (!IdStrutturaAzienda.IsNullOrZero())
                StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.Id == IdStrutturaAzienda);
            else
                StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.Id != 0);
            // Starts IdStruttura equal to the selected structure.
            IdStruttura = StrutturaCorrente.Id;
            swEsistenzaConti = true;

            // A null code means "do not update". CaricaTipiRighi tests only for "+" and "-".
            ListaAggiorna = new ObservableCollection<Tabelle>();
            ListaAggiorna.Add(new Tabelle { Codice = null, Descrizione = "Non aggiorna" });
            ListaAggiorna.Add(new Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaAggiorna.Add(new Tabelle { Codice = "-", Descrizione = "Sottrae" });

            // "D" and "A" are the same sign codes that InserisciTipi and AggiungiConto write into
            // Segno.
            ListaSegno = new ObservableCollection<Tabelle>();
            ListaSegno.Add(new Tabelle { Codice = "D", Descrizione = "Dare" });
            ListaSegno.Add(new Tabelle { Codice = "A", Descrizione = "Avere" });

            // Each command pairs an action with its CanExecute predicate. The predicates run
            // whenever WPF re-queries commands, so they must stay cheap and free of side effects.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaDuplicaCommand());
            AggiornaIvaCommand = new DelegateCommand(o => AggiornaIva(), o => AbilitaAggiornaIvaCommand());
            CancellaIvaCommand = new DelegateCommand(o => CancellaIva(), o => AbilitaCancellaIvaCommand());
            AggiornaContiCommand = new DelegateCommand(o => AggiornaConti(), o => AbilitaAggiornaContiCommand());
            CancellaContiCommand = new DelegateCommand(o => CancellaConti(), o => AbilitaCancellaContiCommand());
            NumeroTabControl = 1;
            // The filter is attached later, when FiltroModelliContabili is set or when
            // EsciPageGestione rebuilds the view.
            ListaModelliContabiliView = CollectionViewSource.GetDefaultView(ElencoModelli);
        }
        #endregion

        #region Metodi

        /// <summary>
        /// Aggiorna la griglia dei modelli
        /// </summary>
        private void LeggiModelli()
        {            
            // Reads the templates and then replaces the collection with a copy sorted by
            // Descrizione. The result is a new collection, so any view built on the old one
            // becomes stale.
            ElencoModelli = provider.GetModellicontabili();
            ElencoModelli = new ObservableCollection<Model.Modellicontabili>(ElencoModelli.OrderBy(x => x.Descrizione));
        }

        /// <summary>
        /// Opens a template by id from another part of the program. The flag makes EsciPageGestione
        /// close the whole page.
        /// </summary>
        public void RichiamoEsterno(int idmodello)
        {
            swRichiamoEsterno = true;
            // First throws if the id is not in ElencoModelli.
            Model.Modellicontabili item = ElencoModelli.First(x => x.Id == idmodello);
            Modifica(item);
        }

        /// <summary>
        /// Abilita il comando Aggiorna
        ///  - Modello valido e codice inserito
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            // Saving is allowed only when the template passes its own IsValid check and also has a
            // non-empty Codice.
            bool valore = ItemCorrente.IsValid;
            if (string.IsNullOrEmpty(ItemCorrente.Codice))
                valore = false;
            return valore;
        }

        /// <summary>
        /// Abilita il comando Cancella
        ///  - Id del modello selezionato
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            // An Id of 0 means the template has not been stored yet, so there is nothing to
            // delete.
            if (ItemCorrente.Id != 0)
                return true;            
            return false;
        }

        /// <summary>
        /// Abilita il comando Duplica
        ///  - Id del modello selezionato
        /// </summary>
        private bool AbilitaDuplicaCommand()
        {
            // Duplication is allowed only for a stored template, because Duplica copies its saved
            // rows.
            if (ItemCorrente.Id != 0)
                return true;
            return false;
        }

        /// <summary>
        /// Aggiungi
        /// </summary>
        public void Aggiungi()
        {
            // The two empty lists let later Count and Where calls on ListaIva and ListaConti run
            // without a null check.
            ItemCorrente = new Model.Modellicontabili();
            ItemCorrente.ListaIva = new ObservableCollection<Modellicontabiliiva>();
            ItemCorrente.ListaConti = new ObservableCollection<Modellicontabiliconti>();
            swEsistenzaConti = true;
            VediPageGestione();
        }

        /// <summary>
        /// aggiorna
        /// </summary>
        public void Aggiorna()
        {
            // The duplicate-code check runs first. On a clash it clears Codice, which also
            // disables this command until a new code is typed. If the provider reports a failed
            // save, the method stops before changing the layout or seeding rows.
            if (ModdelloDuplicato())
                return;
            if (!provider.Aggiorna(ItemCorrente))
                return;
            // The cast with as gives null if the top control is of another type, and setting
            // Height on that null would throw.
            UCModellicontabiliGestione swUC = ListaUC.Peek() as UCModellicontabiliGestione;
            swUC.Height = 635;
            CaricaTipiRighi();            
        }

        /// <summary>
        /// Works in two phases. It first lists the row types allowed for TipoModello, then seeds
        /// default account rows when the structure chosen by IdStruttura has none.
        /// </summary>
        public void CaricaTipiRighi()
        {
            ElencoTipoRigo = new ObservableCollection<Tabelle>();
            // A template type not listed here leaves ElencoTipoRigo empty. Each First throws if
            // ListaTipoRigo lacks the requested code.
            switch (ItemCorrente.TipoModello)
            {
                case "ML":
                case "PP":
                case "UT":
                case "PE":
                case "BC":
                case "BA":
                    // These general template types allow only the row type whose code is the empty
                    // string.
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == String.Empty));
                    break;
                case "IC":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "AA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "AP"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "SB"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RC"));
                    break;
                // The "MI" list depends on RegistroIVA. For example, "V" with module 6 active
                // gives PA, IV, VC, RA, IC, CP, AC, CA, SC, CC, EN and EM, twelve types in all.
                // "A" adds ID and PF in place of IC, AC, CA and SC.
                case "MI":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IV"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "VC"));
                    if (ItemCorrente.RegistroIVA == "A")
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "ID"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RA"));
                    if (ItemCorrente.RegistroIVA == "A")
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PF"));
                    if (ItemCorrente.RegistroIVA == "V")
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IC"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CP"));
                    // The extra types require register "V" or "C" and a check on
                    // Varie.controlloattivazionemodulo(6, today) that does not return false.
                    if ((ItemCorrente.RegistroIVA == "V" || ItemCorrente.RegistroIVA == "C") && Varie.controlloattivazionemodulo(6, System.DateTime.Today) != false)
                    {
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "AC"));
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "SC"));
                    }
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CC"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "EN"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "EM"));
                    break;
                case "PF":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "AA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "AP"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "SB"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CO"));
                    break;
                case "IN":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "SB"));
                    break;
                // Register "V" gets RS and RC; any other register gets CS and CO.
                case "FS":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IV"));
                    if (ItemCorrente.RegistroIVA == "V")
                    {
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RS"));
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RC"));
                    }
                    else
                    {
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CS"));
                        ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CO"));
                    }                        
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CC"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CP"));
                    break;
                case "ISC":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IV"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "RC"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                    break;
                case "PSF":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "PA"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "IV"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CS"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CO"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "CA"));
                    break;
                case "RR":
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "R1"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "R2"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "R3"));
                    ElencoTipoRigo.Add(ListaTipoRigo.First(x => x.Codice == "R4"));
                    break;
            }
            Modellicontabiliconti conto = new Modellicontabiliconti();
            // A template with no rows at all resets IdStruttura to 0. That makes the check below
            // find no rows and seed the template. The new rows, however, take their structure from
            // StrutturaCorrente inside InserisciTipi.
            if (ItemCorrente.ListaConti.Count() == 0)
                IdStruttura = 0;
            // Seeding happens only when the structure has no rows, so calling this again after
            // every save does not create the default rows twice.
            if (ItemCorrente.ListaConti.Where(x => x.IdPianoConti == IdStruttura).Count() == 0)
            {
                // Se il modello causale non è presente creo il modello
                if (ItemCorrente.TipoModello == "MI")
                {
                    string segno1 = string.Empty;
                    string segno2 = string.Empty;
                    string tipoconto1 = string.Empty;

                    // Sign table for "MI". segno1 goes on PA and most rows, segno2 on IV, ID and
                    // CP. For example, register "A" with "+" gives PA with sign "A" on an "F"
                    // account, and IV with sign "D". The "-" update reverses both signs, and
                    // register "V" uses the mirrored signs on a "C" account.
                    if (ItemCorrente.RegistroIVA == "A" && ItemCorrente.AggiornamentoIva == "+")
                    {
                        segno1 = "A";
                        segno2 = "D";
                        tipoconto1 = "F";
                    }
                    if (ItemCorrente.RegistroIVA == "A" && ItemCorrente.AggiornamentoIva == "-")
                    {
                        segno1 = "D";
                        segno2 = "A";
                        tipoconto1 = "F";
                    }
                    if (ItemCorrente.RegistroIVA == "V" && ItemCorrente.AggiornamentoIva == "+")
                    {
                        segno1 = "D";
                        segno2 = "A";
                        tipoconto1 = "C";
                    }
                    if (ItemCorrente.RegistroIVA == "V" && ItemCorrente.AggiornamentoIva == "-")
                    {
                        segno1 = "A";
                        segno2 = "D";
                        tipoconto1 = "C";
                    }
                    // Register "C" takes a general account as bridator counterpart, and
                    // AggiornamentoIva is not considered. If the register/update pair matches none
                    // of these cases, the signs and tipoconto stay empty strings and rows are
                    // still inserted.
                    if (ItemCorrente.RegistroIVA == "C")
                    {
                        segno1 = "D";
                        segno2 = "A";
                        tipoconto1 = "G";
                    }
                    // Register "C" skips the VC and RA rows here, although the allowed-type list
                    // above includes them for "MI".
                    InserisciTipi("PA", segno1, tipoconto1);
                    InserisciTipi("IV", segno2, "G");
                    if (ItemCorrente.RegistroIVA != "C")
                        InserisciTipi("VC", segno1, "G");
                    if (ItemCorrente.RegistroIVA == "A")
                        InserisciTipi("ID", segno2, "G");
                    if (ItemCorrente.RegistroIVA != "C")
                        InserisciTipi("RA", segno1, "G");
                    if (ItemCorrente.RegistroIVA == "A")
                        InserisciTipi("PF", segno1, "G");
                    if (ItemCorrente.RegistroIVA == "V")
                        InserisciTipi("IC", segno1, "G");
                    InserisciTipi("CP", segno2, "G");
                    if ((ItemCorrente.RegistroIVA == "V" || ItemCorrente.RegistroIVA == "C") && Varie.controlloattivazionemodulo(6, System.DateTime.Today) != false)
                    {
                        InserisciTipi("AC", segno1, "G");
                        InserisciTipi("CA", segno1, "G");
                        InserisciTipi("SC", segno1, "G");
                    }
                    InserisciTipi("CC", segno1, "G");
                    InserisciTipi("EN", segno1, "G");
                    InserisciTipi("EM", segno1, "G");
                    // Reloads the rows so the grid shows the rows InserisciTipi just stored.
                    LeggiConti();
                }
                if (ItemCorrente.TipoModello == "FS")
                {
                    string segno1 = string.Empty;
                    string segno2 = string.Empty;
                    string tipoconto1 = string.Empty;

                    // Only PA, IV and CP are seeded for "FS". "A" and "V" set the signs, and any
                    // other register leaves the signs and the PA account type as empty strings.
                    if (ItemCorrente.RegistroIVA == "A")
                    {
                        segno1 = "A";
                        segno2 = "D";
                        tipoconto1 = "F";
                    }
                    if (ItemCorrente.RegistroIVA == "V")
                    {
                        segno1 = "D";
                        segno2 = "A";
                        tipoconto1 = "C";
                    }
                    // PA takes the register-dependent account type, while IV and CP are always
                    // general accounts.
                    InserisciTipi("PA", segno1, tipoconto1);
                    InserisciTipi("IV", segno2, "G");
                    InserisciTipi("CP", segno2, "G");
                    LeggiConti();
                }
                // The remaining template types use fixed signs and account types. The PA row is
                // the only one on a non-general account: "F" here and in PSF, "C" in IC, IN and
                // ISC.
                if (ItemCorrente.TipoModello == "PF")
                {
                    InserisciTipi("PA", "D", "F");
                    InserisciTipi("CA", "A", "G");
                    InserisciTipi("AA", "A", "G");
                    InserisciTipi("AP", "D", "G");
                    InserisciTipi("SB", "D", "G");
                    InserisciTipi("CS", "D", "G");
                    InserisciTipi("CO", "A", "G");
                    LeggiConti();
                }
                if (ItemCorrente.TipoModello == "IC")
                {
                    InserisciTipi("PA", "A", "C");
                    InserisciTipi("CA", "D", "G");
                    InserisciTipi("AA", "A", "G");
                    InserisciTipi("AP", "D", "G");
                    InserisciTipi("SB", "A", "G");
                    InserisciTipi("RS", "D", "G");
                    InserisciTipi("RC", "A", "G");
                    LeggiConti();
                }
                if (ItemCorrente.TipoModello == "IN")
                {
                    InserisciTipi("PA", "D", "C");
                    InserisciTipi("CA", "A", "G");
                    InserisciTipi("SB", "D", "G");
                    LeggiConti();
                }
                if (ItemCorrente.TipoModello == "ISC")
                {
                    InserisciTipi("PA", "A", "C");
                    InserisciTipi("IS", "D", "G");
                    InserisciTipi("IV", "A", "G");
                    InserisciTipi("RS", "D", "G");
                    InserisciTipi("RC", "A", "G");
                    InserisciTipi("CA", "D", "G");
                    LeggiConti();
                }
                if (ItemCorrente.TipoModello == "PSF")
                {
                    InserisciTipi("PA", "D", "F");
                    InserisciTipi("IS", "A", "G");
                    InserisciTipi("IV", "D", "G");
                    InserisciTipi("CS", "A", "G");
                    InserisciTipi("CO", "D", "G");
                    InserisciTipi("CA", "A", "G");
                    LeggiConti();
                }
                // RR seeds four general-account rows whose signs alternate D, A, D, A.
                if (ItemCorrente.TipoModello == "RR")
                {
                    InserisciTipi("R1", "D", "G");
                    InserisciTipi("R2", "A", "G");
                    InserisciTipi("R3", "D", "G");
                    InserisciTipi("R4", "A", "G");
                    LeggiConti();
                }
            }
        }

        /// <summary>
        /// Builds one default row and stores it at once through the provider, not only in the
        /// in-memory list. ItemCorrente.Id must already be final, which is why CaricaTipiRighi runs
        /// after the save in Aggiorna.
        /// </summary>
        private void InserisciTipi(string tiporigo, string segnocp, string tipoconto)
        {
            Modellicontabiliconti conto = new Modellicontabiliconti();
            conto = new Modellicontabiliconti();
            conto.IdModellocontabili = ItemCorrente.Id;
            // The "Unico" selection (Id 0) is stored as a null IdPianoConti, not as 0.
            if (StrutturaCorrente.Id == 0)
                conto.IdPianoConti = null;
            else
                conto.IdPianoConti = StrutturaCorrente.Id;
            conto.TipoRigo = tiporigo;
            // Every default row is line 1 of bridator type. This holds because each type is inserted at
            // most once per template.
            conto.Rigo = 1;
            // segnocp can be the empty string when no sign rule in CaricaTipiRighi matched the
            // register and update pair.
            conto.Segno = segnocp;
            conto.TipoConto = tipoconto;
            provider.AggiornaModelloConti(conto);
        }

        /// <summary>
        /// cancella
        /// </summary>
        public void Cancella()
        {
            // The dialog's default button is No. A refused confirmation and a failed delete both
            // keep the page open. A successful delete leaves the page, and the list is reloaded
            // there.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
        }

        public void Modifica(Model.Modellicontabili item)
        {
            // Loads the full template, with its rows, from the provider instead of using the list
            // item passed in, which serves only for its Id.
            ItemCorrente = provider.LeggiModello(item.Id);
            // If any row belongs to "Unico", the editor switches to that structure before
            // PreparaConti filters by StrutturaCorrente.
            if (ItemCorrente.ListaConti.Count(x => x.IdPianoConti == 0) > 0)
            {
                IdStruttura = ListaStrutture.First(x => x.Id == 0).Id;
                StrutturaCorrente = ListaStrutture.First(x => x.Id == 0);                
            }
            // The VAT descriptions and the account grid are prepared before CaricaTipiRighi, which
            // may seed rows and reload the grid for the selected structure.
            PreparaIVA();
            PreparaConti();
            CaricaTipiRighi();
            VediPageGestione();
        }

        public void Duplica()
        {
            // Asks for the code of the copy. An empty answer cancels the copy before anything is
            // cloned or written.
            Controlli.InputBox swinput = new Controlli.InputBox("Nuovocodice", Controlli.TipoTexbox.TestoBreve, 10);
            swinput.ShowDialog();
            if (swinput == null || String.IsNullOrEmpty(swinput.Valore.ToString()))
                return;
            Model.Modellicontabili swTestata = new Model.Modellicontabili();
            // The clone's Id is set to 0 so it counts as unsaved, and it receives the new code. It
            // then becomes ItemCorrente, so the duplicate check and the save act on the copy.
            swTestata = (Model.Modellicontabili)ItemCorrente.Clone();
            swTestata.Id = 0;
            swTestata.Codice = swinput.ValoreStringa;
            ItemCorrente = new Model.Modellicontabili();
            ItemCorrente = swTestata;
            // On a code clash, ItemCorrente stays the unsaved copy with its code cleared.
            if (ModdelloDuplicato())
                return;
            provider.Aggiorna(ItemCorrente);
            // Each account and VAT row is moved to the new template by clearing its Id and setting
            // the template id that the save gave ItemCorrente, and is then written again.
            foreach (Modellicontabiliconti item in ItemCorrente.ListaConti)
            {
                item.Id = 0;
                item.IdModellocontabili = ItemCorrente.Id;
                provider.AggiornaModelloConti(item);
            }
            foreach (Modellicontabiliiva item in ItemCorrente.ListaIva)
            {
                item.Id = 0;
                item.IdModellicontabili = ItemCorrente.Id;
                provider.AggiornaModelloIva(item);
            }
        }
        #region Iva

        /// <summary>
        /// Controllo se il tipo modello è iva e se esiste la riga iva cancellla il rigo
        /// </summary>
        internal void ctrTipoModello()
        {
            // Runs only when the template has a VAT list. If the template type's Sottotipo is not
            // "I", any existing VAT rows are deleted from storage after a notice to the user.
            if (ItemCorrente.ListaIva != null)
            {
                // First throws if TipoModello is not in ListaTipiModelli.
                if (ListaTipiModelli.First(x => x.Codice == ItemCorrente.TipoModello).Sottotipo != "I")
                {
                    if (ItemCorrente.ListaIva.Count() != 0)
                    {
                        MessageBox.Show("Cancellazione Codici IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        // The rows are deleted while looping, and the list is replaced only
                        // afterwards, because changing the collection inside its own foreach would
                        // throw.
                        foreach (Modellicontabiliiva itemiva in ItemCorrente.ListaIva)
                        {
                            provider.CancellaModelloIva(itemiva.Id);
                        }
                        ItemCorrente.ListaIva = new ObservableCollection<Modellicontabiliiva>();
                    }
                }
            }
        }

        /// <summary>
        /// Esce dal pagina e svuota la lista della pila
        /// </summary>
        public void EsciPageGestione()
        {
            // This condition is true when swRichiamoEsterno is false, which is the normal path
            // from the template list.
            if (!swRichiamoEsterno == true)
            {
                // The list is reloaded before the page is left, and the view and filter are
                // rebuilt because LeggiModelli created a new collection.
                LeggiModelli();
                InfoPage.EsciPage(ListaUC);
                ListaModelliContabiliView = CollectionViewSource.GetDefaultView(ElencoModelli);
                ListaModelliContabiliView.Filter = ListaModelliContabiliViewFiltro;
            }
            else
                InfoGlobali.ChiudiPagina("Modellicontabili");
        }

        /// <summary>
        /// Visualizza il controllo Gestione
        /// </summary>
        public void VediPageGestione()
        {
            // Passes ListaUC and this view model to InfoPage.VediPage so the management control is
            // shown with this object.
            InfoPage.VediPage<UCModellicontabiliGestione>(ListaUC, this);
        }


        /// <summary>
        /// Gestione Codice Modello Duplicato
        /// </summary>
        public bool ModdelloDuplicato()
        {
            // Template codes must be unique, compared exactly and case-sensitively against
            // ElencoModelli. For example, editing Id 5 with code "VEN" while Id 8 already has
            // "VEN" returns true, while Id 5's own entry is ignored. Templates saved since the
            // last LeggiModelli are not in the list.
            if (!String.IsNullOrEmpty(ItemCorrente.Codice))
            {
                if (ElencoModelli.Where(x => x.Codice == ItemCorrente.Codice && x.Id != ItemCorrente.Id).Count() > 0)
                {
                    MessageBox.Show("Modello già inserito", InfoGlobali.TipoRicercaAnagrafica, MessageBoxButton.OK, MessageBoxImage.Information);
                    // Clearing the code disables AggiornaCommand until the user enters another
                    // code.
                    ItemCorrente.Codice = String.Empty;
                    return true;
                }
            }
            return false;
        }

        public bool IvaDuplicato()
        {
            // True when another VAT row of the template, one with a different Id, has the same
            // CodiceIva. ModelloContabileIVA must not be null here.
            bool recordsduplicati = false;
            if (ItemCorrente.ListaIva != null)
            {
                if (!String.IsNullOrEmpty(ModelloContabileIVA.CodiceIva))
                {
                    if (ItemCorrente.ListaIva.Where(x => x.CodiceIva == ModelloContabileIVA.CodiceIva && x.Id != ModelloContabileIVA.Id).Count() > 0)
                        recordsduplicati = true;
                }
            }
            return recordsduplicati;
        }

        /// <summary>
        /// Abilita il comando Aggiorna
        ///  - Riga iva valida
        /// </summary>
        private bool AbilitaAggiornaIvaCommand()
        {
            // When a VAT code is set, the result becomes whether that code is unique in the
            // template; IsValid decides the result only when the code is empty.
            bool ValoreCliForn = false;
            // Se la scheda non è vuota allora controllo
            if (ModelloContabileIVA != null)
            {
                // controllo la validità della riga
                ValoreCliForn = ModelloContabileIVA.IsValid;
                // Controllo duplicati nella lista
                if (!String.IsNullOrEmpty(ModelloContabileIVA.CodiceIva))
                    ValoreCliForn = !IvaDuplicato();
            }
            return ValoreCliForn;
        }

        /// <summary>
        /// Abilita il comando Cancella
        ///  - Id della riga selezionata
        /// </summary>
        private bool AbilitaCancellaIvaCommand()
        {
            // Only rows already stored (non-zero Id) can be deleted.
            bool swEsiste = false;
            if (ModelloContabileIVA != null)
            {
                if (ModelloContabileIVA.Id != 0)
                    swEsiste = true;
                else
                    swEsiste = false;
            }
            return swEsiste;
        }

        /// <summary>
        /// The row stays in the editor after saving; only the list and its descriptions are
        /// re-read.
        /// </summary>
        private void AggiornaIva()
        {
            provider.AggiornaModelloIva(ModelloContabileIVA);
            LeggiListaIva();
        }

        private void CancellaIva()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaModelloIva(ModelloContabileIVA.Id);
            LeggiListaIva();
        }


        /// <summary>
        /// Aggiorna la griglia dei iva
        /// </summary>
        public void LeggiListaIva()
        {
            // Replaces the VAT list with the stored rows, then fills their descriptions.
            ItemCorrente.ListaIva = provider.GetModelloIva(ItemCorrente.Id);
            PreparaIVA();            
        }
        /// <summary>
        /// Prepara la lista iva
        /// </summary>
        private void PreparaIVA()
        {
            foreach (Modellicontabiliiva itemiva in ItemCorrente.ListaIva)
            {
                // Takes each row's display description from the VAT code table. First throws if a
                // stored code is missing from ListaCodiciIva.
                itemiva.Descrizione = ListaCodiciIva.First(x => x.Codice == itemiva.CodiceIva).Descrizione;
            }
        }

        #endregion

        #region Conti
        /// <summary>
        /// Abilita il comando Aggiorna
        ///  - Riga conto non duplicata
        /// </summary>
        private bool AbilitaAggiornaContiCommand()
        {
            // Unlike the VAT check, both conditions must hold: the row is valid and no other row
            // in the structure has the same type and line number.
            bool ValoreCliForn = false;
            // Se la scheda non è vuota allora controllo
            if (ModelloContabileConti != null)
            {
                // controllo la validità della riga
                ValoreCliForn = ModelloContabileConti.IsValid;
                // Controllo duplicati nella lista
                ValoreCliForn = ValoreCliForn && !ContiDuplicato();
            }
            return ValoreCliForn;
        }

        /// <summary>
        /// Abilita il comando Cancella
        ///  - Id della riga selezionata
        /// </summary>
        private bool AbilitaCancellaContiCommand()
        {
            bool swEsiste = false;
            if (ModelloContabileConti != null)
            {
                if (ModelloContabileConti.Id != 0)
                    swEsiste = true;
                else
                    swEsiste = false;
            }
            return swEsiste;
        }

        /// <summary>
        /// Replaces the current structure's rows with copies of another structure's rows. If there
        /// is no other structure, it warns and stops. If there is exactly one, that structure is
        /// preselected. The dialog sets StrutturaImport, and a null value afterwards cancels the
        /// import before anything is deleted.
        /// </summary>
        internal void ImportaConti()
        {
            // Se c'è la struttura corrente faccio l'imporazione
            ListaStruttureImport = new ObservableCollection<Pianoconti>(ListaStrutture.Where(x => x.Id != IdStruttura));
            StrutturaImport = null;
            if (ListaStruttureImport.Count() == 0)
            {
                MessageBox.Show("Non esistono altre strutture", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }
            else
            if (ListaStruttureImport.Count() == 1)
                StrutturaImport = ListaStruttureImport.First();
            WPFModellicontabiliImport wPF = new WPFModellicontabiliImport(this);
            wPF.ShowDialog();
            if (StrutturaImport == null)
                return;
            // The current rows are deleted first. The loop below still reads the in-memory list,
            // which has not been reloaded yet, so the source rows remain available to copy.
            foreach (Modellicontabiliconti item in ItemCorrente.ListaConti.Where(x => x.IdPianoConti == IdStruttura))
            {
                provider.CancellaModelloConti(item.Id);
            }
            // Leggo l'elenco dei sottoconti della struttura corrente
            ObservableCollection<Pianoconti> sottoconti = GestorePianoConti.GetSottocontiPco(IdStruttura, null, "S", null);
            // A row is copied if it is not a general account, has no IdScheda, or points to a
            // sub-account that exists in the current structure. For example, a "G" row whose
            // IdScheda is not among the target's sub-accounts is dropped, while a "C" row is
            // always copied.
            foreach (Modellicontabiliconti itemc in ItemCorrente.ListaConti.Where(x => x.IdPianoConti == StrutturaImport.Id))
            {
                if (itemc.TipoConto != "G" || itemc.IdScheda.IsNullOrZero() || (itemc.TipoConto == "G" && sottoconti.FirstOrDefault(x => x.Id == itemc.IdScheda) != null))
                {
                    Modellicontabiliconti conto = new Modellicontabiliconti();
                    // The copy takes every property of the source row, then receives the target
                    // structure and Id 0 so that the save stores it as a new row.
                    GestioneDB.CopiaProprieta(itemc, conto);
                    conto.IdPianoConti = IdStruttura;
                    conto.Id = 0;
                    provider.AggiornaModelloConti(conto);
                }
            }
            // Reloads so the grid shows the imported rows.
            LeggiConti();
        }

        /// <summary>
        /// Prepares a new row in the editor without saving it. The template must be stored first,
        /// because the row needs the template's Id.
        /// </summary>
        internal void AggiungiConto()
        {
            string tiporigo = null;
            if (ItemCorrente.Id == 0)
                MessageBox.Show("Prima di aggiungere conto bisogna salvare il modello!");
            else
            {
                ModelloContabileConti = new Modellicontabiliconti();
                ModelloContabileConti.IdModellocontabili = ItemCorrente.Id;
                ModelloContabileConti.IdPianoConti = StrutturaCorrente.Id;
                // Chooses the default row type from the template type. A template type not listed
                // leaves tiporigo null, so TipoRigo is not set.
                switch (ItemCorrente.TipoModello)
                {
                    case "ML":
                    case "PP":
                    case "UT":
                    case "PE":
                    case "BC":
                    case "BA":
                        tiporigo = String.Empty;
                        break;
                    case "IC":
                    case "PF":
                    case "IN":
                    case "PSF":
                    case "ISC":
                        tiporigo = "CA";
                        break;
                    case "MI":
                    case "FS":
                        tiporigo = "CP";
                        break;
                }
                if (tiporigo != null)
                    ModelloContabileConti.TipoRigo = tiporigo;
                // The line number follows the last row of the same type, in list order, across all
                // structures. For example, existing CP rows with Rigo 1 and 2 give Rigo 3.
                if (ItemCorrente.ListaConti.Where(x => x.TipoRigo == tiporigo).Count() == 0)
                    ModelloContabileConti.Rigo = 1;
                else
                    ModelloContabileConti.Rigo = ItemCorrente.ListaConti.Where(x => x.TipoRigo == tiporigo).Last().Rigo + 1;
                // New rows default to a debit on a general account, the same codes used in
                // ListaSegno and by the seeded rows.
                ModelloContabileConti.Segno = "D";
                ModelloContabileConti.TipoConto = "G";
                UCG.cmbTipoRigo.Focus();
            }
        }

        /// <summary>
        /// A row type may appear only once per structure, except the empty type and CP, which may
        /// repeat. On a clash it shows a message and returns false.
        /// </summary>
        internal bool ctrTiporigo()
        {
            bool ret = true;
            if (ListaConti != null && ModelloContabileConti != null && ModelloContabileConti.TipoRigo != String.Empty
                && ModelloContabileConti.TipoRigo != "CP")
            {
                if (ListaConti.Where(x => x.TipoRigo == ModelloContabileConti.TipoRigo && x.Id != ModelloContabileConti.Id).Count() != 0)
                {
                    MessageBox.Show("Tipo rigo già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    ret = false;
                }
            }
            return ret;
        }

        /// <summary>
        /// Copies the id chosen in the editor into IdScheda. A customer or supplier account uses
        /// IdClifor and a general account uses IdConto, the reverse of the split done in
        /// PreparaConti.
        /// </summary>
        private void AggiornaConti()
        {
            if (ModelloContabileConti.TipoConto != "G")
                ModelloContabileConti.IdScheda = ModelloContabileConti.IdClifor;
            else
                ModelloContabileConti.IdScheda = ModelloContabileConti.IdConto;
            provider.AggiornaModelloConti(ModelloContabileConti);
            LeggiConti();
            // Clears the editor with a fresh row so the next change does not overwrite the row
            // just saved.
            ModelloContabileConti = new Modellicontabiliconti();
        }

        private void CancellaConti()
        {
            // PA and IV rows cannot be deleted, and this is checked before the confirmation is
            // asked.
            if (ModelloContabileConti.TipoRigo == "PA" || ModelloContabileConti.TipoRigo == "IV")
            {
                MessageBox.Show("Rigo non cancellabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaModelloConti(ModelloContabileConti.Id);
            LeggiConti();
        }

        /// <summary>
        /// Aggiorna la griglia dei conti
        /// </summary>
        internal void LeggiConti()
        {
            // An unsaved template (Id 0) keeps bridator in-memory rows.
            if (ItemCorrente.Id != 0)
                ItemCorrente.ListaConti = provider.GetModelloConti(ItemCorrente.Id);
            // Rebuilds ListaConti and its display fields from whatever list ItemCorrente now
            // holds.
            PreparaConti();
        }

        /// <summary>
        /// Filters the rows to StrutturaCorrente, loads the sub-accounts if none are loaded, and
        /// fills each row's display fields. It also copies IdScheda back into IdClifor or IdConto
        /// so the editor shows the stored choice.
        /// </summary>
        public void PreparaConti()
        {
            ListaConti = new ObservableCollection<Modellicontabiliconti>(ItemCorrente.ListaConti.Where(x => x.IdPianoConti == StrutturaCorrente.Id));
            if (ListaSottoconti == null || ListaSottoconti.Count() == 0)
            {
                // Uses a local copy so that IdStruttura itself is not changed when "Unico" is
                // selected.
                int idstruttura = IdStruttura;
                // Id 0 is the "Unico" entry and has no chart of bridator own, so the first real
                // structure supplies the sub-accounts. FirstOrDefault returns null if
                // ListaStrutture holds only "Unico", and reading .Id then throws.
                if(IdStruttura==0)
                    idstruttura = ListaStrutture.FirstOrDefault(x => x.Id != 0).Id;
                ListaSottoconti = GestorePianoConti.GetSottocontiPco(idstruttura, null, "S", null);
            }
            foreach (Modellicontabiliconti item in ListaConti)
            {
                // Rows of "Unico" get no structure code.
                if(item.IdPianoConti != 0)
                    item.Struttura = ListaStrutture.First(x => x.Id == item.IdPianoConti).Codice;
                // First throws if a row's TipoRigo is missing from ListaTipoRigo.
                item.DescrizioneTipoRigo = ListaTipoRigo.First(x => x.Codice == item.TipoRigo).Descrizione;
                if (!item.IdScheda.IsNullOrZero())
                {
                    // Any account type other than "G" is looked up among customers and suppliers.
                    // If the lookup finds nothing, the description stays as it was, but the id is
                    // still copied.
                    if (item.TipoConto != "G")
                    {
                        if (ListaClientiFornitori.FirstOrDefault(x => x.Id == item.IdScheda) != null)
                            item.DescrizioneConto = ListaClientiFornitori.First(x => x.Id == item.IdScheda).DescrizioneInterna;
                        item.IdClifor = item.IdScheda;
                    }
                    else
                    {
                        if (ListaSottoconti.FirstOrDefault(x => x.Id == item.IdScheda) != null)
                            item.DescrizioneConto = ListaSottoconti.First(x => x.Id == item.IdScheda).Descrizione;
                        item.IdConto = item.IdScheda;
                    }
                }
            }
            // Only turns the flag off; an empty grid leaves it as it was.
            if (ListaConti.Count() != 0)
                swEsistenzaConti = false;
        }

        /// <summary>
        /// Checks for another row in the current structure with the same TipoRigo and Rigo. For
        /// example, a new row (Id 0) with CP 2 clashes with a stored CP 2 row.
        /// </summary>
        public bool ContiDuplicato()
        {
            bool recordsduplicati = false;
            if (ListaConti != null && 
                ListaConti.Where(x => x.TipoRigo == ModelloContabileConti.TipoRigo && x.Rigo == ModelloContabileConti.Rigo && x.Id != ModelloContabileConti.Id).Count() > 0)
                recordsduplicati = true;
            return recordsduplicati;
        }

        /// <summary>
        /// Deletes every row of the structure in IdStruttura after confirmation, then moves
        /// IdStruttura to the first structure with a different Id. Because "Unico" is at index 0,
        /// IdStruttura 3 becomes 0. StrutturaCorrente is left unchanged.
        /// </summary>
        internal void CancellaStruttura()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            foreach (Modellicontabiliconti item in ItemCorrente.ListaConti.Where(x => x.IdPianoConti == IdStruttura))
            {
                provider.CancellaModelloConti(item.Id);
            }
            LeggiConti();
            IdStruttura = ListaStrutture.First(x => x.Id != IdStruttura).Id;   
        }
        
        /// <summary>
        /// Switching to a single structure removes the rows of every real structure once the user
        /// agrees. The method returns nothing, so the caller cannot tell whether the user declined.
        /// </summary>
        internal void StrutturaUnica()
        {
            if (ItemCorrente.ListaConti.Where(x => x.IdPianoConti != 0).Count() > 0)
            {
                if (MessageBox.Show("Esistono altre strutture, li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                {                 
                    return;
                }
                foreach (Modellicontabiliconti item in ItemCorrente.ListaConti.Where(x => x.IdPianoConti != 0))
                {
                    provider.CancellaModelloConti(item.Id);
                }                
                LeggiConti();
            }
        }

        /// <summary>
        /// The reverse of StrutturaUnica: it removes the rows stored under "Unico" (IdPianoConti 0)
        /// once the user agrees.
        /// </summary>
        internal void Strutture()
        {
            if (ItemCorrente.ListaConti.Where(x => x.IdPianoConti == 0).Count() > 0)
            {
                if (MessageBox.Show("Esiste struttura unica, la cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                {
                    return;
                }
                foreach (Modellicontabiliconti item in ItemCorrente.ListaConti.Where(x => x.IdPianoConti == 0))
                {
                    provider.CancellaModelloConti(item.Id);
                }
                LeggiConti();
            }
        }

        #endregion

        /// <summary>
        /// Property Changed
        /// </summary>
        /// <param name="propertyName"></param>
        protected void OnPropertyChanged(string propertyName)
        {
            // Raises the event only when there is at least one subscriber.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
