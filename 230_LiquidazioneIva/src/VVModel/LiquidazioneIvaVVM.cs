/*
 * Holds the bindable state behind a settlement screen and fills it when the screen opens. The
 * constructor loads lookup tables from the archive providers and builds fixed period lists:
 * monthly, quarterly and a single annual entry. It then runs ImpostaAzienda, which picks an
 * activity (LeggiAttivita), a year (CalcoloEsercizio) and that activity's yearly record
 * (ControlloDatiEsercizio), in that order. ctrEsercizio then uses the record's periodicity code to
 * choose the period list, proposes the next period from the settlements already stored and reads
 * the starting page number. Every setter with a backing field raises PropertyChanged under its own
 * property name, so the UI sees each step's result.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LiquidazioneIva.DataAccess;
using LiquidazioneIva.Model;
using Main;

namespace LiquidazioneIva.VVModel
{
    public partial class LiquidazioneIvaVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        private readonly LiquidazioneIvaProvider provider;
        /// <summary>
        /// The UI control for this screen. Code here checks it for null before focusing its
        /// txtEsercizio box, because it is unassigned while the constructor runs.
        /// </summary>
        public UCLiquidazioneIva UCLI;
        /// <summary>
        /// Set to 13 by the constructor. That matches the Id of the "Finale" entry in both the
        /// monthly and quarterly lists, so ctrEsercizio can use it to select that entry.
        /// </summary>
        private int meseliquidazionefinale;
        private bool swstampa;
        private bool swattivita;
        private int stampaesercizio;
        private int stampaperiodo;
        private int meseiniziale;
        private int mesefinale;
        private int meseprecedente;
        private int annoregiva;
        private int codicetributo;
        private int mesetributo;
        private int annotributo;
        private bool swcreditiimposta;
        private string stampatipostampa;
        private int paginainiziale;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Aziendeattivita attivitacorrente;
        private Aziendeattivitadatiannuali attivitadatiannuali;
        private ObservableCollection<Aziende> listaaziende;
        private ObservableCollection<Tabelle> listaperiodo;
        private string calcolostampa;
        private string tempoesecuzione;
        private ElsatixRepo diastarepo;
        private ObservableCollection<Liquidazioneiva> listaliquidazioniiva;
        private DatiLiquidazione datiliquidazione;
        private Liquidazioneiva liquidazioneprecedente;
        private Liquidazioneiva liquidazioneiva;
        private ObservableCollection<CreditiImposta> listacrediti;
        private Tributi tributo;
        private DateTime datainizioperiodo;
        private DateTime datafineperiodo;
        private ObservableCollection<TotaliIva> totaliiva;
        private ObservableCollection<TotaliIva> totaliivaattivita;
        private ObservableCollection<DatiCorrispettivi> listacorrispettivi;
        private ObservableCollection<AcquistiVendite> listaacquistivendite;
        private DatiLiquidazioneAttivita datiliquidazioneattivita;
        private ObservableCollection<DatiLiquidazioneAttivita> listadatiattivita;
        private int pagina;
        private ObservableCollection<DatiStampa> listastampa;
        private bool swivapercassa;
        private ObservableCollection<StampaVTVH> listavtvh;

        /// <summary>
        /// Raised with property names written as string literals. Renaming a property without
        /// changing its string stops the bound controls from refreshing.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        public Dgcontabilita DgContabilita { get; set; }

        public int MeseLiquidazioneFinale
        {
            get { return meseliquidazionefinale; }
            set
            {
                meseliquidazionefinale = value;
                OnPropertyChanged("MeseLiquidazioneFinale");
            }
        }

        /// <summary>
        /// Plain auto-properties raise no PropertyChanged, so setting these from code does not
        /// update bound controls.
        /// </summary>
        public decimal? CreditoIvaIniziale { get; set; }
        public bool swAcquisizione { get; set; }

        public bool swStampa
        {
            get { return swstampa; }
            set
            {
                swstampa = value;
                OnPropertyChanged("swStampa");
            }
        }

        public bool swAttivita
        {
            get { return swattivita; }
            set
            {
                swattivita = value;
                OnPropertyChanged("swAttivita");
            }
        }

        /// <summary>
        /// The selected year. ControlloDatiEsercizio uses it to pick the yearly record, and
        /// LetturaUltimaPagina and the settlement query also read it. Setting it does not rerun
        /// those steps, so callers must invoke ctrEsercizio afterwards.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");
            }
        }

        /// <summary>
        /// Holds the Id of an entry in ListaPeriodo, not a list index. ctrEsercizio computes it
        /// from the highest stored Mese.
        /// </summary>
        public int StampaPeriodo
        {
            get { return stampaperiodo; }
            set
            {
                stampaperiodo = value;
                OnPropertyChanged("StampaPeriodo");
            }
        }

        public int MeseIniziale
        {
            get { return meseiniziale; }
            set
            {
                meseiniziale = value;
                OnPropertyChanged("MeseIniziale");
            }
        }

        public int MeseFinale
        {
            get { return mesefinale; }
            set
            {
                mesefinale = value;
                OnPropertyChanged("MeseFinale");
            }
        }

        public int MesePrecedente
        {
            get { return meseprecedente; }
            set
            {
                meseprecedente = value;
                OnPropertyChanged("MesePrecedente");
            }
        }

        public int AnnoRegiva
        {
            get { return annoregiva; }
            set
            {
                annoregiva = value;
                OnPropertyChanged("AnnoRegiva");
            }
        }

        public int CodiceTributo
        {
            get { return codicetributo; }
            set
            {
                codicetributo = value;
                OnPropertyChanged("CodiceTributo");
            }
        }

        public int MeseTributo
        {
            get { return mesetributo; }
            set
            {
                mesetributo = value;
                OnPropertyChanged("MeseTributo");
            }
        }

        public int AnnoTributo
        {
            get { return annotributo; }
            set
            {
                annotributo = value;
                OnPropertyChanged("AnnoTributo");
            }
        }

        public bool swCreditiImposta
        {
            get { return swcreditiimposta; }
            set
            {
                swcreditiimposta = value;
                OnPropertyChanged("swCreditiImposta");
            }
        }

        public string StampaTipoStampa
        {
            get { return stampatipostampa; }
            set
            {
                stampatipostampa = value;
                OnPropertyChanged("StampaTipoStampa");
            }
        }

        public int PaginaIniziale
        {
            get { return paginainiziale; }
            set
            {
                paginainiziale = value;
                OnPropertyChanged("PaginaIniziale");
            }
        }

        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public Aziendeattivitadatiannuali AttivitaDatiAnnuali
        {
            get { return attivitadatiannuali; }
            set
            {
                attivitadatiannuali = value;
                OnPropertyChanged("AttivitaDatiAnnuali");
            }
        }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// Always a fresh copy of one of the three template lists, so changing it never alters the
        /// templates.
        /// </summary>
        public ObservableCollection<Tabelle> ListaPeriodo
        {
            get { return listaperiodo; }
            set
            {
                listaperiodo = value;
                OnPropertyChanged("ListaPeriodo");
            }
        }
        /// <summary>
        /// Template period lists built once in the constructor and copied into ListaPeriodo by
        /// ctrEsercizio.
        /// </summary>
        public ObservableCollection<Tabelle> ListaPeriodoMensile { get; set; }

        public ObservableCollection<Tabelle> ListaPeriodoTrimestrale { get; set; }

        public ObservableCollection<Tabelle> ListaPeriodoAnnuale { get; set; }

        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }

        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        /// <summary>
        /// A public field rather than a notifying property. The constructor replaces the initial
        /// empty collection, and that replacement raises no change event.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClifor = new ObservableCollection<ClientiFornitori>();
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }

        public ObservableCollection<Sezionaliiva> ListaSezionaliIva { get; set; }

        public ObservableCollection<Tabf24> ListaCodiciF24 { get; set; }


        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set
            {
                calcolostampa = value;
                OnPropertyChanged("CalcoloStampa");
            }
        }

        public string TempoEsecuzione
        {
            get { return tempoesecuzione; }
            set
            {
                tempoesecuzione = value;
                OnPropertyChanged("TempoEsecuzione");
            }
        }

        public ElsatixRepo Diastarepo
        {
            get { return diastarepo; }
            set
            {
                diastarepo = value;
                OnPropertyChanged("Diastarepo");
            }
        }

        public ObservableCollection<Liquidazioneiva> ListaLiquidazioniIva
        {
            get { return listaliquidazioniiva; }
            set
            {
                listaliquidazioniiva = value;
                OnPropertyChanged("ListaLiquidazioniIva");
            }
        }

        public DatiLiquidazione DatiLiquidazione
        {
            get { return datiliquidazione; }
            set
            {
                datiliquidazione = value;
                OnPropertyChanged("DatiLiquidazione");
            }
        }

        public Liquidazioneiva LiquidazionePrecedente
        {
            get { return liquidazioneprecedente; }
            set
            {
                liquidazioneprecedente = value;
                OnPropertyChanged("LiquidazionePrecedente");
            }
        }

        public Liquidazioneiva LiquidazioneIva
        {
            get { return liquidazioneiva; }
            set
            {
                liquidazioneiva = value;
                OnPropertyChanged("LiquidazioneIva");
            }
        }

        public ObservableCollection<CreditiImposta> ListaCrediti
        {
            get { return listacrediti; }
            set
            {
                listacrediti = value;
                OnPropertyChanged("ListaCrediti");
            }
        }

        public Tributi Tributo
        {
            get { return tributo; }
            set
            {
                tributo = value;
                OnPropertyChanged("Tributo");
            }
        }

        public DateTime DataInizioPeriodo
        {
            get { return datainizioperiodo; }
            set
            {
                datainizioperiodo = value;
                OnPropertyChanged("DataInizioPeriodo");
            }
        }

        public DateTime DataFinePeriodo
        {
            get { return datafineperiodo; }
            set
            {
                datafineperiodo = value;
                OnPropertyChanged("DataFinePeriodo");
            }
        }

        public ObservableCollection<TotaliIva> TotaliIva
        {
            get { return totaliiva; }
            set
            {
                totaliiva = value;
                OnPropertyChanged("TotaliIva");
            }
        }

        public ObservableCollection<TotaliIva> TotaliIvaAttivita
        {
            get { return totaliivaattivita; }
            set
            {
                totaliivaattivita = value;
                OnPropertyChanged("TotaliIvaAttivita");
            }
        }

        public ObservableCollection<DatiCorrispettivi> ListaCorrispettivi
        {
            get { return listacorrispettivi; }
            set
            {
                listacorrispettivi = value;
                OnPropertyChanged("ListaCorrispettivi");
            }
        }

        public ObservableCollection<AcquistiVendite> ListaAcquistiVendite
        {
            get { return listaacquistivendite; }
            set
            {
                listaacquistivendite = value;
                OnPropertyChanged("ListaAcquistiVendite");
            }
        }

        public DatiLiquidazioneAttivita DatiLiquidazioneAttivita
        {
            get { return datiliquidazioneattivita; }
            set
            {
                datiliquidazioneattivita = value;
                OnPropertyChanged("DatiLiquidazioneAttivita");
            }
        }

        public ObservableCollection<DatiLiquidazioneAttivita> ListaDatiAttivita
        {
            get { return listadatiattivita; }
            set
            {
                listadatiattivita = value;
                OnPropertyChanged("ListaDatiAttivita");
            }
        }

        public int Pagina
        {
            get { return pagina; }
            set
            {
                pagina = value;
                OnPropertyChanged("Pagina");
            }
        }

        public ObservableCollection<DatiStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }

        public bool swIvaPerCassa
        {
            get { return swivapercassa; }
            set
            {
                swivapercassa = value;
                OnPropertyChanged("swIvaPerCassa");
            }
        }

        public ObservableCollection<StampaVTVH> ListaVTVH
        {
            get { return listavtvh; }
            set
            {
                listavtvh = value;
                OnPropertyChanged("ListaVTVH");
            }
        }



        public LiquidazioneIvaVVM(LiquidazioneIvaProvider provider)
        {
            // The provider is stored before ImpostaAzienda runs, because LeggiAttivita loads the
            // activities through this field.
            this.provider = provider;
            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaPeriodoMensile = new ObservableCollection<Tabelle>();
            // Id 1 is labelled "Iniziale" in place of the first month, Ids 2 to 12 are month
            // numbers, and 13 is the final entry. The ctrEsercizio formula for "M" assumes these
            // Ids, since it proposes the highest stored month plus one.
            ListaPeriodoMensile.Add(new Tabelle { Id = 1, Descrizione = "Iniziale" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 2, Descrizione = "Febbraio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 3, Descrizione = "Marzo" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 4, Descrizione = "Aprile" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 5, Descrizione = "Maggio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 6, Descrizione = "Giugno" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 7, Descrizione = "Luglio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 8, Descrizione = "Agosto" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 9, Descrizione = "Settembre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 10, Descrizione = "Ottobre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 11, Descrizione = "Novembre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 12, Descrizione = "Dicembre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 13, Descrizione = "Finale" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 99, Descrizione = "20 Dicembre" });


            ListaPeriodoTrimestrale = new ObservableCollection<Tabelle>();
            // Ids 1 to 4 are quarter numbers. Ids 13 and 99 repeat the monthly ones, so
            // MeseLiquidazioneFinale selects "Finale" here as well.
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 1, Descrizione = "Iniziale" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 2, Descrizione = "II  Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 3, Descrizione = "III Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 4, Descrizione = "IV  Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 13, Descrizione = "Finale" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 99, Descrizione = "20 Dicembre" });

            ListaPeriodoAnnuale = new ObservableCollection<Tabelle>();
            // The annual list has a single entry, and ctrEsercizio sets StampaPeriodo to its Id 1
            // for code "A" unless a stored month is above 11.
            ListaPeriodoAnnuale.Add(new Tabelle { Id = 1, Descrizione = "Finale" });


            ListaTipoStampa = new ObservableCollection<Tabelle>();
            // Entries are keyed by Codice rather than Id. StampaTipoStampa is later set to "P",
            // which selects the first entry.
            ListaTipoStampa.Add(new Tabelle { Codice = "P", Descrizione = "Stampa di prova" });
            ListaTipoStampa.Add(new Tabelle { Codice = "D", Descrizione = "Stampa definitiva" });

            ListaCausali = ArchiviProvider.GetCausali(true);

            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The current company must be loaded before the next line, which reads its
            // StrutturaBilancio to choose which clients and suppliers to load.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);
            ListaClifor = ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.Value);
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaSezionaliIva = provider.GetSezionaliIva();
            ListaCodiciF24 = provider.CaricaCodiciF24();

            // Must be set before ImpostaAzienda, because ctrEsercizio reads it when choosing the
            // proposed period.
            MeseLiquidazioneFinale = 13;

            StampaTipoStampa = "P";
            swStampa = true;

            // Runs last because it needs AziendaCorrente, the provider and the template period
            // lists, all set above.
            ImpostaAzienda();
        }

        /// <summary>
        /// The order is required. LeggiAttivita must set AttivitaCorrente first, and
        /// StampaEsercizio must be set before SceltaAttivita filters the yearly records by it.
        /// ctrEsercizio repeats the yearly check, then builds ListaPeriodo, StampaPeriodo and
        /// PaginaIniziale. AziendaCorrente is not reloaded here.
        /// </summary>
        public void ImpostaAzienda()
        {

            LeggiAttivita();
            StampaEsercizio = CalcoloEsercizio();
            SceltaAttivita();
            ctrEsercizio();
        }

        /// <summary>
        /// Prefers the entry with Id 0 and sets swAttivita true. Without one, it takes the first
        /// entry with another Id and sets swAttivita false. If the provider returns no entries,
        /// AttivitaCorrente stays null and ControlloDatiEsercizio dereferences it, so at least one
        /// entry is a precondition.
        /// </summary>
        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita();
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id == 0);
            swAttivita = true;
            if (AttivitaCorrente == null)
            {
                swAttivita = false;
                AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
            }
        }

        /// <summary>
        /// Besides the yearly check, moves focus to the year box when the control exists. No focus
        /// happens during construction, because UCLI is still null then.
        /// </summary>
        internal void SceltaAttivita()
        {
            ControlloDatiEsercizio();
            if (UCLI != null) UCLI.txtEsercizio.Focus();
        }

        private void ControlloDatiEsercizio()
        {
            // For a real activity, the selected year must appear in its own ListaEsercizi. If it
            // does, that record becomes AttivitaDatiAnnuali. If not, the user is told and the year
            // is reset.
            if (AttivitaCorrente.Id != 0)
            {
                // When the year is missing, the year is reset to the company default, but
                // AttivitaDatiAnnuali keeps bridator previous value. That value may be null on the
                // first call, and ctrEsercizio reads it right afterwards.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Error);
                    // The recomputed year is not checked again here. ctrEsercizio calls this
                    // method once more and then continues with whatever AttivitaDatiAnnuali holds.
                    StampaEsercizio = CalcoloEsercizio();
                    if (UCLI != null) UCLI.txtEsercizio.Focus();
                }
                else
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == StampaEsercizio);
            }
            else
            {
                // Id 0 stands for the whole company, not a single activity. Bridator annual settings
                // come from the activity with the lowest Codice among the real ones. First throws
                // if there is no real activity, or if that activity has no record for
                // StampaEsercizio.
                AttivitaDatiAnnuali = ListaAttivita.OrderBy(o => o.Codice).First(x => x.Id != 0).ListaEsercizi
                    .First(a => a.Anno == StampaEsercizio);
            }
        }

        /// <summary>
        /// Returns the clock's current year when the company's EsercizioCorrente is null or zero
        /// according to IsNullOrZero. Otherwise it returns the stored value.
        /// </summary>
        private int CalcoloEsercizio()
        {

            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero()) return DateTime.Now.Year;
            else return AziendaCorrente.EsercizioCorrente.Value;
        }

        /// <summary>
        /// Public entry point after the year or activity changes. It revalidates the yearly record,
        /// rebuilds the period list for its periodicity, proposes the next period and refreshes the
        /// starting page.
        /// </summary>
        internal void ctrEsercizio()
        {
            ControlloDatiEsercizio();
            // "M", "T" and "A" select the monthly, quarterly and annual templates. Any other code
            // matches no case, so ListaPeriodo keeps its previous value, which is null on the
            // first run.
            switch (AttivitaDatiAnnuali.PeriodicitaIva)
            {
                case "M":
                    ListaPeriodo = new ObservableCollection<Tabelle>(ListaPeriodoMensile);
                    break;
                case "T":
                    ListaPeriodo = new ObservableCollection<Tabelle>(ListaPeriodoTrimestrale);
                    break;
                case "A":
                    ListaPeriodo = new ObservableCollection<Tabelle>(ListaPeriodoAnnuale);
                    break;
            }

            ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>();
            // Loads the stored settlements for the year. The query is also narrowed by the
            // activity's periodicity and its VersamentoIVTrimestre setting, so switching activity
            // or year can give a different list.
            ListaLiquidazioniIva = LibreriaContabilita.LiquidazioneIva.GetLiquidazioneIva(StampaEsercizio, AttivitaDatiAnnuali.PeriodicitaIva,
                AttivitaDatiAnnuali.VersamentoIVTrimestre);
            // A null result proposes the first period, Id 1, for any periodicity.
            if (ListaLiquidazioniIva == null) StampaPeriodo = 1;
            else
            {
                // An empty list leaves maxmese at 0, which the formulas below turn into period 1
                // for both "M" and "T".
                int maxmese = 0;
                if (ListaLiquidazioniIva.Count() != 0)
                    maxmese = ListaLiquidazioniIva.OrderByDescending(m => m.Mese).First().Mese;
                // A stored month of 12 or more means the year has reached its last regular period,
                // so the final entry (13) is proposed. For example, a quarterly list whose highest
                // Mese is 12 gives 13, "Finale".
                if (maxmese > 11) StampaPeriodo = MeseLiquidazioneFinale;
                else
                    switch (AttivitaDatiAnnuali.PeriodicitaIva)
                    {
                        // The next month: a highest Mese of 5 gives 6, "Giugno", and 0 gives 1,
                        // "Iniziale".
                        case "M":
                            StampaPeriodo = maxmese + 1;
                            break;
                        case "T":
                            // Turns the last stored month into the next quarter with integer
                            // division: Mese 3 gives 6/3 = 2, Mese 6 gives 9/3 = 3 and Mese 9
                            // gives 12/3 = 4. Stored quarterly months are therefore expected to be
                            // quarter-end months.
                            StampaPeriodo = (maxmese + 3) / 3;
                            break;
                        case "A":
                            StampaPeriodo = 1;
                            break;
                    }
            }


            // Must run after the year and activity are settled, because the numbering key uses
            // both.
            LetturaUltimaPagina();
        }

        /// <summary>
        /// Builds the numbering key by joining "REGISTRO" with DgContabilita.PaginaLiquidazioneIVA.
        /// It passes that key, the company code, the activity code and the year to GetNumerazione
        /// and shows the result as the starting page. Both codes are cast to int.
        /// </summary>
        internal void LetturaUltimaPagina()
        {
            PaginaIniziale = Libreria.Varie.GetNumerazione("REGISTRO" + DgContabilita.PaginaLiquidazioneIVA, (int)AziendaCorrente.Codice,
                (int)AttivitaCorrente.Codice, StampaEsercizio);
        }
    }
}
