/*
 * Loads, edits and saves the settings record of whichever module the current user is in, and feeds
 * the combo-box lists that the settings views bind to. The constructor reads
 * InfoGlobali.ModuloUtente once and, per module code, fills the matching current record and its
 * option lists from DatiModuloProvider, then wires AggiornaCommand and sometimes EsciCommand.
 * Aggiorna switches on the same module code, so the two switches must list the same codes for a
 * record to be saved. Every piece of state lives on this one instance, which the views share as
 * data context. That includes the room-bill translation helpers, which work through LinguaPreconto
 * and ListaTraduzioni.
 */
using Controlli.Command;
using DatiModulo.Model;
using DatiModulo.DataAccess;

using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;

using Libreria;
using Libreria.GestioneTabelle;

using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using GestioneAnagrafica;


namespace DatiModulo.VVModel
{
    /// <summary>
    /// Change notifications go through the base class's OnPropertyChanged. Each property that
    /// raises one passes its own name, so WPF bindings on that name re-read the new value.
    /// </summary>
    public class DatiModuloVVM : ZENRELORModel
    {
        /// <summary>
        /// Stack of user controls handed to InfoPage.VediPage in IntestazionePreconto. This class
        /// never assigns it, so whoever creates the view model must set it before that method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private List<string> terminiaggiuntivi;
        /// <summary>
        /// Warehouse settings record, loaded for module codes 3 and 13. PasswordFido and the
        /// warehouse enable check read it.
        /// </summary>
        private Dgmagazzino itemcorrente;
        /// <summary>
        /// Accounting settings record, loaded only for module code 2 and checked by
        /// AbilitaAggiornaContabilitaCommand.
        /// </summary>
        private Dgcontabilita dgcontabilita;
        /// <summary>
        /// Hotel settings record, loaded for codes 6, 7 and 12 and saved by Aggiorna for all three.
        /// </summary>
        private Obvitix obvitixcorrente;
        /// <summary>
        /// Restaurant settings record, loaded and saved only alongside the hotel record for codes 6
        /// and 7.
        /// </summary>
        private Dgristo dgristocorrente;

        /// <summary>
        /// Save command, built in the constructor per module. Its can-execute test is the IsValid
        /// check for codes 2, 3 and 13, and plain true for the rest.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        /// <summary>
        /// Close command, created only for module codes 4, 5, 6 and 7. For other codes it stays
        /// null.
        /// </summary>
        public DelegateCommand EsciCommand { get; private set; }


        /// <summary>
        /// Extra terms list, filled in the constructor for codes 6/7 and reloaded by
        /// CaricaTerminiAggiuntivi. Each reload replaces the whole list, so the setter's
        /// notification is what makes the view show the new one.
        /// </summary>
        public List<string> TerminiAggiuntivi
        {
            get { return terminiaggiuntivi; }
            set
            {
                terminiaggiuntivi = value;
                OnPropertyChanged(nameof(TerminiAggiuntivi));
            }
        }

