/*
 * Keeps the state of the BilancioCEE screens in one WPF view model: the company and its year and
 * period, taxonomy and prospectus tables, bookmarks, totals, and the user controls that display
 * them. The constructor fills the lookup lists from BilancioCEEProvider and from shared archive
 * providers, builds fixed code tables in memory, then calls ImpostaAzienda to load the company
 * identified by InfoGlobali.IdAziendaCorrente. Setting Esercizio to a nonzero year recomputes
 * DataInizio and DataFine through CalcoloPeriodo. For that reason the company load assigns
 * TipoBilancio and AttivitaCorrente before the year. Most properties raise PropertyChanged through
 * OnPropertyChanged, but the plain auto-properties raise nothing when they are replaced.
 */
using Controlli.Command;
using BilancioCEE.DataAccess;
using System.ComponentModel;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using BilancioCEE.Model;
using Libreria;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using LibreriaContabilita;
using static BilancioCEE.VVModel.BilancioCEEVVM;
using LibreriaContabilita.DataAccess;
using Libreria.GestioneTabelle;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.PianoConti;
using System.IO;
using System;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Proprietà di INotifyPropertyChanged
        /// </summary>
        public event PropertyChangedEventHandler? PropertyChanged;

        /// <summary>
        /// Set once by the constructor and used for every company, taxonomy, prospectus and
        /// bookmark read in this class. Inside the constructor, the parameter and this field refer
        /// to the same object.
        /// </summary>
        private BilancioCEEProvider provider;
        /// <summary>
        /// The private setters mean only code inside BilancioCEEVVM can assign these commands.
        /// Until then they are null, and a control bound to them has no command to run.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        /// <summary>
        /// DgContabilita is filled once by the constructor, and AziendaCorrente is replaced by
        /// ImpostaAzienda. Neither raises PropertyChanged when replaced, so a binding keeps the
        /// value it last read.
        /// </summary>
        public Dgcontabilita? DgContabilita { get; set; }
        public Model.Aziende? AziendaCorrente { get; set; }

        private int esercizio;
        public int Esercizio
        {
            get { return esercizio; }
            // The field is stored and announced before CalcoloPeriodo runs, because CalcoloPeriodo
            // reads the year back through this property's getter.
            set
            {
                esercizio = value;
                // The property names passed to OnPropertyChanged are string literals throughout
                // the class. Renaming a property without changing its string silently stops its
                // bindings from updating.
                OnPropertyChanged("Esercizio");
                // A year of 0 is still stored and announced, but it skips the period calculation.
                // DataInizio and DataFine then keep whatever values they had before.
                if (value != 0)
                    CalcoloPeriodo();
            }
        }

        private DateTime datainizio;
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime datafine;
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        private string tipobilancio;
        public string TipoBilancio
        {
            get { return tipobilancio; }
            set { tipobilancio = value; OnPropertyChanged("TipoBilancio"); }
        }

        private bool swcalcolo;
        public bool swCalcolo
        {
            get { return swcalcolo; }
            set { swcalcolo = value; OnPropertyChanged("swCalcolo"); }
        }

        /// <summary>
        /// The stack is created empty together with the instance, so pushing never meets null. Pop
        /// or Peek on the empty stack throws InvalidOperationException.
        /// </summary>
        public Stack<UserControl> ListaUC = new();

        /// <summary>
        /// Each screen-control field starts null and holds an instance only after one is assigned,
        /// so any reader has to test for null first.
        /// </summary>
        public UCBilancioCEETassomonie? UCBLTS = null;

        public UCBilancioCEE? UCBL = null;

        public UCBilancioCEETassomonieNI? UCBLTSNI = null;

        public UCBilancioCEETassomonieNIModifica? UCBLTSNIM = null;

        public UCBilancioCEEProfili? UCBLPR = null;

        public UCBilancioCEENotaIntegrativa? UCBLNI = null;

        public UCBilancioCEEDocumenti? UCBLDO = null;

        private int numerotabcontrol;
        public int NumeroTabControl
        {
            get { return numerotabcontrol; }
            set { numerotabcontrol = value; OnPropertyChanged("NumeroTabControl"); }
        }

        private int numerotabcontrolpatrimoniale;
        public int NumeroTabControlPatrimoniale
        {
            get { return numerotabcontrolpatrimoniale; }
            set { numerotabcontrolpatrimoniale = value; OnPropertyChanged("NumeroTabControlPatrimoniale"); }
        }

        private ObservableCollection<BilancioSezione>? listasezione;
        public ObservableCollection<BilancioSezione>? ListaSezione
        {
            get { return listasezione; }
            set { listasezione = value; OnPropertyChanged("ListaSezione"); }
        }

        private ObservableCollection<ASezione>? elencosezione;
        public ObservableCollection<ASezione>? ElencoSezione
        {
            get { return elencosezione; }
            set { elencosezione = value; OnPropertyChanged("ElencoSezione"); }
        }

        private Ceebilancio? bilanciocorrente;
        public Ceebilancio? BilancioCorrente
        {
            get { return bilanciocorrente; }
            set { bilanciocorrente = value; OnPropertyChanged("BilancioCorrente"); }
        }

        private Ceebilanciovalori? sezionerigo;
        public Ceebilanciovalori? SezioneRigo
        {
            get { return sezionerigo; }
            set { sezionerigo = value; OnPropertyChanged("SezioneRigo"); }
        }

        private Tassonomiabilanci? tassonomia;

        public Tassonomiabilanci? Tassonomia
        {
            get { return tassonomia; }
            set { tassonomia = value; OnPropertyChanged("Tassonomia"); }
        }

        private string? sezionebilancio;
        public string? SezioneBilancio
        {
            get { return sezionebilancio; }
            set { sezionebilancio = value; OnPropertyChanged("SezioneBilancio"); }
        }

        private int livellobilancio;
        public int LivelloBilancio
        {
            get { return livellobilancio; }
            set { livellobilancio = value; OnPropertyChanged("LivelloBilancio"); }
        }

        private int arigo;
        public int ARigo
        {
            get { return arigo; }
            set { arigo = value; OnPropertyChanged("ARigo"); }
        }

        private int irigo;
        public int IRigo
        {
            get { return irigo; }
            set { irigo = value; OnPropertyChanged("IRigo"); }
        }

        private int numrigo;
        public int NumRigo
        {
            get { return numrigo; }
            set { numrigo = value; OnPropertyChanged("NumRigo"); }
        }

        private int letrigo;
        public int LetRigo
        {
            get { return letrigo; }
            set { letrigo = value; OnPropertyChanged("LetRigo"); }
        }

        private int rigorigo;
        public int RigoRigo
        {
            get { return rigorigo; }
            set { rigorigo = value; OnPropertyChanged("RigoRigo"); }
        }     
        
        /// <summary>
        /// TotaleAttivo, TotalePassivo, Differenza and the profit/loss values are int, so they hold
        /// whole amounts only. Any fractional part must already be gone before a value is stored
        /// here.
        /// </summary>
        private int totaleattivo;
        public int TotaleAttivo
        {
            get { return totaleattivo; }
            set { totaleattivo = value; OnPropertyChanged("TotaleAttivo"); }
        }

        private int totalepassivo;
        public int TotalePassivo
        {
            get { return totalepassivo; }
            set { totalepassivo = value; OnPropertyChanged("TotalePassivo"); }
        }

        private int differenza;
        public int Differenza
        {
            get { return differenza; }
            set { differenza = value; OnPropertyChanged("Differenza"); }
        }

        private int utileperditapatrimoniale;
        public int UtilePerditaPatrimoniale
        {
            get { return utileperditapatrimoniale; }
            set { utileperditapatrimoniale = value; OnPropertyChanged("UtilePerditaPatrimoniale"); }
        }

        private int utileperditaeconomica;
        public int UtilePerditaEconomica
        {
            get { return utileperditaeconomica; }
            set { utileperditaeconomica = value; OnPropertyChanged("UtilePerditaEconomica"); }
        }

        private int differenzautileperdita;
        public int DifferenzaUtilePerdita
        {
            get { return differenzautileperdita; }
            set { differenzautileperdita = value; OnPropertyChanged("DifferenzaUtilePerdita"); }
        }

        /// <summary>
        /// Not assigned by the constructor, so the collection is null after construction. Replacing
        /// it raises no PropertyChanged.
        /// </summary>
        public ObservableCollection<SaldiContabili> SaldiConti { get; set; }

        private Visibility swpannelloordini;
        public Visibility swPannelloOrdini
        {
            get { return swpannelloordini; }
            set { swpannelloordini = value; OnPropertyChanged("swPannelloOrdini"); }
        }

        private StreamWriter? sw;
        public StreamWriter? Sw
        {
            get { return sw; }
            set { sw = value; OnPropertyChanged("Sw"); }
        }

        public string? DataTassonomia { get; set; }
        /// <summary>
        /// A public field holding a single double-quote character. It is a field, not a notifying
        /// property, so changing it updates no binding.
        /// </summary>
        public string? Quote = "\"";

        public ObservableCollection<string>? RigheXbRL { get; set; }

        private Profilini? profiloni;
        public Profilini? ProfiloNi
        {
            get { return profiloni; }
            set { profiloni = value; OnPropertyChanged("ProfiloNi"); }
        }

        private bool swprofilo;
        public bool swProfilo
        {
            get { return swprofilo; }
            set { swprofilo = value; OnPropertyChanged("swProfilo"); }
        }

        private bool swcaricoprospetti;
        public bool swCaricoProspetti
        {
            get { return swcaricoprospetti; }
            set { swcaricoprospetti = value; OnPropertyChanged("swCaricoProspetti"); }
        }

        private bool swnote;
        public bool swNote
        {
            get { return swnote; }
            set { swnote = value; OnPropertyChanged("swNote"); }
        }

        private string? note;
        public string? Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }

        private string profiloimport;
        public string ProfiloImport
        {
            get { return profiloimport; }
            set { profiloimport = value; OnPropertyChanged("ProfiloImport"); }
        }

        private int esercizioimport;
        public int EsercizioImport
        {
            get { return esercizioimport; }
            set { esercizioimport = value; OnPropertyChanged("EsercizioImport"); }
        }

        private bool swattivatastiprofilo;
        public bool swAttivaTastiProfilo
        {
            get { return swattivatastiprofilo; }
            set { swattivatastiprofilo = value; OnPropertyChanged("swAttivaTastiProfilo"); }
        }

        private ObservableCollection<Segnalibri> listasegnalibri;
        public ObservableCollection<Segnalibri> ListaSegnalibri
        {
            get { return listasegnalibri; }
            set { listasegnalibri = value; OnPropertyChanged("ListaSegnalibri"); }
        }

        private ObservableCollection<Segnalibrifiltri> listasegnalibrifiltri;
        public ObservableCollection<Segnalibrifiltri> ListaSegnalibriFiltri
        {
            get { return listasegnalibrifiltri; }
            set { listasegnalibrifiltri = value; OnPropertyChanged("ListaSegnalibriFiltri"); }
        }

        private ObservableCollection<Segnalibrifiltritabelle> segnalibrifiltritabelle;
        public ObservableCollection<Segnalibrifiltritabelle> SegnalibriFiltriTabelle
        {
            get { return segnalibrifiltritabelle; }
            set { segnalibrifiltritabelle = value; OnPropertyChanged("SegnalibriFiltriTabelle"); }
        }

        private ObservableCollection<Segnalibrivalori> listasegnalibrivalori;
        public ObservableCollection<Segnalibrivalori> ListaSegnalibriValori
        {
            get { return listasegnalibrivalori; }
            set { listasegnalibrivalori = value; OnPropertyChanged("ListaSegnalibriValori"); }
        }

        private string xbrl;
        public string XBRL
        {
            get { return xbrl; }
            set { xbrl = value; OnPropertyChanged("XBRL"); }
        }

        private Tabelle tipoquadri;
        public Tabelle TipoQuadri
        {
            get { return tipoquadri; }
            set { tipoquadri = value; OnPropertyChanged("TipoQuadri"); }
        }

        private string tipoprospettoni;
        public string TipoProspettoNi
        {
            get { return tipoprospettoni; }
            set { tipoprospettoni = value; OnPropertyChanged("TipoProspettoNi"); }
        }

        private int? valorebilancio;
        public int? ValoreBilancio
        {
            get { return valorebilancio; }
            set { valorebilancio = value; OnPropertyChanged("ValoreBilancio"); }
        }

        private int? valorenota;
        public int? ValoreNota
        {
            get { return valorenota; }
            set { valorenota = value; OnPropertyChanged("ValoreNota"); }
        }

        private Ceebilancionivalori prospettocorrente;
        public Ceebilancionivalori ProspettoCorrente
        {
            get { return prospettocorrente; }
            set { prospettocorrente = value; OnPropertyChanged("ProspettoCorrente"); }
        }

        private Tassonomiani? taxmodifica;
        public Tassonomiani? TaxModifica
        {
            get { return taxmodifica; }
            set { taxmodifica = value; OnPropertyChanged("TaxModifica"); }
        }

        private Tassonomianiesercizio? taxannomodifica;
        public Tassonomianiesercizio? TaxAnnoModifica
        {
            get { return taxannomodifica; }
            set { taxannomodifica = value; OnPropertyChanged("TaxAnnoModifica"); }
        }

        private bool swprospetto;
        public bool swProspetto
        {
            get { return swprospetto; }
            set { swprospetto = value; OnPropertyChanged("swProspetto"); }
        }

        private int idprospettoni;
        public int IdProspettoNI
        {
            get { return idprospettoni; }
            set { idprospettoni = value; OnPropertyChanged("IdProspettoNI"); }
        }

        /// <summary>
        /// These six nullable values are plain auto-properties with no change notification. Each is
        /// null until assigned.
        /// </summary>
        public string? TipoValorePrecedente { get;set; }
        public int? IdProspettoPrecedente { get; set; }
        public string? TipoImportoPrecedente { get; set; }
        public int? RigaTotalePrecedente { get; set; }
        public int? RigaTotaleAPPrecedente { get; set; }
        public int? TotaleRigoPrecedente { get; set; }

        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        public ObservableCollection<Studio> ListaStudi { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClifor { get; set; }
        /// <summary>
        /// Static, so one list is shared by every BilancioCEEVVM and by static code. Each
        /// constructor call reloads it, and the list from the latest construction replaces the one
        /// all instances see.
        /// </summary>
        public static ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }

        public ObservableCollection<Tassonomiabilanci> ListaTassonomie { get; set; }

        private ObservableCollection<Tassonomiabilanci> listatassonomia;
        public ObservableCollection<Tassonomiabilanci> ListaTassonomia
        {
            get { return listatassonomia; }
            set { listatassonomia = value; OnPropertyChanged("ListaTassonomia"); }
        }

        private ObservableCollection<Tassonomiabilanci> tassonomiatreeview;
        public ObservableCollection<Tassonomiabilanci> TassonomiaTreeView
        {
            get { return tassonomiatreeview; }
            set { tassonomiatreeview = value; OnPropertyChanged("TassonomiaTreeView"); }
        }

        private ObservableCollection<Tassonomiabilanciesercizi> listatassonomieesercizi;
        public ObservableCollection<Tassonomiabilanciesercizi> ListaTassonomieEsercizi
        {
            get { return listatassonomieesercizi; }
            set { listatassonomieesercizi = value; OnPropertyChanged("ListaTassonomieEsercizi"); }
        }

        public ObservableCollection<Tassonomiani> ListaTassonomiaNI { get; set; }
        public ObservableCollection<Tassonomianiesercizio> ListaTassonomiaNIEsercizio { get; set; }
        public ObservableCollection<Model.Settoriattivita> ListaAttivita { get; set; }
        public ObservableCollection<Prospettini> ListaProspettiNI { get; set; }
        public ObservableCollection<Prospettini> ElencoProspettoNI { get; set; }
        public ObservableCollection<Raccorditassonomia> ListaRaccordi { get; set; }

        private ObservableCollection<Profilini>? listaprofilini;
        public ObservableCollection<Profilini>? ListaProfiliNi
        {
            get { return listaprofilini; }
            set { listaprofilini = value; OnPropertyChanged("ListaProfiliNi"); }
        }

        private ObservableCollection<Profilini>? listaprofiliniesercizio;
        public ObservableCollection<Profilini>? ListaProfiliNiEsercizio
        {
            get { return listaprofiliniesercizio; }
            set { listaprofiliniesercizio = value; OnPropertyChanged("ListaProfiliNiEsercizio"); }
        }

        private ObservableCollection<Ceebilancionivalori>? listaprospettoni;
        public ObservableCollection<Ceebilancionivalori>? ListaProspettoNI
        {
            get { return listaprospettoni; }
            set { listaprospettoni = value; OnPropertyChanged("ListaProspettoNI"); }
        }

        public ObservableCollection<ValoriNi>? ListaValoriNi { get; set; }

        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }
        public ObservableCollection<Tabelle> ListaFormaGiuridica { get; set; }
        public ObservableCollection<Tabelle> ListaTipoQuadri { get; set; }
        public ObservableCollection<Tabelle> ListaTipoValoreNI { get; set; }
        public ObservableCollection<Tabelle> ListaTipoImportoNI { get; set; }

        /// <summary>
        /// The constructor needs InfoGlobali.IdAziendaCorrente to identify a company, or
        /// AziendaCorrente to be set beforehand. Otherwise AziendaCorrente is still null when
        /// ListaClifor is loaded, and that line throws NullReferenceException.
        /// </summary>
        public BilancioCEEVVM(BilancioCEEProvider provider)
        {
            this.provider = provider;

            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            ListaStudi = this.provider.LeggiStudi();
            // Both taxonomy lists must be loaded before AggiornaOrdineTassonomia, which reads
            // them. ListaTassonomie must also be loaded before the ListaTipoBilancio loop below
            // filters it.
            ListaTassonomie = provider.GetTassonomie();
            ListaTassonomieEsercizi = provider.GetTassonomieEsercizi();
            AggiornaOrdineTassonomia();
            ListaTassonomiaNI = provider.GetTassonomiaNI();
            ListaTassonomiaNIEsercizio = provider.GetTassonomiaNIEsercizio();
            ListaProspettiNI = provider.GetProspettiNI();
            // The prospectuses are sorted by Descrizione into a new collection, while
            // ListaProspettiNI keeps the provider's order. For example, descriptions B and A give
            // A, B, then the added entry.
            ElencoProspettoNI = new ObservableCollection<Prospettini>(ListaProspettiNI.OrderBy(o => o.Descrizione));
            // The "Non gestito" entry is appended after sorting, so it is always the last item
            // whatever its text. Its null Id lets a selection mean no prospectus.
            ElencoProspettoNI.Add(new Prospettini() { Id = null, Descrizione = "Non gestito" });
            ListaAttivita = provider.LeggiAttivita();
            // A fixed two-entry table built in memory: code "1" for every section and code "2" for
            // only the required ones.
            ListaTipoQuadri = new ObservableCollection<Tabelle>();
            ListaTipoQuadri.Add(new Tabelle() { Codice="1",Descrizione="Tutti i quadri"});
            ListaTipoQuadri.Add(new Tabelle() { Codice = "2", Descrizione = "Solo quadri richiesti" });
            ListaTipoValoreNI = new ObservableCollection<Tabelle>();
            // The first entry has a null Codice, so choosing "Non gestito" produces the same null
            // code as having no selection. "S" and "V" follow as the managed kinds.
            ListaTipoValoreNI.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTipoValoreNI.Add(new Tabelle() { Codice = "S", Descrizione = "Saldo" });
            ListaTipoValoreNI.Add(new Tabelle() { Codice = "V", Descrizione = "Variazione" });
            ListaTipoImportoNI = new ObservableCollection<Tabelle>();
            // As with ListaTipoValoreNI, the leading entry with a null Codice stands for an
            // unmanaged amount. The four one-letter codes come after it in display order.
            ListaTipoImportoNI.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTipoImportoNI.Add(new Tabelle() { Codice = "I", Descrizione = "Introduzione" });
            ListaTipoImportoNI.Add(new Tabelle() { Codice = "C", Descrizione = "Commento" });
            ListaTipoImportoNI.Add(new Tabelle() { Codice = "O", Descrizione = "Conformità" });
            ListaTipoImportoNI.Add(new Tabelle() { Codice = "M", Descrizione = "Movimenti" });

            // Forma giuridica entries come from the shared table service, selected by its table
            // number, instead of being built here.
            ListaFormaGiuridica = GestoreTabelle.GetTabelle(109);
            ListaTipoBilancio = new ObservableCollection<Tabelle>();
            // Only top-level taxonomies (Tipo null) of the three listed codes become statement
            // types. Each entry keeps the taxonomy Id, so a choice can be traced back to bridator
            // taxonomy row.
            foreach (var item in ListaTassonomie.Where(x => x.Tipo == null && (x.Tassonomia == "CEEA" || x.Tassonomia == "FINA" || x.Tassonomia=="MICRO")))
            {
                ListaTipoBilancio.Add(new Tabelle() { Id = item.Id, Codice = item.Tassonomia, Descrizione = item.Descrizione });
            }
            ListaSegnalibri = this.provider.CaricaSegnalibri();
            ListaSegnalibriFiltri=this.provider.CaricaSegnalibriFiltri();    
            SegnalibriFiltriTabelle=provider.CaricaSegnalibriFiltriTabelle();
            // ImpostaAzienda has to run before the next line, because the next line dereferences
            // AziendaCorrente. The ! operator only silences the compiler's null warning; it adds
            // no runtime check.
            ImpostaAzienda();
            ListaClifor = ArchiviProvider.GetClientiFornitori(AziendaCorrente!.StrutturaBilancio.ToInt());
            // Set after every list and the company have been loaded, so a view bound to swCalcolo
            // sees true only once construction is complete.
            swCalcolo = true;
        }

        /// <summary>
        /// Aggiorna la obsevablecollection <see cref="ListaTassonomie"/> con i valori dell'ordine corretti
        /// </summary>
        private void AggiornaOrdineTassonomia()
        {
            // Copies each year link's Ordine onto the OrdineVisualizzazione of the taxonomy it
            // points to. When several links name the same IdTassonomia, the last one processed
            // wins.
            foreach (var item in ListaTassonomieEsercizi)
            {
                // First throws InvalidOperationException if a link's IdTassonomia matches no
                // loaded taxonomy, and that exception aborts the constructor.
                Tassonomiabilanci riga = ListaTassonomie.First(x => x.Id == item.IdTassonomia);
                riga.OrdineVisualizzazione=item.Ordine;
            }
            ListaTassonomie = provider.GetTassonomie();
            ListaTassonomieEsercizi = provider.GetTassonomieEsercizi();
        }

        /// <summary>
        /// Calcola i dati relativi all'azienda corrente
        /// </summary>
        public void ImpostaAzienda()
        {
            // The company is reloaded in two cases: one is loaded but its Id differs from the
            // global Id, or none is loaded and the global Id is set. When the Ids already match,
            // nothing happens, so TipoBilancio and Esercizio keep their current values. With no
            // company and no global Id, nothing happens either.
            if((AziendaCorrente!=null && AziendaCorrente.Id!=InfoGlobali.IdAziendaCorrente) || (AziendaCorrente==null && !InfoGlobali.IdAziendaCorrente.IsNullOrZero()))
            {
                AziendaCorrente = provider.LeggiAzienda(InfoGlobali.IdAziendaCorrente.Value);
                // Writes the loaded Id and company name back to InfoGlobali, so the global values
                // match the record just read.
                InfoGlobali.IdAziendaCorrente = AziendaCorrente.Id;
                InfoGlobali.AziendaCorrente = AziendaCorrente.Anagrafica!.RagionprineVane!;
                // The statement type comes from the company record. The ! operator only suppresses
                // the nullable warning, so a null code is still assigned.
                TipoBilancio = AziendaCorrente.CodiceBilancioCEE!;
                AttivitaCorrente = provider.CaricaAttivita();
                // Esercizio is assigned last, so TipoBilancio and AttivitaCorrente are already in
                // place when bridator setter starts the period calculation.
                Esercizio = CalcoloEsercizio();
                
            }
        }

        /// <summary>
        /// Returns the year before the company's current year. A current year N gives N - 1. A null
        /// or zero year falls back to the calendar year before today's date from DateTime.Now.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente!.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year - 1;
            else
                return AziendaCorrente.EsercizioCorrente.Value - 1;
        }

        /// <summary>
        /// The two locals start at DateTime's default value and are filled through ref by
        /// LibreriaContabilita.Varie.CalcoloPeriodoSolare for the current Esercizio. They are then
        /// copied into DataInizio and DataFine in that order, so each property raises its own
        /// PropertyChanged.
        /// </summary>
        private void CalcoloPeriodo()
        {
            DateTime inizio = new DateTime();
            DateTime fine = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio, ref inizio,ref fine,true);
            DataInizio= inizio;
            DataFine= fine;
        }
    }


}
