/*
 * Backs the attendance pages. It holds the selected company, month and year, the employee list and
 * one employee's day records, and it exposes the commands and lists the pages bind to. Day records
 * are loaded through PresenzeProvider and edited in memory, each as ordinary hours plus a list of
 * attendance-code entries. CalcolaTotali totals them and the same provider writes them back. The
 * import methods read fixed-width text files in several layouts, check the header's month, year
 * and company against the current selection, and save the resulting PresenzeImport records in one
 * batch at the end. The print and export methods walk the employees, reassigning
 * DipendenteCorrente and reloading ListaPresenze for each one before handing the rows to fixed
 * pages, report windows or a spreadsheet.
 */
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using Main;
using Newtonsoft.Json;
using Presenze.MatricePresenze;
using Presenze.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Presenze.DataAccess;
using System.Windows.Documents;
using System.Reflection;
using System.Threading;
using Microsoft.Win32;
using System.IO;
using LibreriaPaghe.DataAccess;
using Microsoft.EntityFrameworkCore;
using System.Xml;
using System.Text.Json;
using System.Xml.Linq;
using System.Runtime.Intrinsics.X86;
using System.Windows.Data;
using GestioneAnagrafica;
using Main.DataAccess;
using LibreriaPaghe.Model;
using static LibreriaPaghe.Varie;

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        /// <summary>
        /// Data-access object received by the constructor. The loading, saving, importing and
        /// lookup work in this class goes through it, except the company list and the global
        /// company change in RicercaAziende.
        /// </summary>
        private DataAccess.PresenzeProvider provider;
        /// <summary>
        /// Stack of the pages open in this module. This class never assigns it, so it must be set
        /// from outside before any page is shown. InfoPage.VediPage and EsciPage work on it, and
        /// Esci and VediPageUCPresenzeGestione read its top with Peek.
        /// </summary>
        public Stack<UserControl> ListaUC;

        // Comandi
        public DelegateCommand ChiudiCommand { get; private set; }

        /// <summary>
        /// Bound to Esci, which closes the page on top of ListaUC and rebuilds the button panel.
        /// </summary>
        public DelegateCommand EsciCommand { get; private set; }

        /// <summary>
        /// Optional activity filter for StampaTuttiPresenze. When it is set, only employees with a
        /// variant on this activity are printed; null prints every employee loaded.
        /// </summary>
        public Attivita AttivitaCorrente { get; set; }

        private Aziende aziendacorrente;
        /// <summary>
        /// Selected company. Most loads use its Id, while the file imports compare a header field
        /// with its Codice. RicercaAziende assigns it after updating the global company fields.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                // Changing company reloads bridator activities right away, so the company must not be
                // null.
                aziendacorrente = value;
                // The notification goes out before the activity reload, so for that moment bound
                // controls see the new company while ListaAttivita still holds the previous one's
                // activities.
                OnPropertyChanged("AziendaCorrente");
                // CaricaAttivita reads AziendaCorrente.Id, so ListaAttivita is replaced on every
                // assignment, even when the same company is set again.
                CaricaAttivita();
            }
        }

        private int mesecorrente;
        /// <summary>
        /// Working month, 1 to 12; 0 is treated as not yet set. The setter raises no
        /// PropertyChanged and only recomputes the month's date range.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                // CambioMeseAnno returns early until both month and year are non-zero. During
                // construction the month is set while the year is still 0, so that first call
                // changes nothing.
                CambioMeseAnno();
            }
        }

        private int annocorrente;
        /// <summary>
        /// Working year. Together with MeseCorrente it bounds the employee loads, the import header
        /// checks and the printed month grid.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                CambioMeseAnno();
            }
        }

        private string rigastato;
        /// <summary>
        /// Shows the raw line being processed. The import and conversion loops assign it for each
        /// line read, and some branches reset it to empty when they finish.
        /// </summary>
        public string RigaStato
        {
            get { return rigastato; }
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }

        /// <summary>
        /// Side panel of buttons filled by CreaPannello. It must be assigned from outside before
        /// CreaPannello or Esci runs.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        private double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set { altezzapannello = value; }
        }

        // Comandi delle presenze
        public DelegateCommand StampaPresenzeCommand { get; private set; }
        /// <summary>
        /// Opens the period dialog handled by PeriodoPresenze. Like the print, save and delete
        /// commands, it is enabled by CanCommandPresenze.
        /// </summary>
        public DelegateCommand PeriodoPresenzeCommand { get; private set; }
        /// <summary>
        /// Saves ListaPresenze after the negative-hours check in AggiornaPresenze.
        /// </summary>
        public DelegateCommand AggiornaPresenzeCommand { get; private set; }
        /// <summary>
        /// Deletes the current employee's records after confirmation and then closes the page.
        /// </summary>
        public DelegateCommand CancellaPresenzeCommand { get; private set; }

        /// <summary>
        /// Starts ImportaPresenze, which runs the import on a new thread. Always enabled; the
        /// company and month checks happen inside the import.
        /// </summary>
        public DelegateCommand ImportaPresenzeCommand { get; private set; }

        private ObservableCollection<Tabelle> listatipiimport;
        /// <summary>
        /// Import formats offered in the combo. Each entry's Codice is the key that
        /// ImportaPresenzeAltri and ImportaPresenzeAltriThread switch on; Descrizione is only shown
        /// to the user.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiImport
        {
            get { return listatipiimport; }
            set
            {
                listatipiimport = value;
                OnPropertyChanged("ListaTipiImport");
            }
        }

        private Tabelle tipoimportcorrente;
        /// <summary>
        /// Format picked for ImportaPresenzeAltri. Its Codice is read without a null check, so a
        /// format must be selected before the command runs.
        /// </summary>
        public Tabelle TipoImportCorrente
        {
            get { return tipoimportcorrente; }
            set
            {
                tipoimportcorrente = value;
                OnPropertyChanged("TipoImportCorrente");
            }
        }

        /// <summary>
        /// Runs ImportaPresenzeAltri. For code "CP" it imports on the calling thread; for every
        /// other code it starts a worker thread.
        /// </summary>
        public DelegateCommand ImportaPresenzeAltriCommand { get; private set; }

        /// <summary>
        /// Prints every employee in the layout chosen in GestioneStampaPresenzeCorrente.TipoStampa.
        /// </summary>
        public DelegateCommand StampaPresenzeTuttiCommand { get; private set; }

        /// <summary>
        /// Prints statistics; enabled only while a statistics code is selected.
        /// </summary>
        public DelegateCommand StampaStatisticheCommand { get; private set; }

        /// <summary>
        /// Prints the summary. Always enabled; StampaRiepilogo does its own date checks.
        /// </summary>
        public DelegateCommand StampaRiepilogoCommand { get; private set; }

        // Raccolta dei dati
        private ObservableCollection<Aziende> listaaziende;
        /// <summary>
        /// Companies available for selection, loaded once in the constructor.
        /// </summary>
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private ObservableCollection<Attivita> listaattivita;
        /// <summary>
        /// Activities of the current company, replaced by CaricaAttivita on each company change.
        /// ImportaPresenzeThread looks one up here by site code for certain companies.
        /// </summary>
        public ObservableCollection<Attivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        // Lista del personale
        private ObservableCollection<Dipendenti> listadipendenti;
        /// <summary>
        /// Employees of the current company for the month or period last loaded. Many methods
        /// reload it, and the print and export loops walk it while reassigning DipendenteCorrente.
        /// </summary>
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        private Dipendenti dipendentecorrente;
        /// <summary>
        /// Employee whose records are in ListaPresenze. The print and export loops overwrite it
        /// with each employee in turn, so afterwards it holds the last one processed. The
        /// page-opening methods reset it to null, which disables the edit commands.
        /// </summary>
        public Dipendenti DipendenteCorrente
        {
            get { return dipendentecorrente; }
            set
            {
                dipendentecorrente = value;
                OnPropertyChanged("DipendenteCorrente");
            }
        }

        // Gestione delle presenze

        private ObservableCollection<Presenze.Model.Presenze> listapresenze;
        /// <summary>
        /// Day records of the current employee. Each carries the ordinary hours in Valore and the
        /// code entries in PresenzeGestioneCodici; all totals and prints are built from this list.
        /// </summary>
        public ObservableCollection<Presenze.Model.Presenze> ListaPresenze
        {
            get { return listapresenze; }
            set
            {
                listapresenze = value;
                OnPropertyChanged("ListaPresenze");
            }
        }

        private ObservableCollection<Presenzecodici> listapresenzecodici;
        /// <summary>
        /// Attendance-code table loaded in the constructor. Most lookups search it by Id or Codice,
        /// and VerificaPresenzaCodiceGama reloads it after adding a code. Its setter raises no
        /// PropertyChanged.
        /// </summary>
        public ObservableCollection<Presenzecodici> ListaPresenzecodici
        {
            get { return listapresenzecodici; }
            set { listapresenzecodici = value; }
        }

        /// <summary>
        /// Default view over ListaElencoDipendenti, created by RichiamoElencoDipendenti. It must
        /// exist before DescrizElencoDipendentiFiltro is set, because that setter assigns its
        /// Filter.
        /// </summary>
        public ICollectionView ListaElencoDipendentiView;
        private ObservableCollection<Dipendenti> listaelencodipendenti;
        /// <summary>
        /// Employee list shown on the list page. Esci reloads it when that page comes back on top.
        /// </summary>
        public ObservableCollection<Dipendenti> ListaElencoDipendenti
        {
            get { return listaelencodipendenti; }
            set
            {
                listaelencodipendenti = value;
                OnPropertyChanged("ListaElencoDipendenti");
            }
        }

        // Descrizione del filtro dipendenti
        private string descrizelencodipendentifiltro;
        /// <summary>
        /// Text typed to filter the employee list by name.
        /// </summary>
        public string DescrizElencoDipendentiFiltro
        {
            get { return descrizelencodipendentifiltro; }
            set
            {
                descrizelencodipendentifiltro = value;

                // Assigning Filter makes the view re-evaluate every item. The backing field is set
                // first because ListaElencoDipendentiFiltroDati reads the new text through the
                // property.
                ListaElencoDipendentiView.Filter = ListaElencoDipendentiFiltroDati;

                OnPropertyChanged("DescrizElencoDipendentiFiltro");
            }
        }

        // Intervallo delle date selezionabili
        private DateTime datainiziomese;
        /// <summary>
        /// First day of the working month, set only by CambioMeseAnno. Employee loads pair it with
        /// DataFineMese, and PeriodoPresenze takes the year and month from its backing field.
        /// </summary>
        public DateTime DataInizioMese
        {
            get { return datainiziomese; }
            set { datainiziomese = value; }
        }

        private DateTime datafinemese;
        /// <summary>
        /// Last day of the working month, paired with DataInizioMese for employee loads.
        /// </summary>
        public DateTime DataFineMese
        {
            get { return datafinemese; }
            set { datafinemese = value; }
        }

        // Totali gestiti
        private ObservableCollection<PresenzeTotali> listatotali;
        /// <summary>
        /// Totals shown next to the records: the fixed rows from CalcolaTotali, followed by one row
        /// per code used.
        /// </summary>
        public ObservableCollection<PresenzeTotali> ListaTotali
        {
            get { return listatotali; }
            set
            {
                listatotali = value;
                OnPropertyChanged("ListaTotali");
            }
        }

        // Modalità operativa
        private EGestioneUC gestioneuc;
        /// <summary>
        /// Records which entry opened the management page: Normale from the menu or the commesse
        /// page, DaElenco from the employee list.
        /// </summary>
        public EGestioneUC GestioneUC
        {
            get { return gestioneuc; }
            set { gestioneuc = value; }
        }

        // riepilogo Errori in acquisizione
        private string erroriacquisizione;
        /// <summary>
        /// Lines naming unmatched employees or codes, appended by the "G" and "CSS" import
        /// branches. It is cleared when ImportaPresenzeAltri (for "CP") or
        /// ImportaPresenzeAltriThread starts.
        /// </summary>
        public string ErroriAcquisizione
        {
            get { return erroriacquisizione; }
            set
            {
                erroriacquisizione = value;
                OnPropertyChanged("ErroriAcquisizione");
            }
        }

        private bool swpresenzacedolino;
        /// <summary>
        /// True when the loaded records are already linked to a payslip. CanCommandPresenze then
        /// returns false, so print, period, save and delete are disabled.
        /// </summary>
        public bool swPresenzaCedolino
        {
            get { return swpresenzacedolino; }
            set
            {
                swpresenzacedolino = value;
                OnPropertyChanged("swPresenzaCedolino");
            }
        }

        private DateTime datainizio;
        /// <summary>
        /// Start of the free period used by the period print (TipoStampa Id 3), the commesse prints
        /// and EsportaPresenzePeriodo. RichiamoStampeCommesse sets it to the first of the working
        /// month.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime datafine;
        /// <summary>
        /// End of the free period. RichiamoStampeCommesse sets it to the last day of the working
        /// month.
        /// </summary>
        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        private Tabelle tipostampacommesse;
        /// <summary>
        /// Chosen commesse report. Its Id picks a case in StampaCommesse, and the constructor
        /// preselects the first entry.
        /// </summary>
        public Tabelle TipoStampaCommesse
        {
            get { return tipostampacommesse; }
            set
            {
                tipostampacommesse = value;
                OnPropertyChanged("TipoStampaCommesse");
            }
        }

        private bool swsettimanale;
        public bool swSettimanale
        {
            get { return swsettimanale; }
            set
            {
                swsettimanale = value;
                OnPropertyChanged("swSettimanale");
            }
        }

        private PresenzeDatiPeriodo presenzedatiperiodocorrente = null;
        /// <summary>
        /// Values entered in the period dialog. Each PeriodoPresenze call recreates it and reads it
        /// after the dialog closes.
        /// </summary>
        public PresenzeDatiPeriodo PresenzeDatiPeriodoCorrente
        {
            get { return presenzedatiperiodocorrente; }
            set
            {
                presenzedatiperiodocorrente = value;
                OnPropertyChanged("PresenzeDatiPeriodoCorrente");
            }
        }

        /// <summary>
        /// Deduplicated rows of the page being printed. CorpoStampa sets it and the page reads it
        /// through its data context.
        /// </summary>
        public List<StampaPresenze> StampaGiorni { get; set; }

        /// <summary>
        /// Day-by-code grid built by CreaMatrice from StampaGiorni: one row per day of the working
        /// month, then a totals row.
        /// </summary>
        public DatiMatrice ListaPresenzeDataMatrix { get; set; }

        /// <summary>
        /// Month name and year placed in the page header by CorpoStampa.
        /// </summary>
        public string IntestaMeseAnnoStampaPresenze { get; set; }

        // Modello per la stampa
        public GestioneStampaPresenze GestioneStampaPresenzeCorrente { get; set; }

        // Lista dei tipi di report di stampa
        public ObservableCollection<Tabelle> ListaTipiStampa { get; set; }

        // Lista dei tipi di report di stampa commesse
        public ObservableCollection<Tabelle> ListaTipiStampaCommesse { get; set; }

        private ObservableCollection<Tabelle> listamesistatistiche;
        /// <summary>
        /// Month choices for statistics: Id 0 stands for the whole year, 1 to 12 for single months.
        /// </summary>
        public ObservableCollection<Tabelle> ListaMesiStatistiche
        {
            get { return listamesistatistiche; }
            set
            {
                listamesistatistiche = value;
                OnPropertyChanged("ListaMesiStatistiche");
            }
        }

        private Tabelle mesestatisticacorrente;
        /// <summary>
        /// Selected statistics month, passed as the whole entry to GetCaricaStatistiche. The
        /// constructor preselects the Id 0 entry.
        /// </summary>
        public Tabelle MeseStatisticaCorrente
        {
            get { return mesestatisticacorrente; }
            set
            {
                mesestatisticacorrente = value;
                OnPropertyChanged("MeseStatisticaCorrente");
            }
        }

        private Presenzecodici codicepresenzastatistica;
        /// <summary>
        /// Code the statistics are run for. StampaStatistiche reads its Id, Codice and Descrizione,
        /// while StampaRiepilogo passes it on even when null.
        /// </summary>
        public Presenzecodici CodicePresenzaStatistica
        {
            get { return codicepresenzastatistica; }
            set
            {
                codicepresenzastatistica = value;
                OnPropertyChanged(" CodicePresenzaStatistica");
            }
        }

        private Dipendenti dipendentecorrentestatistica;
        /// <summary>
        /// Optional employee filter. When it is null, the statistics and summary queries receive 0
        /// as the employment id.
        /// </summary>
        public Dipendenti DipendenteCorrenteStatistica
        {
            get { return dipendentecorrentestatistica; }
            set
            {
                dipendentecorrentestatistica = value;
                OnPropertyChanged("DipendenteCorrenteStatistica");
            }
        }

        private DateTime? dalladatastatistica;
        /// <summary>
        /// Optional start date. StampaStatistiche and StampaRiepilogo accept either both dates or
        /// neither, and reject a start after the end.
        /// </summary>
        public DateTime? DallaDataStatistica
        {
            get { return dalladatastatistica; }
            set
            {
                dalladatastatistica = value;
                OnPropertyChanged("DallaDataStatistica");
            }
        }

        private DateTime alladatastatistica;
        /// <summary>
        /// End date paired with DallaDataStatistica; unlike the start, it is not nullable.
        /// </summary>
        public DateTime AllaDataStatistica
        {
            get { return alladatastatistica; }
            set
            {
                alladatastatistica = value;
                OnPropertyChanged("AllaDataStatistica");
            }
        }

        private bool swazzeraimport;
        /// <summary>
        /// Set by ImportaPresenzeAltri for the commesse import from the user's answer, then passed
        /// to AggiornaPresenzeDaCommesse.
        /// </summary>
        public bool swAzzeraImport
        {
            get { return swazzeraimport; }
            set
            {
                swazzeraimport = value;
                OnPropertyChanged("swAzzeraImport");
            }
        }

        /// <summary>
        /// Replaces the current employee's variants with the single given one. DipendenteCorrente
        /// must not be null.
        /// </summary>
        public void AddDipendentiOreGiorno(DipendentiOreGiorno dip)
        {
            List<DipendentiOreGiorno> ldip = null;
            // ToList builds a new list, so the clear below leaves the old collection object
            // untouched; the employee is simply pointed at the new list.
            if (DipendenteCorrente.DipendentiVarianti == null)
                ldip = new List<DipendentiOreGiorno>();
            else
                ldip = DipendenteCorrente.DipendentiVarianti.ToList();
            // After the clear, the list holds only dip, whatever was there before.
            ldip.Clear();
            ldip.Add(dip);
            DipendenteCorrente.DipendentiVarianti = ldip;

        }

        private ObservableCollection<Aziendeappaltocommessa> listacommesse;
        /// <summary>
        /// Commesse of the current company, loaded by the two commesse page methods.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse
        {
            get { return listacommesse; }
            set
            {
                listacommesse = value;
                OnPropertyChanged("ListaCommesse");
            }
        }

        private Aziendeappaltocommessa commessacorrente;
        /// <summary>
        /// Selected commessa. CaricaPresenzeCommesse and AggiornaPresenzeCommesse read its Id, so
        /// it must be set before they run, while StampaCommesse accepts null.
        /// </summary>
        public Aziendeappaltocommessa CommessaCorrente
        {
            get { return commessacorrente; }
            set
            {
                commessacorrente = value;
                OnPropertyChanged("CommessaCorrente");
            }
        }
        
        private ObservableCollection<Presenzeriposi> listariposi;
        /// <summary>
        /// Rest days of the current employee and month, loaded by GestioneRisposi and edited in its
        /// dialog.
        /// </summary>
        public ObservableCollection<Presenzeriposi> ListaRiposi
        {
            get { return listariposi; }
            set
            {
                listariposi = value;
                OnPropertyChanged("ListaRiposi");
            }
        }

        Presenzeriposi riposocorrente;
        /// <summary>
        /// Rest-day row selected in that dialog.
        /// </summary>
        public Presenzeriposi RiposoCorrente
        {
            get { return riposocorrente; }
            set
            {
                riposocorrente = value;
                OnPropertyChanged("RiposoCorrente");
            }
        }

        /// <summary>
        /// Sets the working period, loads the companies and the code table, creates the commands
        /// and fills the fixed choice lists. No company is selected yet, so company-based actions
        /// wait for RicercaAziende or a binding to set one.
        /// </summary>
        public PresenzeVVM(DataAccess.PresenzeProvider provider)
        {
            this.provider = provider;

            int mese, anno;
            // Month and year come from global state first, so the date range exists before any
            // page opens.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);

            // I datePicker vanno settati a mano.
            MeseCorrente = mese;
            // The year setter is the first point where both values are non-zero, so the date range
            // is computed here.
            AnnoCorrente = anno;
            // Repeats the calculation once both values are set; it gives the same range as the
            // year setter.
            CambioMeseAnno();

            // Caricamento dei dati principali
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The code table is loaded here because CalcolaTotali, the imports and the prints all
            // look codes up in it.
            ListaPresenzecodici = CaricaPresenzecodici();

            // Comandi dei pulsanti
            StampaPresenzeCommand = new DelegateCommand((o) => StampaPresenze(), (o) => CanCommandPresenze());
            // Print, period, save and delete share CanCommandPresenze, so they act only with an
            // employee selected and with records not tied to a payslip.
            PeriodoPresenzeCommand = new DelegateCommand((o) => PeriodoPresenze(), (o) => CanCommandPresenze());
            AggiornaPresenzeCommand = new DelegateCommand((o) => AggiornaPresenze(), (o) => CanCommandPresenze());
            CancellaPresenzeCommand = new DelegateCommand((o) => CancellaPresenze(), (o) => CanCommandPresenze());
            // Both import commands are always enabled; the checks happen inside the import code.
            ImportaPresenzeCommand = new DelegateCommand((o) => ImportaPresenze(), (o) => true);
            ImportaPresenzeAltriCommand = new DelegateCommand((o) => ImportaPresenzeAltri(), (o) => true);

            // Dati iniziali per il combo dei tipi di import
            ListaTipiImport = new ObservableCollection<Tabelle>();
            // Codice is what the import switch tests. Every value has a case in
            // ImportaPresenzeAltriThread except "CP", which ImportaPresenzeAltri handles on the
            // calling thread.
            ListaTipiImport.Add(new Tabelle() { Codice = "G", Descrizione = "GAMA" });
            ListaTipiImport.Add(new Tabelle() { Codice = "A", Descrizione = "Analisi dei Costi" });
            ListaTipiImport.Add(new Tabelle() { Codice = "M", Descrizione = "Movora" });
            ListaTipiImport.Add(new Tabelle() { Codice = "D", Descrizione = "ZENRELORBadge" });
            ListaTipiImport.Add(new Tabelle() { Codice = "S", Descrizione = "Solari" });
            ListaTipiImport.Add(new Tabelle() { Codice = "CSS", Descrizione = "CSS" });
            ListaTipiImport.Add(new Tabelle() { Codice = "DATEV", Descrizione = "DATEV KOINOS" });
            ListaTipiImport.Add(new Tabelle() { Codice = "CP", Descrizione = "CENTRO PAGHE" });
            // The commesse import is offered only for the two license values tested here, the same
            // test CreaPannello uses for the commesse buttons.
            if (InfoGlobali.LicenzaUso == "826" || InfoGlobali.LicenzaUso == "9999") ListaTipiImport.Add(new Tabelle() { Codice = "COM", Descrizione = "Commesse" });

            // Pulsanti di stampa
            StampaPresenzeTuttiCommand = new DelegateCommand((o) => StampaTuttiPresenze(), (o) => true);
            // Statistics are enabled only when a code is chosen; the summary is always enabled.
            StampaStatisticheCommand = new DelegateCommand((o) => StampaStatistiche(), (o) => CanStampaStatistiche());
            StampaRiepilogoCommand = new DelegateCommand((o) => StampaRiepilogo(), (o) => true);

            // Pulsanti comuni
            EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
            // Closes the whole module through InfoGlobali.ChiudiPagina.
            ChiudiCommand = new DelegateCommand((o) => ChiudiPage(), (o) => true);

            // Caricamento dati della stampa
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            // These Ids matter: StampaTuttiPresenze and CaricaPresenzeStampa branch on 1, 2 and 3,
            // and 3 switches to the free DataInizio to DataFine period.
            ListaTipiStampa.Add(new Tabelle() { Id = 1, Descrizione = "Verticale" });
            ListaTipiStampa.Add(new Tabelle() { Id = 2, Descrizione = "Orizzontale" });
            ListaTipiStampa.Add(new Tabelle() { Id = 3, Descrizione = "Periodo" });
            ListaTipiStampaCommesse = new ObservableCollection<Tabelle>();
            // These Ids match the three cases of StampaCommesse.
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 1, Descrizione = "Commesse" });
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 2, Descrizione = "Dipendenti" });
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 3, Descrizione = "Quadratura" });
            // First throws on an empty list; the list is filled just above, so the "Commesse"
            // entry is chosen.
            TipoStampaCommesse = ListaTipiStampaCommesse.First();
            GestioneStampaPresenzeCorrente = new GestioneStampaPresenze();
            // Defaults the print layout to Id 1, one page per employee.
            GestioneStampaPresenzeCorrente.TipoStampa = ListaTipiStampa.FirstOrDefault();

            ListaMesiStatistiche = new ObservableCollection<Tabelle>();
            // Id 0 comes first so that it becomes the default set at the end of the constructor.
            ListaMesiStatistiche.Add(new Tabelle() { Id = 0, Descrizione = "Tutti" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 1, Descrizione = "Gennaio" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 2, Descrizione = "Febbraio" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 3, Descrizione = "Marzo" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 4, Descrizione = "Aprile" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 5, Descrizione = "Maggio" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 6, Descrizione = "Giugno" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 7, Descrizione = "Luglio" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 8, Descrizione = "Agosto" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 9, Descrizione = "Settembre" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 10, Descrizione = "Ottobre" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 11, Descrizione = "Novembre" });
            ListaMesiStatistiche.Add(new Tabelle() { Id = 12, Descrizione = "Dicembre" });
            MeseStatisticaCorrente = ListaMesiStatistiche.FirstOrDefault();
        }

        /// <summary>
        /// Recomputes DataInizioMese and DataFineMese from MeseCorrente and AnnoCorrente. Both
        /// setters and the constructor call it.
        /// </summary>
        private void CambioMeseAnno()
        {
            // A value of 0 in either field means the pair is incomplete, as when the constructor
            // sets the month before the year, so the old range is kept.
            if (MeseCorrente == 0) return;
            if (AnnoCorrente == 0) return;

            DateTime datamese;
            DateTime datafine;
            // InfoGlobali.DateMese returns the month's start and end dates through its out
            // parameters.
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datamese, out datafine);
            // Neither date property raises PropertyChanged, so bound controls see the new range
            // only when they read it again.
            DataInizioMese = datamese;
            DataFineMese = datafine;
        }

        /**
         * Gestione pulsanti
         */

        public bool CanCommandPresenze()
        {
            // Reads the backing fields directly. Both conditions must pass: an employee loaded and
            // no payslip lock set by CaricaPresenze.
            if (dipendentecorrente == null) return false;
            if (swPresenzaCedolino) return false;
            return true;
        }

        // Aggiorna presenze del dipendente corrente
        public void AggiornaPresenze()
        {
            // Se ci sono valori negativi in ORD avviso
            foreach (Presenze.Model.Presenze presenzacorrente in ListaPresenze)
            {
                // The check stops at the first negative ordinary value: the message gives its date
                // and hours, and nothing is saved.
                if (presenzacorrente.Valore < 0)
                {
                    MessageBox.Show("Attenzione le ore ordinarie non possono essere negative" + Environment.NewLine
                        + "Data " + presenzacorrente.Data.ToShortDateString() + " ore " + presenzacorrente.Valore, InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Reached only when every day is zero or positive; the whole list goes to the provider
            // in one call.
            provider.AggiornaPresenze(ListaPresenze);
        }

        // Aggiorna presenze del dipendente corrente
        public void AggiornaPresenzeCedolino(int idcedolino)
        {
            // Se ci sono valori negativi in ORD avviso
            foreach (Presenze.Model.Presenze presenzacorrente in ListaPresenze)
            {
                // Same check as AggiornaPresenze; a negative value aborts before the payslip save.
                if (presenzacorrente.Valore < 0)
                {
                    MessageBox.Show("Attenzione le ore ordinarie non possono essere negative" + Environment.NewLine
                        + "Data " + presenzacorrente.Data.ToShortDateString() + " ore " + presenzacorrente.Valore, InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // The payslip id is passed along with the list.
            provider.AggiornaPresenze(ListaPresenze, idcedolino);
        }

        // Cancella le presenze del dipendente corrente
        private void CancellaPresenze()
        {
            // No is the default button, so pressing Enter keeps the records.
            if
            (
                MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No
            )
                return;

            // Deletes the records of the loaded list; Esci then closes the page and rebuilds the
            // panel.
            provider.CancellaPresenze(ListaPresenze);
            Esci();
        }

        /// <summary>
        /// Payslip variant that deletes without asking.
        /// </summary>
        public void CancellaPresenzeCedolino(int idcedolino)
        {
            provider.CancellaPresenze(ListaPresenze, idcedolino);
            // Totals are replaced by an empty collection, so the shown sums disappear together
            // with the records.
            ListaTotali = new ObservableCollection<PresenzeTotali>();
        }

        #region DatiPresenze
        // Caricamento delle presenze E delle varianti
        public ObservableCollection<Presenzecodici> CaricaPresenzecodici()
        {
            // Both the constructor and VerificaPresenzaCodiceGama assign the result to
            // ListaPresenzecodici.
            return provider.GetPresenzecodici();
        }
        #endregion

        /// <summary>
        /// Loads DipendenteCorrente's records for its own DataInizio to DataFine, computes totals
        /// over the same range and decides whether the records are locked. DipendenteCorrente must
        /// be set.
        /// </summary>
        public void CaricaPresenze()
        {
            // Cleared first so that a lock left by the previous employee does not carry over.
            swPresenzaCedolino = false;

            ListaPresenze = provider.GetCaricaPresenze(DipendenteCorrente, DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);

            // Calcolo i totali
            ListaTotali = CalcolaTotali(DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);

            // For this license value the method returns before the payslip check, so the flag
            // stays false and the records remain editable.
            if (InfoGlobali.LicenzaUso == "311") return;

            // Occhio se il periodo è già associato non lo posso aggiornare o cancellare
            if (ListaPresenze.FirstOrDefault(z => z.IdCedolini != null) != null)
            {
                // One record with an IdCedolini is enough to lock the whole set; the user is told
                // to edit it from the payslip calculation instead.
                MessageBox.Show("Attenzione presenze già associate ad un cedolino. Utilizzare la gestione nel calcolo del cedolino per modificarle.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                swPresenzaCedolino = true;
            }
        }

        // Lista delle presenze relative ad una commessa
        public void CaricaPresenzeCommesse(DateTime datini, DateTime datfin)
        {
            // No totals are computed and no lock check is made. CommessaCorrente must be set.
            swPresenzaCedolino = false;
            ListaPresenze = provider.CaricaPresenzeCommesse(DipendenteCorrente, CommessaCorrente.Id, datini, datfin);
        }

        public void CaricaPresenzeStampa()
        {
            // Layout 3 prints the free period; layouts 1 and 2 use the employee's own DataInizio
            // and DataFine.
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id != 3)
                ListaPresenze = provider.GetCaricaPresenzeStampa(DipendenteCorrente, DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);
            else ListaPresenze = provider.GetCaricaPresenzeStampa(DipendenteCorrente, DataInizio, DataFine);
        }

        // Calcolo dei totali

        public ObservableCollection<PresenzeTotali> CalcolaTotali(DateTime datainizio, DateTime datafine)
        {
            // Scelgo le presenze
            ObservableCollection<Presenze.Model.Presenze> lpresenze = new ObservableCollection<Presenze.Model.Presenze>(ListaPresenze.Where(z => z.Data >= datainizio && z.Data <= datafine));
            // The range is inclusive at both ends: 1 to 31 March keeps days 1 and 31. Only the
            // filtered days are totalled.
            return CalcolaTotali(lpresenze);
        }

        /// <summary>
        /// Builds the totals table: three fixed rows, then one row per code in order of first use.
        /// Example: a day with 6 ordinary hours and a Tipo 5 code entered as 2 hours gives
        /// Ordinarie 6, Ore quadratura 8, Giorni Lavorati 1 and a code row of 2.
        /// </summary>
        public ObservableCollection<PresenzeTotali> CalcolaTotali(ObservableCollection<Presenze.Model.Presenze> lpresenze)
        {
            // A new collection is built on every call, so callers replace ListaTotali rather than
            // update it.
            ObservableCollection<PresenzeTotali> temptab = new ObservableCollection<PresenzeTotali>();
            // Sum of ordinary hours over the chosen days, negative values included.
            temptab.Add(new PresenzeTotali() { Codice = string.Empty, Descrizione = "Ordinarie", Valore = lpresenze.Select(x => x.Valore).Sum() });
            // Starts from the same ordinary sum. Codes with Tipo 1 to 19 add to it below, so it
            // ends as ordinary hours plus the time those codes cover.
            temptab.Add(new PresenzeTotali() { Codice = string.Empty, Descrizione = "Ore quadratura", Valore = lpresenze.Select(x => x.Valore).Sum() });
            // A day counts as worked only when bridator ordinary hours are above zero; zero or negative
            // days are left out.
            temptab.Add(new PresenzeTotali() { Codice = string.Empty, Descrizione = "Giorni Lavorati", Valore = lpresenze.Where(z => z.Valore > 0).Count() });

            // Calcolo anche le descrizioni
            foreach (Presenze.Model.Presenze recordpresenza in lpresenze)
            {
                // A record may carry several code entries; each adds to bridator own per-code total, so
                // one day can count under more than one code.
                foreach (PresenzeGestioneCodici recordpgc in recordpresenza.PresenzeGestioneCodici)
                {
                    // Entries without a code, such as empty slots left by the imports or the
                    // period dialog, are skipped.
                    if (recordpgc.CodicePresenza == null) continue;
                    // The code is looked up in the table by Id to read its current swInputOre,
                    // Tipo, Codice and Descrizione. Codes no longer in the table are skipped.
                    Presenzecodici codicepresenza = ListaPresenzecodici.FirstOrDefault(z => z.Id == recordpgc.CodicePresenza.Id);
                    if (codicepresenza == null) continue;
                    // The entry's hours, or 0 when null or zero.
                    decimal totq1 = (!recordpgc.Valore.IsNullOrZero()) ? recordpgc.Valore.Value : 0;
                    // Codes without hour input count one per day whatever value is stored, so
                    // three such entries give 3.
                    if (codicepresenza.swInputOre == false)
                        totq1 = 1;
                    // Each code's row is found by IdPresenzecodici, so repeated uses add into one
                    // row.
                    var truetot = temptab.FirstOrDefault(z => z.IdPresenzecodici == codicepresenza.Id);
                    if (truetot == null)
                        temptab.Add(new PresenzeTotali() { IdPresenzecodici = codicepresenza.Id, Codice = codicepresenza.Codice, Descrizione = codicepresenza.Descrizione, Valore = totq1 });
                    else truetot.Valore += totq1;
                    // Tipo 1 to 19 marks the codes that scale ordinary hours, as the ETipoCodice
                    // notes state.
                    if (codicepresenza.Tipo > 0 && codicepresenza.Tipo < 20)
                    {
                        // This looks the row up by bridator description, so that text must stay the
                        // same as the one used when the row is added above.
                        var true2 = temptab.FirstOrDefault(z => z.Descrizione == "Ore quadratura");
                        // For codes counted in days, the day's scheduled hours are added, taken
                        // from the current employee's first variant for that date, so
                        // DipendenteCorrente must be set and have variants.
                        if (codicepresenza.swInputOre == false)
                            true2.Valore += LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.DipendentiVarianti.FirstOrDefault(), recordpresenza.Data);
                        else
                            true2.Valore += (!recordpgc.Valore.IsNullOrZero()) ? recordpgc.Valore.Value : 0;
                    }
                }
            }
            // Always returns the three fixed rows, followed by any code rows.
            return temptab;
        }

        #region Commesse

        internal void AggiornaPresenzeCommesse()
        {
            // Saves ListaPresenze under the selected commessa's Id.
            provider.AggiornaPresenzeCommesse(CommessaCorrente.Id, ListaPresenze);
        }

        #endregion

        // Mi ricavo il centro di costo per l'azienda corrente
        private void CaricaAttivita()
        {
            // AziendaCorrente must not be null here.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
        }

        internal DipendentiOreGiorno CercaDipendentiVarianti(Dipendenti dipendenteCorrente, DateTime datacorrente)
        {
            // Passes straight through to the provider and returns its variant for that employee
            // and date.
            return provider.CercaDipendentiVarianti(dipendenteCorrente, datacorrente);
        }

        /// <summary>
        /// Prints the current employee only. CorpoStampa adds one page, or none when there are no
        /// records, and PiedeStampa shows the preview either way.
        /// </summary>
        public void StampaPresenze()
        {
            var doc = new FixedDocument();
            CorpoStampa(doc);
            PiedeStampa(doc);
        }

        /// <summary>
        /// Prints all employees of the current company in the layout chosen by TipoStampa. Layout 1
        /// collects one fixed page per employee; layouts 2 and 3 build report rows and open a
        /// report window. Each loop step reassigns DipendenteCorrente and ListaPresenze.
        /// </summary>
        public void StampaTuttiPresenze()
        {
            var swEuro = 1;
            // Layout 3 loads the employees of the free period; the other layouts load the working
            // month.
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id != 3)
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            else
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizio, DataFine);
            // With an activity chosen, only employees with at least one variant on that activity
            // are kept, and ListaDipendenti itself is replaced by the filtered list.
            if (AttivitaCorrente != null)
            {
                var listadip = new ObservableCollection<Dipendenti>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    var recordvar = recorddip.DipendentiVarianti.FirstOrDefault(z => z.IdAziendeAttivita == AttivitaCorrente.Id);
                    if (recordvar != null)
                        listadip.Add(recorddip);
                }
                ListaDipendenti = listadip;
            }
            // Layout 1: all employees share one document, shown once after the loop.
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 1)//Ore giornaliere
            {
                var doc = new FixedDocument();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    // CaricaPresenzeStampa reads the DipendenteCorrente just assigned, and
                    // CorpoStampa then prints from the reloaded list.
                    CaricaPresenzeStampa();
                    CorpoStampa(doc);
                }
                PiedeStampa(doc);
            }
            else if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 2)//Ore orizzontali
            {
                // Layout 2: one row per employee holding the days across as GiornoNN and ValoreNN
                // properties, followed by one row per code.
                var listapresenzeorarie = new ObservableCollection<StampaPresenzeH>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    CaricaPresenzeStampa();
                    // Ordine restarts at 0 for each employee, so that employee's rows are numbered
                    // 1, 2, 3 and so on.
                    var ordine = 0;
                    // Employees with no records add no rows at all, not even the blank separator.
                    if (ListaPresenze.Count() > 0)
                    {
                        foreach (Presenze.Model.Presenze recordpres in ListaPresenze)
                        {
                            // The lookup uses IdRapportoLavoro alone. It finds the main row
                            // because that is the first row added for the employee, before any
                            // code row or the blank row.
                            var recstampah = listapresenzeorarie.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto);
                            if (recstampah == null)
                            {
                                recstampah = new StampaPresenzeH();
                                recstampah.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                // The main row is labelled with the employee's name and
                                // ProgressivoAssunzione as number.
                                recstampah.Matricola = DipendenteCorrente.ProgressivoAssunzione;
                                recstampah.RagionprineVane = DipendenteCorrente.Nome;
                                ordine++;
                                recstampah.Ordine = ordine;
                                recstampah.Totali = 0;
                                listapresenzeorarie.Add(recstampah);
                            }
                            var giorno = recordpres.Data.Day;
                            // Reflection picks the day's property by name, so day 7 becomes
                            // "Giorno07". StampaPresenzeH must have such properties for days 01 to
                            // 31.
                            var propGio = recstampah.GetType().GetProperty("Giorno" + (giorno).ToString("00"));
                            // The cell text puts the third and fourth characters of Giorno first,
                            // then a space, then the first two; Giorno needs at least four
                            // characters.
                            propGio.SetValue(recstampah, recordpres.Giorno.Substring(2, 2) + " " + recordpres.Giorno.Substring(0, 2));
                            // Zero days leave the ValoreNN cell unset and add nothing to the row
                            // total.
                            if (recordpres.Valore != 0)
                            {
                                var propVal = recstampah.GetType().GetProperty("Valore" + (giorno).ToString("00"));
                                propVal.SetValue(recstampah, recordpres.Valore);
                                // The row total adds the day's ordinary hours.
                                recstampah.Totali = recstampah.Totali + recordpres.Valore;
                            }
                            foreach (var recordpresgest in recordpres.PresenzeGestioneCodici)
                            {
                                // Entries without a code add no row.
                                if (recordpresgest.CodicePresenza != null)
                                {
                                    var codpres = ListaPresenzecodici.FirstOrDefault(z => z.Id == recordpresgest.CodicePresenza.Id);
                                    // Each attendance code gets bridator own row for the employee,
                                    // keyed by IdRapportoLavoro and IdPresenzeCodice. Bridator label is
                                    // the code's description, so one employee can fill several
                                    // consecutive rows.
                                    recstampah = listapresenzeorarie.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.IdPresenzeCodice == recordpresgest.CodicePresenza.Id);
                                    // A code row is created the first time the code appears for
                                    // this employee. It is labelled with the code's description
                                    // and numbered after the rows already added.
                                    if (recstampah == null)
                                    {
                                        recstampah = new StampaPresenzeH();
                                        recstampah.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                        recstampah.IdPresenzeCodice = recordpresgest.CodicePresenza.Id;
                                        recstampah.Matricola = DipendenteCorrente.ProgressivoAssunzione;
                                        recstampah.RagionprineVane = codpres.Descrizione;
                                        ordine++;
                                        recstampah.Ordine = ordine;
                                        recstampah.Totali = 0;
                                        listapresenzeorarie.Add(recstampah);
                                    }
                                    // Same day index as the main row, so day 12 writes "Valore12".
                                    var propVal = recstampah.GetType().GetProperty("Valore" + (giorno).ToString("00"));
                                    // A code without hour input counts as one occurrence per day,
                                    // so bridator day cell shows 1. Bridator total goes up by swEuro, which
                                    // is always 1 here.
                                    if (!codpres.swInputOre)
                                    {
                                        propVal.SetValue(recstampah, (decimal)1);
                                        recstampah.Totali = recstampah.Totali + swEuro;
                                    }
                                    else
                                    {
                                        // Hour-based codes show and total the stored value.
                                        propVal.SetValue(recstampah, recordpresgest.Valore);
                                        recstampah.Totali = recstampah.Totali + recordpresgest.Valore;
                                    }
                                }
                            }
                        }
                        // After an employee's rows, a row with only IdRapportoLavoro set is added,
                        // with no label, days or total.
                        var recstampavuoto = new StampaPresenzeH();
                        recstampavuoto.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                        listapresenzeorarie.Add(recstampavuoto);
                    }
                }

                var listaparametri = new List<Main.ParametriReport>();
                Main.ParametriReport pars;

                var intpag = "Azienda " + AziendaCorrente.RagionprineVane;
                // The report receives two header parameters: the company name, and the month and
                // year.
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione"; pars.Valore = intpag; listaparametri.Add(pars);
                intpag = "Stampe presenze " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione1"; pars.Valore = intpag; listaparametri.Add(pars);

                var dialog = new Main.ElsatixRepo("Presenze", listapresenzeorarie, "PresenzeStampaH.rdlc", listaparametri);
                // Modal; the method returns after the user closes the window.
                dialog.ShowDialog();
            }
            else if (GestioneStampaPresenzeCorrente.TipoStampa.Id == 3)  // Periodi
            {
                // Layout 3: one row per employee and day, with ordinary hours in Valore00.
                // listaidcodici gives each code a column in order of first appearance across all
                // employees, so a code lands in the same column for everyone.
                var listaidcodici = new List<int>();
                var listapresenzestampa = new ObservableCollection<StampaPresenzeP>();
                foreach (Dipendenti recorddip in ListaDipendenti)
                {
                    DipendenteCorrente = recorddip;
                    CaricaPresenzeStampa();
                    if (ListaPresenze.Count() > 0)
                    {
                        foreach (Presenze.Model.Presenze record in ListaPresenze)
                        {
                            // Non-zero ordinary hours create the day row. A day with only codes
                            // gets its row in the loop below.
                            if (record.Valore != 0)
                            {
                                var recstampap = listapresenzestampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == record.Data);
                                if (recstampap == null)
                                {
                                    recstampap = new StampaPresenzeP();
                                    recstampap.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                    recstampap.Giorno = record.Data;
                                    recstampap.Matricola = DipendenteCorrente.Matricola;
                                    // Label: the employee's name followed by the tax code in
                                    // brackets.
                                    recstampap.RagionprineVane = DipendenteCorrente.Nome + " (c.f." + DipendenteCorrente.CodiceFiscale + ")";
                                    listapresenzestampa.Add(recstampap);
                                }
                                // Ordinary hours add into Valore00 through AggiungiValore, so two
                                // records with the same date sum.
                                recstampap.Valore00 = Libreria.FunzioniNumeriche.AggiungiValore(recstampap.Valore00, record.Valore);
                            }
                            foreach (var recordpresgest in record.PresenzeGestioneCodici)
                            {
                                // Example: if codes with Id 12 and then 5 appear first, 12 gets
                                // index 0 and 5 gets index 1; after the increment below these
                                // become Valore01 and Valore02.
                                var posizione = listaidcodici.IndexOf(recordpresgest.CodicePresenza.Id);
                                if (posizione < 0)
                                {
                                    listaidcodici.Add(recordpresgest.CodicePresenza.Id);
                                    // A newly added Id is last in the list, so IndexOf returns its
                                    // new position.
                                    posizione = listaidcodici.IndexOf(recordpresgest.CodicePresenza.Id);
                                }
                                // Column 00 holds ordinary hours, so code columns start at 01.
                                posizione++;
                                var recstampap = listapresenzestampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == record.Data);
                                if (recstampap == null)
                                {
                                    recstampap = new StampaPresenzeP();
                                    recstampap.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                    recstampap.Giorno = record.Data;
                                    recstampap.Matricola = DipendenteCorrente.Matricola;
                                    recstampap.RagionprineVane = DipendenteCorrente.Nome + " (c.f." + DipendenteCorrente.CodiceFiscale + ")";
                                    listapresenzestampa.Add(recstampap);
                                }
                                // Reads the cell's current value so that several entries of the
                                // same code on one day add up.
                                var valprec = (decimal?)recstampap.GetType().GetProperty("Valore" + (posizione).ToString("00")).GetValue(recstampap);
                                // For codes counted in days, the entry's Valore is set to 1 on the
                                // loaded record itself before it is added, so each occurrence
                                // counts one.
                                if (!recordpresgest.CodicePresenza.swInputOre)
                                    recordpresgest.Valore = 1;
                                valprec = Libreria.FunzioniNumeriche.AggiungiValore(valprec, recordpresgest.Valore);
                                recstampap.GetType().GetProperty("Valore" + (posizione).ToString("00")).SetValue(recstampap, valprec);
                            }
                        }
                    }
                }

                var listaparametri = new List<Main.ParametriReport>();
                Main.ParametriReport pars;

                var intpag = "Azienda " + AziendaCorrente.RagionprineVane;
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione"; pars.Valore = intpag; listaparametri.Add(pars);
                // Header with the start and end of the free period.
                intpag = "Stampe valori presenza dal " + DataInizio.ToShortDateString() + " " + DataFine.ToShortDateString();
                pars = new Main.ParametriReport(); pars.Nome = "Intestazione1"; pars.Valore = intpag; listaparametri.Add(pars);
                // Always sends Codice01 to Codice26, with empty text where no code was found:
                // three codes give three filled headers and 23 empty ones.
                for (var k = 1; k <= 26; k++)
                {
                    var codice = string.Empty;
                    if (k <= listaidcodici.Count())
                    {
                        // First throws if a collected Id is missing from the code table.
                        var codpres = ListaPresenzecodici.First(x => x.Id == listaidcodici[k - 1]);
                        codice = codpres.Codice;
                    }
                    pars = new Main.ParametriReport(); pars.Nome = "Codice" + (k).ToString("00"); pars.Valore = codice; listaparametri.Add(pars);
                }
                // Modal report with the period rows and the header parameters.
                var dialog = new Main.ElsatixRepo("Presenze", listapresenzestampa, "PresenzeStampaPeriodo.rdlc", listaparametri);
                dialog.ShowDialog();
            }
        }

        /// <summary>
        /// Turns ListaPresenze into one fixed page for DipendenteCorrente and appends it to doc.
        /// The page binds to this view model, so StampaGiorni, ListaPresenzeDataMatrix and the
        /// header text are set just before the page is built.
        /// </summary>
        private void CorpoStampa(FixedDocument doc)
        {
            // No records means no page, so employees without days are left out of the document.
            if (ListaPresenze.Count() == 0)
                return;
            // Flat list with one "ORD" row per day plus one row per code entry.
            var listapresenze = new List<Presenze.Model.StampaPresenze>();
            foreach (Presenze.Model.Presenze record in ListaPresenze)
            {
                var recordnuovo = new StampaPresenze();
                // The ordinary row is added for every day, even with zero hours, so the grid
                // always has an ORD column.
                recordnuovo.Codice = "ORD";
                recordnuovo.Data = record.Data;
                recordnuovo.OreGiorni = record.Valore;
                listapresenze.Add(recordnuovo);
                foreach (var recordsqs in record.PresenzeGestioneCodici)
                {
                    if (recordsqs.CodicePresenza != null)
                    {
                        recordnuovo = new StampaPresenze();
                        recordnuovo.Codice = recordsqs.CodicePresenza.Codice;
                        recordnuovo.Data = record.Data;
                        // Entries with a null or zero value count as 1 after the next check, so
                        // day-count codes show 1 in the grid.
                        if (!FunzioniNumeriche.IsNullOrZero(recordsqs.Valore))
                            recordnuovo.OreGiorni = recordsqs.Valore.Value;
                        else
                            recordnuovo.OreGiorni = 0;
                        if (recordnuovo.OreGiorni == 0)
                            recordnuovo.OreGiorni = 1;
                        listapresenze.Add(recordnuovo);
                    }
                }
            }

            // Grouping on date, code and value removes only exact duplicates; two entries of one
            // code on one day with different values stay as two rows.
            var query = (from o in listapresenze
                         group o by new { o.Data, o.Codice, o.OreGiorni }
                             into g
                         select new StampaPresenze()
                         {
                             Data = g.Key.Data,
                             Codice = g.Key.Codice,
                             OreGiorni = g.Key.OreGiorni
                         });
            StampaGiorni = query.ToList();
            ListaPresenzeDataMatrix = CreaMatrice(StampaGiorni);
            // Uses the working month even when the records come from another range.
            IntestaMeseAnnoStampaPresenze = InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();

            var u = new UCPresenzeStampa();
            // The page gets this.Clone() as its data context, taken after the grid and header for
            // this employee are set.
            u.DataContext = this.Clone();
            u.borderstampa.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
            u.borderstampa.VerticalAlignment = VerticalAlignment.Top;
            u.Padding = new Thickness(15);
            // The control is wrapped in a FixedPage inside a PageContent, the nesting
            // FixedDocument needs for each page.
            var page = new FixedPage();
            page.Children.Add(u);
            var content = new PageContent();
            content.Child = page;
            doc.Pages.Add(content);
        }
        /// <summary>
        /// Builds the grid. Column 0 is the day, followed by one column per distinct code in order
        /// of first appearance. The rows cover each day of the working month, then a totals row.
        /// </summary>
        private DatiMatrice CreaMatrice(IEnumerable<Presenze.Model.StampaPresenze> listapresenze)
        {
            var result = new DatiMatrice() { Colonne = new List<ColonneMatrice>(), Righe = new List<object[]>() };

            result.Colonne.Add(new ColonneMatrice() { Name = "Data" });
            // Distinct on an anonymous type compares by value, so each code yields one column. The
            // query is deferred and is evaluated again each time it is enumerated below.
            var listacodici = listapresenze.Select(o => new { o.Codice }).Distinct();
            foreach (var o in listacodici)
                result.Colonne.Add(new ColonneMatrice() { Name = o.Codice });

            var numerocolonne = listacodici.Count();

            // The day rows always cover MeseCorrente of AnnoCorrente. Records dated in another
            // month appear in no day row but are still summed into the totals row.
            var numgiorni = DateTime.DaysInMonth(AnnoCorrente, MeseCorrente);
            for (var numgiorno = 1; numgiorno <= numgiorni; numgiorno++)
            {
                var dtcorrente = new DateTime(AnnoCorrente, MeseCorrente, numgiorno);
                // Each row is sized for the day label plus one cell per code.
                var oggetto = new object[numerocolonne + 1];
                // Day label: the two-digit day followed by the first three letters of the weekday
                // name from InfoGlobali.GiornoSettimana.
                oggetto[0] = numgiorno.ToString("00") + InfoGlobali.GiornoSettimana(dtcorrente).Substring(0, 3);
                for (var k = 1; k <= numerocolonne; k++)
                {
                    // Each cell holds the first value for that date and code, or the default value
                    // when there is none. Columns are matched by name through result.Colonne.
                    var valore = listapresenze.Where(o => o.Data == dtcorrente && o.Codice == result.Colonne[k].Name).Select(o => o.OreGiorni).FirstOrDefault();
                    oggetto[k] = valore;
                }
                result.Righe.Add(oggetto);
            }
            var oggettototali = new object[numerocolonne + 1];
            // The last row is labelled "Totali".
            oggettototali[0] = "Totali";
            for (var k = 1; k <= numerocolonne; k++)
            {
                // The totals row sums every row of the code over the whole list, including
                // duplicates the grouping kept.
                var totalericerca = listapresenze.Where(o => o.Codice == result.Colonne[k].Name).Select(o => o.OreGiorni).Sum();
                decimal sommatot = default(decimal);
                if (oggettototali[k] != null)
                    sommatot = (decimal)oggettototali[k];
                oggettototali[k] = sommatot + totalericerca;
            }
            result.Righe.Add(oggettototali);

            // With fewer than five codes, columns with empty names are appended to the column
            // list; the rows already built are not widened.
            if (numerocolonne < 5)
            {
                for (int nc = numerocolonne; nc < 5; nc++)
                {
                    foreach (var o in listacodici)
                        result.Colonne.Add(new ColonneMatrice() { Name = string.Empty });
                }
            }

            return result;
        }
        private void PiedeStampa(FixedDocument doc)
        {
            // Shows the document in a DocumentViewer inside a modal window; ShowDialog blocks
            // until the user closes it.
            var dialog = new Window();
            var viewer = new System.Windows.Controls.DocumentViewer();
            viewer.Document = doc;
            dialog.Title = InfoGlobali.TitoloMessaggio;
            dialog.Content = viewer;
            dialog.ShowDialog();
            dialog.Close();
        }

        #region Metodi
        #region MenuPresenze
        /// <summary>
        /// Applies one attendance code to a range of days in the working month from the period
        /// dialog, optionally skipping non-working days and reducing ordinary hours, then
        /// recomputes totals. Changes stay in memory until the records are saved.
        /// </summary>
        public void PeriodoPresenze()
        {
            // A new object on each call, so values from a previous use of the dialog do not carry
            // over.
            PresenzeDatiPeriodoCorrente = new PresenzeDatiPeriodo();
            PresenzeDatiPeriodoCorrente.CodiciPresenze = new ObservableCollection<Presenzecodici>();
            // The dialog offers the shared code table; the empty collection made on the line above
            // is replaced at once.
            PresenzeDatiPeriodoCorrente.CodiciPresenze = ListaPresenzecodici;
            // Defaults: skip non-working days and reduce ordinary hours.
            PresenzeDatiPeriodoCorrente.swNonLavorativi = true;
            PresenzeDatiPeriodoCorrente.swScalaOrdinarie = true;
            WPresenzePeriodo finestra = new WPresenzePeriodo();
            finestra.DataContext = PresenzeDatiPeriodoCorrente;
            // Value reads the nullable dialog result; anything but true ends the method below.
            bool dr = finestra.ShowDialog().Value;
            finestra.Close();
            if (!dr) return;
            #region Controlli

            // Dal and Al are day numbers within the month; 0 means not entered.
            if (PresenzeDatiPeriodoCorrente.Dal == 0 || PresenzeDatiPeriodoCorrente.Al == 0)
            {
                MessageBox.Show("Verificare i periodi inseriti", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The start must not come after the end, so 20 to 5 is rejected.
            if (PresenzeDatiPeriodoCorrente.Dal > PresenzeDatiPeriodoCorrente.Al)
            {
                MessageBox.Show("Il periodo di fine non può essere maggiore del periodo di inizio", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (PresenzeDatiPeriodoCorrente.CodicePresenza == null)
            {
                MessageBox.Show("Bisogna inserire un codice presenza", InfoGlobali.TitoloMessaggio);
                return;
            }

            #endregion
            bool aggiorna = true;
            DateTime datacorrente;
            // Al is capped at the month length, so 31 in April becomes 30. Dal is not checked
            // against it, and a start past the month end leaves the loop empty.
            if (PresenzeDatiPeriodoCorrente.Al > DateTime.DaysInMonth(datainiziomese.Year, datainiziomese.Month)) PresenzeDatiPeriodoCorrente.Al = DateTime.DaysInMonth(datainiziomese.Year, datainiziomese.Month);
            for (int i = PresenzeDatiPeriodoCorrente.Dal; i <= PresenzeDatiPeriodoCorrente.Al; i++)
            {
                // Each day starts as a candidate; the checks below can only exclude it.
                aggiorna = true;
                // Year and month come from the datainiziomese field, so the working month must be
                // set.
                datacorrente = new DateTime(datainiziomese.Year, datainiziomese.Month, i);
                // The Saturday and Sunday switches exclude those days whatever the schedule says.
                if (datacorrente.DayOfWeek == DayOfWeek.Sunday && PresenzeDatiPeriodoCorrente.swDomenica) aggiorna = false;
                if (datacorrente.DayOfWeek == DayOfWeek.Saturday && PresenzeDatiPeriodoCorrente.swSabato) aggiorna = false;
                // The variant is fetched for every day. With swNonLavorativi on, it must not be
                // null.
                DipendentiOreGiorno tipoorario = provider.CercaDipendentiVarianti(DipendenteCorrente, datacorrente);
                if (PresenzeDatiPeriodoCorrente.swNonLavorativi)
                {
                    // Schedule "5" skips Saturday and Sunday. Schedule "6" skips the rest day,
                    // where GiornoRiposo is compared with DayOfWeek numbering (Sunday 0, Saturday
                    // 6) and a missing value means Sunday. Schedule "A" skips days with zero
                    // scheduled hours. Any other value skips nothing.
                    switch (tipoorario.TipoOrarioSettimanale)
                    {
                        case "5": if (datacorrente.DayOfWeek == DayOfWeek.Sunday || datacorrente.DayOfWeek == DayOfWeek.Saturday) aggiorna = false; break;
                        case "6":
                            int NumGiornoRiposo = 0;
                            if (tipoorario.GiornoRiposo.HasValue) NumGiornoRiposo = tipoorario.GiornoRiposo.Value;
                            if ((ushort)datacorrente.DayOfWeek == NumGiornoRiposo) aggiorna = false;
                            break;
                        case "A":
                            if (LibreriaPaghe.Varie.OreGiornaliere((dynamic)tipoorario, datacorrente) == 0) aggiorna = false;
                            break;
                    }
                }
                // Days missing from ListaPresenze or with zero ordinary hours are never changed,
                // whatever the switches say.
                Presenze.Model.Presenze dp = (from z in ListaPresenze where z.Data == datacorrente select z).FirstOrDefault();
                if (dp == null || dp.Valore == 0) aggiorna = false;
                if (aggiorna)
                {
                    // Only the first entry that is empty or already holds the chosen code is
                    // changed, then the loop stops. If every entry holds another code, no entry is
                    // set, but ordinary hours are still reduced below.
                    foreach (PresenzeGestioneCodici item in dp.PresenzeGestioneCodici)
                    {
                        if (item.CodicePresenza == null || item.CodicePresenza.Id == PresenzeDatiPeriodoCorrente.CodicePresenza.Id)
                        {
                            item.CodicePresenza = PresenzeDatiPeriodoCorrente.CodicePresenza;
                            // Hour-based codes take the dialog value when one is given, otherwise
                            // the day's full ordinary hours. Day-count codes keep whatever value
                            // the entry had.
                            if (PresenzeDatiPeriodoCorrente.CodicePresenza.swInputOre)
                            {
                                if (PresenzeDatiPeriodoCorrente.Valore != null && PresenzeDatiPeriodoCorrente.Valore != 0) item.Valore = PresenzeDatiPeriodoCorrente.Valore.Value;
                                else item.Valore = dp.Valore;
                            }
                            break;
                        }
                    }
                    if (PresenzeDatiPeriodoCorrente.swScalaOrdinarie)
                    {
                        // Only codes with Tipo 1 to 19 reduce ordinary hours. Example: 8 ordinary
                        // hours, an hour-based code and a value of 3 leave 5; a day-count code
                        // sets ordinary hours to 0.
                        if (PresenzeDatiPeriodoCorrente.CodicePresenza.Tipo > 0 && PresenzeDatiPeriodoCorrente.CodicePresenza.Tipo < 20)
                        {
                            if (!PresenzeDatiPeriodoCorrente.CodicePresenza.swInputOre) dp.Valore = 0;
                            else
                            {
                                // Without a dialog value, the code takes all the day's hours but
                                // ordinary hours are left as they were.
                                if (PresenzeDatiPeriodoCorrente.Valore != null && PresenzeDatiPeriodoCorrente.Valore != 0) dp.Valore -= PresenzeDatiPeriodoCorrente.Valore.Value;
                            }
                        }
                    }
                    // Totals are recomputed over the whole list after each changed day.
                    ListaTotali =  CalcolaTotali(ListaPresenze);
                }
            }
        }
        #endregion
        #region Acquisizione
        public void ImportaPresenze()
        {
            // The import runs on a separate thread. It opens bridator own file dialog and message boxes
            // from there.
            Thread thr = new Thread(() =>
            {
                // Runs the whole import, dialogs included, off the calling thread.
                ImportaPresenzeThread();
            });
            // The method returns as soon as the thread starts.
            thr.Start();
        }

        /// <summary>
        /// Imports a fixed-width file with one line per employee and day for the current company
        /// and month. Fields: company 0-3, site 4-5, badge 6-9, year 10-13, month 14-15, day 16-17,
        /// hours 18-20 and hundredths 22-23, then code groups from 24. All records are saved in one
        /// batch at the end.
        /// </summary>
        public void ImportaPresenzeThread()
        {
            
            //Open document 
            OpenFileDialog openFileDialogIns = new OpenFileDialog();
            openFileDialogIns.DefaultExt = "*.*";
            openFileDialogIns.Filter = "All documents (.)|*.*";
            bool? resultIns = openFileDialogIns.ShowDialog();
            if (!resultIns == true) return;
            
            // A missing file ends the import without a message.
            if (!File.Exists(openFileDialogIns.FileName)) return;
            // Employees are loaded for the working month before parsing; only they can be matched.
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            try
            {
                int identificativo = 0;
                int codicesede = 0;
                string rigatransito = string.Empty;
                int codiceazienda;
                int anno = 0;
                int mese = 0;

                // Only the first line is read here, to check the header. The file is then reopened
                // and read whole below, so the first line is also imported as data.
                using (StreamReader reader = new StreamReader(openFileDialogIns.FileName))
                {
                    rigatransito = reader.ReadLine();
                    // Header fields: company in columns 0-3, year 10-13, month 14-15.
                    codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                    anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                    mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                }
                // A file for another month or company ends the import with a message and nothing
                // saved.
                if (anno != AnnoCorrente || mese != MeseCorrente)
                {
                    MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (codiceazienda != AziendaCorrente.Codice)
                {
                    MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                // Employees whose badge number is null or 0 can never be matched.
                IEnumerable<Dipendenti> dipendente = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                ObservableCollection<PresenzeImport> lstpresenze = new ObservableCollection<PresenzeImport>();
                decimal totaleore = 0;
                string codicepresenza = string.Empty;
                int idcedolino = 0;
                // idcedolino and IdAttivita are assigned only in the license branch below; other
                // records keep the default IdCedolini.
                int IdAttivita = 0;
                using (StreamReader testo = new StreamReader(openFileDialogIns.FileName))
                {
                    string tutto = testo.ReadToEnd();
                    // Lines are split on Environment.NewLine, which is "\r\n" on Windows.
                    string[] righe = tutto.Split(Environment.NewLine);
                    // For this license value, lines are split on bare "\n" instead, by turning
                    // each newline into a marker string and splitting on that.
                    if (InfoGlobali.LicenzaUso == "924") righe = tutto.Replace("\n", "<br />").Split("<br />");
                    foreach (string riga in righe)
                    {
                        // Blank lines, such as the one after a final newline, are skipped.
                        if (riga == "") continue;
                        {
                            RigaStato = riga;
                            rigatransito = riga;
                            codiceazienda = Convert.ToInt32(riga.Substring(0, 4));
                            codicesede = Convert.ToInt32(riga.Substring(4, 2));
                            identificativo = Convert.ToInt32(riga.Substring(6, 4));
                            anno = Convert.ToInt32(riga.Substring(10, 4));
                            mese = Convert.ToInt32(riga.Substring(14, 2));
                            int giorno = Convert.ToInt32(riga.Substring(16, 2));
                            totaleore = 0;
                            // Hours are whole hours plus the two-digit field over 100, so "008"
                            // and "30" give 8.30. Column 21 is skipped, and a blank part leaves 0.
                            if (!string.IsNullOrEmpty(riga.Substring(18, 3).Trim()) && !string.IsNullOrEmpty(riga.Substring(22, 2).Trim()))
                                totaleore = Convert.ToDecimal(riga.Substring(18, 3)) + (Convert.ToDecimal(riga.Substring(22, 2)) / 100);
                            // A line with any of these fields equal to 0, the site included, is
                            // skipped without notice.
                            if (codiceazienda != 0 && codicesede != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                            {
                                // If several employees share the badge, the one with the latest
                                // DataAssunzione is chosen.
                                Dipendenti datidipendente = dipendente.OrderByDescending(z => z.DataAssunzione).Where(z => z.IdentificativoPresenze == identificativo).FirstOrDefault();
                                if (datidipendente != null)
                                {
                                    PresenzeImport datipresenze = new PresenzeImport();
                                    // The record's employee carries only the employment id and its
                                    // date range.
                                    datipresenze.Dipendente = new Dipendenti();
                                    datipresenze.Dipendente.IdRapporto = datidipendente.IdRapporto;
                                    datipresenze.Dipendente.DataInizio = datidipendente.DataInizio;
                                    datipresenze.Dipendente.DataFine = datidipendente.DataFine;
                                    datipresenze.PresenzaDettaglio = new Presenze.Model.Presenze();
                                    datipresenze.PresenzaDettaglio.IdRapportiLavoro = datipresenze.Dipendente.IdRapporto;
                                    // new DateTime throws on a day the month lacks, such as 31 in
                                    // April; the catch below then ends the whole import with
                                    // nothing saved.
                                    datipresenze.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                    datipresenze.PresenzaDettaglio.Valore = totaleore;
                                    // For one license value and two company codes, the site code
                                    // picks an activity, and the payslip the provider finds for it
                                    // is attached to the record.
                                    if (InfoGlobali.LicenzaUso == "422" && (codiceazienda == 247 || codiceazienda == 655))
                                    {
                                        // FirstOrDefault().Id throws when no activity has that
                                        // site code, which likewise ends the import through the
                                        // catch.
                                        IdAttivita = (from z in ListaAttivita where z.Codice == codicesede select z).FirstOrDefault().Id;
                                        idcedolino = provider.CercaCedolino(codiceazienda, IdAttivita, anno, mese, datidipendente.IdRapporto);
                                        datipresenze.PresenzaDettaglio.IdCedolini = idcedolino;
                                    }
                                    datipresenze.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                    // Everything after the 24-character header is a run of
                                    // 9-character code groups: 3 for the code, then hours in
                                    // positions 3-5 and hundredths in 7-8 (position 6 is skipped).
                                    // A tail of 8 characters or fewer still yields bridator code, but
                                    // with zero hours.
                                    rigatransito = rigatransito.Substring(24, rigatransito.Length - 24);
                                    // A line that ends at column 24 keeps its record, with no code
                                    // entries.
                                    if (rigatransito.Length != 0)
                                    {
                                        while (rigatransito.Length != 0)
                                        {
                                            totaleore = 0;
                                            // The code is the first three characters, trimmed only
                                            // for the table lookup below.
                                            codicepresenza = rigatransito.Substring(0, 3);
                                            if (rigatransito.Length > 8)
                                            {
                                                if (!string.IsNullOrEmpty(rigatransito.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(7, 2).Trim()))
                                                    totaleore = Convert.ToDecimal(rigatransito.Substring(3, 3)) + (Convert.ToDecimal(rigatransito.Substring(7, 2)) / 100);
                                                // The group is cut from the front of the remaining
                                                // text: a 27-character tail leaves 18, then 9, then
                                                // nothing.
                                                rigatransito = rigatransito.Substring(9, rigatransito.Length - 9);
                                            }
                                            else rigatransito = "";
                                            // Codes not in the table are dropped without notice.
                                            Presenzecodici dpc = ListaPresenzecodici.Where(z => z.Codice == codicepresenza.Trim()).FirstOrDefault();
                                            if (dpc != null)
                                            {
                                                PresenzeGestioneCodici dp = new PresenzeGestioneCodici();
                                                dp.CodicePresenza = dpc;
                                                dp.Valore = totaleore;
                                                datipresenze.PresenzeCodici.Add(dp);
                                            }
                                        }
                                    }
                                    // Every matched line becomes its own record, so two lines for
                                    // one employee and day give two records.
                                    lstpresenze.Add(datipresenze);
                                }
                            }
                        }
                    }
                }
                // Nothing is written and no end message appears when no line matched.
                if (lstpresenze.Count > 0)
                {
                    provider.AggiornaPresenzeImport(lstpresenze);
                    MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                }
            }
            catch (Exception Ex)
            {
                // Any parsing or save error, such as a line too short for Substring or non-numeric
                // text, shows its message and skips the save.
                MessageBox.Show(Ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }
        }
 
        #endregion
        #region Conversione
        /// <summary>
        /// Rewrites the same input layout as a fixed-width output file: one line marked "1" per
        /// input line, then, for each badge, lines marked "2" with monthly totals per code. Input
        /// codes are mapped through trascodifica.json on the shared folder; unknown ones are asked
        /// for, and the mapping is saved back if it changed.
        /// </summary>
        internal void TrasformaTracciato()
        {
            bool interrotto = false;
            // Mapping file on the shared folder. It is read outside the try, before the file
            // dialog, so a missing mapping file throws before anything is asked.
            string NomeFileTraduzioni = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\data\trascodifica.json";
            ObservableCollection<trascodifica> dati = new ObservableCollection<trascodifica>();
            string data;
            using (StreamReader rdr = new StreamReader(NomeFileTraduzioni))
            {
                data = rdr.ReadToEnd();
                // The whole mapping is held in memory; changes below edit these objects, which are
                // written back at the end.
                dati = Newtonsoft.Json.JsonConvert.DeserializeObject<ObservableCollection<trascodifica>>(data);
            }
            bool modificato = false;
            //Open document 
            OpenFileDialog openFileDialogIns = new OpenFileDialog();
            openFileDialogIns.DefaultExt = " *.*";
            openFileDialogIns.Filter = "All documents (.)|*.*";
            bool? resultIns = openFileDialogIns.ShowDialog();
            if (!resultIns == true) return;
            
            // Same header rule as ImportaPresenzeThread: company 0-3, year 10-13, month 14-15,
            // checked against the current selection.
            if (!File.Exists(openFileDialogIns.FileName)) return;

            try
            {
                string rigatransito = string.Empty;
                int codiceazienda;
                int codicesede;
                int identificativo = 0;
                int anno = 0;
                int mese = 0;
                using (StreamReader reader = new StreamReader(openFileDialogIns.FileName))
                {
                    rigatransito = reader.ReadLine();
                    codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                    anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                    mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                }
                if (anno != AnnoCorrente || mese != MeseCorrente)
                {
                    MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                if (codiceazienda != AziendaCorrente.Codice)
                {
                    MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                    return;
                }
                // Output base name: company 12, month 3 and year 2024 give
                // "ORARIO_AA10012_032024". It is passed to SalvaFile with extension TXT to get the
                // path written.
                string NomeFile = "ORARIO_AA1" + codiceazienda.ToString("0000") + "_" + mese.ToString("00") + anno.ToString("0000");
                NomeFile = Libreria.Varie.SalvaFile(NomeFile, "TXT");
                StreamWriter writer = new StreamWriter(NomeFile);
                Presenze.Model.PresenzeImport Datipresenze = new Presenze.Model.PresenzeImport();
                // PeriodoManuale holds the badge whose totals are being gathered. When the badge
                // changes, the previous badge's totals are written first, so lines must be grouped
                // by badge or one badge's totals come out in more than one block.
                int PeriodoManuale = 0;
                int NumeroCodici = 0;
                int OrePresenze = 0;
                int MinutiPresenze = 0;
                int OreTeoriche = 0;
                int MinutiTeorici = 0;
                decimal totaleore = 0;
                string Rigatraduzione = string.Empty;
                string codicepresenza = string.Empty;
                using (StreamReader Testo = new StreamReader(openFileDialogIns.FileName))
                {
                    string tutto = Testo.ReadToEnd();
                    string[] righe = tutto.Split(Environment.NewLine);
                    // Split on Environment.NewLine only; unlike the import, there is no license
                    // exception here.
                    foreach (string riga in righe)
                    {
                        if (riga == "") continue;
                        {
                            rigatransito = riga;
                            RigaStato = rigatransito;
                            codiceazienda = Convert.ToInt32(rigatransito.Substring(0, 4));
                            codicesede = Convert.ToInt32(rigatransito.Substring(4, 2));
                            identificativo = Convert.ToInt32(rigatransito.Substring(6, 4));
                            anno = Convert.ToInt32(rigatransito.Substring(10, 4));
                            mese = Convert.ToInt32(rigatransito.Substring(14, 2));
                            int giorno = Convert.ToInt32(rigatransito.Substring(16, 2));
                            // All per-line counters restart for each line.
                            NumeroCodici = 0;
                            OrePresenze = 0;
                            totaleore = 0;
                            MinutiPresenze = 0;
                            OreTeoriche = 0;
                            MinutiTeorici = 0;
                            Rigatraduzione = string.Empty;
                            if (!string.IsNullOrEmpty(rigatransito.Substring(18, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(22, 2).Trim()))
                            {
                                // NumeroCodici receives the whole-hours field here, and
                                // OrePresenze turns hundredths into minutes with integer
                                // arithmetic: "45" gives 45 * 60 / 100 = 27.
                                NumeroCodici = Convert.ToInt32(rigatransito.Substring(18, 3));
                                OrePresenze = Convert.ToInt32(rigatransito.Substring(22, 2)) * 60 / 100;
                                totaleore = Convert.ToDecimal(rigatransito.Substring(18, 3)) + (Convert.ToDecimal(rigatransito.Substring(22, 2)) / 100);
                            }
                            // Scheduled hours and minutes for the employee and day come from the
                            // provider for every line, before the validity test.
                            provider.OreTeoriche(codiceazienda, identificativo, new DateTime(anno, mese, giorno), out OreTeoriche, out MinutiTeorici);
                            // Same validity rule as the import: any zero field skips the line, and
                            // nothing is written for it.
                            if (codiceazienda != 0 && codicesede != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                            {
                                if (PeriodoManuale != identificativo)
                                {
                                    // Nothing is written for the first badge, since PeriodoManuale
                                    // starts at 0.
                                    if (PeriodoManuale != 0) ScriviTotaliMese(writer, codiceazienda, anno, mese, Datipresenze);
                                    Datipresenze = new Presenze.Model.PresenzeImport();
                                    PeriodoManuale = identificativo;
                                    Datipresenze.Dipendente = new Dipendenti();
                                    Datipresenze.Dipendente.IdentificativoPresenze = identificativo;
                                    Datipresenze.PresenzaDettaglio = new Presenze.Model.Presenze();
                                    Datipresenze.PresenzaDettaglio.IdRapportiLavoro = Datipresenze.Dipendente.IdRapporto;
                                    // The accumulator is dated with the badge's first valid line.
                                    Datipresenze.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                    Datipresenze.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                }
                                // Ordinary hours add up over all of the badge's lines, giving the
                                // monthly figure that ScriviTotaliMese writes as the "OL" line.
                                Datipresenze.PresenzaDettaglio.Valore += totaleore;
                                // Line start: "AA1", the company in 4 digits, three spaces, the
                                // badge in 4 digits, padding, the digit "1", then year and month.
                                Rigatraduzione = "AA1" + codiceazienda.ToString("0000") + "   " + identificativo.ToString("0000") + FunzioniStringhe.PadRight(16) + "1" + anno.ToString("0000") + mese.ToString("00");
                                // Then the full date as yyyyMMdd and a run of 32 zero characters.
                                Rigatraduzione = Rigatraduzione + anno.ToString("0000") + mese.ToString("00") + giorno.ToString("00") + FunzioniStringhe.PadRight(32, '0');
                                // Scheduled time as 3-digit hours and 2-digit minutes, then worked
                                // time in the same form.
                                Rigatraduzione = Rigatraduzione + OreTeoriche.ToString("000") + MinutiTeorici.ToString("00");
                                Rigatraduzione = Rigatraduzione + NumeroCodici.ToString("000") + OrePresenze.ToString("00");
                                // The first 24 characters are consumed; the rest is 9-character
                                // code groups as in the import.
                                rigatransito = rigatransito.Substring(24, rigatransito.Length - 24);
                                // k counts code groups. At most six are read from an input line;
                                // groups after the sixth are neither written nor totalled.
                                int k = 0;
                                if (rigatransito.Length != 0)
                                {
                                    while (rigatransito.Length != 0 && k < 6)
                                    {
                                        k += 1;
                                        totaleore = 0;
                                        codicepresenza = rigatransito.Substring(0, 3).Trim();
                                        // The lookup is on the input code, ignoring case, and the
                                        // output code replaces it.
                                        trascodifica record = dati.Where(x => x.VOCEINP.ToUpper() == codicepresenza.ToUpper()).FirstOrDefault();
                                        if (record != null)
                                        {
                                            codicepresenza = record.VOCEOUT;
                                        }
                                        else
                                        {
                                            // Unknown code: the dialog receives the mapping list.
                                            // Its title shows the code and, when the code also
                                            // exists in the code table, its description.
                                            WPFAggiungiCodicePresenza wacp = new WPFAggiungiCodicePresenza(dati);
                                            wacp.Title += " " + codicepresenza;
                                            Presenzecodici pc = ListaPresenzecodici.Where(x => x.Codice == codicepresenza).FirstOrDefault();
                                            if (pc != null)
                                            {
                                                wacp.Title += " " + codicepresenza + " " + pc.Descrizione;
                                            }
                                            wacp.ShowDialog();
                                            // Cancelling stops reading this line's groups only.
                                            // The line is still written, later lines are still
                                            // converted and may ask again, and the final message
                                            // is suppressed.
                                            if (wacp.DialogResult == false || wacp.DialogResult == null)
                                            {
                                                interrotto = true;
                                                break;
                                            }
                                            // An empty answer keeps the unknown code as it is and
                                            // changes no mapping.
                                            if (!String.IsNullOrEmpty(wacp.CodicePresenza))
                                            {
                                                // The chosen output code is expected to exist
                                                // already in the mapping. Bridator input code is then set
                                                // to the unknown one, so later rows with the same
                                                // code map without asking again.
                                                record = dati.Where(x => x.VOCEOUT.ToUpper() == wacp.CodicePresenza.ToUpper()).FirstOrDefault();
                                                // The mapping entry found by output code takes this
                                                // input code.
                                                record.VOCEINP = codicepresenza;
                                                codicepresenza = wacp.CodicePresenza;
                                                // Marks the mapping for saving at the end.
                                                modificato = true;
                                            }
                                        }
                                        if (rigatransito.Length > 8)
                                        {
                                            if (!string.IsNullOrEmpty(rigatransito.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(rigatransito.Substring(7, 2).Trim()))
                                            {
                                                NumeroCodici = Convert.ToInt32(rigatransito.Substring(3, 3));
                                                OrePresenze = Convert.ToInt32(rigatransito.Substring(7, 2)) * 60 / 100;
                                                totaleore = Convert.ToDecimal(rigatransito.Substring(3, 3)) + (Convert.ToDecimal(rigatransito.Substring(7, 2)) / 100);
                                            }
                                            // Each output group is 9 characters: the code padded
                                            // to 4, hours in 3 digits, minutes in 2.
                                            Rigatraduzione = Rigatraduzione + FunzioniStringhe.PadRight(codicepresenza, 4) + NumeroCodici.ToString("000") + OrePresenze.ToString("00");
                                            rigatransito = rigatransito.Substring(9, rigatransito.Length - 9);
                                        }
                                        else rigatransito = "";
                                        // Codes are accumulated under the mapped output code, so
                                        // the monthly totals use the code table's codes.
                                        Presenzecodici dpc = ListaPresenzecodici.Where(z => z.Codice == codicepresenza.Trim()).FirstOrDefault();
                                        if (dpc != null)
                                        {
                                            // One entry per code per badge; repeated codes on
                                            // different days add into the same entry.
                                            PresenzeGestioneCodici dp = Datipresenze.PresenzeCodici.Where(x => x.CodicePresenza.Codice == codicepresenza.Trim()).FirstOrDefault();
                                            if (dp == null)
                                            {
                                                dp = new PresenzeGestioneCodici();
                                                dp.CodicePresenza = dpc;
                                                Datipresenze.PresenzeCodici.Add(dp);
                                            }
                                            dp.Valore = FunzioniNumeriche.AggiungiValore(dp.Valore, totaleore);
                                        }
                                    }
                                    // Missing groups are padded to six with "    00000", four
                                    // spaces and five zeros, so every line has the same number of
                                    // groups.
                                    while (k < 6)
                                    {
                                        k += 1;
                                        Rigatraduzione += "    00000";
                                    }
                                }
                                // A fixed tail of spaces, ten zeros and more spaces closes each
                                // detail line.
                                Rigatraduzione = Rigatraduzione + FunzioniStringhe.PadRight(" ", 24) + "0000000000" + FunzioniStringhe.PadRight(" ", 25);
                                writer.WriteLine(Rigatraduzione);
                            }
                        }
                    }
                    
                     // The last badge's totals are written after the loop, since no later badge
                     // change triggers them.
                     ScriviTotaliMese(writer, codiceazienda, anno, mese, Datipresenze);
                }
                writer.Flush();
                writer.Close();
                // Ends with a message unless a mapping dialog was cancelled.
                if (!interrotto) MessageBox.Show("Fine trasformazione presenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            catch (Exception Ex)
            {
                MessageBox.Show(Ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
            }
            // Runs outside the try, so the mapping is written back whenever an entry changed, even
            // after an error.
            if (modificato)
            {
                data = Newtonsoft.Json.JsonConvert.SerializeObject(dati, Newtonsoft.Json.Formatting.Indented);
                using (StreamWriter scrivi = new StreamWriter(NomeFileTraduzioni))
                {
                    scrivi.AutoFlush = true;
                    scrivi.Write(data);
                }
            }
        }
        #endregion
        #endregion

        /// <summary>
        /// Writes the monthly total lines of one badge: one line per accumulated code, then one
        /// "OL" line for ordinary hours when that total is non-zero. A running counter numbers
        /// them, so two codes get 1 and 2 and the OL line gets 3.
        /// </summary>
        private void ScriviTotaliMese(StreamWriter sw, int azienda, int anno, int mese, PresenzeImport presimport)
        {
            int progressivo = 0;
            foreach (PresenzeGestioneCodici pg in presimport.PresenzeCodici)
            {
                progressivo = progressivo + 1;
                // Same line start as the detail lines, but with the digit "2" instead of "1".
                string riga = "AA1" + azienda.ToString("0000") + "   " +
                    presimport.Dipendente.IdentificativoPresenze.Value.ToString("0000") +
                    FunzioniStringhe.PadRight(16) + "2" + anno.ToString("0000") + mese.ToString("00");
                // The counter in 8 digits, then the code padded to 4 characters.
                riga = riga + progressivo.ToString("00000000") + FunzioniStringhe.PadRight(pg.CodicePresenza.Codice, 4);
                // Whole hours; the cast truncates, so 8.50 gives 8.
                int ore = (int)pg.Valore.Value;
                // The hundredths become minutes, as the file gives them: 8.50 is 8 hours 30 minutes.
                int minuti = (int)((FunzioniNumeriche.ToDecimal(pg.Valore) - ore) * 100) * 60 / 100;

                // Hours in 3 digits and minutes in 2, then fixed padding.
                riga = riga + ore.ToString("000") + minuti.ToString("00");
                riga = riga + FunzioniStringhe.PadRight(44) + FunzioniStringhe.PadRight(37, '0') + FunzioniStringhe.PadRight(65);
                sw.WriteLine(riga);
            }

            // The ordinary line is left out when the badge's ordinary total is 0.
            if (presimport.PresenzaDettaglio.Valore != 0)
            {
                progressivo = progressivo + 1;
                string riga = "AA1" + azienda.ToString("0000") + "   " + 
                    presimport.Dipendente.IdentificativoPresenze.Value.ToString("0000")+ 
                    FunzioniStringhe.PadRight(16) + "2" + anno.ToString("0000") + mese.ToString("00");
                // "OL  " is the fixed 4-character code of the ordinary-hours line.
                riga = riga + progressivo.ToString("00000000") + "OL  ";
                int ore = (int)presimport.PresenzaDettaglio.Valore;
                // Same hundredths-to-minutes rule as for the codes.
                int minuti = (int)((FunzioniNumeriche.ToDecimal(presimport.PresenzaDettaglio.Valore) - ore) * 100) * 60 / 100;

                riga = riga + ore.ToString("000") + minuti.ToString("00");
                riga = riga + FunzioniStringhe.PadRight(44) + FunzioniStringhe.PadRight(37, '0') + FunzioniStringhe.PadRight(65);
                sw.WriteLine(riga);
            }
        }

        /// <summary>
        /// Entry point for the format-based imports. For "COM" it first asks whether to clear
        /// earlier data. Every format except "CP" then runs ImportaPresenzeAltriThread on a new
        /// thread; "CP" is parsed here on the calling thread.
        /// </summary>
        public void ImportaPresenzeAltri()
        {

            if (TipoImportCorrente.Codice == "COM")
            {
                // Reset before asking, so an earlier Yes does not carry over.
                swAzzeraImport = false;
                // No is the default. Cancel ends the method, Yes sets the clear flag, and No
                // leaves it false.
                var risposta = MessageBox.Show("Azzero eventuali dati precedenti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                if (risposta == MessageBoxResult.Cancel)
                    return;
                if (risposta == MessageBoxResult.Yes)
                    swAzzeraImport = true;

            }
            // Only "CP" stays on this thread.
            if (TipoImportCorrente.Codice != "CP")
            {
                Thread t = new Thread(()=>ImportaPresenzeAltriThread());
                t.Start();
            }
            else
            {
               
                OpenFileDialog openFileDialog1 = new OpenFileDialog();
                string primariga = string.Empty;
                // Earlier error lines are cleared.
                ErroriAcquisizione = string.Empty;

                openFileDialog1 = new OpenFileDialog();
                openFileDialog1.DefaultExt = "*.TXT";
                openFileDialog1.Filter = "All documents (.)|*.*";
                if (openFileDialog1.ShowDialog() == false)
                    return;

                if (!File.Exists(openFileDialog1.FileName))
                    return;
                // Employees are loaded for the working month; matching below is on
                // ProgressivoAssunzione.
                ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                bool swstop = false;
                // The same mapping file TrasformaTracciato uses, read here in the opposite
                // direction.
                string path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\data\trascodifica.json";
                ObservableCollection<trascodifica> ltrascodifiche = new ObservableCollection<trascodifica>();
                using (StreamReader r = new StreamReader(path))
                {
                    string json = r.ReadToEnd();
                    ltrascodifiche = JsonConvert.DeserializeObject<ObservableCollection<trascodifica>>(json);
                }
                bool swaggiorna = false;

                try
                {

                    int identificativo;
                    DateTime giornocorrente;
                    primariga = string.Empty;
                    using (StreamReader r = new StreamReader(openFileDialog1.FileName))
                    {
                        primariga = r.ReadLine();
                    }
                    // Header: company in columns 3-6, year 31-34, month 35-36.
                    int azienda = Convert.ToInt32(primariga.Substring(3, 4));
                    int anno = Convert.ToInt32(primariga.Substring(31, 4));
                    int mese = Convert.ToInt32(primariga.Substring(35, 2));

                    if (anno != AnnoCorrente || mese != MeseCorrente)
                    {
                        MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    if (azienda != AziendaCorrente.Codice)
                    {
                        MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    // Local alias; the list is not reloaded while parsing.
                    var wListaDipendenti = ListaDipendenti;
                    ObservableCollection<PresenzeImport> lPresenze = new ObservableCollection<PresenzeImport>();
                    decimal importo = 0;
                    string codicepresenza = string.Empty;
                    using (StreamReader r = new StreamReader(openFileDialog1.FileName))
                    {
                        
                        // Reads line by line to the end, so the header line is read again as data.
                        while (r.Peek() >= 0)
                        {

                            primariga = r.ReadLine();
                            RigaStato = primariga;

                            // Only lines with "1" in column 30 carry attendance; all other lines
                            // are skipped.
                            if (primariga.Substring(30, 1) == "1")// solo presenze
                            {
                                azienda = Convert.ToInt32(primariga.Substring(3, 4));
                                // Line fields: company 3-6, employee number 10-13, year 37-40,
                                // month 41-42, day 43-44.
                                identificativo = Convert.ToInt32(primariga.Substring(10, 4));
                                anno = Convert.ToInt32(primariga.Substring(37, 4));
                                mese = Convert.ToInt32(primariga.Substring(41, 2));
                                int giorno = Convert.ToInt32(primariga.Substring(43, 2));
                                // Rows with a zero company, day, month or year are skipped.
                                if (azienda != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {

                                    decimal minuti = 0;
                                    decimal oretotali = 0;
                                    giornocorrente = new DateTime(anno, mese, giorno);
                                    // The value named minuti becomes the day's ordinary hours:
                                    // whole part from 82-84 plus 85-86 over 100, so "007" and "45"
                                    // give 7.45.
                                    minuti = Convert.ToDecimal(primariga.Substring(82, 3)) + ((Convert.ToDecimal(primariga.Substring(85, 2))) / 100);
                                    oretotali = Convert.ToDecimal(primariga.Substring(77, 3)) + ((Convert.ToDecimal(primariga.Substring(80, 2))) / 100);

                                    // Matching uses ProgressivoAssunzione and requires the
                                    // employment to end on or after the day; the first match wins.
                                    var dipendente = wListaDipendenti.FirstOrDefault(z => z.ProgressivoAssunzione == identificativo && z.DataFine >= giornocorrente);

                                    // Unmatched rows are skipped without notice.
                                    if (dipendente != null)
                                    {
                                        // filtro l'oggetto per il dipendente  e la data. 

                                        var presenza = lPresenze.FirstOrDefault(z => z.PresenzaDettaglio.IdRapportiLavoro == dipendente.IdRapporto && z.PresenzaDettaglio.Data == giornocorrente);

                                        // Only the first row for a given employee and day creates
                                        // the record and sets bridator total. Later rows for the same
                                        // day only append codes, so their totals are ignored.
                                        if (presenza == null)
                                        {
                                            // lo creo se non esiste;
                                            presenza = new PresenzeImport();
                                            // New record keyed by employment id and date, with the
                                            // employee's date range copied.
                                            presenza.Dipendente = new Model.Dipendenti();
                                            presenza.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            presenza.Dipendente.DataInizio = dipendente.DataInizio;
                                            presenza.Dipendente.DataFine = dipendente.DataFine;
                                            presenza.PresenzaDettaglio = new Model.Presenze();
                                            presenza.PresenzaDettaglio.IdRapportiLavoro = presenza.Dipendente.IdRapporto;
                                            presenza.PresenzaDettaglio.Data = giornocorrente;

                                            presenza.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();

                                            presenza.PresenzaDettaglio.Valore = minuti;

                                            lPresenze.Add(presenza);
                                        }


                                        //carico il dettaglio
                                        int right = 87;
                                        // Six code slots of 9 characters at 87, 96, 105, 114, 123
                                        // and 132: a 4-character code, then 3-digit hours at +4
                                        // and 2-digit hundredths at +7. Substring throws if the
                                        // line ends before a slot it reads.
                                        while (right <= 132)                                            
                                        {
                                            codicepresenza = primariga.Substring(right, 4).Trim();
                                            // Empty slots are skipped but still advance to the
                                            // next one.
                                            if (!string.IsNullOrEmpty(codicepresenza))
                                            {
                                                
                                                    // The file's code is matched against the output side
                                                    // of the mapping, ignoring case. A code absent from
                                                    // the mapping is used unchanged.
                                                    var wTrans = ltrascodifiche.FirstOrDefault(x => x.VOCEOUT.ToUpper() == codicepresenza.ToUpper());
                                                    if (wTrans != null)
                                                    {
                                                        // A mapping entry with an input code supplies it
                                                        // directly; an empty one asks the user once and
                                                        // fills it in.
                                                        if (!string.IsNullOrEmpty(wTrans.VOCEINP))
                                                            codicepresenza = wTrans.VOCEINP;
                                                        else
                                                        {
                                                            // The dialog receives the code table; its title
                                                            // shows the file code and the mapping's description.
                                                            var prov = new WPFAggiungiCodicePresenzaZENRELOR(ListaPresenzecodici);
                                                            prov.Title = prov.Title + " " + codicepresenza + " " + wTrans.DESCRIZIONE;
                                                            prov.ShowDialog();
                                                            // Cancelling sets swstop, which stops this line and,
                                                            // after the check below, the whole read. Records
                                                            // gathered so far are still saved, but the current
                                                            // slot adds nothing.
                                                            if (prov.DialogResult != true)
                                                            {
                                                                swstop = true; break;
                                                            }

                                                            if (!string.IsNullOrEmpty(prov.CodicePresenza))
                                                            {
                                                                wTrans = ltrascodifiche.FirstOrDefault(x => x.VOCEOUT.ToUpper() == codicepresenza.ToUpper());
                                                                wTrans.VOCEINP = prov.CodicePresenza;
                                                                codicepresenza = prov.CodicePresenza;
                                                                swaggiorna = true;
                                                            }
                                                        }

                                                    }
                                                    // Value for the slot: 3-digit hours plus 2-digit
                                                    // hundredths, so "004" and "30" give 4.30.
                                                    importo = (decimal)(Convert.ToDecimal(primariga.Substring(right + 4, 3)) + ((Convert.ToDecimal(primariga.Substring(right + 7, 2)) / 100)));
                                                var wpresenzecodice = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                                
                                                // Codes not in the table are dropped.
                                                if (wpresenzecodice != null)
                                                {
                                                    PresenzeGestioneCodici pg = new PresenzeGestioneCodici();
                                                    pg.CodicePresenza = wpresenzecodice;
                                                    pg.Valore = importo;
                                                    presenza.PresenzeCodici.Add(pg);
                                                }         
                                            }
                                            right += 9;
                                        }
                                    }
                                }
                            }
                            // Leaves the read loop after a cancelled mapping dialog.
                            if (swstop)
                            {
                                break;
                            }
                        }
                         
                    }
                    
                    // The save and the message happen only when at least one record was built.
                    if (lPresenze.Count > 0)
                    {
                        provider.AggiornaPresenzeImport(lPresenze);
                        MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                    }

                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                }
                // Runs outside the try, so the mapping is written back whenever a dialog filled an
                // entry, even if parsing failed later.
                if (swaggiorna)
                {
                    string jsonss = JsonConvert.SerializeObject(ltrascodifiche, Newtonsoft.Json.Formatting.Indented);
                    using (StreamWriter r = new StreamWriter(path))
                    {
                        r.AutoFlush = true;
                        r.Write(jsonss);
                    }

                }

            }
        }


        // Importa Presenze 
        public void ImportaPresenzeAltriThread()
        {
            // Every branch except "COM" opens bridator file through this dialog. "S" and "DATEV"
            // replace it with a fresh dialog first, and "A" shows it without setting the extension
            // or the filter.
            OpenFileDialog dlg = new OpenFileDialog();
            // Holds the current raw line in every branch.
            string messaggiorighe = string.Empty;
            // Earlier error lines are cleared before any branch runs.
            ErroriAcquisizione = string.Empty;
            // One case per import format. Each file branch reads the header, checks it against the
            // current selection, parses the lines into PresenzeImport records and saves them in
            // one batch.
            switch (TipoImportCorrente.Codice)
            {
                // Lines: year 0-3, month 4-5, company 6-10, employee 11-15, a marker at 16-18, a
                // column code at 19-21, a value in hundredths at 25-28 and the day at 37-38.
                case "G": // Gamma 
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    // A missing file ends the branch without a message.
                    if (!(File.Exists(dlg.FileName))) return;

                    // Employees are loaded for the working month; only those with a non-zero
                    // IdentificativoPresenze can match.
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

                    try
                    {
                        // The first line is read once, on bridator own, to check the header fields
                        // before any row is processed. The whole file is then read again from the
                        // start, so the first line is also imported as a data row.
                        int id = 0;
                        int identificativo;
                        int giorno;
                        int anno = 0;
                        int mese = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            // Header: company in 6-10, year 0-3, month 4-5.
                            id = Convert.ToInt32(messaggiorighe.Substring(6, 5));
                            anno = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                        }

                        if (id == 3) id = 1; // Conversione sp per 3 e 1 

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;

                        }

                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string tipocolonna = string.Empty;
                        // record keeps pointing at the most recently created day record across
                        // lines.
                        PresenzeImport record = new PresenzeImport();
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(6, 5));
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(11, 5));
                                var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                // Unknown employees are listed in ErroriAcquisizione and the line
                                // is skipped.
                                if (dipendente == null)
                                {
                                    ErroriAcquisizione = ErroriAcquisizione + "Manca identificativo presenze " + identificativo.ToString() + Environment.NewLine;
                                    continue;
                                }
                                anno = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(37, 2));
                                // The value is in hundredths, so "0830" gives 8.30.
                                if (!string.IsNullOrEmpty(messaggiorighe.Substring(25, 4).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(25, 4)) / 100M;
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    // A "NOT" or "DIU" marker creates the day record, with this
                                    // value as ordinary hours, when none exists yet.
                                    if (messaggiorighe.Substring(16, 3) == "NOT" || messaggiorighe.Substring(16, 3) == "DIU")
                                    {
                                        var recordaggiungi = presenze.FirstOrDefault(z => z.Dipendente.IdentificativoPresenze == identificativo && z.PresenzaDettaglio.Data == new DateTime(anno, mese, giorno));
                                        if (recordaggiungi == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.Dipendente.IdentificativoPresenze = identificativo;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                            record.PresenzaDettaglio.Valore = valore;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                    }
                                    // Any column code other than "DIU" becomes a code entry with
                                    // the same value.
                                    tipocolonna = messaggiorighe.Substring(19, 3);
                                    if (tipocolonna != "DIU")
                                    {
                                        var recordaggiungi = presenze.FirstOrDefault(z => z.Dipendente.IdentificativoPresenze == identificativo && z.PresenzaDettaglio.Data == new DateTime(anno, mese, giorno));
                                        if (recordaggiungi == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.Dipendente.IdentificativoPresenze = identificativo;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // Up to two leading zeros are stripped: "007" becomes "7"
                                        // and "010" becomes "10".
                                        if (tipocolonna.Substring(0, 1) == "0") tipocolonna = tipocolonna.Substring(1, 2);
                                        if (tipocolonna.Substring(0, 1) == "0") tipocolonna = tipocolonna.Substring(1, 1);
                                        // VerificaPresenzaCodiceGama maps the clock column code to
                                        // an attendance code. Bridator result is stored as is, even
                                        // when no match is found.
                                        var codicepresenza = VerificaPresenzaCodiceGama(tipocolonna);
                                        PresenzeGestioneCodici codicepresenziperpresenza = new PresenzeGestioneCodici();
                                        // VerificaPresenzaCodiceGama may add a new code to the
                                        // table before returning it.
                                        codicepresenziperpresenza.CodicePresenza = codicepresenza;
                                        codicepresenziperpresenza.Valore = valore;
                                        record.PresenzeCodici.Add(codicepresenziperpresenza);
                                    }
                                }
                            }
                        }
                        // The end message appears even when no record was built.
                        if (presenze.Count > 0) provider.AggiornaPresenzeImport(presenze);
                        MessageBox.Show("Acquisizione terminata", InfoGlobali.TitoloMessaggio);
                        // The status line is cleared at the end.
                        RigaStato = string.Empty;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                case "A": // Aliseo
                    // Lines: company tax code 0-15, badge 16-23, year 24-27, month 28-29, day
                    // 30-31, ordinary hours 32-36, overtime 37-41, then ten code slots.
                    ObservableCollection<PresenzeCosti> presenzeAliseo = new ObservableCollection<PresenzeCosti>();
                    // This branch shows the dialog as created, with no extension, filter or
                    // existence check, and without a try block.
                    if (dlg.ShowDialog() == false) return;
                    PresenzeCosti costoaliseo;
                    using (StreamReader sr = new StreamReader(dlg.FileName))
                    {
                        while (sr.Peek() >= 0)
                        {
                            messaggiorighe = sr.ReadLine();
                            costoaliseo = new PresenzeCosti();
                            costoaliseo.CodiceFiscaleAzienda = messaggiorighe.Substring(0, 16);
                            // Convert.ToInt16 throws for badges above 32767.
                            costoaliseo.Badge = Convert.ToInt16(messaggiorighe.Substring(16, 8));
                            costoaliseo.Anno = Convert.ToInt16(messaggiorighe.Substring(24, 4));
                            costoaliseo.Mese = Convert.ToInt16(messaggiorighe.Substring(28, 2));
                            costoaliseo.Giorno = Convert.ToInt16(messaggiorighe.Substring(30, 2));
                            costoaliseo.Ordinarie = Convert.ToDecimal(messaggiorighe.Substring(32, 5));
                            costoaliseo.Straordinarie = Convert.ToDecimal(messaggiorighe.Substring(37, 5));
                            // Slot n starts at 42 + (n-1)*8. It holds a 3-character code followed
                            // by a 3-character value at offset +3. For example, slot 3 has bridator
                            // code at 58-60 and bridator value at 61-63.
                            for (int cont = 1; cont < 11; cont++)
                            {
                                // Slot properties Codice1 to Codice10 are set by name through
                                // reflection.
                                costoaliseo.GetType().GetProperty("Codice" + cont.ToString()).SetValue(costoaliseo, messaggiorighe.Substring(42 + ((cont - 1) * 8), 3), null);
                                decimal valore = 0M;
                                // A slot value that does not parse leaves that Ore property unset.
                                if (decimal.TryParse(messaggiorighe.Substring(45 + ((cont - 1) * 8), 3), out valore)) costoaliseo.GetType().GetProperty("Ore" + cont.ToString()).SetValue(costoaliseo, valore, null);
                            }
                            presenzeAliseo.Add(costoaliseo);
                        }
                    }
                    // The whole list is saved when at least one line is for the working month and
                    // year; lines for other periods go to the provider with it.
                    if (presenzeAliseo.Count(x => x.Mese == MeseCorrente && x.Anno == AnnoCorrente) > 0)
                    {
                        provider.AggiornaPresenze(presenzeAliseo);
                    }
                    else
                    {
                        // Shown without a title.
                        MessageBox.Show("Nessun dato da importare per il periodo richiesto");
                    }
                    break;
                case "M": // Movora
                    // The file is one line of consecutive 53-character records.
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;

                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

                    try
                    {
                        List<string> listamessaggi = new List<string>();
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            int x = 0;
                            for (int i = 0; i < messaggiorighe.Length; i++)
                            {
                                // i takes 0, 53, 106 and so on, each cutting the next record. A
                                // 106-character line gives two records, while a 110-character line
                                // throws on the third cut, which the catch reports.
                                if (i % 53 == 0)
                                {
                                    listamessaggi.Add(messaggiorighe.Substring(x * 53, 53));
                                    x += 1;
                                }
                            }
                        }

                        // An empty record list leaves the switch, and the final message still
                        // shows.
                        if (listamessaggi.Count() == 0) break;

                        int numerorecord = 0;
                        int anno = 0;
                        int mese = 0;
                        int badge = 0;
                        int badgePrec = 0;
                        int giornoPrec = 0;
                        DateTime dataGiorno = new DateTime();
                        numerorecord = Convert.ToInt32(listamessaggi.FirstOrDefault().Substring(15, 2));
                        int tiporecord = 0;
                        int giorno = 0;
                        decimal valore = 0;
                        string codicepresenza = string.Empty;
                        // Only employees with a non-zero badge number can be matched.
                        var dipendenticonbadge = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        var risultato = new ObservableCollection<PresenzeImport>();
                        // Creo prima le giornate da human
                        foreach (var messaggi in listamessaggi)
                        {
                            RigaStato = messaggi;
                            numerorecord = Convert.ToInt32(messaggi.Substring(15, 2));
                            // Record type in columns 0-1: 1 for worked time and codes, 3 for
                            // holiday records. Other types are ignored.
                            tiporecord = Convert.ToInt32(messaggi.Substring(0, 2));

                            switch (tiporecord)
                            {
                                case 1:
                                    // The year is two digits at 36-37 plus 2000; the month is at
                                    // 38-39.
                                    anno = Convert.ToInt32(messaggi.Substring(36, 2));
                                    anno += 2000;
                                    mese = Convert.ToInt32(messaggi.Substring(38, 2));
                                    // Records for another month are skipped, as are unknown badges
                                    // below.
                                    if (mese != MeseCorrente || anno != AnnoCorrente) continue;
                                    badge = Convert.ToInt32(messaggi.Substring(17, 6));
                                    var dipendente = dipendenticonbadge.FirstOrDefault(z => z.IdentificativoPresenze == badge);
                                    if (dipendente == null) continue;
                                    // The records must be grouped by badge. The month skeleton is
                                    // built on the first record of each badge, so a badge that
                                    // reappears after another one would get bridator days created a
                                    // second time.
                                    if (badge != badgePrec)
                                    {
                                        // Creo tutti i record 
                                        var datainiziocreacorretto = new DateTime(AnnoCorrente, MeseCorrente, 01);
                                        // Month end is the first of the next month minus one day,
                                        // so February 2024 ends on the 29th.
                                        var datafinecreacorretto = new DateTime(AnnoCorrente, MeseCorrente, 01).AddMonths(1);
                                        datafinecreacorretto = datafinecreacorretto.AddDays(-1);
                                        // The skeleton starts at the hire date and ends at the
                                        // dismissal date when those fall in the working month.
                                        if (dipendente.DataAssunzione.Month == MeseCorrente && dipendente.DataAssunzione.Year == AnnoCorrente) datainiziocreacorretto = dipendente.DataAssunzione;
                                        if (dipendente.DataLicenziamento != null)
                                        {
                                            if (dipendente.DataLicenziamento.Value.Month == MeseCorrente && dipendente.DataLicenziamento.Value.Year == AnnoCorrente) datafinecreacorretto = dipendente.DataLicenziamento.Value;
                                        }

                                        for (var data = datainiziocreacorretto; data <= datafinecreacorretto; data = data.AddDays(1))
                                        {
                                            var recordcheckaggiungi = new PresenzeImport();
                                            recordcheckaggiungi.Dipendente = new Dipendenti();
                                            recordcheckaggiungi.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            recordcheckaggiungi.Dipendente.DataInizio = dipendente.DataInizio;
                                            recordcheckaggiungi.Dipendente.DataFine = dipendente.DataFine;
                                            recordcheckaggiungi.PresenzaDettaglio = new Model.Presenze();
                                            recordcheckaggiungi.PresenzaDettaglio.IdRapportiLavoro = recordcheckaggiungi.Dipendente.IdRapporto;
                                            recordcheckaggiungi.PresenzaDettaglio.Data = data;
                                            recordcheckaggiungi.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            // Every day in that range gets an empty record before
                                            // the file's values fill it.
                                            risultato.Add(recordcheckaggiungi);
                                            // Controllo per orari standard 
                                            var dipendentevariante = provider.CercaDipendentiVarianti(dipendente, data);
                                            // The variant gives the schedule and the patron day;
                                            // only holidays found by GiornoFestivo go through the
                                            // switch.
                                            if (LibreriaPaghe.Varie.GiornoFestivo(data, dipendentevariante.GiornoPatrono))
                                            {
                                                switch (dipendentevariante.TipoOrarioSettimanale)
                                                {
                                                    case "5": // 5 Giorni 
                                                        // Five-day schedule: a Sunday holiday gets the
                                                        // not-taken holiday code and any other holiday gets
                                                        // the taken one, each only when configured in
                                                        // DGpaghe.
                                                        if (data.DayOfWeek == DayOfWeek.Sunday)
                                                        {
                                                            // Aggiungo codice festività non goduta 
                                                            if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                                        }
                                                        else
                                                        {
                                                            // Aggiungo codice festività goduta 
                                                            if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaGoduta.Value);
                                                        }
                                                        break;
                                                    case "6": // 6 Giorni o A ore 
                                                    case "A":
                                                        // Six-day schedule: the not-taken code applies only
                                                        // when the holiday falls on the rest day, numbered
                                                        // as DayOfWeek with Sunday 0 and a missing value as
                                                        // 0. Schedule "A" adds nothing.
                                                        if (dipendentevariante.TipoOrarioSettimanale == "6")
                                                        {
                                                            var giorno2 = 0;
                                                            if (dipendentevariante.GiornoRiposo != null) giorno2 = dipendentevariante.GiornoRiposo.Value;
                                                            if ((int)data.DayOfWeek == giorno2)
                                                            {
                                                                // Aggiungo codice festività non goduta 
                                                                if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                                            }
                                                        }
                                                        break;
                                                }
                                            }
                                            // Every 4 November also gets the not-taken code,
                                            // outside the holiday check.
                                            if (data.Month == 11 && data.Day == 4)
                                            {
                                                // Aggiungo codice festività non goduta 
                                                if (!FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.CodPresFestivitaNonGoduta)) VerificaPresenzaCodiceFestivoMovora(recordcheckaggiungi, provider.DGpaghe.CodPresFestivitaNonGoduta.Value);
                                            }
                                        }
                                        // Later records for the same badge skip the skeleton step,
                                        // and giornoPrec restarts for the new badge.
                                        badgePrec = badge;
                                        giornoPrec = 0;
                                    }
                                    // Valorizzo le ore lavorate
                                    giorno = Convert.ToInt32(messaggi.Substring(40, 2));
                                    dataGiorno = new DateTime(anno, mese, giorno);
                                    var tipocodice = messaggi.Substring(26, 2);
                                    // Type "01" survives only when columns 51-52 also hold "01".
                                    // Otherwise it becomes empty and the record is handled as a
                                    // code line.
                                    if (tipocodice == "01")
                                    {
                                        if (messaggi.Substring(51, 2) == "  ") tipocodice = "RP";
                                        if (messaggi.Substring(51, 2) != "01") tipocodice = "";
                                    }
                                    // Finds the skeleton record for this employee and date.
                                    var recordcheck = risultato.FirstOrDefault(z => z.Dipendente.IdRapporto == dipendente.IdRapporto && z.PresenzaDettaglio.Data == dataGiorno);
                                    switch (tipocodice)
                                    {
                                        case "01":
                                            // Records for a day earlier than the last one handled
                                            // are skipped.
                                            if (giorno < giornoPrec) continue;
                                            if (messaggi.Substring(51, 2) != "01") continue;
                                            // Worked time is hours at 32-33 plus hundredths at
                                            // 34-35, so "07" and "30" give 7.30; it becomes the
                                            // day's ordinary hours.
                                            valore = Convert.ToDecimal(messaggi.Substring(32, 2)) + (Convert.ToDecimal(messaggi.Substring(34, 2)) / 100);
                                            recordcheck.PresenzaDettaglio.Valore = valore;
                                            giornoPrec = giorno;
                                            break;
                                        case "  ":
                                        case "":
                                            // Empty type: the code is the two characters at 51-52.
                                            codicepresenza = messaggi.Substring(51, 2);
                                            VerificaPresenzaCodiceMovora(recordcheck, messaggi, codicepresenza);
                                            break;
                                        default:
                                            if (giorno < giornoPrec) continue;
                                            // Other types become "3" plus the type, so "12" gives
                                            // "312"; "RP" gives "301".
                                            codicepresenza = "3" + tipocodice;
                                            if (tipocodice == "RP") codicepresenza = "301";
                                            VerificaPresenzaCodiceMovora(recordcheck, messaggi, codicepresenza);
                                            giornoPrec = giorno;
                                            break;
                                    }
                                    break;
                                case 3: // Ferie
                                    // Type 3: the year is two digits at 28-29 and the month at
                                    // 30-31. Only codes "072" and "073" at 50-52 are kept, with a
                                    // whole number at 32-35 as value, and they look for the record
                                    // dated the first of the month.
                                    anno = Convert.ToInt32(messaggi.Substring(28, 2));
                                    anno += 2000;
                                    mese = Convert.ToInt32(messaggi.Substring(30, 2));
                                    if (mese != MeseCorrente || anno != AnnoCorrente) continue;
                                    codicepresenza = messaggi.Substring(50, 3);
                                    if (codicepresenza != "072" && codicepresenza != "073") continue;
                                    var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
                                    badge = Convert.ToInt32(messaggi.Substring(17, 6));
                                    dipendente = dipendenticonbadge.FirstOrDefault(z => z.IdentificativoPresenze == badge);
                                    valore = Convert.ToDecimal(messaggi.Substring(32, 4));
                                    var codicepresenze = new PresenzeGestioneCodici();
                                    codicepresenze.CodicePresenza = codicepresRecord;
                                    codicepresenze.Valore = valore;
                                    var recordcheck2 = risultato.FirstOrDefault(z => z.Dipendente == dipendente && z.PresenzaDettaglio.Data == new DateTime(anno, mese, 1));
                                    recordcheck2.PresenzeCodici.Add(codicepresenze);
                                    break;
                            }
                        }

                        // Saves when any record exists; the skeleton alone makes the list
                        // non-empty for every matched badge.
                        if (risultato.Count > 0) provider.AggiornaPresenzeImport(risultato);
                        MessageBox.Show("Acquisizione terminata", InfoGlobali.TitoloMessaggio);
                        RigaStato = string.Empty;
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                // Header: company 0-3, year 16-19, month 20-21.
                case "D": // Dabliu
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {

                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int mese = 0;
                        int id = 0;
                        int sezione = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            anno = Convert.ToInt32(messaggiorighe.Substring(16, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(20, 2));
                        }
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                sezione = Convert.ToInt32(messaggiorighe.Substring(4, 2));
                                // Line fields: company 0-3, section 4-5, employee 6-15, year
                                // 16-19, month 20-21, day 22-23, hours 24-26 and hundredths 28-29,
                                // then code groups from 30.
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(6, 10));
                                anno = Convert.ToInt32(messaggiorighe.Substring(16, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(20, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(22, 2));
                                valore = 0;
                                if (!string.IsNullOrEmpty(messaggiorighe.Substring(24, 3).Trim()) && !string.IsNullOrEmpty(messaggiorighe.Substring(28, 2).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(24, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(28, 2)) / 100);
                                // Any zero field, the section included, skips the line.
                                if (id != 0 && sezione != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        // Each line makes its own record; lines are not merged by
                                        // employee and day.
                                        var recordaggiungi = new PresenzeImport();
                                        recordaggiungi.Dipendente = new Dipendenti();
                                        recordaggiungi.Dipendente.IdRapporto = dipendente.IdRapporto;
                                        recordaggiungi.Dipendente.DataInizio = dipendente.DataInizio;
                                        recordaggiungi.Dipendente.DataFine = dipendente.DataFine;
                                        recordaggiungi.PresenzaDettaglio = new Model.Presenze();
                                        recordaggiungi.PresenzaDettaglio.IdRapportiLavoro = recordaggiungi.Dipendente.IdRapporto;
                                        recordaggiungi.PresenzaDettaglio.Data = new DateTime(anno, mese, giorno);
                                        recordaggiungi.PresenzaDettaglio.Valore = valore;
                                        recordaggiungi.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                        // Preparo i record per le presenze 
                                        messaggiorighe = messaggiorighe.Substring(30, messaggiorighe.Length - 30);
                                        if (messaggiorighe.Length != 0)
                                        {
                                            while (messaggiorighe.Length != 0)
                                            {
                                                valore = 0M;
                                                // Same 9-character group layout as in
                                                // ImportaPresenzeThread: code 0-2, hours 3-5,
                                                // hundredths 7-8.
                                                codicepresenza = messaggiorighe.Substring(0, 3);
                                                // A final piece of 8 characters or fewer gives only
                                                // bridator code, with a zero value, and ends the loop.
                                                if (messaggiorighe.Length > 8)
                                                {
                                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(messaggiorighe.Substring(7, 2).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(3, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(7, 2)) / 100);
                                                    messaggiorighe = messaggiorighe.Substring(9, messaggiorighe.Length - 9);
                                                }
                                                else
                                                {
                                                    messaggiorighe = "";
                                                }
                                                // Codes not in the table are dropped.
                                                var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                                if (codicepresRecord != null)
                                                {
                                                    PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                    codicepresenze.CodicePresenza = codicepresRecord;
                                                    codicepresenze.Valore = valore;
                                                    recordaggiungi.PresenzeCodici.Add(codicepresenze);
                                                }
                                            }
                                        }
                                        // A record is added even when none of its codes matched.
                                        presenze.Add(recordaggiungi);
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                case "S": // Step
                    // A fresh dialog replaces the shared one.
                    dlg = new OpenFileDialog();
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {
                        int anno = 0;
                        int mese = 0;
                        messaggiorighe = string.Empty;
                        int id = 0;

                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                            // Header: company 0-3, year 10-13, month 14-15.
                            anno = Convert.ToInt32(messaggiorighe.Substring(10, 4));
                            mese = Convert.ToInt32(messaggiorighe.Substring(14, 2));
                        }
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<Model.PresenzeImport> presenze = new ObservableCollection<Model.PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 4));
                                // Line fields: company 0-3, employee 6-9, year 10-13, month 14-15,
                                // day 16-17, code 24-26, value 28-31.
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(6, 4));
                                anno = Convert.ToInt32(messaggiorighe.Substring(10, 4));
                                mese = Convert.ToInt32(messaggiorighe.Substring(14, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(16, 2));
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var datapresenze = new DateTime(anno, mese, giorno);
                                    valore = 0M;
                                    // Value is two-digit hours at 28-29 plus hundredths at 30-31,
                                    // so "0745" gives 7.45; a blank field gives 0.
                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(28, 4).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(28, 2)) + (Convert.ToDecimal(messaggiorighe.Substring(30, 2)) / 100);
                                    codicepresenza = messaggiorighe.Substring(24, 3);
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        // Lines for the same employee and day share one record.
                                        var record = presenze.FirstOrDefault(x => x.PresenzaDettaglio.IdRapportiLavoro == dipendente.IdRapporto && x.PresenzaDettaglio.Data == datapresenze);
                                        if (record == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = datapresenze;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // The three-character code "01 " with its trailing space
                                        // sets ordinary hours; any other code is looked up after
                                        // trimming.
                                        if (codicepresenza == "01 ") // Tempo ord.
                                        {
                                            record.PresenzaDettaglio.Valore = valore;
                                        }
                                        else
                                        {
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;

                case "CSS":
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;

                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    // Table converting the file's source codes to codes of the code table. The
                    // comparison is case-sensitive, so "a" and "A" map differently.
                    var codiciConversione = new ObservableCollection<ConversioneCodici>();
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "A", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "AR", CodiceDestinazione = "AR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "AS", CodiceDestinazione = "AS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "B", CodiceDestinazione = "CIS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "C", CodiceDestinazione = "CIG" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CO", CodiceDestinazione = "CON" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CR", CodiceDestinazione = "CF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "CS", CodiceDestinazione = "CDS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "D", CodiceDestinazione = "DS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "DM", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "E", CodiceDestinazione = "FES" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "F", CodiceDestinazione = "FER" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FO", CodiceDestinazione = "FG" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FS", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "FT", CodiceDestinazione = "STR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "G", CodiceDestinazione = "FN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "GR", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H3", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H4", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H5", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H6", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "H7", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HA", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HF", CodiceDestinazione = "MAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HO", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "HP", CodiceDestinazione = "MAT" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "I", CodiceDestinazione = "I" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "J", CodiceDestinazione = "STF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "J1", CodiceDestinazione = "SNF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "K", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "L", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "LF", CodiceDestinazione = "LAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M", CodiceDestinazione = "M" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M2", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M3", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M4", CodiceDestinazione = "PAR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M5", CodiceDestinazione = "104" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "M6", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "N", CodiceDestinazione = "STN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "O", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "P", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "P1", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "PE", CodiceDestinazione = "PEL" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "PS", CodiceDestinazione = "PS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Q", CodiceDestinazione = "CON" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "R", CodiceDestinazione = "PR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "RC", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "RM", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "S", CodiceDestinazione = "STR" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "T", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "X", CodiceDestinazione = "CM" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Y", CodiceDestinazione = "AS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "YH", CodiceDestinazione = "ASS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "Z", CodiceDestinazione = "SC" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "a", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "i", CodiceDestinazione = "LAF" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "ii", CodiceDestinazione = "LAN" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "l", CodiceDestinazione = "PL" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "p", CodiceDestinazione = "" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "ps", CodiceDestinazione = "PRS" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "r", CodiceDestinazione = "RC" });
                    codiciConversione.Add(new ConversioneCodici { CodiceOrigine = "sn", CodiceDestinazione = "STN" });
                    try
                    {
                        int identificativo;
                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int giorno = 0;
                        int mese = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            // Header: month in columns 0-1; columns 4-6 go into the variable anno
                            // and are compared with the company code. The file's year is not read,
                            // and every date uses AnnoCorrente.
                            anno = Convert.ToInt32(messaggiorighe.Substring(4, 3));
                            mese = Convert.ToInt32(messaggiorighe.Substring(0, 2));
                        }
                        if (mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        // A company mismatch only warns; answering Yes imports anyway.
                        if (anno != AziendaCorrente.Codice)
                        {
                            if (MessageBox.Show("Il codice azienda non corrisponde! Confermi lo stesso l'importazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
                        }

                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        bool swerrore = false;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                // Line fields: day 2-3, employee 11-16, code 20-25, hours 56-57
                                // and hundredths 58-59.
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(11, 6));
                                anno = AnnoCorrente;
                                mese = MeseCorrente;
                                giorno = Convert.ToInt32(messaggiorighe.Substring(2, 2));
                                var datapresenze = new DateTime(anno, mese, giorno);
                                var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                if (dipendente != null)
                                {
                                    // Lines for the same badge and day share one record.
                                    var record = presenze.FirstOrDefault(x => x.Dipendente.IdentificativoPresenze == identificativo && x.PresenzaDettaglio.Data == datapresenze);
                                    if (record == null)
                                    {
                                        record = new PresenzeImport();
                                        record.Dipendente = new Dipendenti();
                                        record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                        record.Dipendente.DataInizio = dipendente.DataInizio;
                                        record.Dipendente.DataFine = dipendente.DataFine;
                                        record.Dipendente.IdentificativoPresenze = identificativo;
                                        record.PresenzaDettaglio = new Model.Presenze();
                                        record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                        record.PresenzaDettaglio.Data = datapresenze;
                                        record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                        presenze.Add(record);
                                    }
                                    codicepresenza = messaggiorighe.Substring(20, 6);
                                    valore = Convert.ToDecimal(messaggiorighe.Substring(56, 2)) + (Convert.ToDecimal(messaggiorighe.Substring(58, 2)) / 100);
                                    // "O" sets ordinary hours, "GR" is ignored, and every other
                                    // code goes through the conversion table.
                                    if (codicepresenza.Trim() == "O") // Tempo ord.
                                    {
                                        record.PresenzaDettaglio.Valore = valore;
                                    }
                                    else
                                    {
                                        if (codicepresenza.Trim() != "GR")
                                        {
                                            // Ricavo il codice di destinazione 
                                            string codicedestinazione = string.Empty;
                                            var codiceConv = codiciConversione.FirstOrDefault(x => x.CodiceOrigine == codicepresenza.Trim());
                                            if (codiceConv != null) codicedestinazione = codiceConv.CodiceDestinazione;
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicedestinazione);
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                            else
                                            {
                                                // Unknown codes are listed in ErroriAcquisizione,
                                                // but the record and its other entries are kept.
                                                swerrore = true;
                                                ErroriAcquisizione = ErroriAcquisizione + "Manca codice presenza " + codicepresenza + Environment.NewLine;
                                            }
                                        }
                                    }
                                }
                                else
                                {
                                    // Unknown employees are listed too, and the line is skipped.
                                    swerrore = true;
                                    ErroriAcquisizione = ErroriAcquisizione + "Manca identificativo " + identificativo.ToString() + Environment.NewLine;
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }
                        // The error box comes after the save, so the lines that matched are
                        // already stored.
                        if (swerrore) MessageBox.Show("Presenza di errori nell'acquisizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
                case "COM": // Presenze da commesse 
                    // No file is read: the provider builds the records for the company and month,
                    // receiving the flag set in ImportaPresenzeAltri.
                    provider.AggiornaPresenzeDaCommesse(AnnoCorrente, MeseCorrente, AziendaCorrente.Id, swAzzeraImport);
                    break;
                // Last file format: the year is given in two digits everywhere, plus 2000.
                case "DATEV":
                    dlg = new OpenFileDialog();
                    dlg.DefaultExt = "*.*";
                    dlg.Filter = "All documents (.)|*.*";
                    if (dlg.ShowDialog() == false) return;
                    if (!(File.Exists(dlg.FileName))) return;
                    ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
                    try
                    {

                        messaggiorighe = string.Empty;
                        int anno = 0;
                        int mese = 0;
                        int id = 0;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            messaggiorighe = sr.ReadLine();
                            // Header: company 0-2, month 11-12, year 13-14.
                            id = Convert.ToInt32(messaggiorighe.Substring(0, 3));
                            mese = Convert.ToInt32(messaggiorighe.Substring(11, 2));
                            anno = Convert.ToInt32(messaggiorighe.Substring(13, 2));
                            anno += 2000;
                        }
                        if (anno != AnnoCorrente || mese != MeseCorrente)
                        {
                            MessageBox.Show("Controllare se il file corrisponde al mese corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        if (id != AziendaCorrente.Codice)
                        {
                            MessageBox.Show("Controllare se il file corrisponde all'azienda corrente", InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        int identificativo;
                        int giorno;
                        var dipendenticonidentificativo = ListaDipendenti.Where(z => z.IdentificativoPresenze != null && z.IdentificativoPresenze != 0);
                        ObservableCollection<PresenzeImport> presenze = new ObservableCollection<PresenzeImport>();
                        decimal valore = 0M;
                        string codicepresenza = string.Empty;
                        using (StreamReader sr = new StreamReader(dlg.FileName))
                        {
                            while (sr.Peek() >= 0)
                            {
                                messaggiorighe = sr.ReadLine();
                                RigaStato = messaggiorighe;
                                id = Convert.ToInt32(messaggiorighe.Substring(0, 3));
                                // Line fields: company 0-2, employee 3-8, day 9-10, month 11-12,
                                // year 13-14, code 15-17, value 18-22.
                                identificativo = Convert.ToInt32(messaggiorighe.Substring(3, 6));
                                anno = Convert.ToInt32(messaggiorighe.Substring(13, 2));
                                anno += 2000;
                                mese = Convert.ToInt32(messaggiorighe.Substring(11, 2));
                                giorno = Convert.ToInt32(messaggiorighe.Substring(9, 2));
                                if (id != 0 && identificativo != 0 && giorno != 0 && mese != 0 && anno != 0)
                                {
                                    var datapresenze = new DateTime(anno, mese, giorno);
                                    valore = 0M;
                                    // Value is 3-digit hours at 18-20 plus hundredths at 21-22, so
                                    // "00830" gives 8.30; a blank field gives 0.
                                    if (!string.IsNullOrEmpty(messaggiorighe.Substring(18, 5).Trim())) valore = Convert.ToDecimal(messaggiorighe.Substring(18, 3)) + (Convert.ToDecimal(messaggiorighe.Substring(21, 2)) / 100);
                                    codicepresenza = messaggiorighe.Substring(15, 3);
                                    var dipendente = dipendenticonidentificativo.FirstOrDefault(z => z.IdentificativoPresenze == identificativo);
                                    if (dipendente != null)
                                    {
                                        var record = presenze.FirstOrDefault(x => x.Dipendente.IdRapporto == dipendente.IdRapporto && x.PresenzaDettaglio.Data == datapresenze);
                                        if (record == null)
                                        {
                                            record = new PresenzeImport();
                                            record.Dipendente = new Dipendenti();
                                            record.Dipendente.IdRapporto = dipendente.IdRapporto;
                                            record.Dipendente.DataInizio = dipendente.DataInizio;
                                            record.Dipendente.DataFine = dipendente.DataFine;
                                            record.PresenzaDettaglio = new Model.Presenze();
                                            record.PresenzaDettaglio.IdRapportiLavoro = record.Dipendente.IdRapporto;
                                            record.PresenzaDettaglio.Data = datapresenze;
                                            record.PresenzeCodici = new ObservableCollection<PresenzeGestioneCodici>();
                                            presenze.Add(record);
                                        }
                                        // Code "001" sets ordinary hours; other codes are looked
                                        // up in the table and unknown ones dropped.
                                        if (codicepresenza == "001") // Tempo ord.
                                        {
                                            record.PresenzaDettaglio.Valore = valore;
                                        }
                                        else
                                        {
                                            var codicepresRecord = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                            if (codicepresRecord != null)
                                            {
                                                PresenzeGestioneCodici codicepresenze = new PresenzeGestioneCodici();
                                                codicepresenze.CodicePresenza = codicepresRecord;
                                                codicepresenze.Valore = valore;
                                                record.PresenzeCodici.Add(codicepresenze);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        // Salvo le presenze
                        if (presenze.Count > 0)
                        {
                            provider.AggiornaPresenzeImport(presenze);
                            MessageBox.Show("Fine acquisizione presenze", InfoGlobali.TitoloMessaggio);
                        }

                    }
                    catch (Exception ex)
                    {
                        MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    }
                    break;
            }
            // Shown after every branch that reaches the end of the switch; the early returns skip
            // it. DefaultDesktopOnly places it on the default desktop.
            MessageBox.Show("Fine importazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information, MessageBoxResult.OK, MessageBoxOptions.DefaultDesktopOnly);
        }

        // Restituisce (se manca la crea) la presenza con il simbolo richiesto
        private Presenzecodici VerificaPresenzaCodiceGama(string codicepresenza)
        {
            // The code is matched by exact text.
            Presenzecodici cpre= ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
            // Presenza inesistente
            if (cpre == null)
            {
                // A missing code is created through the provider, then the whole table is reloaded
                // so later lines find it. The returned object is the one the provider gave.
                cpre = provider.AggiungiCodicePresenza(codicepresenza);
                ListaPresenzecodici = CaricaPresenzecodici();
            }
            return cpre;
        }

        // Aggiunge all'importazione la presenza (se manca la crea) con il valore richiesto
        private void VerificaPresenzaCodiceMovora(PresenzeImport presimport, string record, string codicepresenza)
        {
            // An empty code adds nothing.
            if (String.IsNullOrEmpty(codicepresenza))
                return;

            // Missing codes are created through the provider, but the table is not reloaded here.
            Presenzecodici cpre = ListaPresenzecodici.FirstOrDefault(z => z.Codice == codicepresenza);
            // Presenza inesistente
            if (cpre == null)
                cpre = provider.AggiungiCodicePresenza(codicepresenza);

            // Value from the raw record: hours at 32-33 plus hundredths at 34-35.
            decimal valore = Convert.ToDecimal(record.Substring(32, 2)) + Convert.ToDecimal(record.Substring(34, 2)) / 100;

            PresenzeGestioneCodici global = new PresenzeGestioneCodici();
            global.CodicePresenza = cpre;
            global.Valore = valore;

            presimport.PresenzeCodici.Add(global);
        }

        private void VerificaPresenzaCodiceFestivoMovora(PresenzeImport presimport, int idpresenza)
        {
            // The holiday code is found by Id and the entry gets no value. If the Id is missing
            // from the table, the entry's code is null.
            Presenzecodici cpre = ListaPresenzecodici.FirstOrDefault(z => z.Id == idpresenza);

            PresenzeGestioneCodici global = new PresenzeGestioneCodici();
            global.CodicePresenza = cpre;

            presimport.PresenzeCodici.Add(global);
        }

        #region stampe statistiche

        private bool CanStampaStatistiche()
        {
            // Statistics need a chosen attendance code, since bridator id and description are used
            // without a null check below.
            if (CodicePresenzaStatistica == null)
                return false;
            else
                return true;
        }

        // Richiama la stampa delle statistiche
        private void StampaStatistiche()
        {
            // Verifica che la data di inizio sia minore di quella di fine
            if (!DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                // With both dates set, a start after the end is rejected.
                if (DallaDataStatistica.Value > AllaDataStatistica)
                {
                    MessageBox.Show("Attenzione la data di inizio non può essere maggiore della data di fine.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Verifica che le date siano entrambe presenti o entrambe assenti
            if (!DallaDataStatistica.IsNullOrZero() && AllaDataStatistica.IsNullOrZero())
            {
                // Setting only one of the two dates is rejected, in either direction.
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Crea i dati per la stampa
            ObservableCollection<StatistichePresenze> listadati = provider.GetCaricaStatistiche(AziendaCorrente.Id, AnnoCorrente, MeseStatisticaCorrente, CodicePresenzaStatistica.Id,
                                                                                                  DipendenteCorrenteStatistica?.IdRapporto ?? 0, DallaDataStatistica, AllaDataStatistica);

            // Creo la lista dei parametri
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            // A single header parameter with the year, code and description.
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            p.Valore = "Statistiche presenze anno " + AnnoCorrente.ToString() + " codice presenza " + CodicePresenzaStatistica.Codice + " " + CodicePresenzaStatistica.Descrizione;
            listaparametri.Add(p);

            // Crea la finestra di anteprima
            ElsatixRepo wpftest = new ElsatixRepo("Presenze", listadati, "PresenzeStatistiche.rdlc", listaparametri);
            // Modal statistics report.
            wpftest.ShowDialog();

        }

        // Richiama la stampa del riepilogo
        private void StampaRiepilogo()
        {
            // Verifica che la data di inizio sia minore di quella di fine
            if (!DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                // Same date checks as StampaStatistiche.
                if (DallaDataStatistica.Value > AllaDataStatistica)
                {
                    MessageBox.Show("Attenzione la data di inizio non può essere maggiore della data di fine.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Verifica che le date siano entrambe presenti o entrambe assenti
            if (!DallaDataStatistica.IsNullOrZero() && AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (DallaDataStatistica.IsNullOrZero() && !AllaDataStatistica.IsNullOrZero())
            {
                MessageBox.Show("Attenzione verificare le date.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Crea i dati per la stampa
            ObservableCollection<RiepilogoPresenze> listadati = provider.GetCaricaRiepilogo(AziendaCorrente.Id,
                                                                                    CodicePresenzaStatistica, DipendenteCorrenteStatistica?.IdRapporto ?? 0,
                                                                                    DallaDataStatistica, AllaDataStatistica);

            // Creo la lista dei parametri
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            // The header reads DallaDataStatistica.Value, so a start date must be present by this
            // point.
            p.Valore = "Riepilogo presenze dal " + DallaDataStatistica.Value.ToShortDateString() + " al " + AllaDataStatistica.ToShortDateString();
            // The code part of the header is added only when a code is chosen.
            if (CodicePresenzaStatistica != null)
            {
                p.Valore += " codice presenza " + CodicePresenzaStatistica.Codice + " " + CodicePresenzaStatistica.Descrizione;
            }
            listaparametri.Add(p);

            // Crea la finestra di anteprima
            ElsatixRepo wpftest = new ElsatixRepo("Presenze", listadati, "RiepilogoStatistiche.rdlc", listaparametri);
            wpftest.ShowDialog();
        }

        #endregion

        #region gestione pannello selezione

        // Crea il pannello di selezione per il video principale per la gestione
        public void CreaPannello()
        {
            // Clears and rebuilds the panel, so calling it again does not duplicate buttons.
            Pannello.Svuota();
            Pannello.AggiungiBottone("Gestione", RichiamoGestione);
            Pannello.AggiungiBottone("Elenco dipendenti",RichiamoElencoDipendenti);
            Pannello.AggiungiBottone("Importazione", RichiamoImportazione);
            Pannello.AggiungiBottone("Importazione altri", RichiamoImportazioneAltri);
            Pannello.AggiungiBottone("Stampe", RichiamoStampe);
            Pannello.AggiungiBottone("Statistiche",RichiamoStatistiche);
            // The commesse and export buttons appear only for the two license values also tested
            // in the constructor.
            if (InfoGlobali.LicenzaUso == "826" || InfoGlobali.LicenzaUso == "9999")
            {
                Pannello.AggiungiBottone("Gestione commesse", RichiamoGestioneCommesse);
                Pannello.AggiungiBottone("Stampe commesse", RichiamoStampeCommesse);
                Pannello.AggiungiBottone("Esportazione esolver", RichiamoEsportazioneEsolver);
                Pannello.AggiungiBottone("Import.commesse esolver", RichiamoImportazioneEsolver);
            }
            Pannello.AggiungiBottone("Crea eventi da presenze", RichiamoCreazioneEventi);

            // No button is marked active after a rebuild.
            Pannello.BottoneAttivo = "";
            // Shows the panel if it was hidden.
            if (Pannello.Visibility != Visibility.Visible)
                Pannello.Visibility = Visibility.Visible;
        }

        // Richiama gestione presenze
        private void RichiamoGestione()
        {
            // The page is shown before the employee list loads; the list property notifies when
            // the list arrives.
            GestioneUC = EGestioneUC.Normale;
            Libreria.InfoPage.VediPage<UCPresenzeGestione>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // No employee is selected, so the edit commands start disabled.
            DipendenteCorrente = null;
        }

        // Richiama elenco dipendenti
        private void RichiamoElencoDipendenti()
        {
            // Both lists and the filter view are ready before the page is shown, so the filter
            // setter finds the view.
            GestioneUC = EGestioneUC.DaElenco;
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista elenco dipendenti
            ListaElencoDipendenti = provider.GetCaricaElencoDipedenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            ListaElencoDipendentiView = CollectionViewSource.GetDefaultView(ListaElencoDipendenti);

            Libreria.InfoPage.VediPage<UCPresenzeElencoDipendenti>(ListaUC, this);
        }

        // Carica la page della gestione presenze
        public void VediPageUCPresenzeGestione()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestione>(ListaUC, this);
            // Reads the top of ListaUC; if it is not the management page, nothing is loaded.
            UCPresenzeGestione tmp = ListaUC.Peek() as UCPresenzeGestione;
            if (tmp == null)
                return;
            // Records and totals load before the grid builds its days.
            CaricaPresenze();
            tmp.CaricaGiorni(tmp.griglia);
        }

        // Restituisce true o false in base a se il dipendente in elenco è da visualizzare
        private bool ListaElencoDipendentiFiltroDati(object item)
        {
            // A null item or null filter text hides the row.
            Dipendenti dip = (Dipendenti)item;
            if (dip == null || DescrizElencoDipendentiFiltro == null)
                return false;

            // Case-insensitive substring match on Nome: "an" matches any name containing "AN" in
            // any case, and empty text shows everyone. Nome must not be null.
            return dip.Nome.ToUpper().Contains(DescrizElencoDipendentiFiltro.ToUpper());
        }

        #region Richiama varie pagine

        // Richiama importazione
        private void RichiamoImportazione()
        {
            Libreria.InfoPage.VediPage<UCPresenzeImportazione>(ListaUC, this);

        }
        // Richiama importazione altri
        private void RichiamoImportazioneAltri()
        {
            Libreria.InfoPage.VediPage<UCPresenzeImportazioneAltri>(ListaUC, this);

        }


        // Richiama la pagina delle stampe
        private void RichiamoStampe()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestioneStampa>(ListaUC, this);
        }

        // Richiama la pagina delle statistiche
        private void RichiamoStatistiche()
        {
            // Employees of the working month for the statistics employee choice.
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Preselects the first code so the statistics command is enabled at once.
            CodicePresenzaStatistica = ListaPresenzecodici.FirstOrDefault();
            
            Libreria.InfoPage.VediPage<UCPresenzeStatistiche>(ListaUC, this);
        }


        // Richiama gestione commesse
        private void RichiamoGestioneCommesse()
        {
            GestioneUC = EGestioneUC.Normale;
            // The page is shown first, then employees and commesse load and the selection is
            // cleared.
            Libreria.InfoPage.VediPage<UCPresenzeGestioneCommesse>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista commesse
            ListaCommesse = provider.GetCaricaCommesse(AziendaCorrente.Id);
            DipendenteCorrente = null;
        }

        // Richiama la pagina di stampa commesse
        private void RichiamoStampeCommesse()
        {
            Libreria.InfoPage.VediPage<UCPresenzeGestioneStampaCommesse>(ListaUC, this);
            // Carica lista dipendenti
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);
            // Carica lista commesse
            ListaCommesse = provider.GetCaricaCommesse(AziendaCorrente.Id);
            DipendenteCorrente = null;
            // Imposta la data inizio e la data di fine in automatico
            DataInizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // DataFine is the last day of the working month: 1 February 2024 plus a month minus a
            // day is 29 February.
            DataFine = DataInizio.AddMonths(1).AddDays(-1);
        }

        #endregion RichiamoVariePagine


        // Pagina esportazione esolver
        private void RichiamoEsportazioneEsolver()
        {
            // Apre finestra richiesta percorso
            string nomefile = Libreria.Varie.SalvaFile("esolver", "txt");

            // An empty path ends the method.
            if (String.IsNullOrEmpty(nomefile))
                return;

            // Exports the current company and working month.
            provider.EsportazioneEsolver(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, nomefile);
            MessageBox.Show("Fine esportazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        // Pagina importazione esolver
        private void RichiamoImportazioneEsolver()
        {
            // Apre finestra richiesta percorso
            string[] nomefile = Libreria.Varie.SceltaFile("txt");

            if (nomefile == null || nomefile.Count() == 0)
                return;

            // Only the first chosen file is imported.
            string path = nomefile[0];

            provider.ImportazioneEsolver(path);
            MessageBox.Show("Fine importazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        // creazione eventi
        private void RichiamoCreazioneEventi()
        {
            // The provider returns how many events it created for the company and month.
            int cnt = provider.CreazioneEventi((short)AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            if (cnt > 0)
                MessageBox.Show("Creati " + cnt.ToString() + " eventi ",InfoGlobali.TitoloMessaggio);
            else
                MessageBox.Show("Non risultano eventi da creare", InfoGlobali.TitoloMessaggio);
        }
        

        #endregion gestione pannello selezione

        // Richiama tasto ricerca aziende
        public void RicercaAziende()
        {
            // Cerca azienda
            WPFRicercaAzienda c = new WPFRicercaAzienda();
            // Null means no company was chosen.
            Aziende a = c.ShowDialog();
            if (a == null)
                return;
            // The global company id and name are updated first, then
            // CambioAziendaProvider.AggiornaUtenti runs, and only after that is AziendaCorrente
            // assigned.
            InfoGlobali.IdAziendaCorrente =(short)a.Id;
            InfoGlobali.AziendaCorrente = a.RagionprineVane;
            CambioAziendaProvider cambio = new CambioAziendaProvider();
            cambio.AggiornaUtenti();
            // Imposta azienda corrente per gestione
            AziendaCorrente = a;
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Presenze");
        }

        public void Esci()
        {
            // The page on top is read before closing so bridator totals can be cleared once it leaves.
            UserControl uc = ListaUC.Peek();

            // Totals are cleared only when the management page is the one leaving.
            if (uc is UCPresenzeGestione)
            {
                if (ListaTotali != null)
                    ListaTotali.Clear();
            }
            Libreria.InfoPage.EsciPage(ListaUC);
            // After closing, the page now on top is checked; if it is the employee list, bridator data
            // is reloaded.
            uc = ListaUC.Peek();
            // The employee list is reloaded when that page comes back on top.
            if (uc is UCPresenzeElencoDipendenti)
                ListaElencoDipendenti = provider.GetCaricaElencoDipedenti((short)AziendaCorrente.Id, DataInizioMese, DataFineMese);

            // The panel is rebuilt after every exit.
            CreaPannello();
        }

        /// <summary>
        /// Tipi di gestioni presenze per unita culturali
        /// </summary>
        public enum EGestioneUC
        {
            /// <summary>
            /// DaElenco takes the value 2, after Normale.
            /// </summary>
            Normale=1,DaElenco
        }

        /// <summary>
        /// Tipo presenze del rapporto (TipoPresenze): 2 sono le ore ordinarie libere, a giorni
        /// </summary>
        public enum EPresenza
        {
            Giorni = 2
        }

        /// <summary>
        /// Tipo dei codici presenza (Tipo): da 1 a 19 scalano le ore ordinarie
        /// </summary>
        public enum ETipoCodice
        {
            SWRIGOSPUNTA = 0, MALATTIA = 20
        }

        /// <summary>
        /// Prints commesse in the layout chosen by TipoStampaCommesse: 1 groups by commessa, 2
        /// groups by employee, 3 lists reconciliation anomalies. Layouts 1 and 2 send the detail
        /// rows and the grouped rows as two datasets.
        /// </summary>
        internal void StampaCommesse()
        {
            // Value counted for causes that carry no hours.
            int numero = 1;
            ObservableCollection<StampaCommesse> listastampa = null;
            ObservableCollection<StampaCommesse> listaraggruppata = null;
            List<StampaCommesse> listatemp = null;
            StampaCommesse elem = null;
            ObservableCollection<object> listareport = null;
            List<ParametriReport> parametri = null;
            ParametriReport parametro = null;
            ParametriReport parametro2 = null;
            ElsatixRepo win2;
            switch (TipoStampaCommesse.Id)
            {
                case 1:
                    // Detail rows for the company, the optional employee and commessa, and the
                    // free period, sorted by commessa and then by date.
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetPresenzeCommesse(AziendaCorrente.Id, DipendenteCorrente, CommessaCorrente, DataInizio, DataFine).OrderBy(o => o.IdCommessa).ThenBy(o => o.Data));
                    listaraggruppata = new ObservableCollection<StampaCommesse>();
                    foreach (var item in listastampa)
                    {
                        // Rows already built for this commessa. New rows are added to this local
                        // copy too, so later lookups for the same item see them.
                        listatemp = new List<StampaCommesse>(listaraggruppata.Where(x => x.IdCommessa == item.IdCommessa));
                        //Trovo l'elemento tra quelli che ho già inserito
                        elem = listatemp.FirstOrDefault();
                        //Se quell'elemento non lo posso trova lo creo
                        if (elem == null)
                        {
                            elem = new StampaCommesse() { IdCommessa = item.IdCommessa };
                            listaraggruppata.Add(elem);
                            listatemp.Add(elem);
                        }
                        // Ordinary hours of every item add into the commessa's first summary row.
                        elem.OreOrdinarie = elem.OreOrdinarie.AggiungiValore(item.OreOrdinarie);
                        // Each item has seven cause and hours pairs, read by name through
                        // reflection.
                        for (int i = 1; i <= 7; i++)
                        {
                            var valorecausale = item.GetType().GetProperty("Causale" + i.ToString()).GetValue(item, null);
                            if (valorecausale != null)
                            {
                                string causale = valorecausale.ToString();
                                // A row already holding the cause takes the hours. Otherwise the
                                // first row with a free slot takes the cause, and a new row is
                                // made when all seven slots of every row are used.
                                elem = listatemp.FirstOrDefault(x => x.Causale1 == causale.ToString() || x.Causale2 == causale.ToString() || x.Causale3 == causale.ToString() || x.Causale4 == causale.ToString() || x.Causale5 == causale.ToString() || x.Causale6 == causale.ToString() || x.Causale7 == causale.ToString());
                                if (elem == null)
                                {
                                    //prendo una causale vuota e se non la posso trova la creo
                                    elem = listatemp.FirstOrDefault(x => x.Causale1 == null || x.Causale2 == null || x.Causale3 == null || x.Causale4 == null || x.Causale5 == null || x.Causale6 == null || x.Causale7 == null);
                                    if (elem == null)
                                    {
                                        elem = new StampaCommesse() { IdCommessa = item.IdCommessa, Causale1 = causale.ToString() };
                                        listaraggruppata.Add(elem);
                                        listatemp.Add(elem);
                                    }
                                    else
                                    {
                                        if (string.IsNullOrEmpty(elem.Causale1))
                                            elem.Causale1 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale2))
                                            elem.Causale2 = causale.ToString();
                                        else if(string.IsNullOrEmpty(elem.Causale3))
                                            elem.Causale3 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale4))
                                            elem.Causale4 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale5))
                                            elem.Causale5 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale6))
                                            elem.Causale6 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale7))
                                            elem.Causale7 = causale.ToString();
                                    }
                                }
                                decimal? value = (decimal?)item.GetType().GetProperty("Ore" + i.ToString()).GetValue(item, null);
                                //se le ore non ci sono le metto a uno
                                if (value == null || value == 0)
                                    value = numero;
                                // Finds the slot holding the cause and adds the hours there.
                                // Example: on one item, cause A with 2 hours and cause B without
                                // hours fill Causale1 A with Ore1 2 and Causale2 B with Ore2 1.
                                for (int x = 1; x <= 7; x++)
                                {
                                    var causalein = elem.GetType().GetProperty("Causale" + x.ToString()).GetValue(elem, null);
                                    if (causale != null && causalein.ToString() == causale)
                                    {
                                        decimal? ore = (decimal?)elem.GetType().GetProperty("Ore" + x.ToString()).GetValue(elem, null);
                                        ore = ore.AggiungiValore(value);
                                        elem.GetType().GetProperty("Ore" + x.ToString()).SetValue(elem, ore);
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    listareport = new ObservableCollection<object>();
                    // Two datasets: the detail list first, the grouped rows second.
                    listareport.Add(listastampa);
                    listareport.Add(listaraggruppata);
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa presenze per commessa dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    // The header names the employee and commessa filters only when they are set.
                    if (DipendenteCorrente != null)
                        parametro2.Valore += " per il dipendente " + DipendenteCorrente.Nome;
                    if (CommessaCorrente != null)
                        parametro2.Valore += " per la commessa " + CommessaCorrente.Codice + " " + CommessaCorrente.Descrizione;
                    parametri.Add(parametro2);
                    win2 = new ElsatixRepo("Presenze", listareport, "StampaCommesse.rdlc", parametri, true, "StampaCommesseTotali");
                    win2.ShowDialog();
                    break;
                case 2:
                    // Same grouping by employee. The summary rows store IdRapportoLavoro in
                    // IdCommessa, since the grouping code matches on that field.
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetPresenzeCommesse(AziendaCorrente.Id, DipendenteCorrente, CommessaCorrente, DataInizio, DataFine).OrderBy(o=>o.NomeDipendente).ThenBy(o=>o.Matricola).ThenBy(o => o.Data));
                    listaraggruppata = new ObservableCollection<StampaCommesse>();
                    foreach (var item in listastampa)
                    {
                        listatemp = new List<StampaCommesse>(listaraggruppata.Where(x => x.IdCommessa == item.IdRapportoLavoro));
                        //Trovo l'elemento tra quelli che ho già inserito
                        elem = listatemp.FirstOrDefault();
                        //Se quell'elemento non lo posso trova lo creo
                        if (elem == null)
                        {
                            elem = new StampaCommesse() { IdCommessa = item.IdRapportoLavoro};
                            listaraggruppata.Add(elem);
                            listatemp.Add(elem);
                        }
                        elem.OreOrdinarie = elem.OreOrdinarie.AggiungiValore(item.OreOrdinarie);
                        for (int i = 1; i <= 7; i++)
                        {
                            var valorecausale = item.GetType().GetProperty("Causale" + i.ToString()).GetValue(item, null);
                            if (valorecausale != null)
                            {
                                string causale = valorecausale.ToString();
                                elem = listatemp.FirstOrDefault(x => x.Causale1 == causale.ToString() || x.Causale2 == causale.ToString() || x.Causale3 == causale.ToString() || x.Causale4 == causale.ToString() || x.Causale5 == causale.ToString() || x.Causale6 == causale.ToString() || x.Causale7 == causale.ToString());
                                if (elem == null)
                                {
                                    //prendo una causale vuota e se non la posso trova la creo
                                    elem = listatemp.FirstOrDefault(x => x.Causale1 == null || x.Causale2 == null || x.Causale3 == null || x.Causale4 == null || x.Causale5 == null || x.Causale6 == null || x.Causale7 == null);
                                    if (elem == null)
                                    {
                                        elem = new StampaCommesse() { IdCommessa = item.IdRapportoLavoro, Causale1 = causale.ToString() };
                                        listaraggruppata.Add(elem);
                                        listatemp.Add(elem);
                                    }
                                    else
                                    {
                                        if (string.IsNullOrEmpty(elem.Causale1))
                                            elem.Causale1 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale2))
                                            elem.Causale2 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale3))
                                            elem.Causale3 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale4))
                                            elem.Causale4 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale5))
                                            elem.Causale5 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale6))
                                            elem.Causale6 = causale.ToString();
                                        else if (string.IsNullOrEmpty(elem.Causale7))
                                            elem.Causale7 = causale.ToString();
                                    }
                                }
                                decimal? value = (decimal?)item.GetType().GetProperty("Ore" + i.ToString()).GetValue(item, null);
                                //se le ore non ci sono le metto a uno
                                if (value == null || value == 0)
                                    value = numero;
                                for (int x = 1; x <= 7; x++)
                                {
                                    var causalein = elem.GetType().GetProperty("Causale" + x.ToString()).GetValue(elem, null);
                                    if (causale != null && causalein.ToString() == causale)
                                    {
                                        decimal? ore = (decimal?)elem.GetType().GetProperty("Ore" + x.ToString()).GetValue(elem, null);
                                        ore = ore.AggiungiValore(value);
                                        elem.GetType().GetProperty("Ore" + x.ToString()).SetValue(elem, ore);
                                        break;
                                    }
                                }
                            }
                        }
                    }
                    listareport = new ObservableCollection<object>();
                    listareport.Add(listastampa);
                    listareport.Add(listaraggruppata);
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa presenze per dipendente dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    if (DipendenteCorrente != null)
                        parametro2.Valore += " per il dipendente " + DipendenteCorrente.Nome;
                    if (CommessaCorrente != null)
                        parametro2.Valore += " per la commessa " + CommessaCorrente.Codice + " " + CommessaCorrente.Descrizione;
                    parametri.Add(parametro2);
                    win2 = new ElsatixRepo("Presenze", listareport, "StampaDipendentiCommesse.rdlc", parametri, true, "StampaCommesseTotali");
                    win2.ShowDialog();
                    break;
                case 3:
                    // Uses the selected employee alone, or every employee in ListaDipendenti when
                    // none is selected.
                    ObservableCollection<Dipendenti> listadip = new ObservableCollection<Dipendenti>();
                    if(DipendenteCorrente!=null)
                    {
                        listadip.Add(DipendenteCorrente);
                    }
                    else
                    {
                        listadip = new ObservableCollection<Dipendenti>(ListaDipendenti);
                    }
                    // Reconciliation rows sorted by name, number and date, sent as one dataset.
                    listastampa = new ObservableCollection<StampaCommesse>(provider.GetQuadraturaCommesse(AziendaCorrente.Id,null, null, DataInizio, DataFine,listadip).OrderBy(o => o.NomeDipendente).ThenBy(o => o.Matricola).ThenBy(o => o.Data));
                    parametri = new List<ParametriReport>();
                    parametro = new ParametriReport();
                    parametro.Nome = "Intestazione";
                    parametro.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                    parametri.Add(parametro);
                    parametro2 = new ParametriReport();
                    parametro2.Nome = "Intestazione1";
                    parametro2.Valore = "Stampa dipendenti con anomalie dal " + this.DataInizio.ToShortDateString() + " al " + this.DataFine.ToShortDateString();
                    parametri.Add(parametro2);
                    win2 = new ElsatixRepo("Presenze", listastampa, "StampaQuadratureCommesse.rdlc", parametri);
                    win2.ShowDialog();
                    break;
            }
        }

        /// <summary>
        /// Loads the employee's rest days for the working month and lets the user edit them. On OK
        /// it updates the hours in ListaPresenze and saves the rest-day list. The day records
        /// change in memory only.
        /// </summary>
        public void GestioneRisposi()
        {
            ListaRiposi = provider.LeggiRiposi(DipendenteCorrente,this.AnnoCorrente,this.MeseCorrente);
            WPFGestioneRiposi win = new WPFGestioneRiposi(this);
            win.ShowDialog();
            // Nothing changes unless the dialog returns true.
            if(win.DialogResult==true)
            {
                foreach(Presenzeriposi item in ListaRiposi)
                {
                    if (!item.DataSostitutiva.IsNullOrZero())
                    {
                        // Swapped rest day: the rate comes from the variant for the substitute
                        // date.
                        DipendentiOreGiorno var= provider.CercaDipendentiVarianti(DipendenteCorrente, item.DataSostitutiva.Value);
                        // Daily hours are weekly hours over six, rounded to two decimals, so 40
                        // gives 6.67.
                        decimal Ore = Math.Round(var.OreSettimanali.Value / 6, 2);
                        Presenze.Model.Presenze daaggiungerefesta = ListaPresenze.FirstOrDefault(x => x.Data == item.Data);
                        if (daaggiungerefesta != null)
                        {
                            // The original rest day gets the daily hours in both Valore and
                            // ValoreAppoggio.
                            daaggiungerefesta.Valore = Ore;
                            daaggiungerefesta.ValoreAppoggio = Ore;
                        }
                        Presenze.Model.Presenze daaggiungeresisposta = ListaPresenze.FirstOrDefault(x => x.Data == item.DataSostitutiva);
                        if (daaggiungeresisposta != null)
                        {
                            // The substitute day becomes a rest day with zero hours.
                            daaggiungeresisposta.Valore = 0;
                            daaggiungeresisposta.ValoreAppoggio = 0;
                        }
                    }
                    else
                    {
                        // A deleted swap gives the rest day back bridator daily hours. The rate is read
                        // from the variant valid on the following day.
                        if(item.swElimina==true)
                        {
                            DipendentiOreGiorno var = provider.CercaDipendentiVarianti(DipendenteCorrente, item.Data.AddDays(1));
                            //Sono nell'ipotesi che ci siano due riposi di seguito quindi il riposo è già stata impostato a zero e devo lasciarlo così
                            if (var != null)
                            {
                                // Same six-day rate as above.
                                decimal Ore = Math.Round(var.OreSettimanali.Value / 6, 2);
                                Presenze.Model.Presenze daaggiungeresisposta = ListaPresenze.FirstOrDefault(x => x.Data == item.Data);
                                if (daaggiungeresisposta != null)
                                {
                                    daaggiungeresisposta.Valore = Ore;
                                    daaggiungeresisposta.ValoreAppoggio = Ore;
                                }
                            }
                        }
                    }
                }
                // The edited rest-day list is saved whether or not any day record matched.
                provider.RegistraRiposi(ListaRiposi);
            }
        }

        /// <summary>
        /// Exports the free period to a spreadsheet: one row per employee and day, with ordinary
        /// hours and one column per code. The data is gathered as in the period print, reassigning
        /// DipendenteCorrente for each employee.
        /// </summary>
        internal void EsportaPresenzePeriodo()
        {
            // Employees active between DataInizio and DataFine.
            ListaDipendenti = provider.GetCaricaDipendenti((short)AziendaCorrente.Id, DataInizio, DataFine);
            List<int> listaidcodici = new List<int>();
            ObservableCollection<EsportaPresenze> listastampa = new ObservableCollection<EsportaPresenze>();
            foreach (Dipendenti dipen in ListaDipendenti)
            {
                DipendenteCorrente = dipen;
                // TipoStampa must be 3 for CaricaPresenzeStampa to load the free period; other
                // layouts load each employee's own range.
                CaricaPresenzeStampa();
                if (ListaPresenze.Count() > 0)
                {
                    foreach (Presenze.Model.Presenze presenza in ListaPresenze)
                    {
                        if (presenza.Valore != 0)
                        {
                            EsportaPresenze esp = listastampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == presenza.Data);
                            if (esp == null)
                            {
                                esp = new EsportaPresenze();
                                esp.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                esp.Giorno = presenza.Data;
                                esp.Matricola = DipendenteCorrente.Matricola;
                                esp.RagionprineVane = DipendenteCorrente.Nome;
                                esp.CodiceFiscale = DipendenteCorrente.CodiceFiscale;
                                // Index 0 holds ordinary hours and indexes 1 to 98 the codes, so
                                // the export takes at most 98 distinct codes.
                                esp.Valore = new decimal?[99];
                                listastampa.Add(esp);
                            }
                            esp.Valore[0] = esp.Valore[0].AggiungiValore(presenza.Valore);
                        }
                        foreach (PresenzeGestioneCodici codici in presenza.PresenzeGestioneCodici)
                        {
                            // Code columns follow first appearance across all employees, as in the
                            // period print.
                            int idposizione = listaidcodici.IndexOf(codici.CodicePresenza.Id);
                            //Se non esiste in lista quindi value è -1
                            if (idposizione < 0)
                            {
                                listaidcodici.Add(codici.CodicePresenza.Id);
                                idposizione = listaidcodici.IndexOf(codici.CodicePresenza.Id);
                            }
                            idposizione += 1;
                            EsportaPresenze esp = listastampa.FirstOrDefault(z => z.IdRapportoLavoro == DipendenteCorrente.IdRapporto && z.Giorno == presenza.Data);
                            if (esp == null)
                            {
                                esp = new EsportaPresenze();
                                esp.IdRapportoLavoro = DipendenteCorrente.IdRapporto;
                                esp.Giorno = presenza.Data;
                                esp.Matricola = DipendenteCorrente.Matricola;
                                esp.RagionprineVane = DipendenteCorrente.Nome;
                                esp.CodiceFiscale = DipendenteCorrente.CodiceFiscale;
                                esp.Valore = new decimal?[99];
                                listastampa.Add(esp);
                            }
                            decimal? valoreapp = codici.Valore;
                            // Day-count codes add 1 per occurrence.
                            if (!codici.CodicePresenza.swInputOre)
                                valoreapp = 1;
                            esp.Valore[idposizione] = esp.Valore[idposizione].AggiungiValore(valoreapp);
                        }
                    }
                }
            }
            Assembly ApplicazioneCorrente = this.GetType().Assembly;
            string persorsolavoro = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            // File name built from the two dates, with slashes turned into dashes: a date shown as
            // "01/03/2024" becomes "01-03-2024".
            string nomeprovv = "EsportazionePresenze_" + DataInizio.ToShortDateString() + "_" + DataFine.ToShortDateString();
            nomeprovv = nomeprovv.Replace("/","-");
            string percorsofile = Libreria.Varie.SalvaFile(persorsolavoro, nomeprovv, "xlsx");
            if (!string.IsNullOrEmpty(percorsofile))
            {
                // An existing file at the chosen path is deleted after the Excel helper is opened
                // and before anything is written.
                FunzioniExcel fun = new FunzioniExcel(percorsofile, true);
                if (File.Exists(percorsofile))
                    File.Delete(percorsofile);
                int rigapartenza = 1;
                fun.CambiaFoglio(1);
                // Header row: the fixed columns 1 to 5, then code headers from column 6 in
                // listaidcodici order.
                fun.ScriviCella(1, 1, "Matricola");
                fun.ScriviCella(1, 2, "Nominativo");
                fun.ScriviCella(1, 3, "CodiceFiscale");
                fun.ScriviCella(1, 4, "Data");
                fun.ScriviCella(1, 5, "Ord.");
                int cella = 6;
                for (int i = 1; i <= listaidcodici.Count(); i++)
                {
                    string risultato = string.Empty;
                    risultato = ListaPresenzecodici.First(x=>x.Id==listaidcodici[i-1]).Codice;
                    fun.ScriviCella(1, cella, risultato);
                    cella++;
                }
                foreach (EsportaPresenze esp in listastampa)
                {
                    rigapartenza++;
                    fun.ScriviCella(rigapartenza, 1, esp.Matricola);
                    fun.ScriviCella(rigapartenza, 2, esp.RagionprineVane);
                    fun.ScriviCella(rigapartenza, 3, esp.CodiceFiscale);
                    fun.ScriviCella(rigapartenza, 4, esp.Giorno);
                    cella = 5;
                    // Index 0 goes to column 5 and code i to column 5 + i, matching the headers.
                    for (int i = 0; i <= listaidcodici.Count(); i++)
                    {
                        fun.ScriviCella(rigapartenza, cella, esp.Valore[i]);
                        cella++;
                    }
                }
                fun.SaveAs(percorsofile);
                fun.Close();
            }
            // The confirmation shows only if the file exists after saving.
            if (File.Exists(percorsofile))
                System.Windows.MessageBox.Show("File generato correttamente!");
        }
    }
    /// <summary>
    /// One code mapping entry stored in trascodifica.json. TrasformaTracciato maps VOCEINP to
    /// VOCEOUT, while the "CP" import maps VOCEOUT back to VOCEINP; both fill in VOCEINP when the
    /// user supplies a code.
    /// </summary>
    public class trascodifica
    {
        public string VOCEINP { get; set; }
        public string VOCEOUT { get; set; }
        /// <summary>
        /// Shown in the title of the "CP" import dialog.
        /// </summary>
        public string DESCRIZIONE { get; set; }
        public string VOCEPRES { get; set; }
    }
}