        public Dgmagazzino ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged(nameof(ItemCorrente));
            }
        }
        public Dgcontabilita DgContabilita
        {
            get
            {
                return dgcontabilita;
            }
            set
            {
                dgcontabilita = value;
                OnPropertyChanged(nameof(DgContabilita));
            }
        }
        public Obvitix ObviTixCorrente
        {
            get
            {
                return obvitixcorrente;
            }
            set
            {
                obvitixcorrente = value;
                OnPropertyChanged(nameof(ObviTixCorrente));
            }
        }
        public Dgristo DGRistoCorrente
        {
            get
            {
                return dgristocorrente;
            }
            set
            {
                dgristocorrente = value;
                OnPropertyChanged(nameof(DGRistoCorrente));
            }
        }
        /// <summary>
        /// These auto-properties raise no change notification. They are only assigned inside the
        /// constructor, so a later replacement would not reach bindings that already read them.
        /// </summary>
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<Tabelle> ListaTipoTotali { get; set; }
        public ObservableCollection<Tabelle> ListaDataRegistrazione { get; set; }
        public ObservableCollection<Tabelle> ListaQuadratura { get; set; }
        public ObservableCollection<Tabelle> ListaEsercizioData { get; set; }
        public ObservableCollection<Tabelle> ListaTipiVisualizzazionePlanning { get; set; }
        public ObservableCollection<Tabelle> ListaBloccoProtocolli { get; set; }
        public ObservableCollection<Tabelle> ListaStatiEventi { get; set; }
        public ObservableCollection<Tabelle> TipiCasse { get; set; }
        public ObservableCollection<Tabelle> TipiPO { get; set; }
        public ObservableCollection<Tabelle> ListaInterrogaPN { get; set; }
        public ObservableCollection<Tabelle> FocusPN { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCalcoloRR { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Pianoconti> ListaSchedeContabili { get; set; }
        public ObservableCollection<Tabelle> ListaArrotondamentoQuote { get; set; }
        public ObservableCollection<Tabelle> ListaQuoteAlienato { get; set; }
        public ObservableCollection<Tabelle> ListaLiquidazioneIva { get; set; }
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        public ObservableCollection<Tabelle> ListaCostoUltimo { get; set; }
        public ObservableCollection<Tabelle> ListaCUPA { get; set; }
        public ObservableCollection<Tabelle> ListaReferenti { get; set; }

        /// <summary>
        /// Payroll settings record for module code 4. The constructor swaps a null result for an
        /// empty Dgpaghe, so Aggiorna has an object to save.
        /// </summary>
        public Dgpaghe DGPagheCorrente
        {
            get
            {
                return dgpaghecorrente;
            }
            set
            {
                dgpaghecorrente = value;
                OnPropertyChanged(nameof(DGPagheCorrente));
            }
        }

        /// <summary>
        /// The setter raises no notification, so a new collection is not seen by existing bindings.
        /// It is assigned only in the constructor, for codes 4 and 5.
        /// </summary>
        public ObservableCollection<Presenzecodici> ListaPresenzecodici
        {
            get
            {
                return listapresenzecodici;
            }
            set
            {
                listapresenzecodici = value;
            }
        }

        /// <summary>
        /// Filled only for module code 4. Like ListaPresenzecodici, its setter does not notify.
        /// </summary>
        public ObservableCollection<Elementiretributivi> ListaElementiRetributivi
        {
            get
            {
                return listaelementiretributivi;
            }
            set
            {
                listaelementiretributivi = value;
            }
        }



        private Dgpaghe dgpaghecorrente;
        private ObservableCollection<Presenzecodici> listapresenzecodici;
        private ObservableCollection<Elementiretributivi> listaelementiretributivi;
        private ObservableCollection<Tabelle> listacolori;
        private ObservableCollection<Tabelle> listacoloriconvuoto;
        private ObservableCollection<Tabelle> listatipiraggruppamentoconto;
        private ObservableCollection<Ctrhotel> listalistini;
        private ObservableCollection<Servizi> listaarrangiamenti;
        private ObservableCollection<Tabelle> listatipiimpegno;
        private ObservableCollection<Canali> listacanali;
        private ObservableCollection<Canali> listacanaliristorante;
        private ObservableCollection<Reparti> listareparti;
        private ObservableCollection<Tabelle> listaentita;
        private ObservableCollection<Servizi> listaservizi;
        /// <summary>
        /// Data access object passed in from outside. Every load and save of the module records
        /// goes through it, except the translation calls.
        /// </summary>
        private DatiModuloProvider provider;
        private ObservableCollection<Tabelle> tipivisualtableau;
        private ObservableCollection<Tabelle> listatipipolitiche;
        /// <summary>
        /// Language chosen for the room-bill captions. It is null or has Id 0 when nothing usable
        /// is picked, and SelezioneLingua then does nothing.
        /// </summary>
        private Lingue linguapreconto;
        private ObservableCollection<Lingue> listalingue;
        /// <summary>
        /// The twelve caption rows built by SelezioneLingua. AggiornaTraduzioni maps them back into
        /// an array by Id.
        /// </summary>
        private ObservableCollection<Traduzioni> listatraduzioni;
        private Dgpresenze dgpresenzecorrente;
        private ObservableCollection<Tabelle> listaterminalipresenze;
        private ObservableCollection<Tabelle> listatipiesportazioni;

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged(nameof(ListaColori));
            }
        }
        /// <summary>
        /// Copy of ListaColori with a blank first entry (Id 0), for fields where no colour may be
        /// chosen. Because it is a separate collection, ListaColori keeps no blank row.
        /// </summary>
        public ObservableCollection<Tabelle> ListaColoriConVuoto
        {
            get { return listacoloriconvuoto; }
            set
            {
                listacoloriconvuoto = value;
                OnPropertyChanged(nameof(ListaColoriConVuoto));
            }
        }
        public ObservableCollection<Tabelle> ListaTipiRaggruppamentoConto
        {
            get { return listatipiraggruppamentoconto; }
            set
            {
                listatipiraggruppamentoconto = value;
                OnPropertyChanged(nameof(ListaTipiRaggruppamentoConto));
            }
        }
        public ObservableCollection<Ctrhotel> ListaListini
        {
            get { return listalistini; }
            set
            {
                listalistini = value;
                OnPropertyChanged(nameof(ListaListini));
            }
        }
        public ObservableCollection<Servizi> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set
            {
                listaarrangiamenti = value;
                OnPropertyChanged(nameof(ListaArrangiamenti));
            }
        }
        public ObservableCollection<Tabelle> ListaTipiImpegno
        {
            get { return listatipiimpegno; }
            set
            {
                listatipiimpegno = value;
                OnPropertyChanged(nameof(ListaTipiImpegno));
            }
        }
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                OnPropertyChanged(nameof(ListaCanali));
            }
        }
        public ObservableCollection<Canali> ListaCanaliRistorante
        {
            get { return listacanaliristorante; }
            set
            {
                listacanaliristorante = value;
                OnPropertyChanged(nameof(ListaCanaliRistorante));
            }
        }
        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged(nameof(ListaReparti));
            }
        }
        public ObservableCollection<Tabelle> ListaEntita
        {
            get { return listaentita; }
            set
            {
                listaentita = value;
                OnPropertyChanged(nameof(ListaEntita));
            }

        }
        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged(nameof(ListaServizi));
            }
        }
        /// <summary>
        /// The setter does not notify, and the property is assigned only in the constructor for
        /// module code 12.
        /// </summary>
        public ObservableCollection<Tabelle> TipiVisualTableau
        {
            get
            {
                return tipivisualtableau;
            }
            set
            {
                tipivisualtableau = value;
            }
        }
        public ObservableCollection<Tabelle> ListaTipiPolitiche
        {
            get
            {
                return listatipipolitiche;
            }
            set
            {
                listatipipolitiche = value;
                OnPropertyChanged(nameof(ListaTipiPolitiche));
            }
        }
        /// <summary>
        /// Raises a notification on every assignment. Nulling it in IntestazionePreconto and
        /// CancellaTraduzioni therefore clears the selection in the view.
        /// </summary>
        public Lingue LinguaPreconto
        {
            get
            {
                return linguapreconto;
            }
            set
            {
                linguapreconto = value;
                OnPropertyChanged(nameof(LinguaPreconto));
            }
        }

        public ObservableCollection<Lingue> ListaLingue
        {
            get
            {
                return listalingue;
            }
            set
            {
                listalingue = value;
                OnPropertyChanged(nameof(ListaLingue));
            }
        }
        public ObservableCollection<Traduzioni> ListaTraduzioni
        {
            get
            {
                return listatraduzioni;
            }
            set
            {
                listatraduzioni = value;
                OnPropertyChanged(nameof(ListaTraduzioni));
            }
        }
        
        public Dgpresenze DGPresenzeCorrente
        {
            get
            {
                return dgpresenzecorrente;
            }
            set
            {
                dgpresenzecorrente = value;
                OnPropertyChanged(nameof(DGPresenzeCorrente));
            }
        }

        public ObservableCollection<Tabelle> ListaTerminaliPresenze
        {
            get
            {
                return listaterminalipresenze;
            }
            set
            {
                listaterminalipresenze = value;
                OnPropertyChanged(nameof(ListaTerminaliPresenze));
            }
        }

        public ObservableCollection<Tabelle> ListaTipiEsportazioni
        {
            get
            {
                return listatipiesportazioni;
            }
            set
            {
                listatipiesportazioni = value;
                OnPropertyChanged(nameof(ListaTipiEsportazioni));
            }
        }



        /// <summary>
        /// The provider must be stored before the switch, since each case loads through
        /// this.provider.
        /// </summary>
        public DatiModuloVVM(DatiModuloProvider provider)
        {
            this.provider = provider;

            // The module code chosen here decides which properties are filled. Properties that
            // belong to other modules stay null, and the view for each module must bind only to
            // bridator own data. If the code is not listed, AggiornaCommand stays null.
            switch (InfoGlobali.ModuloUtente)
            {
                case 2:
                    this.DgContabilita = this.provider.GetDatiModuloContabilita();
                    // Only causals with no IVA register are kept. For example, one whose
                    // RegistroIVA is "V" is dropped, while one with null or "" stays.
                    this.ListaCausali = new ObservableCollection<Causalicontabili>(ArchiviProvider.GetCausali(true).Where(x => string.IsNullOrEmpty(x.RegistroIVA)));
                    int? value = null;
                    this.ListaSchedeContabili = GestorePianoConti.GetSottocontiPco(value, null, "S");

                    // Each Tabelle pairs the code that gets stored in the settings record with the
                    // text shown in the list. Changing a Codice here changes the value saved.
                    this.ListaInterrogaPN = new ObservableCollection<Tabelle>();
                    this.ListaInterrogaPN.Add(new Tabelle() { Codice = "PN", Descrizione = "Interrogazione" });
                    this.ListaInterrogaPN.Add(new Tabelle() { Codice = "EC", Descrizione = "Estratto conto" });

                    this.FocusPN = new ObservableCollection<Tabelle>();
                    this.FocusPN.Add(new Tabelle() { Codice = "DR", Descrizione = "Data registrazione" });
                    this.FocusPN.Add(new Tabelle() { Codice = "CA", Descrizione = "Causale" });

                    this.ListaTipoTotali = new ObservableCollection<Tabelle>();
                    this.ListaTipoTotali.Add(new Tabelle() { Codice = "P", Descrizione = "Totali del periodo" });
                    this.ListaTipoTotali.Add(new Tabelle() { Codice = "A", Descrizione = "Totali annuali" });
                    this.ListaTipoTotali.Add(new Tabelle() { Codice = "E", Descrizione = "Totali periodo/annuali" });

                    this.ListaDataRegistrazione = new ObservableCollection<Tabelle>();
                    this.ListaDataRegistrazione.Add(new Tabelle() { Codice = "S", Descrizione = "Data di sistema" });
                    this.ListaDataRegistrazione.Add(new Tabelle() { Codice = "R", Descrizione = "Data ultima registrazione" });

                    this.ListaQuadratura = new ObservableCollection<Tabelle>();
                    this.ListaQuadratura.Add(new Tabelle() { Codice = "A", Descrizione = "Solo avviso" });
                    this.ListaQuadratura.Add(new Tabelle() { Codice = "B", Descrizione = "Bloccante" });

                    this.ListaEsercizioData = new ObservableCollection<Tabelle>();
                    // The first option carries a null Codice. Picking it stores null in the bound
                    // field, which also matches a record whose field was never set.
                    this.ListaEsercizioData.Add(new Tabelle() { Codice = null, Descrizione = "Nessun controllo" });
                    this.ListaEsercizioData.Add(new Tabelle() { Codice = "S", Descrizione = "Solo avviso" });
                    this.ListaEsercizioData.Add(new Tabelle() { Codice = "B", Descrizione = "Bloccante" });

                    this.ListaTipoCalcoloRR = new ObservableCollection<Tabelle>();
                    this.ListaTipoCalcoloRR.Add(new Tabelle() { Codice = "M", Descrizione = "Mesi" });
                    this.ListaTipoCalcoloRR.Add(new Tabelle() { Codice = "G", Descrizione = "Giorni" });

                    this.ListaArrotondamentoQuote = new ObservableCollection<Tabelle>();
                    this.ListaArrotondamentoQuote.Add(new Tabelle() { Codice = null, Descrizione = "Nessun arrotondamento" });
                    this.ListaArrotondamentoQuote.Add(new Tabelle() { Codice = "D", Descrizione = "0.1" });
                    this.ListaArrotondamentoQuote.Add(new Tabelle() { Codice = "C", Descrizione = "0.01" });

                    this.ListaQuoteAlienato = new ObservableCollection<Tabelle>();
                    this.ListaQuoteAlienato.Add(new Tabelle() { Codice = null, Descrizione = "Mai" });
                    this.ListaQuoteAlienato.Add(new Tabelle() { Codice = "S", Descrizione = "Sempre" });
                    this.ListaQuoteAlienato.Add(new Tabelle() { Codice = "G", Descrizione = "Solo giorni utilizzo" });

                    this.ListaLiquidazioneIva = new ObservableCollection<Tabelle>();
                    this.ListaLiquidazioneIva.Add(new Tabelle() { Codice = null, Descrizione = "Nessuna stampa" });
                    this.ListaLiquidazioneIva.Add(new Tabelle() { Codice = "V", Descrizione = "Registro vendite" });
                    this.ListaLiquidazioneIva.Add(new Tabelle() { Codice = "C", Descrizione = "Registro corrispettivi" });
                    this.ListaLiquidazioneIva.Add(new Tabelle() { Codice = "L", Descrizione = "Registro Liquidazione IVA" });

                    this.ListaBloccoProtocolli = new ObservableCollection<Tabelle>();
                    this.ListaBloccoProtocolli.Add(new Tabelle() { Codice = null, Descrizione = "Nessun controllo" });
                    this.ListaBloccoProtocolli.Add(new Tabelle() { Codice = "A", Descrizione = "Solo avviso" });
                    this.ListaBloccoProtocolli.Add(new Tabelle() { Codice = "B", Descrizione = "Avviso bloccante" });

                    // Save is enabled only while DgContabilita exists and reports IsValid. If the
                    // provider returned null, the button stays disabled.
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => this.AbilitaAggiornaContabilitaCommand());
                    break;
                case 3:
                case 13:
                    // Codes 3 and 13 share the warehouse record and the same save path in
                    // Aggiorna.
                    this.ItemCorrente = this.provider.GetDatiModuloMagazzino();
                    this.ListaCostoUltimo = new ObservableCollection<Tabelle>();
                    this.ListaCostoUltimo.Add(new Tabelle() { Codice = "U", Descrizione = "Costo ultimo" });
                    this.ListaCostoUltimo.Add(new Tabelle() { Codice = "R", Descrizione = "Ricavo minimo" });
                    this.ListaCostoUltimo.Add(new Tabelle() { Codice = "C", Descrizione = "Costo medio ponderato" });

                    // The first referent option has a null code and the others are "R", "T" and
                    // "RT". A combined choice is stored as one two-letter code, not as two flags.
                    this.ListaReferenti = new ObservableCollection<Tabelle>();
                    this.ListaReferenti.Add(new Tabelle() { Codice = null, Descrizione = "Nessuna stampa" });
                    this.ListaReferenti.Add(new Tabelle() { Codice = "R", Descrizione = "Solo ragione sociale" });
                    this.ListaReferenti.Add(new Tabelle() { Codice = "T", Descrizione = "Solo telefono" });
                    this.ListaReferenti.Add(new Tabelle() { Codice = "RT", Descrizione = "Ragione sociale e telefono" });

                    this.ListaCUPA = new ObservableCollection<Tabelle>();
                    this.ListaCUPA.Add(new Tabelle() { Codice = "CU", Descrizione = "Costo ultimo" });
                    this.ListaCUPA.Add(new Tabelle() { Codice = "PA", Descrizione = "Prezzo articolo" });

                    // The same provider call fills ListaCodiciIva for codes 6/7, so both modules
                    // pick from one VAT code list.
                    this.ListaCodiciIva = this.provider.GetCodiciIva();

                    this.ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();

                    // Enabled only when ItemCorrente is non-null and IsValid, through
                    // AbilitaAggiornaCommand.
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => this.AbilitaAggiornaCommand());                
                    break;
                case 4:
                    // A missing payroll record becomes a fresh Dgpaghe. Saving then sends that new
                    // object to AggiornaDGPaghe.
                    this.DGPagheCorrente = this.provider.GetDgPaghe();
                    if(this.DGPagheCorrente == null)
                        this.DGPagheCorrente = new Dgpaghe();
                    this.ListaPresenzecodici = provider.GetCaricaPresenzecodici();
                    this.ListaElementiRetributivi = provider.GetCaricaElementiRetributivi();
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => true);
                    this.EsciCommand = new DelegateCommand(o => this.Esci(), o => true);
                    break;
                case 5:

                    this.ListaPresenzecodici = provider.GetCaricaPresenzecodici();
                    this.ListaTerminaliPresenze = provider.GetPresenzeAcquisizioneTimbrature();
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => true);
                    this.EsciCommand = new DelegateCommand(o => this.Esci(), o => true);

                    // The first export type has no Codice and an empty description, so the list
                    // offers a blank choice ahead of the named formats.
                    ListaTipiEsportazioni = new ObservableCollection<Tabelle>();
                    ListaTipiEsportazioni.Add(new Tabelle() {Descrizione=""});
                    ListaTipiEsportazioni.Add(new Tabelle() { Codice = "CSSBADGE", Descrizione= "CSSBADGE" });
                    ListaTipiEsportazioni.Add(new Tabelle() { Codice = "DNRBADGE", Descrizione = "DNRBADGE" });
                    ListaTipiEsportazioni.Add(new Tabelle() { Codice = "JOB", Descrizione = "JOB" });
                    ListaTipiEsportazioni.Add(new Tabelle() { Codice = "OSRA", Descrizione = "OSRA" });
                    ListaTipiEsportazioni.Add(new Tabelle() { Codice = "ZUCCTRRIPW", Descrizione = "ZUCCHETTITRRIPW" });

                    // When there is no attendance record, a new one is made with TipoEsportazione
                    // set to an empty string rather than left unset.
                    this.DGPresenzeCorrente = this.provider.GetDgPresenze();
                    if(this.DGPresenzeCorrente == null)
                    {
                        this.DGPresenzeCorrente = new Dgpresenze();
                        this.DGPresenzeCorrente.TipoEsportazione = string.Empty;
                    }

                    break;
                case 6:
                case 7:
                    // Colours are loaded once, and ListaColoriConVuoto is derived from them on the
                    // next two lines, so the colour load must come first.
                    this.ListaColori = this.provider.GetCaricaColoriZENRELOR();
                    this.ListaColoriConVuoto = new ObservableCollection<Tabelle>(this.ListaColori);
                    this.ListaColoriConVuoto.Insert(0, new Tabelle() { Id = 0, Descrizione = "" });                
                    // ObviTixCorrente is dereferenced further down to default
                    // TipoVisualizzazionePlanning. The provider must therefore return a record
                    // here for the hotel codes.
                    ObviTixCorrente = this.provider.GetDatiModuloHotel();
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => true);
                    this.EsciCommand = new DelegateCommand(o => this.Esci(), o => true);
                    this.ListaListini = this.provider.GetListiniHotel();
                    this.ListaArrangiamenti = this.provider.GetArrangiamenti();
                    // The same provider method is filtered by a one-letter argument: "C" fills the
                    // channel list and "R" fills the restaurant channel list.
                    this.ListaCanali = this.provider.GetCanali("C");
                    this.ListaCanaliRistorante = this.provider.GetCanali("R");
                    this.ListaCodiciIva = this.provider.GetCodiciIva();
                    this.ListaTipiImpegno = new ObservableCollection<Tabelle>();
                    this.ListaTipiImpegno.Add(new Tabelle() { Codice = "C", Descrizione = "CAMERE" });
                    this.ListaTipiImpegno.Add(new Tabelle() { Codice = "T", Descrizione = "TIPOLOGIE" });
                    this.ListaTipiRaggruppamentoConto = new ObservableCollection<Tabelle>();
                    this.ListaTipiRaggruppamentoConto.Add(new Tabelle() { Codice = "D", Descrizione = "DETTAGLIO SERVIZI" });
                    this.ListaTipiRaggruppamentoConto.Add(new Tabelle() { Codice = "S", Descrizione = "SINTETICO PER REPARTO" });
                    this.ListaTipiVisualizzazionePlanning = new ObservableCollection<Tabelle>();
                    // Planning display options are keyed by Id (0, 1, 2), not by Codice. So the
                    // bound field holds the number.
                    this.ListaTipiVisualizzazionePlanning.Add(new Tabelle() { Id = 0, Descrizione = "Rombi" });
                    this.ListaTipiVisualizzazionePlanning.Add(new Tabelle() { Id = 1, Descrizione = "Casella Piena" });
                    this.ListaTipiVisualizzazionePlanning.Add(new Tabelle() { Id = 2, Descrizione = "Mezza Casella" });
                    // A record with no planning display type gets 0, which selects the first
                    // option, "Rombi".
                    if (!ObviTixCorrente.TipoVisualizzazionePlanning.HasValue)
                        ObviTixCorrente.TipoVisualizzazionePlanning = 0;
                    this.ListaServizi = this.provider.CaricaServizi();
                    this.ListaReparti = this.provider.CaricaReparti();
                    // A null restaurant record is replaced by a new Dgristo, because Aggiorna
                    // passes DGRistoCorrente to AggiornaDGRisto for codes 6/7.
                    DGRistoCorrente = this.provider.CaricaiDatiModuloRisto();
                    if (this.DGRistoCorrente == null)
                        DGRistoCorrente = new Dgristo();
                    this.ListaEntita = this.provider.CaricaEntitaAddebito();
                    this.ListaTipiPolitiche = this.provider.GetPolitiche();
                    // Payment options are identified by Id 1 to 3. The bound field stores that
                    // number.
                    this.TipiPO = new ObservableCollection<Tabelle>()
                    {
                        new Tabelle()
                        {
                            Id=1,
                            Descrizione="NEXI"
                        },
                        new Tabelle()
                        {
                            Id=2,
                            Descrizione="HotelPay"
                        },
                        new Tabelle()
                        {
                            Id=3,
                            Descrizione="GESTPAY"
                        }

                    };
                    this.TerminiAggiuntivi = provider.GetTerminiAggiuntivi();

                    // Languages are copied into a collection and then rebuilt sorted by
                    // Descrizione, for example "Francese" before "Inglese". The second assignment
                    // replaces the first and raises another notification.
                    this.ListaLingue = new ObservableCollection<Lingue>(RicercaComuneProvider.GetLingue());
                    this.ListaLingue = new ObservableCollection<Lingue>(this.ListaLingue.OrderBy(x => x.Descrizione));
                    // Starts with no language picked, so no translations load until the user
                    // chooses one.
                    LinguaPreconto = null;

                    // Table 159 is read ordered by Codice, with ValoreNullo.Nessuno passed as
                    // given.
                    TipiCasse = GestoreTabelle.GetTabelle(159, OrdineTabelle.Codice, ValoreNullo.Nessuno);

                    break;
                // Code 12 loads the hotel record without the planning default applied for 6/7, and
                // creates no EsciCommand.
                case 12:
                    this.AggiornaCommand = new DelegateCommand(o => this.Aggiorna(), o => true);
                    this.ObviTixCorrente = this.provider.GetDatiModuloHotel();
                    this.TipiVisualTableau = new ObservableCollection<Tabelle>();
                    this.TipiVisualTableau.Add(new Tabelle() { Id = 1, Descrizione = "Tipo Evento" });
                    this.TipiVisualTableau.Add(new Tabelle() { Id = 2, Descrizione = "Anagrafica Referenti" });
                    this.ListaStatiEventi = provider.GetListaStatiEventi();
                    this.ListaServizi = this.provider.CaricaServizi();
                    break;
            }
        }

        

        /// <summary>
        /// Can-execute test for the warehouse save. A missing record counts as invalid, so the
        /// command is disabled until ItemCorrente is set and valid.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            if (this.ItemCorrente != null)
                return this.ItemCorrente.IsValid;
            else
                return false;
        }
        /// <summary>
        /// Same pattern as the warehouse check, applied to the accounting record for module code 2.
        /// </summary>
        private bool AbilitaAggiornaContabilitaCommand()
        {
            if (this.DgContabilita != null)
                return this.DgContabilita.IsValid;
            else
                return false;
        }
        /// <summary>
        /// Raises a change notification for ItemCorrente without replacing it, so bindings re-read
        /// the same object.
        /// </summary>
        private void AggiornaStato()
        {
            this.OnPropertyChanged(nameof(ItemCorrente));
        }
        /// <summary>
        /// Saves the current module's record through the provider, choosing the branch with the
        /// same module code as the constructor. Codes with no case here save nothing.
        /// </summary>
        public void Aggiorna()
        {
            
            switch (InfoGlobali.ModuloUtente)
            {
                case 2:
                    // A false result from the provider ends the method at once. Since no step
                    // follows the switch, this ends the save the same way break would.
                    if(!provider.AggiornaDGContabilita(DgContabilita))
                        return;
                    break;
                case 3:
                case 13:
                    if(!provider.AggiornaDGMagazzino(ItemCorrente))
                        return;
                    break;
                case 4:
                    this.provider.AggiornaDGPaghe(this.DGPagheCorrente);
                    break;
                case 5:
                    this.provider.AggiornaDGPresenze(this.DGPresenzeCorrente);
                    break;
                case 6:
                case 7:
                    // The hotel record needs a number of bill detail rows. If it is null or 0, the
                    // user is warned and the value is set to 27, but nothing is saved on this
                    // call. For example, ContoNumeroRighe = 0 shows the message and becomes 27,
                    // and a second save then stores 27.
                    if (FunzioniNumeriche.IsNullOrZero<int?>(ObviTixCorrente.ContoNumeroRighe))
                    {
                        MessageBox.Show("Attenzione il numero di righe dettaglio non può essere vuoto", InfoGlobali.TitoloMessaggio);
                        ObviTixCorrente.ContoNumeroRighe = 27;
                        return;
                    }
                    else
                    {
                        // The hotel record is saved first, then the restaurant record. Both
                        // provider calls run on each valid save for codes 6/7.
                        this.provider.AggiornaObviTix(this.ObviTixCorrente);
                        this.provider.AggiornaDGRisto(this.DGRistoCorrente);
                    }

                    break;
                case 12:

                    // Code 12 saves only the hotel record and runs no row-count check.
                    this.provider.AggiornaObviTix(this.ObviTixCorrente);

                    break;
            }

        }

        /// <summary>
        /// Sends the whole current TerminiAggiuntivi list to the provider. CaricaTerminiAggiuntivi
        /// can then reload what was stored.
        /// </summary>
        internal void AggiornaTermini()
        {
            this.provider.SalvaTerminiAggintivi(TerminiAggiuntivi);
        }

        /// <summary>
        /// Reloads the extra terms from the provider and replaces the list through the notifying
        /// setter.
        /// </summary>
        internal void CaricaTerminiAggiuntivi()
        {
            TerminiAggiuntivi = provider.GetTerminiAggiuntivi();
        }

        /// <summary>
        /// Closes the page registered under the key "DatiModulo" through InfoGlobali.
        /// </summary>
        public void Esci()
        {
            InfoGlobali.ChiudiPagina("DatiModulo");
        }

        /// <summary>
        /// Opens a password-change dialog that starts from the warehouse record's current password.
        /// ItemCorrente must be loaded, which only codes 3/13 do.
        /// </summary>
        internal void PasswordFido()
        {
            WPFCambioPassword win = new WPFCambioPassword(ItemCorrente.PasswordFido);
            // GetValueOrDefault turns a null dialog result into false, so only a confirmed dialog
            // changes the password. The change stays in memory until Aggiorna saves the record.
            if (win.ShowDialog().GetValueOrDefault())
                ItemCorrente.PasswordFido = win.Password;

            

        }

        /// <summary>
        /// Clears the language before showing the caption page, so the page opens with no language
        /// and no stale rows from a previous visit.
        /// </summary>
        internal void IntestazionePreconto()
        {
            LinguaPreconto = null;
            // The page is pushed onto ListaUC with this instance, so the caption view shares
            // LinguaPreconto and ListaTraduzioni with the rest of the settings.
            InfoPage.VediPage<UCDatiModuloDGPreconto>(ListaUC, this);

        }

        /// <summary>
        /// Builds the twelve editable caption rows for the chosen language from the stored
        /// translations.
        /// </summary>
        internal void SelezioneLingua()
        {
            // Nothing is loaded when no language is picked or when the picked entry has Id 0.
            if (LinguaPreconto == null || LinguaPreconto.Id == 0)
                return;
            // The returned array must hold at least 12 entries, since indexes 0 to 11 are read
            // below. A shorter array throws IndexOutOfRangeException.
            string[] ret = GestioneAnagraficaProvider.GetTraduzioniPreconto(LinguaPreconto.Codice);
            ListaTraduzioni = new ObservableCollection<Traduzioni>();
            // Row Ids run 1 to 12, each reading ret[Id - 1]. For example, Id 7, "TASSA DI
            // SOGGIORNO", takes ret[6]. This is the layout AggiornaTraduzioni writes back.
            ListaTraduzioni.Add(new Traduzioni() { Id=1, Intestazione= "CAMERA", Descrizione=ret[0]});
            ListaTraduzioni.Add(new Traduzioni() { Id = 2, Intestazione = "PAX/GRAT.", Descrizione = ret[1] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 3, Intestazione = "DATA ARRIVO", Descrizione = ret[2] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 4, Intestazione = "DATA PARTENZA", Descrizione = ret[3] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 5, Intestazione = "NATURA QUALITA' E QUANTITA' DEI BENI E DEI SERVIZI", Descrizione = ret[4] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 6, Intestazione = "IMPORTO", Descrizione = ret[5] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 7, Intestazione = "TASSA DI SOGGIORNO", Descrizione = ret[6] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 8, Intestazione = "TOTALE COMPLESSIVO", Descrizione = ret[7] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 9, Intestazione = "SCONTO", Descrizione = ret[8] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 10, Intestazione = "ACCONTO", Descrizione = ret[9] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 11, Intestazione = "CAPARRA/DEPOSITO", Descrizione = ret[10] });
            ListaTraduzioni.Add(new Traduzioni() { Id = 12, Intestazione = "TOTALE DA INCASSARE", Descrizione = ret[11] });

        }

        /// <summary>
        /// Collects the edited caption rows into a 12-slot array and stores it for the selected
        /// language.
        /// </summary>
        internal void AggiornaTraduzioni()
        {
            string[] ret = new string[12];
            foreach (Traduzioni item in ListaTraduzioni)
            {
                // Each caption's Id, from 1 to 12, picks bridator slot in the array, so slot = Id - 1
                // (Id 1 goes to index 0, Id 12 to index 11). An Id outside 1..12 throws
                // IndexOutOfRangeException, and a slot with no matching row is saved as null.
                ret[item.Id-1]=item.Descrizione;
            }
            
             // LinguaPreconto must be selected here, since its Codice decides which language's
             // translations are overwritten.
             GestioneAnagraficaProvider.PutTraduzioniPreconto(LinguaPreconto.Codice, ret);

        }

        /// <summary>
        /// Deletes the stored translations of the selected language after the user confirms. It
        /// then clears the selection and the rows.
        /// </summary>
        internal void CancellaTraduzioni()
        {
            // No is the default button, and only a No answer stops the delete.
            if(MessageBox.Show("Confermi la cancellazione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return; 
            // The delete is keyed by LinguaPreconto.Codice, so a language must be selected before
            // this runs.
            GestioneAnagraficaProvider.CancellaTraduzioniPreconto(LinguaPreconto.Codice);
            // Clearing the language and replacing the rows with an empty collection leaves the
            // view showing nothing. The user must pick a language again to keep editing.
            LinguaPreconto = null;
            ListaTraduzioni = new ObservableCollection<Traduzioni>();

        }




    }
}
