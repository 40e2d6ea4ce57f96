/*
 * Drives the department cost summary print: it holds the chosen company, activity, month, year,
 * print type and three flags, loads rows from RiepilogoCentriProvider and shows them in an
 * ElsatixRepo dialog. The constructor seeds month, year and company from InfoGlobali. Through the
 * AziendaCorrente setter, that also loads the company's activities and picks one. StampaCommand
 * calls StampaDati, whose query and report template follow TipoStampa.Codice. EsciCommand asks
 * InfoGlobali to close the page. The provider must be assigned before AziendaCorrente is set,
 * because that setter calls it.
 */
using RiepilogoCentri.DataAccess;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Controlli.Command;
using Main;

namespace RiepilogoCentri.VVModel
{
    public class RiepilogoCentriVVM:ZENRELORModel
    {
        #region PROPRIETà
        /// <summary>
        /// Both commands are built in the constructor with a can-execute test that is always true,
        /// so printing stays enabled even when no activity is selected.
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        #region Editing
        /// <summary>
        /// Month number sent to the provider and to InfoGlobali.DescrizioneMese for the report
        /// label; the annual print ignores it and queries months 1 to 12.
        /// </summary>
        private int mesestampa;

        public int MeseStampa
        {
            get { return mesestampa; }
            set { mesestampa = value; OnPropertyChanged("MeseStampa"); }
        }

        private int annostampa;

        public int AnnoStampa
        {
            get { return annostampa; }
            set { annostampa = value; OnPropertyChanged("AnnoStampa"); }
        }

        /// <summary>
        /// Filled once in the constructor from RicercaAziendaProvider.GetAziende and not reloaded
        /// afterwards.
        /// </summary>
        public ObservableCollection<Aziende> ListaAziende { get; set; }

