using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Business;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Key.GestioneSistema.Forms;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPaghe;
using Main;
using Main.Funzioni;
using Newtonsoft.Json;
using Presenze.MatricePresenze;
using Presenze.Model;
using Presenze.Pannelli;
using Presenze.Reports;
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

namespace Presenze.VVModel
{
    public partial class PresenzeVVM : ZENRELORModel
    {
        private DataAccess.PresenzeProvider provider;
        public Stack<UserControl> ListaUC;

        // Comandi
        public DelegateCommand ChiudiCommand { get; private set; }

        public DelegateCommand EsciCommand { get; private set; }

        public Attivita AttivitaCorrente { get; set; }

        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                // Changing company reloads bridator activities right away, so the company must not be
                // null.
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                CaricaAttivita();
            }
        }

        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                // The month bounds are recomputed on each change; no change notification is raised
                // for the month.
                mesecorrente = value;
                CambioMeseAnno();
            }
        }

        private int annocorrente;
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
        public string RigaStato
        {
            get { return rigastato; }
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }

        public PannelloBottoni Pannello { get; set; }

        private double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set { altezzapannello = value; }
        }

        // Comandi delle presenze
        public DelegateCommand StampaPresenzeCommand { get; private set; }
        public DelegateCommand PeriodoPresenzeCommand { get; private set; }
        public DelegateCommand AggiornaPresenzeCommand { get; private set; }
        public DelegateCommand CancellaPresenzeCommand { get; private set; }

        public DelegateCommand ImportaPresenzeCommand { get; private set; }

        private ObservableCollection<Tabelle> listatipiimport;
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
        public Tabelle TipoImportCorrente
        {
            get { return tipoimportcorrente; }
            set
            {
                tipoimportcorrente = value;
                OnPropertyChanged("TipoImportCorrente");
            }
        }

        public DelegateCommand ImportaPresenzeAltriCommand { get; private set; }

        public DelegateCommand StampaPresenzeTuttiCommand { get; private set; }

        public DelegateCommand StampaStatisticheCommand { get; private set; }

        public DelegateCommand StampaRiepilogoCommand { get; private set; }

        // Raccolta dei dati
        private ObservableCollection<Aziende> listaaziende;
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
        public ObservableCollection<Presenzecodici> ListaPresenzecodici
        {
            get { return listapresenzecodici; }
            set { listapresenzecodici = value; }
        }

        public ICollectionView ListaElencoDipendentiView;
        private ObservableCollection<Dipendenti> listaelencodipendenti;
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
        public string DescrizElencoDipendentiFiltro
        {
            get { return descrizelencodipendentifiltro; }
            set
            {
                descrizelencodipendentifiltro = value;

                // Setting the filter again makes the view re-run the filter with the new text;
                // ListaElencoDipendentiView must be created before this text is set.
                ListaElencoDipendentiView.Filter = ListaElencoDipendentiFiltroDati;

                OnPropertyChanged("DescrizElencoDipendentiFiltro");
            }
        }

        // Intervallo delle date selezionabili
        private DateTime datainiziomese;
        public DateTime DataInizioMese
        {
            get { return datainiziomese; }
            set { datainiziomese = value; }
        }

        private DateTime datafinemese;
        public DateTime DataFineMese
        {
            get { return datafinemese; }
            set { datafinemese = value; }
        }

        // Totali gestiti
        private ObservableCollection<PresenzeTotali> listatotali;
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
        public EGestioneUC GestioneUC
        {
            get { return gestioneuc; }
            set { gestioneuc = value; }
        }

        // riepilogo Errori in acquisizione
        private string erroriacquisizione;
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
        public PresenzeDatiPeriodo PresenzeDatiPeriodoCorrente
        {
            get { return presenzedatiperiodocorrente; }
            set
            {
                presenzedatiperiodocorrente = value;
                OnPropertyChanged("PresenzeDatiPeriodoCorrente");
            }
        }

        public List<StampaPresenze> StampaGiorni { get; set; }

        public DatiMatrice ListaPresenzeDataMatrix { get; set; }

        public string IntestaMeseAnnoStampaPresenze { get; set; }

        // Modello per la stampa
        public GestioneStampaPresenze GestioneStampaPresenzeCorrente { get; set; }

        // Lista dei tipi di report di stampa
        public ObservableCollection<Tabelle> ListaTipiStampa { get; set; }

        // Lista dei tipi di report di stampa commesse
        public ObservableCollection<Tabelle> ListaTipiStampaCommesse { get; set; }

        private ObservableCollection<Tabelle> listamesistatistiche;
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
        public Presenzecodici CodicePresenzaStatistica
        {
            get { return codicepresenzastatistica; }
            set
            {
                codicepresenzastatistica = value;
                // The name passed has a leading space, so it does not match the property name.
                OnPropertyChanged(" CodicePresenzaStatistica");
            }
        }

        private Dipendenti dipendentecorrentestatistica;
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
        public bool swAzzeraImport
        {
            get { return swazzeraimport; }
            set
            {
                swazzeraimport = value;
                OnPropertyChanged("swAzzeraImport");
            }
        }

        public void AddDipendentiOreGiorno(DipendentiOreGiorno dip)
        {
            List<DipendentiOreGiorno> ldip = null;
            // DipendentiVarianti may be null, so a new list is made in that case.
            if (DipendenteCorrente.DipendentiVarianti == null)
                ldip = new List<DipendentiOreGiorno>();
            else
                ldip = DipendenteCorrente.DipendentiVarianti.ToList();
            // Any variants already there are dropped: the employee is left with exactly one daily
            // hours variant, the one passed in.
            ldip.Clear();
            ldip.Add(dip);
            DipendenteCorrente.DipendentiVarianti = ldip;

        }

        private ObservableCollection<Aziendeappaltocommessa> listacommesse;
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
        public Presenzeriposi RiposoCorrente
        {
            get { return riposocorrente; }
            set
            {
                riposocorrente = value;
                OnPropertyChanged("RiposoCorrente");
            }
        }

        public PresenzeVVM(DataAccess.PresenzeProvider provider)
        {
            this.provider = provider;

            int mese, anno;
            // Gets the working month and year used as the starting selection.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);

            // I datePicker vanno settati a mano.
            MeseCorrente = mese;
            AnnoCorrente = anno;
            // Called again explicitly so the month bounds are computed once both values are set.
            CambioMeseAnno();

            // Caricamento dei dati principali
            ListaAziende = RicercaAziendaProvider.GetAziende();
            ListaPresenzecodici = CaricaPresenzecodici();

            // Comandi dei pulsanti
            StampaPresenzeCommand = new DelegateCommand((o) => StampaPresenze(), (o) => CanCommandPresenze());
            PeriodoPresenzeCommand = new DelegateCommand((o) => PeriodoPresenze(), (o) => CanCommandPresenze());
            AggiornaPresenzeCommand = new DelegateCommand((o) => AggiornaPresenze(), (o) => CanCommandPresenze());
            CancellaPresenzeCommand = new DelegateCommand((o) => CancellaPresenze(), (o) => CanCommandPresenze());
            ImportaPresenzeCommand = new DelegateCommand((o) => ImportaPresenze(), (o) => true);
            ImportaPresenzeAltriCommand = new DelegateCommand((o) => ImportaPresenzeAltri(), (o) => true);

            // Dati iniziali per il combo dei tipi di import
            ListaTipiImport = new ObservableCollection<Tabelle>();
            ListaTipiImport.Add(new Tabelle() { Codice = "G", Descrizione = "GAMA" });
            ListaTipiImport.Add(new Tabelle() { Codice = "A", Descrizione = "Analisi dei Costi" });
            ListaTipiImport.Add(new Tabelle() { Codice = "M", Descrizione = "Movora" });
            ListaTipiImport.Add(new Tabelle() { Codice = "D", Descrizione = "ZENRELORBadge" });
            ListaTipiImport.Add(new Tabelle() { Codice = "S", Descrizione = "Solari" });
            ListaTipiImport.Add(new Tabelle() { Codice = "CSS", Descrizione = "CSS" });
            ListaTipiImport.Add(new Tabelle() { Codice = "DATEV", Descrizione = "DATEV KOINOS" });
            ListaTipiImport.Add(new Tabelle() { Codice = "CP", Descrizione = "CENTRO PAGHE" });
            // The job import is only offered for these two licence codes.
            if (InfoGlobali.LicenzaUso == "826" || InfoGlobali.LicenzaUso == "9999") ListaTipiImport.Add(new Tabelle() { Codice = "COM", Descrizione = "Commesse" });

            // Pulsanti di stampa
            StampaPresenzeTuttiCommand = new DelegateCommand((o) => StampaTuttiPresenze(), (o) => true);
            StampaStatisticheCommand = new DelegateCommand((o) => StampaStatistiche(), (o) => CanStampaStatistiche());
            StampaRiepilogoCommand = new DelegateCommand((o) => StampaRiepilogo(), (o) => true);

            // Pulsanti comuni
            EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
            ChiudiCommand = new DelegateCommand((o) => ChiudiPage(), (o) => true);

            // Caricamento dati della stampa
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Id = 1, Descrizione = "Verticale" });
            ListaTipiStampa.Add(new Tabelle() { Id = 2, Descrizione = "Orizzontale" });
            ListaTipiStampa.Add(new Tabelle() { Id = 3, Descrizione = "Periodo" });
            ListaTipiStampaCommesse = new ObservableCollection<Tabelle>();
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 1, Descrizione = "Commesse" });
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 2, Descrizione = "Dipendenti" });
            ListaTipiStampaCommesse.Add(new Tabelle() { Id = 3, Descrizione = "Quadratura" });
            // First() here cannot fail because three entries were just added.
            TipoStampaCommesse = ListaTipiStampaCommesse.First();
            GestioneStampaPresenzeCorrente = new GestioneStampaPresenze();
            GestioneStampaPresenzeCorrente.TipoStampa = ListaTipiStampa.FirstOrDefault();

            ListaMesiStatistiche = new ObservableCollection<Tabelle>();
            // Id 0 means every month; Ids 1 to 12 are the calendar months.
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

        private void CambioMeseAnno()
        {
            // Nothing is computed until both month and year are set; during construction the month
            // is set before the year, so the first call returns early.
            if (MeseCorrente == 0) return;
            if (AnnoCorrente == 0) return;

            DateTime datamese;
            DateTime datafine;
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datamese, out datafine);
            DataInizioMese = datamese;
            DataFineMese = datafine;
        }

        /**
         * Gestione pulsanti
         */

        public bool CanCommandPresenze()
        {
            // The commands need an employee and are off while the loaded period is tied to a
            // payslip.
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
                if (presenzacorrente.Valore < 0)
                {
                    MessageBox.Show("Attenzione le ore ordinarie non possono essere negative" + Environment.NewLine
                        + "Data " + presenzacorrente.Data.ToShortDateString() + " ore " + presenzacorrente.Valore, InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            provider.AggiornaPresenze(ListaPresenze);
        }

        // Aggiorna presenze del dipendente corrente
        public void AggiornaPresenzeCedolino(int idcedolino)
        {
            // Se ci sono valori negativi in ORD avviso
            foreach (Presenze.Model.Presenze presenzacorrente in ListaPresenze)
            {
                if (presenzacorrente.Valore < 0)
                {
                    MessageBox.Show("Attenzione le ore ordinarie non possono essere negative" + Environment.NewLine
                        + "Data " + presenzacorrente.Data.ToShortDateString() + " ore " + presenzacorrente.Valore, InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            provider.AggiornaPresenze(ListaPresenze, idcedolino);
        }

        // Cancella le presenze del dipendente corrente
        private void CancellaPresenze()
        {
            // The default button is No, so pressing Enter does not delete.
            if
            (
                MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No
            )
                return;

            provider.CancellaPresenze(ListaPresenze);
            // After deleting, the page is left, so the removed records are not shown any longer.
            Esci();
        }

        public void CancellaPresenzeCedolino(int idcedolino)
        {
            provider.CancellaPresenze(ListaPresenze, idcedolino);
            // The totals are emptied because the records they came from were deleted;
            // ListaPresenze itself is left unchanged here.
            ListaTotali = new ObservableCollection<PresenzeTotali>();
        }

        #region DatiPresenze
        // Caricamento delle presenze E delle varianti
        public ObservableCollection<Presenzecodici> CaricaPresenzecodici()
        {
            return provider.GetPresenzecodici();
        }
        #endregion

        public void CaricaPresenze()
        {
            // The lock flag is cleared before loading so the previous employee's lock does not
            // carry over to this one.
            swPresenzaCedolino = false;

            // The period comes from DipendenteCorrente's own start and end dates, not from the
            // selected month; DipendenteCorrente must be set.
            ListaPresenze = provider.GetCaricaPresenze(DipendenteCorrente, DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);

            // Calcolo i totali
            ListaTotali = CalcolaTotali(DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);

            // For this licence code the payslip lock check is skipped, so records tied to a
            // payslip stay editable.
            if (InfoGlobali.LicenzaUso == "311") return;

            // Occhio se il periodo è già associato non lo posso aggiornare o cancellare
            if (ListaPresenze.FirstOrDefault(z => z.IdCedolini != null) != null)
            {
                MessageBox.Show("Attenzione presenze già associate ad un cedolino. Utilizzare la gestione nel calcolo del cedolino per modificarle.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                swPresenzaCedolino = true;
            }
        }

        // Lista delle presenze relative ad una commessa
        public void CaricaPresenzeCommesse(DateTime datini, DateTime datfin)
        {
            // Job records are loaded without the payslip check, so the lock is cleared here.
            swPresenzaCedolino = false;
            ListaPresenze = provider.CaricaPresenzeCommesse(DipendenteCorrente, CommessaCorrente.Id, datini, datfin);
        }

        public void CaricaPresenzeStampa()
        {
            // Print types 1 and 2 use the employee's period; type 3 ("Periodo") uses the
            // DataInizio and DataFine entered by the user.
            if (GestioneStampaPresenzeCorrente.TipoStampa.Id != 3)
                ListaPresenze = provider.GetCaricaPresenzeStampa(DipendenteCorrente, DipendenteCorrente.DataInizio, DipendenteCorrente.DataFine);
            else ListaPresenze = provider.GetCaricaPresenzeStampa(DipendenteCorrente, DataInizio, DataFine);
        }

        // Calcolo dei totali

        public ObservableCollection<PresenzeTotali> CalcolaTotali(DateTime datainizio, DateTime datafine)
        {
            // Scelgo le presenze
            ObservableCollection<Presenze.Model.Presenze> lpresenze = new ObservableCollection<Presenze.Model.Presenze>(ListaPresenze.Where(z => z.Data >= datainizio && z.Data <= datafine));
            return CalcolaTotali(lpresenze);
        }

        public ObservableCollection<PresenzeTotali> CalcolaTotali(ObservableCollection<Presenze.Model.Presenze> lpresenze)
        {
            ObservableCollection<PresenzeTotali> temptab = new ObservableCollection<PresenzeTotali>();
            // "Ordinarie" and "Ore quadratura" both start from the sum of the daily hours; the
            // code loop below adds only to the quadratura row. Example: 8 + 8 + 4 ordinary hours
            // give 20 in both rows; 8 hours of a type 1 to 19 code then make quadratura 28.
            temptab.Add(new PresenzeTotali() { Codice = string.Empty, Descrizione = "Ordinarie", Valore = lpresenze.Select(x => x.Valore).Sum() });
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
                    if (recordpgc.CodicePresenza == null) continue;
                    Presenzecodici codicepresenza = ListaPresenzecodici.FirstOrDefault(z => z.Id == recordpgc.CodicePresenza.Id);
                    if (codicepresenza == null) continue;
                    // A null or zero value counts as 0 hours; for codes without hour input the
                    // value is ignored and the day counts as 1.
                    decimal totq1 = (!recordpgc.Valore.IsNullOrZero()) ? recordpgc.Valore.Value : 0;
                    if (codicepresenza.swInputOre == false)
                        totq1 = 1;
                    // Per-code rows are matched by IdPresenzecodici; the three fixed rows above
                    // have no code id and are never matched here.
                    var truetot = temptab.FirstOrDefault(z => z.IdPresenzecodici == codicepresenza.Id);
                    if (truetot == null)
                        temptab.Add(new PresenzeTotali() { IdPresenzecodici = codicepresenza.Id, Codice = codicepresenza.Codice, Descrizione = codicepresenza.Descrizione, Valore = totq1 });
                    else truetot.Valore += totq1;
                    // Codes with Tipo from 1 to 19 also add to "Ore quadratura". Hour-based codes
                    // add their own hours; day-based codes add the employee's daily hours for that
                    // date, taken from the first variant of DipendenteCorrente, so a current
                    // employee must be set.
                    if (codicepresenza.Tipo > 0 && codicepresenza.Tipo < 20)
                    {
                        // This looks the row up by bridator description, so that text must stay the
                        // same as the one used when the row is added above.
                        var true2 = temptab.FirstOrDefault(z => z.Descrizione == "Ore quadratura");
                        if (codicepresenza.swInputOre == false)
                            true2.Valore += Varie.OreGiornaliere(DipendenteCorrente.DipendentiVarianti.FirstOrDefault(), recordpresenza.Data);
                        else
                            true2.Valore += (!recordpgc.Valore.IsNullOrZero()) ? recordpgc.Valore.Value : 0;
                    }
                }
            }
            return temptab;
        }

        #region Commesse

        internal void AggiornaPresenzeCommesse()
        {
            provider.AggiornaPresenzeCommesse(CommessaCorrente.Id, ListaPresenze);
        }

        #endregion

        // Mi ricavo il centro di costo per l'azienda corrente
        private void CaricaAttivita()
        {
            // Activities are read by company id, so this runs whenever AziendaCorrente changes.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
        }

        internal DipendentiOreGiorno CercaDipendentiVarianti(Dipendenti dipendenteCorrente, DateTime datacorrente)
        {
            return provider.CercaDipendentiVarianti(dipendenteCorrente, datacorrente);
        }
    }
}
