/*
 * Runs a resource booking board in WPF: it keeps a current structure, a current room (Risorse) and
 * that room's charge points (Puntiaddebito), and loads bookings for the working day or for a month
 * through TableauRisorseProvider. Most operations fill ItemCorrente and PdaCorrente, open a modal
 * window built on this object, and write through the provider only when that window returns true.
 * Guest records load on a BackgroundWorker, and a name filter is attached to their default view
 * when the load completes. The constructor must run first: it loads the lookup lists, picks the
 * first structure and room, and sets the working day from DatiGeneraliHotel.
 */
using CarteAddebito.DataAccess;
using CarteAddebito.VVModel;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using LibreriaPaghe;
using LibreriaStampe;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using TableauRisorse.DataAccess;
using TableauRisorse.Model;

namespace TableauRisorse.VVModel
{
    public class TableauRisorseVVM : INotifyPropertyChanged
    {
        #region Variabili
        /// <summary>
        /// Settings window. CaricaImpostazioni creates it once and reuses it. CancellaPosizione,
        /// AggiornaPosizione and VediTesto call wtri.Focus, so CaricaImpostazioni must have run
        /// before any of them.
        /// </summary>
        private WPFTableauRisorseImpostazioni wtri;
        /// <summary>
        /// Drawing surface for the room. Nothing in this class assigns it, so it must be set from
        /// outside before Refresh or RimettiOggetto run.
        /// </summary>
        public UCTableauRisorse uc;
        private TableauRisorseProvider provider;

        public Stack<UserControl> ListaUC;
        int mesecorrente;
        int annocorrente;
        private ObservableCollection<Strutturericettive> listastrutture;
        private Strutturericettive strutturacombo;
        private Strutturericettive strutturacorrente;
        private ObservableCollection<Risorse> listasale;
        private Risorse salacorrente;
        private ObservableCollection<Tipipuntiaddebito> listatipipuntiaddebito;
        private ObservableCollection<Tipipuntiaddebito> listatipipuntiaddebitofiltro;
        private ObservableCollection<Puntiaddebito> listapuntiimpostazioni;
        private ObservableCollection<Tabelle> listaorientamenti;
        private string orientamentocorrente;
        private ObservableCollection<Tabelle> listacaratteri;
        private ObservableCollection<Tabelle> listacolori;
        /// <summary>
        /// Starts hidden and becomes visible only when CaricaImpostazioni opens the settings
        /// window.
        /// </summary>
        private Visibility visibilitacestino = Visibility.Collapsed;
        private Puntiaddebito pdacorrente;
        private Puntiaddebito pdafiltro;
        private Tipipuntiaddebito tipopdafiltro;
        private DateTime datalavoro;
        private TimeSpan? orainizio;
        private TimeSpan? orafine;
        private bool pastolunch;
        private bool pastodinner;
        private string pasto;
        /// <summary>
        /// Set by the SalaCorrente setter, which shows it only for rooms that have meal-type charge
        /// points.
        /// </summary>
        private Visibility visibilitapasti = Visibility.Collapsed;
        private Visibility visibilitapasto = Visibility.Collapsed;
        private Prenotazionirisorse itemcorrente;
        private ObservableCollection<Prenotazionirisorse> listaprenotazionipda;
        private bool swcaricaospiti;
        private ObservableCollection<Prenotazionirisorse> listaprenotazioni;
        /// <summary>
        /// The card provider and its view model are created once in the constructor. After a
        /// check-in they load the account holder by account id and activate the card screen.
        /// </summary>
        private CarteAddebitoProvider cap;
        private CarteAddebitoVVM cavvm;
        /// <summary>
        /// Holds the collection's default view, so the Filter set on it applies to every binding
        /// that uses that default view. It is replaced each time one of the two name filters is
        /// attached.
        /// </summary>
        public ICollectionView ListaAnagraficaView;
        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica;
        private ObservableCollection<Prenotazionicomponenti> listacomponenti;
        private Prenotazionicomponenti componentecorrente;
        private ObservableCollection<Tabelle> listatipiimpegno;
        private Tabelle tipoimpegno;
        /// <summary>
        /// Assigned by FiltraElenco. The RicercaPrenotato setter uses it whenever ListaTotale is
        /// not null, so FiltraElenco must have run by then.
        /// </summary>
        public ICollectionView ListaTotaleView;
        /// <summary>
        /// The seven counters below are reset and recomputed together by CalcolaTotali each time
        /// CercaPrenotazione runs.
        /// </summary>
        private int giornalierioccupati;
        private int giornalieritotali;
        private int abbonamentioccupati;
        private int abbonamentitotali;
        private int alloggiatioccupati;
        private int alloggiatitotali;
        private int liberi;
        private bool swescludicamere;
        private string ricercaprenotato;
        private ObservableCollection<Tabelle> listalivelli;
        private ObservableCollection<Storico> listastoricoanagrafica;
        private ObservableCollection<Articoli> listaservizi;
        private ObservableCollection<Prenotazioniaddebiti> listaaddebiti;
        private Prenotazioniaddebiti addebitocorrente;
        private bool swabilitaaddebito;
        private ObservableCollection<Canali> listacanali;
        private ObservableCollection<Destinatari> listadestinatari;
        private Destinatari destinatariocorrente;