        private Aziende aziendacorrente;

        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            // Setting a company reloads bridator activities and selects the one with the lowest Codice.
            // A null company keeps the previous activity list and selection.
            set {
                aziendacorrente = value;
                if(AziendaCorrente!=null)
                {
                    // Needs provider to be set already; the constructor assigns it before
                    // AziendaCorrente, and swapping those two lines would fail here.
                    ListaAttivita= provider.CaricaAttivita(aziendacorrente.Id);
                    // An empty activity list leaves AttivitaCorrente null, and StampaDati then
                    // passes that null to the provider as is; a null list would throw in OrderBy.
                    AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).FirstOrDefault();
                }
                OnPropertyChanged("AziendaCorrente"); 
            }
        }

        private Attivita attivitacorrente;

        public Attivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }

        private ObservableCollection<Attivita> listaattivita;

        public ObservableCollection<Attivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        /// <summary>
        /// Each print replaces this with a new collection instead of editing it in place, and hands
        /// it to the report as its data.
        /// </summary>
        private ObservableCollection<Model.RiepilogoCentri> dati;

        public ObservableCollection<Model.RiepilogoCentri> Dati
        {
            get { return dati; }
            set { dati = value; OnPropertyChanged("Dati"); }
        }
        private RiepilogoCentriProvider provider; //Effettua la query per il database
        /// <summary>
        /// Its Codice picks the branch in StampaDati; a null TipoStampa makes StampaDati throw, and
        /// a code other than R, S, D or A prints nothing.
        /// </summary>
        private Tabelle tipostampa;

        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged("TipoStampa"); }
        }
        private ObservableCollection<Tabelle> listatipistampa;

        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); }
        }
        /// <summary>
        /// All three sw flags start true and are passed unchanged to every provider call in
        /// StampaDati.
        /// </summary>
        private bool swordinaria;

        public bool swOrdinaria
        {
            get { return swordinaria; }
            set { swordinaria = value; OnPropertyChanged("swOrdinaria"); }
        }
        private bool swmensilitaaggiuntive;

        public bool swMensilitaAggiuntive
        {
            get { return swmensilitaaggiuntive; }
            set { swmensilitaaggiuntive = value; OnPropertyChanged("swMensilitaAggiuntive"); }
        }
        private bool swulterioreelaborazione;

        public bool swUlterioreElaborazione
        {
            get { return swulterioreelaborazione; }
            set { swulterioreelaborazione = value; OnPropertyChanged("swUlterioreElaborazione"); }
        }
        #endregion
        #endregion
        //COSTRUTTORI
        public RiepilogoCentriVVM(RiepilogoCentriProvider provider)
        {
            this.provider = provider;
            MeseStampa = InfoGlobali.MeseCorrente;
            AnnoStampa = InfoGlobali.AnnoCorrente;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // First throws InvalidOperationException when no company has the global current Id, so
            // the constructor fails in that case.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Codice = "R", Descrizione = "RIEPILOGO" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "S", Descrizione = "RATEI SEPARATI" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "D", Descrizione = "RATEI DIPENDENTI" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "RATEI DIPENDENTI ANNUALE" });
            // The first entry, code R, is the default print type.
            TipoStampa=ListaTipiStampa.First();
            swOrdinaria = true;
            swMensilitaAggiuntive = true;
            swUlterioreElaborazione = true;
            StampaCommand = new DelegateCommand(o => StampaDati(), o => true);
            EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("RiepilogoCentri"), o => true);
        }
        #region METODI
        public void StampaDati()
        {
            switch(TipoStampa.Codice)
            {
                case "R":
                    Dati = provider.GetDatiStampa(AziendaCorrente, AttivitaCorrente, MeseStampa, AnnoStampa, swOrdinaria, swMensilitaAggiuntive, swUlterioreElaborazione);
                    List<ParametriReport> lpr = new List<ParametriReport>();
                    // The label is the month description, a space and the year; for month 3 it is
                    // DescrizioneMese(3), then " ", then AnnoStampa.
                    lpr.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(MeseStampa) +" "+ AnnoStampa.ToString() });

                    ElsatixRepo repo = new ElsatixRepo("RiepilogoCentri", Dati, "RiepilogoCentri.rdlc", lpr);
                    // ShowDialog blocks until the report window is closed.
                    repo.ShowDialog();
                    break;
                case "S":
                    // Takes the same inputs as R but uses the accrual query and the
                    // RiepilogoCentriRatei.rdlc template.
                    Dati = provider.GetDatiStampaRatei(AziendaCorrente, AttivitaCorrente, MeseStampa, AnnoStampa, swOrdinaria, swMensilitaAggiuntive, swUlterioreElaborazione);
                    List<ParametriReport> lpr2 = new List<ParametriReport>();
                    lpr2.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(MeseStampa) + " " + AnnoStampa.ToString() });
                    ElsatixRepo repo2 = new ElsatixRepo("RiepilogoCentri", Dati, "RiepilogoCentriRatei.rdlc", lpr2);
                    repo2.ShowDialog();
                    break;
                case "D":
                    // Per-employee accrual query; the A branch reuses it once for each month.
                    Dati = provider.GetDatiStampaRateiDipendenti(AziendaCorrente, AttivitaCorrente, MeseStampa, AnnoStampa, swOrdinaria, swMensilitaAggiuntive, swUlterioreElaborazione);
                    List<ParametriReport> lpr3 = new List<ParametriReport>();
                    lpr3.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(MeseStampa)+" "+AnnoStampa.ToString() });
                    ElsatixRepo repo3 = new ElsatixRepo("RiepilogoCentri", Dati, "RiepilogoCentriRateiDipendenti.rdlc", lpr3);
                    repo3.ShowDialog();
                    break;
                case "A":
                    Dati = new ObservableCollection<Model.RiepilogoCentri>();
                    // Each pass builds a new collection from the rows gathered so far plus that
                    // month's rows, so twelve queries run whatever MeseStampa is.
                    for (int i = 1; i <= 12; i++)
                        Dati = new ObservableCollection<Model.RiepilogoCentri>(Dati.Concat(provider.GetDatiStampaRateiDipendenti(AziendaCorrente, AttivitaCorrente, i, AnnoStampa, swOrdinaria, swMensilitaAggiuntive, swUlterioreElaborazione)));
                    // Groups rows by department with their months in order: rows (IdReparto 2,
                    // Mese 1), (1, 3), (1, 1) come out as (1, 1), (1, 3), (2, 1), and
                    // CodiceReparto only breaks ties.
                    Dati = new ObservableCollection<Model.RiepilogoCentri>(Dati.OrderBy(o=>o.IdReparto).ThenBy(o=>o.Mese).ThenBy(o=>o.CodiceReparto));
                    List<ParametriReport> lpr4 =new List<ParametriReport>();
                    // This template takes an Anno parameter holding only the year, unlike the Mese
                    // label used by the other three.
                    lpr4.Add(new ParametriReport() { Nome = "Anno", Valore = AnnoStampa.ToString()});
                    ElsatixRepo repo4= new ElsatixRepo("RiepilogoCentri", Dati, "RiepilogoCentriRateiDipendentiAnno.rdlc", lpr4);
                    repo4.ShowDialog();
                    break;
            }
        }
        #endregion
    }
}