        /// <summary>
        /// Indica se la visualizzazione sia a planning; in tal caso 1 per pdrz e 1 per prezzi
        /// </summary>
        public int TipoVisualizzazione { get; set; }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Set from DataLavoro in the constructor. Aggiungi reads it for month and season bookings,
        /// and CaricaPrenotazioniPlanning reads it for the planning load.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
        }
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        /// <summary>
        /// Ritorna o setta la lista delle strutture caricate
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return listastrutture;
            }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        /// <summary>
        /// Ritorna o setta la struttura selezionata nella combobox (lasciare separata dalla corrente!!!)
        /// </summary>
        public Strutturericettive StrutturaCombo
        {
            get
            {
                return strutturacombo;
            }
            set
            {
                strutturacombo = value;
                OnPropertyChanged("StrutturaCombo");
            }
        }
        /// <summary>
        /// Setta o ritorna la struttura corrente
        /// </summary>
        public Strutturericettive StrutturaCorrente
        {
            get
            {
                return strutturacorrente;
            }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }
        public ObservableCollection<Risorse> ListaSale
        {
            get
            {
                return listasale;
            }
            set
            {
                listasale = value;
                OnPropertyChanged("ListaSale");
            }
        }
        /// <summary>
        /// Assigning a room, including the object CaricaDati gets back from the provider,
        /// recomputes whether the meal selectors are shown.
        /// </summary>
        public Risorse SalaCorrente
        {
            get
            {
                return salacorrente;
            }
            set
            {
                salacorrente = value;
                OnPropertyChanged("RisorsaCorrente");
                // Meal controls are hidden first, so a null room or a room without meal-type
                // points leaves them hidden.
                VisibilitaPasti = Visibility.Collapsed;
                if (value != null)
                {
                    // Counts the room's points whose type code is "T". For example, four points
                    // with one of type "T" give 1, and the controls become visible. Zero leaves
                    // them hidden.
                    int? conta = value.ListaPuntiAddebito.Where(x => x.TipiPuntiAddebiti.Tipo == "T").Count();
                    if (conta != 0)
                        VisibilitaPasti = Visibility.Visible;
                }                
            }
        }
        
        public ObservableCollection<Tipipuntiaddebito> ListaTipiPuntiAddebito
        {
            get
            {
                return listatipipuntiaddebito;
            }
            set
            {
                listatipipuntiaddebito = value;
                OnPropertyChanged("ListaTipiPuntiAddebito");
            }
        }

        /// <summary>
        /// A copy of ListaTipiPuntiAddebito with an extra "TUTTI" entry of Id 0 at index 0, so a
        /// list control can offer "all types" without changing the list used elsewhere.
        /// </summary>
        public ObservableCollection<Tipipuntiaddebito> ListaTipiPuntiAddebitoFiltro
        {
            get
            {
                return listatipipuntiaddebitofiltro;
            }
            set
            {
                listatipipuntiaddebitofiltro = value;
                OnPropertyChanged("ListaTipiPuntiAddebitoFiltro");
            }
        }
        public ObservableCollection<Puntiaddebito> ListaPuntiImpostazioni
        {
            get
            {
                return listapuntiimpostazioni;
            }
            set
            {
                listapuntiimpostazioni = value;
                OnPropertyChanged("ListaPuntiImpostazioni");
            }
        }
        public ObservableCollection<Tabelle> ListaOrientamenti
        {
            get
            {
                return listaorientamenti;
            }
            set
            {
                listaorientamenti = value;
                OnPropertyChanged("ListaOrientamenti");
            }
        }
        /// <summary>
        /// Holds one of the codes in ListaOrientamenti, "O" or "V". It is reset to "O" in the
        /// constructor and each time CaricaImpostazioni runs.
        /// </summary>
        public string OrientamentoCorrente
        {
            get
            {
                return orientamentocorrente;
            }
            set
            {
                orientamentocorrente = value;
                OnPropertyChanged("OrientamentoCorrente");
            }
        }
        public Visibility VisibilitaCestino
        {
            get
            {
                return visibilitacestino;
            }
            set
            {
                visibilitacestino = value;
                OnPropertyChanged("VisibilitaCestino");
            }
        }
        public ObservableCollection<Tabelle> ListaCaratteri
        {
            get
            {
                return listacaratteri;
            }
            set
            {
                listacaratteri = value;
                OnPropertyChanged("ListaCaratteri");
            }
        }
        public ObservableCollection<Tabelle> ListaColori
        {
            get
            {
                return listacolori;
            }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }
        public Puntiaddebito PdaCorrente
        {
            get
            {
                return pdacorrente;
            }
            set
            {
                pdacorrente = value;
                OnPropertyChanged("PdaCorrente");
            }
        }
        public Puntiaddebito PdaFiltro
        {
            get
            {
                return pdafiltro;
            }
            set
            {
                pdafiltro = value;
                OnPropertyChanged("PdaFiltro");
            }
        }
        public Tipipuntiaddebito TipoPdaFiltro
        {
            get
            {
                return tipopdafiltro;
            }
            set
            {
                tipopdafiltro = value;
                OnPropertyChanged("TipoPdaFiltro");
            }
        }
        /// <summary>
        /// Starts from DatiGeneraliHotel.DataLavoro. Loads, availability lists, the weekend and
        /// holiday test, the totals and the filters all compare against this value, not against the
        /// hotel date.
        /// </summary>
        public DateTime DataLavoro
        {
            get
            {
                return datalavoro;
            }
            set
            {
                datalavoro = value;
                OnPropertyChanged("DataLavoro");
            }
        }
        /// <summary>
        /// OraInizio and OraFine start as null and are passed to provider.CaricaDati with Pasto and
        /// swCaricaOspiti to narrow the room load.
        /// </summary>
        public TimeSpan? OraInizio
        {
            get
            {
                return orainizio;
            }
            set
            {
                orainizio = value;
                OnPropertyChanged("OraInizio");
            }
        }
        public TimeSpan? OraFine
        {
            get
            {
                return orafine;
            }
            set
            {
                orafine = value;
                OnPropertyChanged("OraFine");
            }
        }
        public bool PastoLunch
        {
            get
            {
                return pastolunch;
            }
            set
            {
                pastolunch = value;
                OnPropertyChanged("PastoLunch");
            }
        }
        public bool PastoDinner
        {
            get
            {
                return pastodinner;
            }
            set
            {
                pastodinner = value;
                OnPropertyChanged("PastoDinner");
            }
        }
        /// <summary>
        /// The selected meal. It is passed to CaricaDati and ConfermaTavoli.
        /// </summary>
        public string Pasto
        {
            get
            {
                return pasto;
            }
            set
            {
                pasto = value;
                OnPropertyChanged("Pasto");
            }
        }
        public Visibility VisibilitaPasti
        {
            get
            {
                return visibilitapasti;
            }
            set
            {
                visibilitapasti = value;
                OnPropertyChanged("VisibilitaPasti");
            }
        }
        public Visibility VisibilitaPasto
        {
            get
            {
                return visibilitapasto;
            }
            set
            {
                visibilitapasto = value;
                OnPropertyChanged("VisibilitaPasto");
            }
        }
        /// <summary>
        /// Read once in the constructor. Aggiungi keeps booking starts from falling before its
        /// DataLavoro, and ComponentePagante and AggiungiAddebiti use that date as well.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        /// <summary>
        /// The booking being worked on. It is shared with the windows built on this object and with
        /// the anagrafica name filter, which reads ItemCorrente.Anagrafica.
        /// </summary>
        public Prenotazionirisorse ItemCorrente
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// Bookings of one charge point on DataLavoro. When it does not hold exactly one, the
        /// selection window bound to it chooses ItemCorrente.
        /// </summary>
        public ObservableCollection<Prenotazionirisorse> ListaPrenotazioniPDA
        {
            get
            {
                return listaprenotazionipda;
            }
            set
            {
                listaprenotazionipda = value;
                OnPropertyChanged("ListaPrenotazioniPDA");
            }
        }
       
        /// <summary>
        /// Passed as-is to provider.CaricaDati.
        /// </summary>
        public bool swCaricaOspiti
        {
            get
            {
                return swcaricaospiti;
            }
            set
            {
                swcaricaospiti = value;
                OnPropertyChanged("swCaricaOspiti");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaPrenotazioni
        {
            get
            {
                return listaprenotazioni;
            }
            set
            {
                listaprenotazioni = value;
                OnPropertyChanged("ListaPrenotazioni");
            }
        }

        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaTipiDocumenti { get; set; }
        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica
        {
            get
            {
                return listaanagrafica;
            }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged("ListaAnagrafica");
            }
        }
        public ObservableCollection<Prenotazionicomponenti> ListaComponenti
        {
            get
            {
                return listacomponenti;
            }
            set
            {
                listacomponenti = value;
                OnPropertyChanged("ListaComponenti");
            }
        }
        public Prenotazionicomponenti ComponenteCorrente
        {
            get
            {
                return componentecorrente;
            }
            set
            {
                componentecorrente = value;
                OnPropertyChanged("ComponenteCorrente");
            }
        }
        public ObservableCollection<Tabelle> ListaTipiImpegno
        {
            get
            {
                return listatipiimpegno;
            }
            set
            {
                listatipiimpegno = value;
                OnPropertyChanged("ListaTipiImpegno");
            }
        }
        public Tabelle TipoImpegno
        {
            get
            {
                return tipoimpegno;
            }
            set
            {
                tipoimpegno = value;
                OnPropertyChanged("TipoImpegno");
            }
        }
        /// <summary>
        /// Plain property with no change notification. CercaPrenotazione replaces it before it
        /// opens the search window, and FiltraElenco builds ListaTotaleView on it.
        /// </summary>
        public ObservableCollection<Prenotazionirisorse> ListaTotale { get; set; }
        public int GiornalieriOccupati
        {
            get
            {
                return giornalierioccupati;
            }

            set
            {
                giornalierioccupati = value;
                OnPropertyChanged("GiornalieriOccupati");
            }
        }
        public int GiornalieriTotali
        {
            get
            {
                return giornalieritotali;
            }

            set
            {
                giornalieritotali = value;
                OnPropertyChanged("GiornalieriTotali");
            }
        }
        public int AbbonamentiOccupati
        {
            get
            {
                return abbonamentioccupati;
            }

            set
            {
                abbonamentioccupati = value;
                OnPropertyChanged("AbbonamentiOccupati");
            }
        }
        public int AbbonamentiTotali
        {
            get
            {
                return abbonamentitotali;
            }
            set
            {
                abbonamentitotali = value;
                OnPropertyChanged("AbbonamentiTotali");
            }
        }
        public int AlloggiatiOccupati
        {
            get
            {
                return alloggiatioccupati;
            }

            set
            {
                alloggiatioccupati = value;
                OnPropertyChanged("AlloggiatiOccupati");
            }
        }
        public int AlloggiatiTotali
        {
            get
            {
                return alloggiatitotali;
            }
            set
            {
                alloggiatitotali = value;
                OnPropertyChanged("AlloggiatiTotali");
            }
        }
        public int Liberi
        {
            get
            {
                return liberi;
            }

            set
            {
                liberi = value;
                OnPropertyChanged("Liberi");
            }
        }

        public bool swEscludiCamere
        {
            get
            {
                return swescludicamere;
            }
            set
            {
                swescludicamere = value;
                OnPropertyChanged("swEscludiCamere");
            }
        }
        public string RicercaPrenotato
        {
            get
            {
                return ricercaprenotato;
            }

            // Assigning Filter again makes the view run ListaTotaleFiltro over every item, so the
            // list follows each change of the search text.
            set
            {
                ricercaprenotato = value;
                if (ListaTotale != null)
                    ListaTotaleView.Filter = ListaTotaleFiltro;
                OnPropertyChanged("RicercaPrenotato");
            }
        }
        public ObservableCollection<Tabelle> ListaLivelli
        {
            get
            {
                return listalivelli;
            }

            set
            {
                listalivelli = value;
                OnPropertyChanged("ListaLivelli");
            }
        }
        public ObservableCollection<Storico> ListaStoricoAnagrafica
        {
            get
            {
                return listastoricoanagrafica;
            }
            set
            {
                listastoricoanagrafica = value;
                OnPropertyChanged("ListaStoricoAnagrafica");
            }
        }
        public ObservableCollection<Articoli> ListaServizi
        {
            get
            {
                return listaservizi;
            }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }
        public ObservableCollection<Prenotazioniaddebiti> ListaAddebiti
        {
            get
            {
                return listaaddebiti;
            }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }
        public Prenotazioniaddebiti AddebitoCorrente
        {
            get
            {
                return addebitocorrente;
            }

            set
            {
                addebitocorrente = value;
                OnPropertyChanged("AddebitoCorrente");
            }
        }
        public bool swAbilitaAddebito
        {
            get
            {
                return swabilitaaddebito;
            }
            set
            {
                swabilitaaddebito = value;
                OnPropertyChanged("swAbilitaAddebito");
            }
        }
        public ObservableCollection<Canali> ListaCanali
        {
            get
            {
                return listacanali;
            }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }
        public ObservableCollection<Destinatari> ListaDestinatari
        {
            get
            {
                return listadestinatari;
            }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }
        /// <summary>
        /// ComponentePagante clears it before showing its window. A non-null value afterwards is
        /// taken as the chosen payer.
        /// </summary>
        public Destinatari DestinatarioCorrente
        {
            get
            {
                return destinatariocorrente;
            }
            set
            {
                destinatariocorrente = value;
                OnPropertyChanged("DestinatarioCorrente");
            }
        }
        #endregion

        #region Costruttore
        /// <summary>
        /// The order of steps matters. StrutturaCorrente must be set before CaricaSale, which reads
        /// StrutturaCorrente.Id, so CaricaStrutture has to return at least one structure.
        /// </summary>
        public TableauRisorseVVM(TableauRisorseProvider provider)
        {
            this.provider = provider;
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipiDocumenti = GestoreTabelle.GetTabelle("TIPIDOCUMENTI");

            ListaOrientamenti = new ObservableCollection<Tabelle>();
            // Fixed choices for the settings layout. Codes "O" and "V" are the values
            // OrientamentoCorrente takes.
            ListaOrientamenti.Add(new Tabelle() { Id = 1, Codice = "O", Descrizione = "ORIZZONTALE" });
            ListaOrientamenti.Add(new Tabelle() { Id = 2, Codice = "V", Descrizione = "VERTICALE" });
            OrientamentoCorrente = "O";

            //Carico i tipi di PDA            
            ListaTipiPuntiAddebito = provider.CaricaTipipuntiaddebito();

            //Filtro per vis multipla
            ListaTipiPuntiAddebitoFiltro = new ObservableCollection<Tipipuntiaddebito>(ListaTipiPuntiAddebito);
            // The "TUTTI" entry goes into the copy only, so ListaTipiPuntiAddebito keeps just the
            // real types.
            ListaTipiPuntiAddebitoFiltro.Insert(0, new Tipipuntiaddebito() { Id = 0, Descrizione = "TUTTI" });

            //Carico la struttura
            ListaStrutture = this.provider.CaricaStrutture();
            TipoVisualizzazione = 1;
            StrutturaCorrente = ListaStrutture.FirstOrDefault();
            StrutturaCombo = StrutturaCorrente;

            //Carica la sala
            CaricaSale();
            SalaCorrente = ListaSale.FirstOrDefault();

            ListaCaratteri = Libreria.Varie.GetCaratteri();
            ListaColori = Libreria.Varie.GetColori();

            // The working day comes from the shared hotel data. Month and year follow from it; a
            // working day in July gives MeseCorrente 7.
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataLavoro = DatiGeneraliHotel.DataLavoro;
            MeseCorrente = DataLavoro.Month;
            AnnoCorrente = DataLavoro.Year;
            cap = new CarteAddebitoProvider();
            cavvm = new CarteAddebitoVVM(cap);

            // These codes select the cases in ListaTotaleFiltro. The empty code of "TUTTI" matches
            // no case, so only the room exclusion and the name search apply.
            ListaTipiImpegno = new ObservableCollection<Tabelle>();
            ListaTipiImpegno.Add(new Tabelle() { Codice = string.Empty, Descrizione = "TUTTI" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "AT", Descrizione = "ARRIVO" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "AC", Descrizione = "ARRIVATI" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "AN", Descrizione = "NON ARRIVATI" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "PT", Descrizione = "PARTENZA" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "PC", Descrizione = "PARTITI" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "PN", Descrizione = "NON PARTITI" });
            ListaTipiImpegno.Add(new Tabelle() { Codice = "RR", Descrizione = "RISERVATI" });
            TipoImpegno = ListaTipiImpegno.First();

            // Loaded here and not read again in this class; it is exposed for binding.
            ListaLivelli = GestoreTabelle.GetTabelle("TIPOANAGRAFICA", OrdineTabelle.Codice, ValoreNullo.Nessuno);
            ListaCanali = provider.GetCanali();
        }

        internal UCOggetto nuovoOggetto { get; set; }
        #endregion

        #region Metodi

        /// <summary>
        /// Reloads the rooms of StrutturaCorrente and selects the first. Through the SalaCorrente
        /// setter this also recomputes meal visibility, and a structure without rooms leaves
        /// SalaCorrente null.
        /// </summary>
        internal void CaricaSale()
        {
            ListaSale = provider.CaricaSale(StrutturaCorrente.Id);
            SalaCorrente = ListaSale.FirstOrDefault();
        }
        /// <summary>
        /// Returns quietly while the guest list is still null. It is called when the background
        /// load completes, so the filter goes on as soon as the data exists.
        /// </summary>
        internal void ImpostaFiltroAnagrafica()
        {
            if (ListaAnagrafica == null)
                return;

            ListaAnagraficaView = CollectionViewSource.GetDefaultView(ListaAnagrafica);
            ListaAnagraficaView.Filter = ListaAnagraficaFiltro;
        }
        /// <summary>
        /// Matches saved guests against the name typed on the current booking. When both surname
        /// and first name are blank, every record is hidden. A part that is given must appear,
        /// trimmed and case-insensitive, inside the record's field. For example, surname " xy "
        /// becomes "XY" and keeps a record with surname "AXYB", while a record with a null surname
        /// is dropped.
        /// </summary>
        private bool ListaAnagraficaFiltro(object item)
        {
            if ((string.IsNullOrEmpty(ItemCorrente.Anagrafica.Cognome) ||
                string.IsNullOrEmpty(ItemCorrente.Anagrafica.Cognome.Trim()))
                && (string.IsNullOrEmpty(ItemCorrente.Anagrafica.Nome) ||
                string.IsNullOrEmpty(ItemCorrente.Anagrafica.Nome.Trim())))
                return false;
            else
            {
                GestioneAnagrafica.Model.Anagrafica o = (GestioneAnagrafica.Model.Anagrafica)item;
                if (o == null)
                    return false;
                else
                {
                    bool sw = true;

                    // Only filled-in parts take part, so a surname alone filters on surname only.
                    // When both are filled in, both must match.
                    if (!string.IsNullOrEmpty(ItemCorrente.Anagrafica.Cognome) &&
                        !string.IsNullOrEmpty(ItemCorrente.Anagrafica.Cognome.Trim()))
                    {
                        if (string.IsNullOrEmpty(o.Cognome) || (!o.Cognome.Trim().ToUpper().Contains(ItemCorrente.Anagrafica.Cognome.Trim().ToUpper())))
                            sw = false;
                    }
                    if (!string.IsNullOrEmpty(ItemCorrente.Anagrafica.Nome) &&
                        !string.IsNullOrEmpty(ItemCorrente.Anagrafica.Nome.Trim()))
                    {
                        if (string.IsNullOrEmpty(o.Nome) || (!o.Nome.Trim().ToUpper().Contains(ItemCorrente.Anagrafica.Nome.Trim().ToUpper())))
                            sw = false;
                    }

                    return sw;
                }
            }
        }
        /// <summary>
        /// Same as ImpostaFiltroAnagrafica but attaches the companion filter. Both work on the same
        /// default view, so the one attached last is in force.
        /// </summary>
        internal void ImpostaFiltroAnagraficaComponente()
        {
            if (ListaAnagrafica == null)
                return;

            ListaAnagraficaView = CollectionViewSource.GetDefaultView(ListaAnagrafica);
            ListaAnagraficaView.Filter = ListaAnagraficaFiltroComponente;
        }

        /// <summary>
        /// Same rules as ListaAnagraficaFiltro, but the typed name comes from
        /// ComponenteCorrente.Anagrafica instead of the booking's guest.
        /// </summary>
        private bool ListaAnagraficaFiltroComponente(object item)
        {
            if ((string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Cognome) ||
                string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Cognome.Trim()))
                && (string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Nome) ||
                string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Nome.Trim())))
                return false;
            else
            {
                GestioneAnagrafica.Model.Anagrafica o = (GestioneAnagrafica.Model.Anagrafica)item;
                if (o == null)
                    return false;
                else
                {
                    bool sw = true;

                    if (!string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Cognome) &&
                        !string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Cognome.Trim()))
                    {
                        if (string.IsNullOrEmpty(o.Cognome) || (!o.Cognome.Trim().ToUpper().Contains(ComponenteCorrente.Anagrafica.Cognome.Trim().ToUpper())))
                            sw = false;
                    }
                    if (!string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Nome) &&
                        !string.IsNullOrEmpty(ComponenteCorrente.Anagrafica.Nome.Trim()))
                    {
                        if (string.IsNullOrEmpty(o.Nome) || (!o.Nome.Trim().ToUpper().Contains(ComponenteCorrente.Anagrafica.Nome.Trim().ToUpper())))
                            sw = false;
                    }

                    return sw;
                }
            }
        }

        /// <summary>
        /// Raises PropertyChanged with the given name. Bindings refresh only for the exact name
        /// passed in.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Loads all guest records on a worker thread. Aggiungi and CheckIn call this just before
        /// their modal windows open, so the list and its filter can arrive while the window is
        /// already showing.
        /// </summary>
        private void PrendiAnagrafiche()
        {
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += Bw_DoWork;
            bw.RunWorkerCompleted += Bw_RunWorkerCompleted;
            bw.RunWorkerAsync();
        }

        private void Bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            ImpostaFiltroAnagrafica();
        }

        /// <summary>
        /// Shared by both loaders. It only replaces ListaAnagrafica; each loader attaches its own
        /// completion handler to choose the filter.
        /// </summary>
        private void Bw_DoWork(object sender, DoWorkEventArgs e)
        {
            ListaAnagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafiche(true);
        }

        /// <summary>
        /// Loads guest records for the companion window. The completion handler attaches the filter
        /// keyed on ComponenteCorrente instead of ItemCorrente.
        /// </summary>
        private void PrendiAnagraficheComponente()
        {
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += Bw_DoWork;
            bw.RunWorkerCompleted += Bw_RunWorkerComponenteCompleted;
            bw.RunWorkerAsync();
        }
        private void Bw_RunWorkerComponenteCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            ImpostaFiltroAnagraficaComponente();
        }
        /// <summary>
        /// Opens the layout settings for the current room. It does nothing when the room has no
        /// charge points.
        /// </summary>
        internal void CaricaImpostazioni()
        {
            if (SalaCorrente.ListaPuntiAddebito == null || SalaCorrente.ListaPuntiAddebito.Count() == 0)
                return;

            // A fresh template with default font, size and colour, which the settings window edits
            // for new placements.
            PdaCorrente = new Puntiaddebito() { Font = "Segoe UI", DimensioneFont = 12, Colore = "Black" };
            OrientamentoCorrente = "O";
            // Only points that are not placed yet are listed: those whose horizontal position is
            // null or 0. They are ordered by type description and then by code.
            ListaPuntiImpostazioni = new ObservableCollection<Puntiaddebito>(
                (from x in SalaCorrente.ListaPuntiAddebito
                 where x.PosizioneOrizzontale == null || x.PosizioneOrizzontale == 0
                 orderby x.TipiPuntiAddebiti.Descrizione, x.Codice
                 select x).ToList());

            // The window is created once and shown again only when it is not the active window, so
            // repeated calls reuse it.
            if (wtri == null || !wtri.IsActive)
            {
                if (wtri == null)
                    wtri = new WPFTableauRisorseImpostazioni(this);

                wtri.Show();
                wtri.Focus();
            }

            VisibilitaCestino = Visibility.Visible;
        }
        /// <summary>
        /// Removes a point from the layout. A point with a type clears both positions and returns
        /// to the unplaced list; the provider is called for every point.
        /// </summary>
        internal void CancellaPosizione(Puntiaddebito pda)
        {
            if (pda.TipiPuntiAddebiti != null)
            {
                pda.PosizioneOrizzontale = null;
                pda.PosizioneVerticale = null;
                ListaPuntiImpostazioni.Add(pda);
                // Building a new collection re-sorts it with the returned point in place, and the
                // setter notifies the binding.
                ListaPuntiImpostazioni = new ObservableCollection<Puntiaddebito>(
                    (from o in ListaPuntiImpostazioni
                     orderby o.TipiPuntiAddebiti.Descrizione, o.Codice
                     select o).ToList());
            }

            provider.CancellaPosizione(pda);

            // The template becomes the object returned by Clone with Id 0, so the next placement
            // keeps the current text settings without pointing at the removed point.
            PdaCorrente = PdaCorrente.Clone() as Puntiaddebito;
            PdaCorrente.Id = 0;
            wtri.Focus();
        }
        /// <summary>
        /// Saves the point's new position, resets the template the same way as CancellaPosizione,
        /// and hides the button that VediTesto shows.
        /// </summary>
        internal void AggiornaPosizione(Puntiaddebito pda)
        {
            provider.AggiornaPosizione(pda);
            PdaCorrente = PdaCorrente.Clone() as Puntiaddebito;
            PdaCorrente.Id = 0;
            wtri.btnRimetti.Visibility = Visibility.Collapsed;
            wtri.Focus();
        }
        internal void ChiudiFinestraImpostazioni()
        {
            if (wtri != null)
                wtri.Close();
        }
        /// <summary>
        /// Makes the clicked point the one edited in the settings window and shows the button that
        /// leads to RimettiOggetto.
        /// </summary>
        internal void VediTesto(Puntiaddebito pda)
        {
            PdaCorrente = pda;
            wtri.Focus();
            wtri.btnRimetti.Visibility = Visibility.Visible;
        }
        /// <summary>
        /// Asks the room control to put the object back, then detaches the template from the saved
        /// point by giving it Id 0.
        /// </summary>
        internal void RimettiOggetto()
        {
            uc.RimettiOggetto();
            PdaCorrente = PdaCorrente.Clone() as Puntiaddebito; ;
            PdaCorrente.Id = 0;
        }
        /// <summary>
        /// The provider returns the room with its data for the working day, hours, meal and guest
        /// flag. Assigning it back goes through the SalaCorrente setter.
        /// </summary>
        internal void CaricaDati()
        {
            if (SalaCorrente == null)
                return;

            SalaCorrente = provider.CaricaDati(SalaCorrente, DataLavoro, OraInizio, OraFine, Pasto, swCaricaOspiti);
        }
        /// <summary>
        /// The three shorter overloads default to no check-in and the Prenota operation.
        /// </summary>
        internal void Aggiungi(Puntiaddebito pda)
        {
            Aggiungi(pda, false);
        }
        internal void Aggiungi(Puntiaddebito pda, bool swcheckin)
        {
            Aggiungi(pda, swcheckin, TipoOperazione.Prenota);
        }
        internal void Aggiungi(Puntiaddebito pda, TipoOperazione operazione)
        {
            Aggiungi(pda, false, operazione);
        }
        /// <summary>
        /// Creates a booking on a charge point. It sets dates and price, opens the entry window,
        /// checks availability, saves guest and booking, then optionally handles extra charges,
        /// account or table confirmation, and companions.
        /// </summary>
        internal void Aggiungi(Puntiaddebito pda, bool swcheckin, TipoOperazione operazione)
        {
            ItemCorrente = new Prenotazionirisorse();
            switch (operazione)
            {
                case TipoOperazione.PrenotaMese:
                    // A month booking runs from day 1 of MeseCorrente to the day before the same
                    // day of the next month, that is, to the last day of the month. For month 4
                    // this is day 1 to day 30.
                    ItemCorrente.DataInizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    ItemCorrente.DataFine = ItemCorrente.DataInizio.Value.AddMonths(1).AddDays(-1);
                    break;
                case TipoOperazione.PrenotaStagione:
                    // A season booking starts on day 1 of MeseCorrente and ends on 31 October of
                    // AnnoCorrente.
                    ItemCorrente.DataInizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    ItemCorrente.DataFine = new DateTime(AnnoCorrente, 10, 31);
                    break;
                default:
                    ItemCorrente.DataInizio = DataLavoro;
                    ItemCorrente.DataFine = DataLavoro;
                    break;
            }

            // Keeps the start from falling before the hotel working day. A month booking made on
            // the 12th of the current month starts on the 12th, and its end date stays unchanged.
            if (ItemCorrente.DataInizio < DatiGeneraliHotel.DataLavoro)
                ItemCorrente.DataInizio = DatiGeneraliHotel.DataLavoro;

            ItemCorrente.IdRisorsa = SalaCorrente.Id;
            ItemCorrente.Operazione = operazione;
            ItemCorrente.IdPuntiAddebito = pda.Id;
            // The channel is read with a new GetObviTix call rather than from DatiGeneraliHotel.
            ItemCorrente.IdCanale = VarieHotel.GetObviTix().IdCanale;

            decimal? prezzo = null;
            int? idservizio = null;

            // LeggiPrezzo writes bridator price into ValoreAddebito, but CaricaPrezzoPda below
            // overwrites that value. Of this call, only the idservizio result is kept.
            provider.LeggiPrezzo(SalaCorrente.IdStrutturaRicettiva, SalaCorrente.IdReparto, pda.TipiPuntiAddebiti.CodiceServizio, out prezzo, out idservizio);

            ItemCorrente.IdServizi = idservizio;
            itemcorrente.ValoreAddebito = prezzo;
            PdaCorrente = pda;
            PrendiAnagrafiche();
            // The new booking starts with an empty guest whose RagionprineVane is an empty string,
            // not null. The name filters read Cognome and Nome from this object.
            ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            ItemCorrente.Anagrafica.RagionprineVane = string.Empty;

            // Holidays, as LibreriaPaghe reports them, and Saturdays and Sundays count as festive.
            // The test uses DataLavoro, while the price lookup below receives the booking's start
            // date.
            bool swfestivo = LibreriaPaghe.Varie.GiornoFestivo(DataLavoro);
            if (DataLavoro.DayOfWeek == DayOfWeek.Saturday || DataLavoro.DayOfWeek == DayOfWeek.Sunday)
                swfestivo = true;
            ItemCorrente.ValoreAddebito = provider.CaricaPrezzoPda(SalaCorrente.IdCtrhotel, ItemCorrente.DataInizio.Value, pda, swfestivo, operazione);

            // Closing the window with anything but true clears PdaCorrente and saves nothing.
            WPFTableauRisorseAggiungiCompleto w = new WPFTableauRisorseAggiungiCompleto(this);
            w.ShowDialog();
            if (w.DialogResult == null || w.DialogResult == false)
            {
                PdaCorrente = null;
                return;
            }

            // Availability is checked after the window closes, so the dates and values typed in it
            // are the ones checked. A failure stops before any guest or booking is saved.
            if (!ControlloDisponibilita())
            {
                MessageBox.Show("Non disponibile!",
                   Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                
                return;
            }

            if (ItemCorrente.Anagrafica != null)
            {
                // A guest with Id 0 is new. It is saved as subject type "01", and the booking is
                // linked to the returned Id. An existing guest only has bridator notes updated.
                if (ItemCorrente.Anagrafica.Id == 0)
                {
                    ItemCorrente.Anagrafica.TipoSoggetto = "01";
                    ItemCorrente.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(ItemCorrente.Anagrafica).Id;
                }
                else
                {
                    provider.AggiornaAnnotazioni(ItemCorrente.Anagrafica);
                }
            }

            // The returned id is used later to update the history.
            int id = provider.RegistraImpegno(ItemCorrente);

            //GESTIONE ALTRI ADDEBITI
            if (ItemCorrente.swAltriAddebiti)
            {
                ListaServizi = provider.CaricaArticoli(ItemCorrente);
                ListaAddebiti = provider.PrendiAddebiti(ItemCorrente);

                // A separate collection holds the charges present before the window opens. It is
                // passed together with the edited ListaAddebiti, and only when the window returns
                // true.
                ObservableCollection<Prenotazioniaddebiti> mi = new ObservableCollection<Prenotazioniaddebiti>(ListaAddebiti);
                WPFTableauRisorseAggiungiAddebiti win = new WPFTableauRisorseAggiungiAddebiti(this);
                win.ShowDialog();
                if (win.DialogResult.HasValue && (bool)win.DialogResult)
                {
                    provider.AggiornaAddebiti(ItemCorrente, mi, ListaAddebiti);
                }
            }

            LibreriaHotel.DataAccess.LibreriaHotelProvider.AggiornaStorico(id);
            // Runs only for rooms with swCartaAddebito set and only when the caller asked for a
            // check-in. The provider's ModificaPrenotazione gives the account id whose holder the
            // card view model loads.
            if (SalaCorrente.swCartaAddebito == true && swcheckin == true)
            {
                //Vettura nel planning
                int conto = provider.ModificaPrenotazione(ItemCorrente);

                cavvm.DestinatarioEsterno = cap.GetDestinatario(conto);
                cavvm.VisibilitaDestinatario = Visibility.Visible;
                cavvm.VisibilitaTasti = Visibility.Collapsed;
                cavvm.Attivazione();

                // Points whose Tipo is not "T" open the account page for the new account. Points
                // of type "T" instead confirm the table with covers equal to adults plus children;
                // 2 adults and 1 child give 3.
                if (PdaCorrente.Tipo != "T")
                {
                    object oo = MainWindow.NuovaPagina("Conto",
                          "RichiamoEsternoConto", new object[] { conto, SalaCorrente.Id, SalaCorrente.Sezionale, pda.Codice, false });
                }
                else
                {
                    int coperti = Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroAdulti) + Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroBambini);

                    provider.ConfermaTavolo(PdaCorrente, cavvm.DestinatarioEsterno.Id, ItemCorrente.Pasto, coperti);
                }
                
            }

            // Companion entry opens only for more than one occupant. 1 adult and 0 children skip
            // it, and 1 adult and 1 child open it. ToInt is applied to both counts before they are
            // added.
            int numerooccupanti = Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroAdulti) + Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroBambini);
            if (numerooccupanti > 1)
            {
                GestioneComponenti();
            }

            PdaCorrente = null;
        }
        /// <summary>
        /// The provider returns one companion row per occupant for the booking detail and point on
        /// DataLavoro. The first row is selected. Changes are saved only if the window returns
        /// true.
        /// </summary>
        private void GestioneComponenti()
        {
            int occupanti = Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroAdulti) + Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroBambini);
            ListaComponenti = provider.CaricaComponenti(ItemCorrente.IdPrenotazioniDettaglio, occupanti, (int)ItemCorrente.IdPuntiAddebito, DataLavoro);
            ComponenteCorrente = ListaComponenti.First();
            // The first companion takes the booking's guest when it has no guest of bridator own and
            // that guest is already saved.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(ComponenteCorrente.IdAnagrafica) &&
                ItemCorrente.Anagrafica != null && ItemCorrente.Anagrafica.Id != 0)
            {
                ComponenteCorrente.IdAnagrafica = ItemCorrente.Anagrafica.Id;
                ComponenteCorrente.Anagrafica = ItemCorrente.Anagrafica;
            }

            WPFTableauRisorseComponenti w = new WPFTableauRisorseComponenti(this);
            w.ShowDialog();
            if (w.DialogResult.HasValue && (bool)w.DialogResult)
            {
                provider.AggiornaComponenti(ListaComponenti, (int)ItemCorrente.IdPuntiAddebito, DataLavoro);
            }
        }
        /// <summary>
        /// Saves the companion rows with the same arguments as GestioneComponenti, without showing
        /// a window.
        /// </summary>
        internal void AggiornaComponenti()
        {
            provider.AggiornaComponenti(ListaComponenti, (int)ItemCorrente.IdPuntiAddebito, DataLavoro);          
        }

        /// <summary>
        /// Opens the card page for the selected companion's Id with the flag set to true, while
        /// IndividuaPrenotazione opens it with false for a booking.
        /// </summary>
        internal void CartaComponente()
        {
            object oo = MainWindow.NuovaPagina("CarteAddebito", "RichiamoEsterno", new object[] { ComponenteCorrente.Id, true });
        }

        /// <summary>
        /// Checks in an existing booking on a point. CheckIn is not a case in the switch of
        /// IndividuaPrenotazione, so that call only chooses ItemCorrente.
        /// </summary>
        internal void CheckIn(Puntiaddebito pda)
        {
            IndividuaPrenotazione(pda, TipoOperazione.CheckIn);

            if (ItemCorrente == null) return;
            // Bookings without a guest get an empty one, so the name filter and the entry window
            // have an Anagrafica to read.
            if (ItemCorrente.Anagrafica == null)
            {
                ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                ItemCorrente.Anagrafica.RagionprineVane = string.Empty;
            }
            PdaCorrente = pda;
            PrendiAnagrafiche();
            WPFTableauRisorseAggiungiCompleto w = new WPFTableauRisorseAggiungiCompleto(this, true);
            w.ShowDialog();
            if (w.DialogResult == null || w.DialogResult == false)
            {
                PdaCorrente = null;
                return;
            }
            // A new guest is saved and linked as in Aggiungi. An existing guest gets no notes
            // update here, and no availability check runs before CheckInImpegno.
            if (ItemCorrente.Anagrafica != null)
            {
                if (ItemCorrente.Anagrafica.Id == 0)
                {
                    ItemCorrente.Anagrafica.TipoSoggetto = "01";
                    ItemCorrente.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(ItemCorrente.Anagrafica).Id;
                }
            }

            int id = provider.CheckInImpegno(ItemCorrente);
            LibreriaHotel.DataAccess.LibreriaHotelProvider.AggiornaStorico(id);

            // Same account and table handling as in Aggiungi, but it depends only on the room's
            // swCartaAddebito flag, because this path is always a check-in.
            if (SalaCorrente.swCartaAddebito == true)
            {
                //Vettura nel planning
                int conto = provider.ModificaPrenotazione(ItemCorrente);

                cavvm.DestinatarioEsterno = cap.GetDestinatario(conto);
                cavvm.VisibilitaDestinatario = Visibility.Visible;
                cavvm.VisibilitaTasti = Visibility.Collapsed;
                cavvm.Attivazione();

                if (PdaCorrente.Tipo != "T")
                {
                    object oo = MainWindow.NuovaPagina("Conto",
                          "RichiamoEsternoConto", new object[] { conto, SalaCorrente.Id, SalaCorrente.Sezionale, pda.Codice, false });
                }
                else
                {
                    int coperti = Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroAdulti) + Libreria.FunzioniNumeriche.ToInt(ItemCorrente.NumeroBambini);

                    provider.ConfermaTavolo(PdaCorrente, cavvm.DestinatarioEsterno.Id, ItemCorrente.Pasto, coperti);
                }
            }
            PdaCorrente = null;
        }
        /// <summary>
        /// Passes the whole current booking to the provider, so its dates, point and values must be
        /// final before the call.
        /// </summary>
        internal bool ControlloDisponibilita()
        {
            return provider.ControlloDisponibilita(ItemCorrente);
        }
        internal void Modifica(Puntiaddebito pda, TipoOperazione tipooperazione)
        {
            IndividuaPrenotazione(pda, tipooperazione);
        }

        internal void Cancella(Puntiaddebito pda, TipoOperazione tipooperazione)
        {
            IndividuaPrenotazione(pda, tipooperazione);
        }

        /// <summary>
        /// Picks the booking on a point for DataLavoro: exactly one is taken directly. Zero or
        /// several open the selection window, and a result other than true stops here.
        /// </summary>
        private void IndividuaPrenotazione(Puntiaddebito pda, TipoOperazione tipooperazione)
        {
            ListaPrenotazioniPDA = provider.CaricaPrenotazioniPDA(pda, DataLavoro);
            if (ListaPrenotazioniPDA.Count() == 1)
            {
                ItemCorrente = ListaPrenotazioniPDA.First();
            }
            else
            {
                WPFTableauRisorseSelezione ws = new WPFTableauRisorseSelezione(this);
                ws.ShowDialog();
                if (ws.DialogResult == null || ws.DialogResult == false)
                    return;
            }

            int id = 0;
            object oo = null;
            switch (tipooperazione)
            {
                case TipoOperazione.Modifica:
                    // ModificaPrenotazione returns the account id; 0 stops the operation before
                    // any page opens.
                    id = provider.ModificaPrenotazione(ItemCorrente);
                    if (id == 0)
                        return;
                    oo = MainWindow.NuovaPagina("Prenotazioni",
                          "RichiamoEsternoPrenotazione", new object[] { (int)id, null, null });
                    break;
                case TipoOperazione.Cancella:
                    // The confirmation defaults to No. Only Yes cancels the booking and updates
                    // the history with the returned account id.
                    if (MessageBox.Show("Confermi la cancellazione della prenotazione di " + ItemCorrente.Descrizione, Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        return;
                    }
                    int conto = provider.CancellaPrenotazione(ItemCorrente);
                    LibreriaHotel.DataAccess.LibreriaHotelProvider.AggiornaStorico(conto);
                    break;
                case TipoOperazione.Conto:
                    id = provider.ModificaPrenotazione(ItemCorrente);
                    if (id == 0)
                        return;
                    oo = MainWindow.NuovaPagina("Conto",
                          "RichiamoEsternoConto", new object[] { (int)id, SalaCorrente.Id, SalaCorrente.Sezionale, pda.Codice, true });
                    break;
                case TipoOperazione.Carte:
                    id = provider.ModificaPrenotazione(ItemCorrente);
                    if (id == 0)
                        return;
                    oo = MainWindow.NuovaPagina("CarteAddebito",
                          "RichiamoEsterno", new object[] { (int)id, false });
                    break;
                // The companion guest records are loaded in the background while the companion
                // window opens.
                case TipoOperazione.Componenti:
                    id = provider.ModificaPrenotazione(ItemCorrente);
                    if (id == 0)
                        return;
                    PrendiAnagraficheComponente();
                    GestioneComponenti();
                    break;
            }
        }
        /// <summary>
        /// Opens the booking page for a booking chosen from a list, after the provider returns a
        /// non-zero account id for it.
        /// </summary>
        internal void ModificaPrenotazione(Prenotazionirisorse pr)
        {
            ItemCorrente = pr;
            int conto = provider.ModificaPrenotazione(ItemCorrente);
            if (conto == 0)
                return;
            object oo = MainWindow.NuovaPagina("Prenotazioni",
                  "RichiamoEsternoPrenotazione", new object[] { (int)conto, null, null });
        }

        /// <summary>
        /// Opens the account page like the Conto case of IndividuaPrenotazione, but with no point
        /// code because the booking comes from a list.
        /// </summary>
        internal void ContoPrenotazione(Prenotazionirisorse pr)
        {
            ItemCorrente = pr;
            int conto = provider.ModificaPrenotazione(ItemCorrente);
            if (conto == 0)
                return;
            object oo = MainWindow.NuovaPagina("Conto",
                  "RichiamoEsternoConto", new object[] { (int)conto, SalaCorrente.Id, SalaCorrente.Sezionale, null, true });
        }

        /// <summary>
        /// Only stores the point. CaricaPrenotazioni applies it on its next run, and a null value
        /// lists every point.
        /// </summary>
        internal void Filtra(Puntiaddebito pda)
        {
            PdaFiltro = pda;
        }

        /// <summary>
        /// Loads the room's bookings for DataLavoro and, when a point filter is set, keeps only the
        /// bookings of that point's Id.
        /// </summary>
        internal void CaricaPrenotazioni()
        {
            ListaPrenotazioni = provider.CaricaPrenotazioni(SalaCorrente, DataLavoro);
            if (PdaFiltro != null)
                ListaPrenotazioni = new ObservableCollection<Prenotazionirisorse>(from x in ListaPrenotazioni where x.IdPuntiAddebito == PdaFiltro.Id select x);
        }
        /// <summary>
        /// Loads the month view using MeseCorrente and AnnoCorrente instead of DataLavoro.
        /// </summary>
        internal void CaricaPrenotazioniPlanning()
        {
            ListaPrenotazioni = provider.CaricaPrenotazioniPlanning(SalaCorrente, MeseCorrente, AnnoCorrente);            
        }
        /// <summary>
        /// Reloads the room data and then asks the room control to redraw, so uc must already be
        /// set.
        /// </summary>
        public void Refresh()
        {
            CaricaDati();
            uc.DisegnaSala();
        }

        internal void ConfermaTavoli()
        {
            provider.ConfermaTavoli(SalaCorrente, Pasto);
        }

        /// <summary>
        /// Needs ItemCorrente with a guest; it loads that guest's history by Id.
        /// </summary>
        internal void CaricaStorico()
        {
            ListaStoricoAnagrafica = provider.CaricaStorico(ItemCorrente.Anagrafica.Id);
        }

        /// <summary>
        /// Opens the account page for a card found by code. The search window must return true with
        /// a non-empty code, and a returned id of 0 means nothing was found.
        /// </summary>
        internal void CercaCarta()
        {
            WPFTableauRisorseRicerca w = new WPFTableauRisorseRicerca();
            w.ShowDialog();
            if (w.DialogResult == null || w.DialogResult == false)
                return;

            if (string.IsNullOrEmpty(w.CodiceCarta))
                return;

            string numero = string.Empty;
            // The provider returns the account id and, through numero, the point code that is
            // passed on to the account page.
            int id = provider.CercaOmbrellone(SalaCorrente.Id, DataLavoro, w.CodiceCarta, out numero);
            if (id == 0)
                return;

            object oo = MainWindow.NuovaPagina("Conto",
                  "RichiamoEsternoConto", new object[] { (int)id, SalaCorrente.Id, SalaCorrente.Sezionale, numero, true });
        }
        internal void CercaPrenotazione()
        {
            // Each point's bookings are tagged with bridator code before they are merged, so the search
            // list can show which point a booking belongs to.
            ListaTotale = new ObservableCollection<Prenotazionirisorse>();
            foreach (var item in SalaCorrente.ListaPuntiAddebito)
            {
                ObservableCollection<Prenotazionirisorse> lr = provider.CaricaPrenotazioniPDA(item, DataLavoro);
                foreach (Prenotazionirisorse ix in lr)
                {
                    ix.CodicePDA = item.Codice;
                }
                // Each pass builds a new collection of everything gathered so far plus this
                // point's bookings.
                ListaTotale = new ObservableCollection<Prenotazionirisorse>(ListaTotale.Concat(lr));
            }
            // The merged list is ordered by Descrizione before the totals are computed and the
            // search window opens.
            ListaTotale = new ObservableCollection<Prenotazionirisorse>((from x in ListaTotale orderby x.Descrizione select x).ToList());
            CalcolaTotali();
            WPFTableauRisorseRicercaPrenotazione w = new WPFTableauRisorseRicercaPrenotazione(this);
            w.ShowDialog();

        }
        
        /// <summary>
        /// Counts bookings for DataLavoro over the room's points whose Codice starts with "O". A
        /// booking counts as occupied when NumeroCarteTotali is non-zero. Liberi adds each free
        /// point and, for partially occupied points, each room booking.
        /// </summary>
        private void CalcolaTotali()
        {
            GiornalieriOccupati = 0;
            GiornalieriTotali = 0;
            AbbonamentiOccupati = 0;
            AbbonamentiTotali = 0;
            AlloggiatiOccupati = 0;
            AlloggiatiTotali = 0;
            Liberi = 0;
            foreach (Puntiaddebito item in SalaCorrente.ListaPuntiAddebito.Where(x => x.Codice.StartsWith("O")))
            {
                // The bookings are loaded again per point here, separately from the load
                // CercaPrenotazione has just done.
                ObservableCollection<Prenotazionirisorse> lr = provider.CaricaPrenotazioniPDA(item, DataLavoro);
                if (item.Stato == StatoOggetto.Libero)
                    Liberi++;

                foreach (Prenotazionirisorse iz in lr)
                {
                    // A booking that starts and ends on the same day with no room counts as daily.
                    // A multi-day booking with no room counts as a subscription. A booking with a
                    // room goes to the lodged branch.
                    if (iz.DataInizio == iz.DataFine && string.IsNullOrEmpty(iz.Camera))
                    {
                        GiornalieriTotali++;
                        if (iz.NumeroCarteTotali != 0)
                            GiornalieriOccupati++;
                    }
                    else
                    {
                        if (string.IsNullOrEmpty(iz.Camera))
                        {
                            AbbonamentiTotali++;
                            if (iz.NumeroCarteTotali != 0)
                                AbbonamentiOccupati++;
                        }
                        else
                        {
                            // A room booking counts towards the lodged totals only if it does not
                            // end on the working day, or if it ends before the departure date. A
                            // room booking ending today that matches bridator departure date is left
                            // out of both lodged counts.
                            if (iz.DataFine != DataLavoro || iz.DataFine < iz.DataPartenza)
                            {
                                AlloggiatiTotali++;
                                if (iz.NumeroCarteTotali != 0)
                                    AlloggiatiOccupati++;
                            }
                            // Each room booking on a partially occupied point adds one to Liberi,
                            // so a point with two such bookings adds two.
                            if (item.Stato == StatoOggetto.ParzialmenteOccupato)
                                Liberi++;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// The view is built before the early return, so ListaTotaleView exists whenever
        /// ListaTotale does. The filter is attached only when both a type and a list exist.
        /// </summary>
        internal void FiltraElenco()
        {
            ListaTotaleView = CollectionViewSource.GetDefaultView(ListaTotale);
            if (TipoImpegno == null || ListaTotale == null)
                return;
            ListaTotaleView.Filter = ListaTotaleFiltro;
        }
        /// <summary>
        /// Applies the chosen type, then the room exclusion, then the name search; any one of them
        /// can hide the booking. Because &amp;&amp; binds before ||, "AC" keeps bookings that start
        /// on DataLavoro with NumeroCarteTotali non-zero, and "AN" keeps those that start then with
        /// it at zero.
        /// </summary>
        private bool ListaTotaleFiltro(object itemobj)
        {
            Prenotazionirisorse item = itemobj as Prenotazionirisorse;

            bool sw = true;

            switch (TipoImpegno.Codice)
            {
                //ARRIVO
                case "AT":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataInizio != DataLavoro)
                        sw = false;
                    break;

                case "AC":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataInizio != DataLavoro || item.DataInizio == DataLavoro && item.NumeroCarteTotali == 0)
                        sw = false;
                    break;

                case "AN":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataInizio != DataLavoro || item.DataInizio == DataLavoro && item.NumeroCarteTotali != 0)
                        sw = false;
                    break;

                    //PARTENZA
                case "PT":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataFine != DataLavoro)
                        sw = false;
                    break;

                // Keeps bookings ending on DataLavoro with NumeroCarteTotali non-zero and
                // NumeroCarte zero. A booking ending today with totals 3 and NumeroCarte 0 is kept
                // here and dropped by "PN".
                case "PC":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataFine != DataLavoro || item.DataFine == DataLavoro && item.NumeroCarteTotali == 0 || item.DataFine == DataLavoro && item.NumeroCarteTotali != 0 && item.NumeroCarte != 0)
                        sw = false;
                    break;

                // Keeps bookings ending on DataLavoro unless NumeroCarteTotali is non-zero and
                // NumeroCarte is zero. Together with "PC", this splits that day's departures
                // between the two choices.
                case "PN":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataFine != DataLavoro || item.DataFine == DataLavoro && item.NumeroCarteTotali != 0 && item.NumeroCarte == 0)
                        sw = false;
                    break;

                //RISERVATI
                case "RR":
                    //Restringo i giorni a solo quelli richiesti; Esco se non lo sono
                    if (item.DataInizio == DataLavoro || item.DataFine == DataLavoro)
                        sw = false;
                    break;                

            }

            // When swEscludiCamere is set, any booking with a room is hidden, whatever type is
            // chosen.
            if (swEscludiCamere && !string.IsNullOrEmpty(item.Camera))
                sw = false;

            // The name search is case-insensitive and checks RagionprineVane only. Bookings with no
            // Anagrafica or no RagionprineVane are dropped while a search is set.
            if (!string.IsNullOrWhiteSpace(RicercaPrenotato))
                if (item.Anagrafica == null || item.Anagrafica.RagionprineVane == null || !(item.Anagrafica.RagionprineVane.ToLower().Contains(RicercaPrenotato.ToLower())))
                    sw = false; 
            
            return sw;
        }

        /// <summary>
        /// Lists the structure's guests on the hotel working day and lets one be chosen as payer.
        /// The window's result is not read: a non-null DestinatarioCorrente sets the payer's
        /// component and guest ids on the booking.
        /// </summary>
        internal void ComponentePagante()
        {
            ListaDestinatari = provider.CaricaOspiti(StrutturaCorrente, DatiGeneraliHotel.DataLavoro);
            DestinatarioCorrente = null;
            WPFComponentePagante w = new WPFComponentePagante(this);
            w.ShowDialog();
            if(DestinatarioCorrente!=null)
            {
                ItemCorrente.IdComponente = DestinatarioCorrente.Id;
                ItemCorrente.IdAnagrafica = DestinatarioCorrente.IdAnagrafica;
            }
        }

        /// <summary>
        /// Edits the extra charges of a booking. The previous list goes to the provider with the
        /// edited one only when the window returns true. A voucher can then be printed if the
        /// booking has a component.
        /// </summary>
        internal void AggiungiAddebiti(Prenotazionirisorse pr)
        {
            ItemCorrente = pr;
            ListaServizi = provider.CaricaArticoli(ItemCorrente);
            ListaAddebiti = provider.PrendiAddebiti(ItemCorrente);

            ObservableCollection<Prenotazioniaddebiti> mi = new ObservableCollection<Prenotazioniaddebiti>(ListaAddebiti);
            WPFTableauRisorseAggiungiAddebiti w = new WPFTableauRisorseAggiungiAddebiti(this);
            w.ShowDialog();
            if (w.DialogResult.HasValue && (bool)w.DialogResult)
            {
                provider.AggiornaAddebiti(ItemCorrente, mi, ListaAddebiti);
                if (ItemCorrente.IdComponente != null)
                {
                    // The question defaults to Yes, so pressing Enter prints the voucher.
                    if (System.Windows.MessageBox.Show("Vuoi la stampa del buono?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                     MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        ObservableCollection<LibreriaModelStampe.Model.BuoniHotel> listabuonihotel = new ObservableCollection<LibreriaModelStampe.Model.BuoniHotel>();
                        LibreriaModelStampe.Model.BuoniHotel bh = new LibreriaModelStampe.Model.BuoniHotel();
                        // The printer is chosen by the "BUONOHOTEL" key and the room Id. The copy
                        // count is set only when the room's NumeroCopieBuono is not null or zero.
                        bh.Stampante = Libreria.Stampante.ImpostaStampante("BUONOHOTEL", new Nullable<int>(SalaCorrente.Id));
                        bh.Tipo = "C";
                        bh.Intestazione = SalaCorrente.Descrizione;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(SalaCorrente.NumeroCopieBuono))
                            bh.NumeroBuonoCopie = SalaCorrente.NumeroCopieBuono.Value;
                        provider.DatiIntestazioneAddebito(ItemCorrente.IdComponente, bh, DatiGeneraliHotel.DataLavoro);
                        bh.Intestazione2 = DateTime.Now.ToString();
                        // The voucher number is requested for the hotel working year and for the
                        // department of the first charge in the list.
                        bh.Intestazione3 = Libreria.Varie.GetNumerazione("BUONOHOTEL", 0, 0, DatiGeneraliHotel.DataLavoro.Year,
                            listaaddebiti.First().IdReparto, string.Empty, true).ToString();
                        bh.BuoniHotelDettaglio = new ObservableCollection<LibreriaModelStampe.Model.BuoniHotelDettaglio>();
                        bh.BuoniHotelDettaglio = new ObservableCollection<LibreriaModelStampe.Model.BuoniHotelDettaglio>();
                        // One detail line per charge, with the total as quantity times unit value;
                        // 3 at 2.50 gives 7.50.
                        foreach (Prenotazioniaddebiti item in ListaAddebiti)
                        {
                            //Registro solo il movimento
                            LibreriaModelStampe.Model.BuoniHotelDettaglio b = new LibreriaModelStampe.Model.BuoniHotelDettaglio();
                            b.Quantita = item.Quantita;
                            b.Servizio = item.Servizio.Descrizione;
                            b.Prezzo = item.Valore;
                            b.TotalePrezzo = item.Quantita * item.Valore;

                            bh.BuoniHotelDettaglio.Add(b);
                        }

                        listabuonihotel.Add(bh);
                        // The voucher list goes to the method resolved through
                        // ControlloPersonalizzazioni with the keys "Hotel.Buono" and
                        // "StampaDocumento".
                        ControlloPersonalizzazioni.RichiamoMetodo(this, listabuonihotel, "Hotel.Buono", "StampaDocumento");
                    }


                }
            }
        }
        /// <summary>
        /// Prints ListaPrenotazioni as loaded, with any point filter, using the room description as
        /// the Struttura parameter.
        /// </summary>
        internal void Stampa()
        {
            List<ParametriReport> listaparv = new List<ParametriReport>();
            string struttura = SalaCorrente.Descrizione;
            listaparv.Add(new ParametriReport() { Nome = "Struttura", Valore = struttura });

            ElsatixRepo dr = new Main.ElsatixRepo("TableauRisorse",
               ListaPrenotazioni, "ElencoPrenotazioni.rdlc", listaparv);
            dr.ShowDialog();
        }
        /// <summary>
        /// Asks for a date, starting from DataLavoro, and prints the bookings in ListaPrenotazioni
        /// that cover it. An empty input ends without printing.
        /// </summary>
        internal void StampaGiornaliera()
        {
            Controlli.InputBox ib = new Controlli.InputBox("Data stampa", DataLavoro, Controlli.TipoTexbox.Data, 10);
            ib.ShowDialog();

            if (string.IsNullOrEmpty(ib.Valore.ToString()))
                return;

            DateTime datastampa = Convert.ToDateTime(ib.Valore);

            List<ParametriReport> listaparv = new List<ParametriReport>();

            string struttura = SalaCorrente.Descrizione;
            listaparv.Add(new ParametriReport() { Nome = "Struttura", Valore = struttura });
            listaparv.Add(new ParametriReport() { Nome = "DataGiorno", Valore = datastampa.ToShortDateString() });

            ObservableCollection<Prenotazionirisorse> lista = new ObservableCollection<Prenotazionirisorse>();

            foreach (var item in ListaPrenotazioni)
            {
                // A booking is printed when the chosen date falls within bridator start and end dates,
                // both included. The list is then ordered by start time.
                if (item.DataInizio <= datastampa && item.DataFine >= datastampa)
                    lista.Add(item);
            }
            // Orders the chosen bookings by OraInizio for the report.
            lista = new ObservableCollection<Prenotazionirisorse>((from Z in lista orderby Z.OraInizio select Z).ToList());
            ElsatixRepo dr = new Main.ElsatixRepo("TableauRisorse",
               lista, "ElencoPrenotazioniGiornaliere.rdlc", listaparv);
            dr.ShowDialog();
        }

        #endregion
    }
}
