/*
 * Drives the WPF pages for one company's deleghe in one month. It loads them through
 * DelegheProvider and builds them from the month's tributi. It lets the user attach or remove
 * tributo utilizzi. It writes them out as PDF forms, as fixed-width .F24 files, or as an upload to
 * a documents service. The AziendaCorrente, MeseCorrente and AnnoCorrente setters each call
 * CaricaDeleghe, which waits until all three are set, and pages open and close through the ListaUC
 * stack that the caller assigns. Output starts with VediPageStampa presetting the filters, then
 * EseguiStampa runs Operazione on a BackgroundWorker whose completion handler checks the file,
 * offers a summary report and may post the PDF.
 */
extern alias TributiParte;
using Controlli.Command;
using Deleghe.DataAccess;
using Deleghe.Model;
using Libreria;
using Main;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using System.Text.RegularExpressions;
using Main.DataAccess;
using Main.ViewModel;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Newtonsoft.Json;
using System.Net;
using System.Text;
using System.IO;
using LibreriaPDF;
using System.Windows;
using ControlliTelematici.VVModel;
using ControlliTelematici.DataAccess;
using System.Windows.Media.Imaging;
using Libreria.GestioneTabelle;

namespace Deleghe.VVModel
{
    /// <summary>
    /// Every property setter raises PropertyChanged with a hand-written name string. If a property
    /// is renamed, its string must change too, or bindings stop updating. Some setters do more than
    /// notify: the company, month and year setters reload the deleghe, and the company setter can
    /// also change the global current company and refresh users.
    /// </summary>
    public class DelegheVVM : INotifyPropertyChanged
    {
        #region " PROPRIETA' "

        /// <summary>
        /// Navigation stack of user controls, never assigned in this class. The caller must set it
        /// before any page opens. InfoPage.VediPage and InfoPage.EsciPage receive it to open and
        /// close the management and print pages. SelezioniAnagrafiche treats its top element as the
        /// control currently on screen.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        private bool swcalcoloesterno;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// When true, the view-model works on a company without making it the global current one.
        /// The AziendaCorrente setter skips InfoGlobali and the user refresh. StampaDeleghe writes
        /// DELEGHE.PDF into a fixed folder instead of asking for a name, and does not open the
        /// result. Only the second constructor sets it, before the first company is assigned.
        /// </summary>
        public bool swCalcoloEsterno
        {
            get { return swcalcoloesterno; }
            set
            {
                swcalcoloesterno = value;
                OnPropertyChanged("swCalcoloEsterno");
            }
        }

        private bool swstampaperweb;
        /// <summary>
        /// Routes StampaDeleghe to the TamponeAPP folder. After the background run, the completion
        /// handler reads that same DELEGHE.PDF, uploads it with inviaweb, deletes it and clears
        /// this flag, so the flag holds for one run only.
        /// </summary>
        public bool swStampaPerWeb
        {
            get { return swstampaperweb; }
            set
            {
                swstampaperweb = value;
                OnPropertyChanged("swStampaPerWeb");
            }
        }

        private GestioneAnagrafica.Model.Aziende aziendacorrente;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            // A null value is ignored and the previous company stays. The field is stored first
            // because the code below reads AziendaCorrente. Then, outside external mode, the
            // global id is switched and users are refreshed, bindings are notified, the deleghe
            // reload and the IBAN is refetched. The IBAN comes from the company in
            // InfoGlobali.IdAziendaCorrente, which this setter moves to the new company only when
            // swCalcoloEsterno is false.
            set
            {
                if (value != null)
                {
                    aziendacorrente = value;
                    if (!swCalcoloEsterno)
                    {
                        Main.DataAccess.CambioAziendaProvider s = new Main.DataAccess.CambioAziendaProvider();
                        InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                        s.AggiornaUtenti();
                    }
                    OnPropertyChanged("AziendaCorrente");
                    CaricaDeleghe();
                    // Cleared first so that, when the global id is null or zero, the previous
                    // company's IBAN is not left on screen.
                    IbanPrincipale = string.Empty;
                    if (!InfoGlobali.IdAziendaCorrente.IsNullOrZero()) IbanPrincipale = provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente).Iban;
                }
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private string ibanprincipale;
        public string IbanPrincipale
        {
            get
            {
                return ibanprincipale;
            }
            set
            {
                ibanprincipale = value;
                OnPropertyChanged("IbanPrincipale");
            }
        }

        private ObservableCollection<string> listaiban;
        public ObservableCollection<string> ListaIban
        {
            get
            {
                return listaiban;
            }
            set
            {
                listaiban = value;
                OnPropertyChanged("ListaIban");
            }
        }


        private int mesecorrente;
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
                // Each month change reloads the list. In ImpostaCostruttore the month is set
                // before the year, so this reload still sees AnnoCorrente 0 and CaricaDeleghe
                // returns at once.
                CaricaDeleghe();
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
                // Setting the year after the month is what triggers the real load during
                // construction. Later, changing both month and year costs two provider loads, one
                // for each setter.
                CaricaDeleghe();
            }
        }

        /// <summary>
        /// F24 code table, loaded once at construction. RataRegione, both CalcolaUfficio overloads
        /// and CalcoloDelegheMese look up a code here with FirstOrDefault on Codice and read its
        /// flags: swMeseRiferimento, swRateizzabile, swCodiceUfficio, swCodiceAtto and
        /// swCompensabile.
        /// </summary>
        public ObservableCollection<Tabf24> ListaCodiciF24 { get; set; }

        private ObservableCollection<Tabf24> listacodicif24tipo;
        public ObservableCollection<Tabf24> ListaCodiciF24Tipo
        {
            get
            {
                return listacodicif24tipo;
            }
            set
            {
                listacodicif24tipo = value;
                OnPropertyChanged("ListaCodiciF24Tipo");
            }
        }


        private Deleghe.Model.Deleghe itemcorrente;
        public Deleghe.Model.Deleghe ItemCorrente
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
        /// Data access object, assigned only in ImpostaCostruttore and used for the loads and saves
        /// in this class. The AziendaCorrente setter also calls it, so it has to be stored before
        /// the first company is assigned.
        /// </summary>
        private DelegheProvider provider;
        private ObservableCollection<Deleghe.Model.Deleghe> listadeleghe;
        public ObservableCollection<Deleghe.Model.Deleghe> ListaDeleghe
        {
            get
            {
                return listadeleghe;
            }
            set
            {
                listadeleghe = value;
                OnPropertyChanged("ListaDeleghe");
            }
        }

        private ObservableCollection<DelegheTributi> listatributi;
        /// <summary>
        /// Working list for CalcoloDelegheMese. CercaRigoDelega writes NrDelega and NrRigo into its
        /// items and may append split credit lines. The delega saldi and codes are then read back
        /// from it.
        /// </summary>
        public ObservableCollection<DelegheTributi> ListaTributi
        {
            get
            {
                return listatributi;
            }
            set
            {
                listatributi = value;
                OnPropertyChanged("ListaTributi");
            }
        }


        private ObservableCollection<Deleghe.Model.Deleghe> listaaltritributi;
        public ObservableCollection<Deleghe.Model.Deleghe> ListaAltriTributi
        {
            get
            {
                return listaaltritributi;
            }
            set
            {
                listaaltritributi = value;
                OnPropertyChanged("ListaAltriTributi");
            }
        }


        private ObservableCollection<Deleghe.Model.Deleghefile> listadeleghefile;
        /// <summary>
        /// Summary rows (company, IBAN, number, saldo) rebuilt by Operazione after each run that
        /// finds deleghe. The completion handler offers them as a report when there are two or
        /// more. A run that finds nothing returns early and leaves the previous rows in place.
        /// </summary>
        public ObservableCollection<Deleghe.Model.Deleghefile> ListaDeleghefile
        {
            get
            {
                return listadeleghefile;
            }
            set
            {
                listadeleghefile = value;
                OnPropertyChanged("ListaDeleghefile");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiVersamento { get; set; }

        /// <summary>
        /// Same entries as ListaTipiVersamento plus a leading Tutti entry with an empty Codice,
        /// built in ImpostaCostruttore. It feeds the list dialog and the header of ElencoDeleghe.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiVersamentoElenco { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiTributo { get; set; }

        private double altezzapage;
        public double AltezzaPage
        {
            get
            {
                return altezzapage;
            }
            set
            {
                altezzapage = value;
                OnPropertyChanged("AltezzaPage");
            }
        }

        private BitmapImage iconaseleziona;
        public BitmapImage IconaSeleziona
        {
            get
            {
                return iconaseleziona;
            }
            set
            {
                iconaseleziona = value;
                OnPropertyChanged("IconaSeleziona");
            }
        }

        private ObservableCollection<Studio> listastudi;
        public ObservableCollection<Studio> ListaStudi
        {
            get
            {
                return listastudi;
            }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }

        private ObservableCollection<Deleghe.Model.Aziende> listaaziendestudio;
        public ObservableCollection<Deleghe.Model.Aziende> ListaAziendeStudio
        {
            get
            {
                return listaaziendestudio;
            }
            set
            {
                listaaziendestudio = value;
                OnPropertyChanged("ListaAziendeStudio");
            }
        }

        private ObservableCollection<Deleghe.Model.SelezioniAnagrafiche> listaselezionianagrafiche;
        public ObservableCollection<Deleghe.Model.SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get
            {
                return listaselezionianagrafiche;
            }
            set
            {
                listaselezionianagrafiche = value;
                OnPropertyChanged("ListaSelezioniAnagrafiche");
            }
        }

        private Studio studiofiltro;
        /// <summary>
        /// Studio chosen on the print or list page. Its Id drives CaricaAziendeStudio,
        /// ControlliTelematiciVVM and ElencoDeleghe. When TipoVersamentoFiltro is A, its IBAN,
        /// codice SIA, tax code and name replace the company's in the outputs; type Y also takes
        /// its IBAN.
        /// </summary>
        public Studio StudioFiltro
        {
            get
            {
                return studiofiltro;
            }
            set
            {
                studiofiltro = value;
                OnPropertyChanged("StudioFiltro");
            }
        }

        private Studio studiofornitore;
        /// <summary>
        /// Read only by ScriviRecf24a for the A record of U, Y and F files, and never assigned in
        /// this class. The print page must set it before a file run of those types.
        /// </summary>
        public Studio StudioFornitore
        {
            get
            {
                return studiofornitore;
            }
            set
            {
                studiofornitore = value;
                OnPropertyChanged("StudioFornitore");
            }
        }

        private Deleghe.Model.Aziende aziendafiltro;
        /// <summary>
        /// When set, Operazione works on this company alone, and StampaDeleghe proposes its Azienda
        /// NNNN\yyyyMM subfolder. EseguiStampa and OperazioneNothread can clear it for file runs,
        /// so the saved selection or the whole studio is used instead.
        /// </summary>
        public Deleghe.Model.Aziende AziendaFiltro
        {
            get
            {
                return aziendafiltro;
            }
            set
            {
                aziendafiltro = value;
                OnPropertyChanged("AziendaFiltro");
            }
        }

        private Deleghe.Model.SelezioniAnagrafiche selezionaanagrafica;
        /// <summary>
        /// Saved selection used by Operazione when AziendaFiltro is null. If swTutte is set, every
        /// company of the studio is taken. Otherwise its detail ids are matched against
        /// ListaAziendeStudio, and ids not found there are dropped.
        /// </summary>
        public Deleghe.Model.SelezioniAnagrafiche SelezioniAnagrafica
        {
            get
            {
                return selezionaanagrafica;
            }
            set
            {
                selezionaanagrafica = value;
                OnPropertyChanged("SelezioniAnagrafica");
            }
        }


        private string resoconto;
        /// <summary>
        /// Running log shown to the user. It is cleared before each run. FileDeleghe adds one line
        /// per delega written, and ScriviRecf24m adds one per delega with a positive group total
        /// but no IBAN.
        /// </summary>
        public string Resoconto
        {
            get
            {
                return resoconto;
            }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }


        private string tipooperazione;
        /// <summary>
        /// Run type set by EseguiStampa and OperazioneNothread: S makes PDFs through StampaDeleghe,
        /// F writes files through FileDeleghe, B unblocks. Operazione and the completion handler
        /// both branch on it.
        /// </summary>
        public string TipoOperazione
        {
            get
            {
                return tipooperazione;
            }
            set
            {
                tipooperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
        }


        private string tipoversamentofiltro;
        /// <summary>
        /// Payment type letter. Operazione compares it exactly with each delega's TipoVersamento.
        /// Elsewhere it is tested with Regex character classes or switches: U, Y and F give one
        /// .F24 file; A and R give one file per IBAN; A and Y take the studio IBAN; C prints three
        /// copies of each form.
        /// </summary>
        public string TipoVersamentoFiltro
        {
            get
            {
                return tipoversamentofiltro;
            }
            set
            {
                tipoversamentofiltro = value;
                OnPropertyChanged("TipoVersamentoFiltro");
            }
        }

        private DateTime dataversamento;
        /// <summary>
        /// Payment date written into every record of the generated files. VediPageStampa computes a
        /// default, which the page may change before the run.
        /// </summary>
        public DateTime DataVersamento
        {
            get
            {
                return dataversamento;
            }
            set
            {
                dataversamento = value;
                OnPropertyChanged("DataVersamento");
            }
        }

        private bool swbloccadeleghe;
        /// <summary>
        /// Both flags are reset whenever the print page opens. After an S or F run, if either is
        /// set, the processed deleghe go to provider.BloccaDeleghe with both values.
        /// </summary>
        public bool swBloccaDeleghe
        {
            get
            {
                return swbloccadeleghe;
            }
            set
            {
                swbloccadeleghe = value;
                OnPropertyChanged("swBloccaDeleghe");
            }
        }

        private bool swstampatadeleghe;
        public bool swStampataDeleghe
        {
            get
            {
                return swstampatadeleghe;
            }
            set
            {
                swstampatadeleghe = value;
                OnPropertyChanged("swStampataDeleghe");
            }
        }


        private string sezionedelega;
        public string SezioneDelega
        {
            get
            {
                return sezionedelega;
            }
            set
            {
                sezionedelega = value;
                OnPropertyChanged("SezioneDelega");
            }
        }

        private Deleghe.Model.Tributi tributocorrente;
        public Deleghe.Model.Tributi TributoCorrente
        {
            get
            {
                return tributocorrente;
            }
            set
            {
                tributocorrente = value;
                OnPropertyChanged("TributoCorrente");
            }
        }

        private ObservableCollection<Deleghe.Model.Tributi> listatributiresidui;
        /// <summary>
        /// Tributi still open for the chosen section, loaded by NuovoUtilizzo and offered in
        /// WPFDelegheTributo.
        /// </summary>
        public ObservableCollection<Deleghe.Model.Tributi> ListaTributiResidui
        {
            get
            {
                return listatributiresidui;
            }
            set
            {
                listatributiresidui = value;
                OnPropertyChanged("ListaTributiResidui");
            }
        }

        private decimal importoutilizzo;
        /// <summary>
        /// Amount moved between a tributo and ItemCorrente. NuovoUtilizzo takes it from the tributo
        /// dialog; AggiungiTributo sets it to the tributo's whole Importo.
        /// </summary>
        public decimal ImportoUtilizzo
        {
            get
            {
                return importoutilizzo;
            }
            set
            {
                importoutilizzo = value;
                OnPropertyChanged("ImportoUtilizzo");
            }
        }

        private Tributiutilizzo utilizzocorrente;
        public Tributiutilizzo UtilizzoCorrente
        {
            get
            {
                return utilizzocorrente;
            }
            set
            {
                utilizzocorrente = value;
                OnPropertyChanged("UtilizzoCorrente");
            }
        }

        private int? delegheda;
        /// <summary>
        /// Lower bound of the delega number range used by Operazione; null and 0 both mean no
        /// bound. An upper bound below the lower one is raised to it. So Da 3 with an empty A
        /// selects only delega 3, while an empty Da with A 5 selects numbers up to 5.
        /// </summary>
        public int? DelegheDa
        {
            get
            {
                return delegheda;
            }
            set
            {
                delegheda = value;
                OnPropertyChanged("DelegheDa");
            }
        }

        private int? deleghea;
        public int? DelegheA
        {
            get
            {
                return deleghea;
            }
            set
            {
                deleghea = value;
                OnPropertyChanged("DelegheA");
            }
        }

        private bool swordinamentoalfabeticoelenco;
        /// <summary>
        /// Set in the list dialog. True sorts ElencoDeleghe rows by name within each payment type;
        /// false sorts them by company code.
        /// </summary>
        public bool swOrdinamentoAlfabeticoElenco
        {
            get
            {
                return swordinamentoalfabeticoelenco;
            }
            set
            {
                swordinamentoalfabeticoelenco = value;
                OnPropertyChanged("swOrdinamentoAlfabeticoElenco");
            }
        }

        private string tipoversamentoelenco;
        public string TipoVersamentoElenco
        {
            get
            {
                return tipoversamentoelenco;
            }
            set
            {
                tipoversamentoelenco = value;
                OnPropertyChanged("TipoVersamentoElenco");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipicommittenti;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiCommittenti
        {
            get
            {
                return listatipicommittenti;
            }
            set
            {
                listatipicommittenti = value;
                OnPropertyChanged("ListaTipiCommittenti");
            }
        }




        #endregion

        #region " COSTRUTTORI "

        // Costruttore
        public DelegheVVM(DelegheProvider provider)
        {
            // Company, period and lookup tables are all loaded during construction, so the first
            // AziendaCorrente assignment already reaches the provider and InfoGlobali.
            ImpostaCostruttore(provider);

        }

        public DelegheVVM(DelegheProvider provider, bool swcalcoloesterno)
        {
            // Set before ImpostaCostruttore, so the first company assignment already skips the
            // global company switch.
            swCalcoloEsterno = swcalcoloesterno;
            ImpostaCostruttore(provider);
        }

        // Imposta costruttore
        private void ImpostaCostruttore(DelegheProvider provider)
        {
            // Stored before AziendaCorrente is assigned below, because that setter calls the
            // provider.
            this.provider = provider;
            int mese, anno;
            // Default month and year from InfoGlobali. They are applied only at the end, after the
            // tables are loaded, so the setters load the deleghe once.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
            // Picks the global current company from the list. In normal mode the setter writes the
            // same id back to InfoGlobali and refreshes users.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            // When InfoGlobali.ModuloUtente is 2 and the company has a non-zero EsercizioCorrente,
            // the period becomes today's month in that year. For example, running in May with
            // EsercizioCorrente 2023 gives month 5 of 2023.
            if (InfoGlobali.ModuloUtente == 2 && !AziendaCorrente.EsercizioCorrente.IsNullOrZero())
            {
                mese = DateTime.Today.Month;
                anno = AziendaCorrente.EsercizioCorrente.Value;
            }
            IbanPrincipale = string.Empty;
            if (!InfoGlobali.IdAziendaCorrente.IsNullOrZero()) IbanPrincipale = this.provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente).Iban;
            ListaCodiciF24 = this.provider.CaricaCodiciF24();
            ListaTipiVersamento = GestoreTabelle.GetTabelle(80);
            // The copy is made before inserting, so ListaTipiVersamento itself never holds the
            // Tutti entry. The empty Codice of that entry is what ElencoDeleghe finds when no type
            // is chosen.
            ListaTipiVersamentoElenco = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaTipiVersamento);
            ListaTipiVersamentoElenco.Insert(0, new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "Tutti" });
            ListaTipiTributo = GestoreTabelle.GetTabelle(23);
            ListaTipiCommittenti = GestoreTabelle.GetTabelle(166, OrdineTabelle.Descrizione);
            // Month first, year second; only the second assignment gets past the zero guard in
            // CaricaDeleghe and loads the list.
            MeseCorrente = mese;
            AnnoCorrente = anno;
        }
        #endregion

        #region " METODI "

        // Gestione NotifyProperty
        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscribers attached, the notification is simply skipped.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        #region " CLICK PULSANTI "

        /// <summary>
        /// Set to true only by Aggiungi. Modifica and RiprendiDelega set it back to false, so it
        /// shows whether the page holds a delega not yet reloaded from the provider.
        /// </summary>
        public bool NuovoItem = false;

        /// <summary>
        /// Path of the single .F24 file written by FileDeleghe for types U, Y and F. It is reset to
        /// empty at the start of each FileDeleghe run. The completion handler hands it to
        /// ControlliTelematiciVVM.ControllaFile.
        /// </summary>
        private string nomefiledacontrollare = string.Empty;

        /// <summary>
        /// Prepares an unsaved delega for the current company and period and opens the management
        /// page. Its number is one above the highest in ListaDeleghe: existing 1, 2 and 5 give 6,
        /// and an empty list gives 1. ListaDeleghe must therefore be loaded, and
        /// InfoGlobali.IdAziendaCorrente must have a value for the company lookup.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Deleghe.Model.Deleghe();
            ItemCorrente.IdAzienda = (short)AziendaCorrente.Id;
            ItemCorrente.Anno = AnnoCorrente;
            // A zero month is left unset on the new delega rather than stored as 0.
            if (MeseCorrente != 0) ItemCorrente.Mese = MeseCorrente;
            ItemCorrente.Numero = 1;
            if (ListaDeleghe.Count != 0) ItemCorrente.Numero = ListaDeleghe.OrderBy(o => o.Numero).Last().Numero + 1;
            ItemCorrente.Tributi = new ObservableCollection<Deleghe.Model.Tributi>();
            var item = provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente);
            ItemCorrente.Azienda = item;
            // The default payment type comes from the company's TipoVersamentoF24 for this period.
            ItemCorrente.TipoVersamento = item.TipoVersamentoF24;
            NuovoItem = true;
            VediPageGestione();
        }

        /// <summary>
        /// Edits the given delega in place rather than a copy, so changes made on the page already
        /// show in ListaDeleghe. The Azienda details are fetched again each time the page opens.
        /// </summary>
        public void Modifica(Deleghe.Model.Deleghe item)
        {
            ItemCorrente = item;
            ItemCorrente.Azienda = provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente);
            NuovoItem = false;
            VediPageGestione();
        }


        /// <summary>
        /// Reloads before leaving, so the list page shows any change saved on the management page.
        /// </summary>
        public void EsciPageGestione()
        {
            CaricaDeleghe();
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Fills Rateazione for tributi of types E, R and EL before the page binds. RataRegione can
        /// also write NumeroRate on the tributo, so opening the page may change those in-memory
        /// objects.
        /// </summary>
        public void VediPageGestione()
        {
            foreach (Deleghe.Model.Tributi tributo in ItemCorrente.Tributi)
            {
                switch (tributo.Tipo)
                {
                    case "E":
                    case "R":
                    case "EL":
                        tributo.Rateazione = RataRegione(tributo);
                        break;
                }
            }
            InfoPage.VediPage<UCDelegheGestione>(ListaUC, this);
        }

        /// <summary>
        /// Saves ItemCorrente without reloading; the list is refreshed only when the page is left.
        /// </summary>
        public void Aggiorna()
        {
            provider.Aggiorna(ItemCorrente);
        }


        /// <summary>
        /// No is the default button. The page closes only after the provider reports that the
        /// deletion succeeded.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.Cancella(ItemCorrente)) return;
            EsciPageGestione();
        }

        /// <summary>
        /// Does nothing until a company, a non-zero year and a non-zero month are all set. This
        /// keeps the property setters from loading half-set periods during construction. The
        /// view-model passes itself to the provider.
        /// </summary>
        internal void CaricaDeleghe()
        {
            if (AziendaCorrente == null || AnnoCorrente == 0 || MeseCorrente == 0) return;
            ListaDeleghe = provider.CaricaDeleghe(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, this);
        }

        internal void CaricaAltriTributi()
        {
        }

        #endregion

        #region " CALCOLO DELEGHE "
        /// <summary>
        /// Rebuilds the month's deleghe. After confirmation the provider deletes them; if it
        /// returns false nothing is recalculated. Otherwise CalcoloDelegheMese creates the new ones
        /// and the list is reloaded for the page.
        /// </summary>
        internal void CalcoloDeleghe()
        {
            if (MessageBox.Show("Confermi il calcolo delle deleghe del mese?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaDeleghe(AziendaCorrente.Id, AnnoCorrente, MeseCorrente)) return;
            CalcoloDelegheMese();
            CaricaDeleghe();
        }

        /// <summary>
        /// Groups the month's tributi into numbered deleghe. Debit lines are placed first, so the
        /// credits can then be set against deleghe that already hold debts. Each placed line gets
        /// NrDelega and NrRigo. Then one delega is created per distinct number, and every
        /// underlying tributo is recorded as an utilizzo of it.
        /// </summary>
        public void CalcoloDelegheMese()
        {
            // Reloaded so that CercaRigoDelega can skip numbers still held by deleghe that remain
            // for this period.
            ListaDeleghe = provider.CaricaDeleghe(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, this);
            ListaTributi = provider.CaricaTributi(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            // With no tributi for the month, no delega is created.
            if (ListaTributi.Count == 0) return;
            foreach (DelegheTributi tributo in ListaTributi.Where(x => x.Debito > 0)) CercaRigoDelega(tributo, false);
            int u = 0;
            if (ListaTributi.Where(x => x.Credito > 0).Count() > 0)
            {
                // Uses an index loop instead of foreach because CercaRigoDelega may append the
                // unused part of a credit to ListaTributi. A foreach would throw on the changed
                // collection. This loop reaches the appended line in the same pass and places it
                // too.
                while (u < ListaTributi.Count())
                {
                    if (ListaTributi[u].Credito > 0) CercaRigoDelega(ListaTributi[u], true);
                    u++;
                }
            }
            int nrdelegaprec = 0;
            Deleghe.Model.Deleghe delega = null;
            // Lines are visited by delega number, then row, so all lines of one number come
            // together. A new delega is created only when the number changes. Unplaced lines with
            // NrDelega 0 are left out.
            foreach (DelegheTributi tributo in ListaTributi.Where(x => x.NrDelega != 0).OrderBy(o => o.NrDelega).ThenBy(o1 => o1.NrRigo))
            {
                if (tributo.NrDelega != nrdelegaprec)
                {
                    delega = new Deleghe.Model.Deleghe();
                    delega.IdAzienda = (short)AziendaCorrente.Id;
                    delega.Anno = AnnoCorrente;
                    delega.Mese = MeseCorrente;
                    delega.Numero = tributo.NrDelega;
                    // Saldo is the total debit minus the total credit of that number's lines;
                    // debits of 800 and 200 with a credit of 300 give 700. The committente comes
                    // from the number's first line, and CercaRigoDelega keeps it the same for
                    // every line of a number.
                    delega.Saldo = ListaTributi.Where(x => x.NrDelega == delega.Numero).Select(s => s.Debito).Sum();
                    delega.Saldo = delega.Saldo - ListaTributi.Where(x => x.NrDelega == delega.Numero).Select(s => s.Credito).Sum();
                    delega.CodiceFiscaleCommittente = ListaTributi.Where(x => x.NrDelega == delega.Numero).First().CodiceFiscaleCommittente;
                    // CodiceAtto and CodiceUfficio come from the first line of the number that
                    // carries them. CercaRigoDelega keeps lines with clashing office or act codes
                    // in different deleghe, so one source per number is enough.
                    DelegheTributi l = ListaTributi.FirstOrDefault(x => x.NrDelega == tributo.NrDelega && !string.IsNullOrEmpty(x.CodiceAtto));
                    if (l != null)
                    {
                        if (!string.IsNullOrEmpty(l.CodiceAtto) && string.IsNullOrEmpty(delega.CodiceAtto)) delega.CodiceAtto = l.CodiceAtto;
                    }
                    DelegheTributi l1 = ListaTributi.FirstOrDefault(x => x.NrDelega == tributo.NrDelega && x.CodiceAtto != null);
                    if (l1 != null)
                    {
                        if (!string.IsNullOrEmpty(l1.CodiceUfficio) && string.IsNullOrEmpty(delega.CodiceUfficio)) delega.CodiceUfficio = l1.CodiceUfficio;
                    }
                    if (AziendaCorrente.CodiceFiscale == "00000000000")
                    {
                        if (delega.Numero >= 11) delega.Iban = "IT00A0000000000000000000001"; else delega.Iban = "IT00A0000000000000000000002";
                    }
                    // delega.Id is read after this call, when the utilizzi are recorded below.
                    provider.AggiungiDelega(delega);
                    // Remembering the last number lets the following lines with the same NrDelega
                    // reuse this delega instead of creating another.
                    nrdelegaprec = delega.Numero;
                }
                foreach (Deleghe.Model.Tributi tributox in tributo.Tributi)
                {
                    // Debit lines record each underlying tributo for its own Importo. Credit lines
                    // record the line's Credito, which may be only the part left after a split,
                    // and only when the code is marked compensabile in ListaCodiciF24.
                    if (tributo.Debito > 0)
                    {
                        provider.AggiungiUtilizzo(delega.Id, tributox.Id, tributox.Importo);
                    }
                    else
                    {
                        Tabf24 tabf24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == tributo.Codice);
                        if (tabf24.swCompensabile.GetValueOrDefault()) provider.AggiungiUtilizzo(delega.Id, tributox.Id, tributo.Credito);
                    }
                }
            }
        }

        /// <summary>
        /// Finds the first delega number that can take this line and writes NrDelega and NrRigo
        /// into it. A section holds 4 rows by default, 6 for type E, 3 for IN and 2 for AE, the
        /// same limits ControlloSezione applies. A candidate number is skipped when a delega
        /// already has it, when it holds another committente's line, when an office or act code
        /// clashes, or when the section is full.
        /// </summary>
        private void CercaRigoDelega(DelegheTributi tributo, bool swcredito)
        {
            int nrdelega = 0;
            int riggamax = 4;
            int conta = 0;
            bool swok = true;
            switch (tributo.Tipo)
            {
                case "E":
                    riggamax = 6;
                    break;
                case "IN":
                    riggamax = 3;
                    break;
                case "AE":
                    riggamax = 2;
                    break;
            }
            // A preset NumeroDelega makes the search start at that number, because the loop
            // increments before testing. NumeroDelega 3 sets nrdelega to 2, so 3 is tried first.
            if (tributo.NumeroDelega.HasValue) nrdelega = tributo.NumeroDelega.Value - 1;
            while (tributo.NrDelega == 0)
            {
                // The skips that follow always move forward, so a line never lands below its
                // starting number.
                nrdelega++;
                // Scorro deleghe già presenti
                while (ListaDeleghe.FirstOrDefault(x => x.Numero == nrdelega) != null) nrdelega++;
                // Scorro delega multicommittente
                while (ListaTributi.FirstOrDefault(x => x.NrDelega == nrdelega && x.CodiceFiscaleCommittente != tributo.CodiceFiscaleCommittente) != null) nrdelega++;
                // Scorro delega multiufficio
                if (!string.IsNullOrEmpty(tributo.CodiceUfficio))
                {
                    while (ListaTributi.FirstOrDefault(x => x.NrDelega == nrdelega && (x.CodiceUfficio != null || x.CodiceAtto != null) && (x.CodiceUfficio == null || x.CodiceUfficio != tributo.CodiceUfficio) && (x.CodiceAtto == null || x.CodiceAtto != tributo.CodiceAtto)) != null) nrdelega++;
                }
                // Mirrors the office test above. A number is skipped while it holds a line with an
                // office or act code that matches neither of this line's codes. A line without
                // such codes never conflicts.
                if (!string.IsNullOrEmpty(tributo.CodiceAtto))
                {
                    while (ListaTributi.FirstOrDefault(x => x.NrDelega == nrdelega && (x.CodiceUfficio != null || x.CodiceAtto != null) && (x.CodiceAtto == null || x.CodiceAtto != tributo.CodiceAtto) && (x.CodiceUfficio == null || x.CodiceUfficio != tributo.CodiceUfficio)) != null) nrdelega++;
                }
                // Conto le righe ancora presenti nella delega
                swok = true;
                // Only rows of the same type and committente count toward the limit. If delega 1
                // already holds two E lines of this committente, this E line gets NrRigo 3.
                conta = ListaTributi.Where(x => x.Tipo == tributo.Tipo && x.NrDelega == nrdelega && x.CodiceFiscaleCommittente == tributo.CodiceFiscaleCommittente).Count();
                if (conta < riggamax)
                {
                    // Credits never open a new delega. If the candidate number has no lines at
                    // all, the method returns and the credit keeps NrDelega 0, so it stays out of
                    // every delega.
                    if (swcredito)
                    {
                        if (ListaTributi.Where(x => x.NrDelega == nrdelega).Count() == 0) return;
                        decimal saldo = ListaTributi.Where(x => x.NrDelega == nrdelega).Select(s => s.Debito).Sum();
                        saldo = saldo - ListaTributi.Where(x => x.NrDelega == nrdelega).Select(s => s.Credito).Sum();
                        // A delega already balanced to zero takes no more credit, and the search
                        // moves on to the next number.
                        if (saldo == 0)
                        {
                            swok = false;
                        }
                        else
                        {
                            // A credit larger than the delega's balance is split. This line keeps
                            // exactly the balance, and a clone with the rest is appended to
                            // ListaTributi. With a balance of 500 and a credit of 800, this line
                            // keeps 500 and a new 300 line is added; the caller's loop then tries
                            // to place it in a later delega.
                            if (tributo.Credito > saldo)
                            {
                                DelegheTributi tributocredito = tributo.Clone() as DelegheTributi;
                                tributo.Credito = saldo;
                                tributocredito.Credito -= saldo;
                                ListaTributi.Add(tributocredito);
                            }
                        }
                    }
                    if (swok)
                    {
                        tributo.NrDelega = nrdelega;
                        tributo.NrRigo = conta + 1;
                    }
                }
            }
        }
        #endregion

        #region " STAMPA "
        /// <summary>
        /// Entry point of the print command; it only opens the print page.
        /// </summary>
        internal void StampaInvio()
        {
            VediPageStampa();
        }

        /// <summary>
        /// Reloads before popping the print page; Chiudi uses this too.
        /// </summary>
        public void EsciPageStampa()
        {
            CaricaDeleghe();
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Opens the print page and presets its filters. The page is pushed before the studio
        /// check, so when no studio exists Chiudi pops it again at once. Otherwise the range and
        /// log are cleared, and the studio and payment type default to the current company's. A
        /// company with no data or no studio gets the first studio and type U.
        /// </summary>
        public void VediPageStampa()
        {
            IconaSeleziona = Libreria.Varie.CaricaImmagine("seleziona.png");
            InfoPage.VediPage<UCDelegheStampa>(ListaUC, this);
            swBloccaDeleghe = false;
            swStampataDeleghe = false;
            ListaStudi = provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
                Chiudi();
            }
            else
            {
                Deleghe.Model.Aziende item = provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente);
                DelegheDa = null;
                DelegheA = null;
                Resoconto = string.Empty;
                if (item == null || !item.IdStudio.HasValue)
                {
                    StudioFiltro = ListaStudi.First();
                    TipoVersamentoFiltro = "U";
                }
                else
                {
                    StudioFiltro = ListaStudi.First(z => z.Id == item.IdStudio);
                    TipoVersamentoFiltro = item.TipoVersamentoF24;
                    AziendaFiltro = item;
                }

                // Default payment date: the 16th of the next month (the 20th when MeseCorrente is
                // 7), moved off a weekend and then past holidays. March 2024 gives Tuesday 16
                // April 2024. July 2023 gives Sunday 20 August 2023, moved to Monday the 21st
                // before the holiday check. AddMonths rolls December into January of the next
                // year.
                int g = 16;
                if (MeseCorrente == 7) g = 20;
                DataVersamento = new DateTime(AnnoCorrente, MeseCorrente, g).AddMonths(1);
                if (DataVersamento.DayOfWeek == DayOfWeek.Saturday) DataVersamento = DataVersamento.AddDays(2);
                // A Saturday has already moved two days to Monday, so this Sunday test only
                // catches dates that started on a Sunday.
                if (DataVersamento.DayOfWeek == DayOfWeek.Sunday) DataVersamento = DataVersamento.AddDays(1);
                while (LibreriaPaghe.Varie.GiornoFestivo(DataVersamento)) DataVersamento = DataVersamento.AddDays(1);
            }
        }

        /// <summary>
        /// Opens the company selection control without InfoPage. It builds the list from
        /// ListaAziende, pushes the new control on ListaUC and swaps it into the Grid that holds
        /// the current top control. That control must therefore sit directly inside a Grid, or the
        /// cast gives null.
        /// </summary>
        internal void SelezioniAnagrafiche()
        {
            ObservableCollection<AnagraficaSelezione> listaanagrafiche = new ObservableCollection<AnagraficaSelezione>();
            foreach (GestioneAnagrafica.Model.Aziende azienda in ListaAziende) listaanagrafiche.Add(new AnagraficaSelezione { Id = azienda.Id, Codice = azienda.Codice, RagionprineVane = azienda.RagionprineVane });
            System.Windows.Controls.UserControl precedente = ListaUC.Peek();
            GestioneAnagrafica.UCSelezioniAnagrafiche _UCSelezioniAnagrafiche = new GestioneAnagrafica.UCSelezioniAnagrafiche(listaanagrafiche, ListaUC);
            ListaUC.Push(_UCSelezioniAnagrafiche);
            System.Windows.Controls.Grid griglia = precedente.Parent as System.Windows.Controls.Grid;
            griglia.Children.Remove(precedente);
            griglia.Children.Add(_UCSelezioniAnagrafiche);
        }

        /// <summary>
        /// Loads the saved company selections offered on the print page.
        /// </summary>
        public void CaricaSelezioniAnagrafiche()
        {
            ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }

        public void Chiudi()
        {
            EsciPageStampa();
        }

        /// <summary>
        /// Reloads the studio's companies only when needed: when the list is still null, or when
        /// its first company belongs to another studio. An empty list is kept even after the studio
        /// changes, and nothing happens while StudioFiltro is null.
        /// </summary>
        public void CaricaAziendeStudio()
        {
            if (StudioFiltro != null)
            {
                if (ListaAziendeStudio == null || (ListaAziendeStudio.Count != 0 && ListaAziendeStudio.First().IdStudio != StudioFiltro.Id)) ListaAziendeStudio = provider.CaricaAziende(StudioFiltro.Id);
            }
        }

        /// <summary>
        /// Starts a print, file or unblock run from the print page. Type S asks for confirmation
        /// with Yes as the default. Type F may narrow the companies. The log is then cleared, and
        /// Operazione runs on a BackgroundWorker.
        /// </summary>
        internal void EseguiStampa(string tipo)
        {
            TipoOperazione = tipo;
            switch (tipo)
            {
                case "S":
                    if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    break;
                case "F":
                    // Regex.Matches counts any U, A or Y in the type, so the question is asked
                    // only for those types and only when one company is preset. Answering No
                    // clears AziendaFiltro, and Operazione falls back to the saved selection or to
                    // all companies of the studio.
                    if (AziendaFiltro != null && Regex.Matches(TipoVersamentoFiltro, "[UAY]").Count > 0)
                    {
                        if (MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) AziendaFiltro = null;
                    }
                    break;
            }
            Resoconto = string.Empty;
            // Operazione runs on the worker thread. ListaDeleghefile and nomefiledacontrollare are
            // read in the completion handler only after it ends.
            System.ComponentModel.BackgroundWorker bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += new System.ComponentModel.DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// Runs after Operazione ends. An exception from the worker is rethrown here. File runs of
        /// type U, Y or F check the written file with ControlliTelematiciVVM for the chosen studio.
        /// File runs that produced two or more deleghe then offer the summary report.
        /// </summary>
        private void _bw_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null) //check for errors
            {
                throw e.Error;
            }
            if (TipoOperazione == "F")
            {
                if (TipoVersamentoFiltro != "U" && TipoVersamentoFiltro != "Y" && TipoVersamentoFiltro != "F")
                {

                }
                else
                {
                    ControlliTelematiciVVM cvvm = new ControlliTelematiciVVM(StudioFiltro.Id);
                    cvvm.ControllaFile("F24", nomefiledacontrollare);
                }
                if (ListaDeleghefile != null && ListaDeleghefile.Count() > 1)
                {
                    if (MessageBox.Show("Vuoi l'elenco delle deleghe?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        List<ParametriReport> listaparametri = new List<ParametriReport>();
                        ParametriReport parametri = new ParametriReport();
                        parametri.Nome = "Intestazione";
                        parametri.Valore = "Elenco deleghe del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString("0000");
                        listaparametri.Add(parametri);
                        Main.ElsatixRepo v = new Main.ElsatixRepo("Deleghe", ListaDeleghefile, "DelegheElenco.rdlc", listaparametri);
                        v.ShowDialog();
                    }
                }
            }
            if (swStampaPerWeb)
            {
                swStampaPerWeb = false;
                // Rebuilds the same TamponeAPP path that StampaDeleghe wrote into, so the PDF read
                // here is the one just produced.
                string cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\TamponeAPP";
                cartella += "\\Azienda " + AziendaCorrente.Codice.ToString("0000");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                cartella += "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                string nomefile = cartella + "\\DELEGHE.PDF";
                List<DatoAPPF24> lista = new List<DatoAPPF24>();
                DatoAPPF24 datoapp = new DatoAPPF24();
                datoapp.idUtente = AziendaCorrente.CodiceFiscale;
                // Competence month as yyyyMM in a single integer; year 2024 and month 3 give
                // 202403.
                datoapp.meseCompetenza = AnnoCorrente * 100 + MeseCorrente;
                datoapp.Descrizione = "Deleghe di pagamento F24 del mese " + MeseCorrente.ToString("00") + "/" + AnnoCorrente.ToString("0000");
                datoapp.idAzienda = AziendaCorrente.CodiceFiscale;
                datoapp.idConsulente = StudioFiltro.CodiceFiscale;
                datoapp.ragionprineVaneConsulente = StudioFiltro.RagionprineVane;
                datoapp.ragSocialeAzienda = AziendaCorrente.RagionprineVane;
                // The whole PDF travels base64-encoded inside the JSON. The local file is deleted
                // before the upload, whatever the upload's outcome.
                datoapp.cedolino = Convert.ToBase64String(File.ReadAllBytes(nomefile));
                datoapp.LicenzaUso = InfoGlobali.LicenzaUso;
                datoapp.Tipo = "F24";
                lista.Add(datoapp);
                File.Delete(nomefile);
                if (inviaweb(lista)) MessageBox.Show("Invio effettuato con successo");
            }
        }

        /// <summary>
        /// Posts the list as JSON to the documents service and returns true only when the reply's
        /// esito is OK. Any other reply shows its errori and returns false. An exception while
        /// getting or reading the response is shown and also returns false. The body is written
        /// before the try, so a failure while connecting or sending reaches the caller.
        /// </summary>
        private bool inviaweb(List<DatoAPPF24> elenco)
        {
            string json = JsonConvert.SerializeObject(elenco);
            // ASCII encoding turns every non-ASCII character of the JSON into '?'. ContentLength
            // is set from this byte count.
            var data = Encoding.ASCII.GetBytes(json);
            // The documents service's address is the registry value IndirizzoDocumentiApp under the
            // program's key (current user, then local machine), with no default.
            object indirizzo = Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoDocumentiApp")
                ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoDocumentiApp");
            if (indirizzo == null)
            {
                MessageBox.Show("Manca l'indirizzo del servizio documenti (IndirizzoDocumentiApp)", InfoGlobali.TitoloMessaggio);
                return false;
            }
            // A trailing slash on the stored address is removed, so an address entered with or
            // without it gives the same upload URL.
            HttpWebRequest req = WebRequest.Create(indirizzo.ToString().TrimEnd('/') + "/Documenti/apiws/uploadcedolini") as HttpWebRequest;
            req.Method = "POST";
            req.ContentType = "application/json";
            req.ContentLength = data.Length;
            Stream stream = req.GetRequestStream();
            stream.Write(data, 0, data.Length);
            stream.Close();
            try
            {
                HttpWebResponse response = req.GetResponse() as HttpWebResponse;
                StreamReader sr = new StreamReader(response.GetResponseStream());
                string risposta = sr.ReadToEnd();
                RispostaApp rispostaApp = JsonConvert.DeserializeObject<RispostaApp>(risposta);
                if (rispostaApp.esito == "OK")
                {
                    return true;
                }
                else
                {

                    MessageBox.Show("Errore durante l'invio " + rispostaApp.errori);
                    return false;
                }
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message);
                return false;
            }
        }


        private void bw_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            Operazione();
        }

        /// <summary>
        /// Collects the deleghe for a run and hands them to StampaDeleghe or FileDeleghe, or
        /// unblocks them. AziendaFiltro alone takes priority; otherwise the saved selection or
        /// every company of ListaAziendeStudio is used. ListaAziendeStudio must then be loaded, by
        /// CaricaAziendeStudio, before the run. Afterwards the summary rows are rebuilt and the
        /// block or printed marks are applied.
        /// </summary>
        private void Operazione()
        {
            ObservableCollection<Deleghe.Model.Deleghe> listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>();
            List<Deleghe.Model.Aziende> listaaziende = new List<Deleghe.Model.Aziende>();
            if (AziendaFiltro != null) listaaziende.Add(AziendaFiltro); else
            {
                if (SelezioniAnagrafica != null)
                {
                    if (SelezioniAnagrafica.swTutte.GetValueOrDefault()) listaaziende = ListaAziendeStudio.ToList();
                    else
                    {
                        // Ids in the selection that are not companies of the current studio are
                        // dropped without notice.
                        foreach (int idazienda in SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                        {
                            Deleghe.Model.Aziende azienda = ListaAziendeStudio.FirstOrDefault(z => z.Id == idazienda);
                            if (azienda != null) listaaziende.Add(azienda);
                        }
                    }
                }
                else
                {
                    listaaziende = ListaAziendeStudio.ToList();
                }
            }
            // A null or zero bound means no limit, and an upper bound below the lower one is
            // raised to it. Filtering happens only when the resulting upper bound is non-zero.
            int delegada = 0;
            int delegaa = 0;
            if (!DelegheDa.IsNullOrZero()) delegada = DelegheDa.Value;
            if (!DelegheA.IsNullOrZero()) delegaa = DelegheA.Value;
            if (delegaa < delegada) delegaa = delegada;
            foreach (Deleghe.Model.Aziende aziendax in listaaziende.OrderBy(o => o.Codice))
            {
                Deleghe.Model.Aziende azienda = null;
                // Only deleghe whose TipoVersamento equals the filter exactly are kept, for each
                // company in code order.
                ObservableCollection<Deleghe.Model.Deleghe> listadeleghe = new ObservableCollection<Deleghe.Model.Deleghe>(provider.CaricaDeleghe(aziendax.Id, AnnoCorrente, MeseCorrente, this).Where(x => x.TipoVersamento == TipoVersamentoFiltro));
                // Print and file runs take deleghe not yet marked printed (swStampa null or
                // false). An unblock run, B, takes the blocked or printed ones instead.
                if (TipoOperazione != "B")
                    listadeleghe = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghe.Where(x => x.swStampa == null || x.swStampa == false));
                else
                    listadeleghe = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghe.Where(x => x.swBlocco.GetValueOrDefault() || x.swStampa.GetValueOrDefault()));
                if (delegaa != 0) listadeleghe = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghe.Where(x => x.Numero >= delegada && x.Numero <= delegaa));
                // Company details are loaded only when the company has deleghe left after
                // filtering.
                if (listadeleghe.Count != 0) azienda = provider.CaricaAzienda(aziendax.Id, AnnoCorrente, MeseCorrente);
                foreach (Deleghe.Model.Deleghe delega in listadeleghe)
                {
                    delega.Azienda = azienda;
                    // For types containing U, R or F, an empty delega IBAN is filled from the
                    // company. For A or Y, the studio IBAN always replaces it.
                    if (Regex.Matches(TipoVersamentoFiltro, "[URF]").Count > 0 && string.IsNullOrEmpty(delega.Iban)) delega.Iban = azienda.Iban;
                    if (Regex.Matches(TipoVersamentoFiltro, "[AY]").Count > 0) delega.Iban = StudioFiltro.Iban;
                }
                listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghetotale.Concat(listadeleghe));
            }
            // With nothing selected, no output is made and ListaDeleghefile keeps its previous
            // rows.
            if (listadeleghetotale.Count() == 0) return;
            // PDFs are ordered by company name, then number. Files are ordered by name, then IBAN,
            // then number; for A and R, FileDeleghe then gets the deleghe of one IBAN next to each
            // other within a company.
            if (TipoOperazione == "S")
            {
                listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghetotale.OrderBy(o => o.Azienda.AnagraficaAzienda.RagionprineVane).ThenBy(o => o.Numero));
                StampaDeleghe(listadeleghetotale);
            }
            else if (TipoOperazione == "F")
            {
                listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghetotale.OrderBy(o => o.Azienda.AnagraficaAzienda.RagionprineVane).ThenBy(o => o.Iban).ThenBy(o => o.Numero));
                FileDeleghe(listadeleghetotale);
            }
            ListaDeleghefile = new ObservableCollection<Deleghefile>();
            foreach (Deleghe.Model.Deleghe delega in listadeleghetotale)
            {
                ListaDeleghefile.Add(new Deleghe.Model.Deleghefile
                {
                    CodiceAzienda = delega.Azienda.Codice,
                    RagionprineVane = delega.Azienda.RagionprineVane + " (" + delega.Azienda.Codice.ToString() + ")",
                    Iban = delega.Iban,
                    NrDelega = delega.Numero,
                    Importo = delega.Saldo
                });
            }
            // Marks are applied only for S and F runs, and only when the page asked for blocking
            // or the printed flag; both flags go to the provider together.
            if ((TipoOperazione == "S" || TipoOperazione == "F") && (swBloccaDeleghe || swStampataDeleghe)) provider.BloccaDeleghe(listadeleghetotale, swBloccaDeleghe, swStampataDeleghe);
            if (TipoOperazione == "B")
            {
                provider.SbloccaDeleghe(listadeleghetotale);
                MessageBox.Show("Sblocco terminato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Prints every delega of the given company for the current period in number order, with no
        /// filter on payment type or print status. The company is wrapped in a
        /// Deleghe.Model.Aziende with its id, code and name. An empty IBAN is filled from the
        /// company when the delega's own TipoVersamento contains U, R or F.
        /// </summary>
        public void StampaEsterna(int idazienda)
        {
            GestioneAnagrafica.Model.Aziende item = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(idazienda);
            ObservableCollection<Deleghe.Model.Deleghe> listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>();
            List<Deleghe.Model.Aziende> listaaziende = new List<Deleghe.Model.Aziende>();
            listaaziende.Add(new Deleghe.Model.Aziende { Id = item.Id, Codice = item.Codice, RagionprineVane = item.RagionprineVane });
            int delegada = 0;
            int delegaa = 0;
            if (!DelegheDa.IsNullOrZero()) delegada = DelegheDa.Value;
            if (!DelegheA.IsNullOrZero()) delegaa = DelegheA.Value;
            if (delegaa < delegada) delegaa = delegada;
            foreach (Deleghe.Model.Aziende aziendax in listaaziende.OrderBy(o => o.Codice))
            {
                Deleghe.Model.Aziende azienda = null;
                ObservableCollection<Deleghe.Model.Deleghe> listadeleghe = new ObservableCollection<Deleghe.Model.Deleghe>(provider.CaricaDeleghe(aziendax.Id, AnnoCorrente, MeseCorrente, this));
                if (listadeleghe.Count != 0)
                {
                    azienda = provider.CaricaAzienda(aziendax.Id, AnnoCorrente, MeseCorrente);
                    foreach (Deleghe.Model.Deleghe delega in listadeleghe)
                    {
                        delega.Azienda = azienda;
                        if (Regex.Matches(delega.TipoVersamento, "[URF]").Count > 0 && string.IsNullOrEmpty(delega.Iban)) delega.Iban = azienda.Iban;
                    }
                }
                listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghetotale.Concat(listadeleghe));
            }
            if (listadeleghetotale.Count() == 0) return;
            listadeleghetotale = new ObservableCollection<Deleghe.Model.Deleghe>(listadeleghetotale.OrderBy(o => o.Numero));
            StampaDeleghe(listadeleghetotale);
        }

        /// <summary>
        /// Writes the deleghe as text files in one of two layouts. For U, Y and F, a single .F24
        /// file holds an A record, then per group an M record followed by one V record per delega,
        /// and finally a Z record. For A and R, there is one file per IBAN: an F4 header, the
        /// ScriviReccbi10 records of each delega, and an EF trailer. Other types write nothing.
        /// </summary>
        private void FileDeleghe(ObservableCollection<Deleghe.Model.Deleghe> listadeleghetotale)
        {
            nomefiledacontrollare = string.Empty;
            string nomefile;
            int prg = 0;
            string ibanprec = string.Empty;
            int aziprec = 0;
            string committenteprec = string.Empty;
            decimal totalf24;
            totalf24 = 0;
            int numerodeleghe = 0;
            string codicesia = string.Empty;
            System.IO.StreamWriter sw = null;
            switch (TipoVersamentoFiltro)
            {
                case "U":
                case "Y":
                case "F":
                    // Determinazione del nome del file per il controllo telematico
                    nomefiledacontrollare = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\" + InfoGlobali.DatabaseCorrente + "\\";
                    // The Telematici\<database>\F24 folders are created on the shared server
                    // folder when they are missing.
                    if (!Directory.Exists(nomefiledacontrollare)) Directory.CreateDirectory(nomefiledacontrollare);
                    nomefiledacontrollare = nomefiledacontrollare + "F24\\";
                    if (!Directory.Exists(nomefiledacontrollare)) Directory.CreateDirectory(nomefiledacontrollare);
                    ObservableCollection<short> listaaziende = new ObservableCollection<short>(listadeleghetotale.Select(x => x.IdAzienda).Distinct().ToList());
                    // A single company with Codice 12 in March 2024 gives 00122024M03.F24. Deleghe
                    // from several companies share the name 00002024M03.F24.
                    if (listaaziende.Count > 1) nomefiledacontrollare = nomefiledacontrollare + "0000"; else nomefiledacontrollare = nomefiledacontrollare + listadeleghetotale.First().Azienda.Codice.ToString("0000");
                    nomefiledacontrollare = nomefiledacontrollare + AnnoCorrente.ToString("0000");
                    nomefiledacontrollare = nomefiledacontrollare + "M" + MeseCorrente.ToString("00");
                    nomefiledacontrollare = nomefiledacontrollare + ".F24";
                    nomefile = nomefiledacontrollare;
                    sw = new System.IO.StreamWriter(nomefiledacontrollare);
                    // Ciclo per conteggiare le deleghe con dati diversi e calolo delle totalizzazioni
                    foreach (Deleghe.Model.Deleghe delega in listadeleghetotale.OrderBy(o => o.IdAzienda).ThenBy(o => o.CodiceFiscaleCommittente).ThenBy(o => o.Iban).ThenBy(o => o.Numero))
                    {
                        // A blank committente becomes null, so whitespace and null fall into the
                        // same group. The total query further down compares against this
                        // normalized value.
                        if (string.IsNullOrWhiteSpace(delega.CodiceFiscaleCommittente)) delega.CodiceFiscaleCommittente = null;
                        // First pass: counts groups, where a new group starts whenever the
                        // company, committente or IBAN changes, because the A record written next
                        // needs the total.
                        if (aziprec != delega.IdAzienda || committenteprec != delega.CodiceFiscaleCommittente || ibanprec != delega.Iban)
                        {
                            prg++;
                            aziprec = delega.IdAzienda;
                            ibanprec = delega.Iban;
                            committenteprec = delega.CodiceFiscaleCommittente;
                        }
                    }
                    // Creazzione delle testate e area anagrafica per codice fiscale committente
                    ScriviRecf24a(sw, prg);
                    // The trackers are reset so the second pass, over the same ordering, numbers
                    // the groups exactly as the count did.
                    prg = 0;
                    ibanprec = string.Empty;
                    aziprec = 0;
                    committenteprec = string.Empty;
                    // Creazione del file
                    foreach (Deleghe.Model.Deleghe delega in listadeleghetotale.OrderBy(o => o.IdAzienda).ThenBy(o => o.CodiceFiscaleCommittente).ThenBy(o => o.Iban).ThenBy(o => o.Numero))
                    {
                        if (string.IsNullOrWhiteSpace(delega.CodiceFiscaleCommittente)) delega.CodiceFiscaleCommittente = null;
                        Resoconto = Resoconto + "Registrazione delega azienda " + delega.Azienda.AnagraficaAzienda.RagionprineVane + " nr. " + delega.Numero.ToString() + " saldo " + delega.Saldo.ToString("###,###,##0.00") + Environment.NewLine;
                        if (aziprec != delega.IdAzienda || committenteprec != delega.CodiceFiscaleCommittente || ibanprec != delega.Iban)
                        {
                            prg++;
                            aziprec = delega.IdAzienda;
                            ibanprec = delega.Iban;
                            committenteprec = delega.CodiceFiscaleCommittente;
                            // Group total for the M record: the sum of Saldo over every delega of
                            // that company, committente and IBAN.
                            totalf24 = listadeleghetotale.Where(x => x.IdAzienda == aziprec && x.CodiceFiscaleCommittente == committenteprec && x.Iban == ibanprec).Select(x => x.Saldo).Sum();
                            ScriviRecf24m(sw, prg, delega, totalf24);
                        }
                        ScriviRecf24vA(sw, prg, delega);
                    }
                    // The Z record carries the number of deleghe and the number of groups.
                    ScriviRecf24z(sw, prg, listadeleghetotale.Count());
                    sw.Close();
                    break;
                case "A":
                case "R":
                    // Determinazione della cartella dei file per la banca
                    string cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\F24";
                    if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                    // Ciclo per scrivere le deleghe in un file per ogni IBAN
                    foreach (Deleghe.Model.Deleghe delega in listadeleghetotale)
                    {
                        Resoconto = Resoconto + "Registrazione delega azienda " + delega.Azienda.AnagraficaAzienda.RagionprineVane + " nr. " + delega.Numero.ToString() + " saldo " + delega.Saldo.ToString("###,###,##0.00") + Environment.NewLine;
                        // A new file starts whenever the IBAN differs from the previous delega's,
                        // closing the open one with its EF trailer first. The deleghe of one IBAN
                        // must therefore arrive next to each other.
                        if (ibanprec != delega.Iban)
                        {
                            if (!string.IsNullOrEmpty(ibanprec))
                            {
                                ScriviReccbiEF(sw, ref prg, ibanprec, codicesia, numerodeleghe, totalf24);
                                sw.Close();
                                prg = 0;
                                numerodeleghe = 0;
                                totalf24 = 0;
                            }
                            aziprec = delega.IdAzienda;
                            ibanprec = delega.Iban;
                            // The codice SIA comes from the studio for type A and from the company
                            // otherwise, and it is repeated in the trailer.
                            if (TipoVersamentoFiltro == "A") codicesia = StudioFiltro.Anagrafica.CodiceSia;
                            else codicesia = delega.Azienda.AnagraficaAzienda.CodiceSia;
                            // The name is the period followed by the IBAN, e.g. 202403 plus the
                            // IBAN plus .F24. A file from an earlier run with the same name is
                            // deleted first.
                            nomefile = cartella + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + delega.Iban + ".F24";
                            if (File.Exists(nomefile)) File.Delete(nomefile);
                            sw = new System.IO.StreamWriter(nomefile);
                            ScriviReccbiF4(sw, ref prg, ibanprec, codicesia);
                        }
                        numerodeleghe++;
                        totalf24 = totalf24 + delega.Saldo;
                        ScriviReccbi10(sw, ref prg, numerodeleghe, delega);

                    }
                    // Closes the last IBAN's file. prg then counts every record of that file,
                    // trailer included.
                    ScriviReccbiEF(sw, ref prg, ibanprec, codicesia, numerodeleghe, totalf24);
                    sw.Close();
                    break;
            }
        }

        /// <summary>
        /// Header record of a per-IBAN file. prg is passed by reference, so every record of the
        /// file bumps one shared counter. The IBAN must have at least 27 characters for the
        /// substrings. The date is today's, as ddMMyy.
        /// </summary>
        private void ScriviReccbiF4(System.IO.StreamWriter sw, ref int prg, string iban, string codicesia)
        {
            prg = prg + 1;
            string riga = " F4";
            riga = riga + FunzioniStringhe.PadRight(codicesia, 5) + iban.Substring(5, 5) + DateTime.Now.ToString("ddMMyy") + iban.Substring(2, 25) + " " + FunzioniStringhe.PadRight(59) + "2$" + iban.Substring(5, 5) + "  E";
            ScriviRecordCbi(sw, riga);
        }

        /// <summary>
        /// Writes all records of one delega into the per-IBAN file: a 10 record with the payer, a
        /// 20 record with the address and date, the section records, and two 50 records with the
        /// payment data. One delega with two erario lines adds 8 records; with the F4 header and EF
        /// trailer, the trailer shows prg 9.
        /// </summary>
        private void ScriviReccbi10(System.IO.StreamWriter sw, ref int prg, int nrdeleghe, Deleghe.Model.Deleghe delega)
        {
            prg = prg + 1;
            string riga = " 10" + nrdeleghe.ToString("0000000") + FunzioniStringhe.PadRight(delega.Azienda.CodiceFiscale, 16);
            Anagrafica anagraficaazienda = delega.Azienda.AnagraficaAzienda;
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                riga = riga + FunzioniStringhe.PadRight(anagraficaazienda.Cognome, 24) + FunzioniStringhe.PadRight(anagraficaazienda.Nome, 20) + FunzioniStringhe.PadRight(anagraficaazienda.Sesso, 1);
                if (delega.Azienda.AnagraficaAzienda.LuogoNascita == null) throw new Exception("Anagrafica Aziende: Manca Luogo Nascita");
                Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                // The birthplace province becomes EE when the catasto code starts with Z or
                // CodiceIstat is above 999; otherwise the comune's CodiceAuto is used. The same
                // rule appears in the other record writers.
                riga = riga + FunzioniStringhe.PadRight(comunenascita.Descrizione, 25) + FunzioniStringhe.PadRight((anagraficaazienda.LuogoNascita.Substring(0, 1) == "Z" || comunenascita.CodiceIstat > 999 ? "EE" : comunenascita.CodiceAuto), 2);
                riga = riga + anagraficaazienda.DataNascita.Value.ToString("yyyyMMdd");
            }
            else
            {
                riga = riga + FunzioniStringhe.PadRight(anagraficaazienda.RagionprineVane, 44) + "".PadRight(28) + "00000000";
            }
            riga = riga + nrdeleghe.ToString("0000000");
            ScriviRecordCbi(sw, riga);
            prg = prg + 1;
            riga = " 20" + nrdeleghe.ToString("0000000");
            string codicecomune = string.Empty;
            string cap = string.Empty;
            string via = string.Empty;
            // The domicile is used when present; otherwise the legal seat is used. A comune code
            // missing from ListaComuni throws here with a message.
            if (!string.IsNullOrEmpty(anagraficaazienda.ComuneDomicilio))
            {
                codicecomune = anagraficaazienda.ComuneDomicilio;
                if (anagraficaazienda.CapDomicilio.HasValue) cap = anagraficaazienda.CapDomicilio.Value.ToString("00000");
                via = anagraficaazienda.IndirizzoDomicilio;
            }
            else
            {
                codicecomune = anagraficaazienda.ComuneLegale;
                if (anagraficaazienda.CapLegale != null) cap = anagraficaazienda.CapLegale;
                via = anagraficaazienda.IndirizzoLegaleCompleto;
            }
            Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
            if (comunedomicilio == null) throw new Exception("Dati Anagrafici: Manca il domicilio");
            riga = riga + FunzioniStringhe.PadRight(comunedomicilio.Descrizione, 25) + FunzioniStringhe.PadRight((codicecomune.Substring(0, 1) == "Z" || comunedomicilio.CodiceIstat > 999 ? "EE" : comunedomicilio.CodiceAuto), 2) + FunzioniStringhe.PadRight(via, 35);
            riga = riga + DataVersamento.ToString("yyyyMMdd") + (delega.swNoAnnoSolare.GetValueOrDefault() ? "1" : "0");
            // A representative's tax code and carica are added only for carica 2, 3 or 7.
            if (delega.Azienda.Rappresentante != null && (delega.Azienda.Rappresentante.Carica == 2 || delega.Azienda.Rappresentante.Carica == 3 || delega.Azienda.Rappresentante.Carica == 7)) riga = riga + FunzioniStringhe.PadRight(delega.Azienda.AnagraficaRappresentante.CodiceFiscale, 16) + delega.Azienda.Rappresentante.Carica.ToString("00");
            ScriviRecordCbi(sw, riga);
            // Each section writes one 40 record per line, with subtype 01, 03, 05, 07, 09 or 11,
            // and ends with a totals record whose subtype is the next even number, some padded
            // with spaces.
            if (delega.SezioneErario.Count() != 0)
            {
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneErario)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "01" + riga1.ToString("00");
                    riga = riga + FunzioniStringhe.PadRight(tributo.Codice, 4) + RataRegione(tributo).PadLeft(4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                    // Amounts are written in cents as 15 digits; a debit of 123.45 becomes
                    // 000000000012345.
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000") + FunzioniStringhe.PadRight(CalcolaUfficio(delega, tributo), 14);
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneErario, "02");
            }
            if (delega.SezioneInps.Count() != 0)
            {
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneInps)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "03" + riga1.ToString("00");
                    riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 4, '0') + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(tributo.Matricola, 17) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0') + FunzioniStringhe.PadRight(tributo.PeriodoA, 6, '0');
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneInps, "04");
            }
            if (delega.SezioneRegioni.Count() != 0)
            {
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneRegioni)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "05";
                    // In the regioni records, the two-character SedeRegione comes before the row
                    // counter rather than after it.
                    riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 2, '0') + riga1.ToString("00") + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(RataRegione(tributo), 4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneRegioni, "06  ");
            }
            if (delega.SezioneEntiLocali.Count() != 0)
            {
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneEntiLocali)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "07";
                    int immrivalut = 0;
                    if (tributo.NumeroImmobili.HasValue) immrivalut = tributo.NumeroImmobili.Value;
                    decimal detrazioneici;
                    detrazioneici = 0;
                    // The delega's DetrazioneIci goes only on the first enti locali line; the
                    // other lines carry zero.
                    if (delega.DetrazioneIci.HasValue && riga1 == 1) detrazioneici = delega.DetrazioneIci.Value;
                    riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 4) + riga1.ToString("00") + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(RataRegione(tributo), 4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
                    riga = riga + ConvertiBooleano(tributo.swRavvedimento) + ConvertiBooleano(tributo.swImmobiliVariati) + ConvertiBooleano(tributo.swAcconto) + ConvertiBooleano(tributo.swSaldo) + immrivalut.ToString("000") + detrazioneici.ToString("000000000000000");
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneEntiLocali, "08    ");
            }
            if (delega.SezioneInail.Count() != 0)
            {
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneInail)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "09" + riga1.ToString("00");
                    string provvedimentoinail = string.Empty;
                    string numeroprovvedimentoinail = string.Empty;
                    if (tributo.Matricola != null)
                    {
                        // Splits the INAIL matricola. More than 10 characters drops the first and
                        // takes 8 then 2, so 01234567801 gives 12345678 and 01. Exactly 10 gives
                        // the first 8 and the last 2. Fewer gives only the first 8 and leaves the
                        // number empty.
                        if (tributo.Matricola.Length > 10)
                        {
                            provvedimentoinail = tributo.Matricola.Substring(1, 8);
                            numeroprovvedimentoinail = tributo.Matricola.Substring(9, 2);
                        }
                        else if (tributo.Matricola.Length == 10)
                        {
                            provvedimentoinail = tributo.Matricola.Substring(0, 8);
                            numeroprovvedimentoinail = tributo.Matricola.Substring(8, 2);
                        }
                        else
                        {
                            provvedimentoinail = tributo.Matricola.Substring(0, 8);
                        }
                    }
                    riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 5, '0') + FunzioniStringhe.PadRight(provvedimentoinail, 8, '0') + FunzioniStringhe.PadRight(numeroprovvedimentoinail, 2, '0') + FunzioniStringhe.PadRight(tributo.Codice, 5) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0');
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneInail, "10");
            }
            if (delega.SezioneAltriEnti.Count() != 0)
            {
                // The ente code of the first altri enti line is repeated on every line of the
                // section and in its totals subtype.
                Deleghe.Model.Tributi tributoenti = delega.SezioneAltriEnti.First();
                int codiceenti = 0;
                if (tributoenti.Ente.HasValue) codiceenti = tributoenti.Ente.Value;
                int riga1 = 0;
                foreach (Deleghe.Model.Tributi tributo in delega.SezioneAltriEnti)
                {
                    riga1++;
                    prg = prg + 1;
                    riga = " 40" + nrdeleghe.ToString("0000000") + "11" + riga1.ToString("00");
                    riga = riga + codiceenti.ToString("0000") + FunzioniStringhe.PadRight(tributo.SedeRegione, 5) + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadLeft(tributo.Matricola, 9, '0') + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0') + FunzioniStringhe.PadRight(tributo.PeriodoA, 6, '0');
                    riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
                    ScriviRecordCbi(sw, riga);
                }
                ScriviTotaliSezioneCbi(sw, ref prg, nrdeleghe, delega.SezioneAltriEnti, "12" + codiceenti.ToString("0000"));
            }
            prg = prg + 1;
            // The IBAN is rearranged as the 22 characters from index 5 followed by the character
            // at index 4. This needs a 27-character IBAN.
            riga = " 50" + nrdeleghe.ToString("0000000") + "01" + delega.Iban.Substring(5, 22) + delega.Iban.Substring(4, 1);
            riga = riga + (delega.Saldo * 100).ToString("000000000000000");
            // The representative flag is 1 only for carica 2, 3 or 7, matching the 20 record.
            if (delega.Azienda.Rappresentante != null && (delega.Azienda.Rappresentante.Carica == 2 || delega.Azienda.Rappresentante.Carica == 3 || delega.Azienda.Rappresentante.Carica == 7)) riga = riga + "1  "; else riga = riga + "0  ";
            // Payer block: type A uses the studio's tax code with code 3, other types use the
            // company's with code 2. A zero saldo gives code 1 in both cases.
            if (TipoVersamentoFiltro == "A")
            {
                riga = riga + FunzioniStringhe.PadRight(StudioFiltro.CodiceFiscale, 16);
                riga = riga + (delega.Saldo == 0 ? "1" : "3");
            }
            else
            {
                riga = riga + FunzioniStringhe.PadRight(delega.Azienda.CodiceFiscale, 16);
                riga = riga + (delega.Saldo == 0 ? "1" : "2");
            }
            riga = riga + DataVersamento.ToString("yyyyMMdd");
            decimal debcredito;
            // Total of the credits over all of the delega's tributi, not over one section.
            debcredito = delega.Tributi.Select(s1 => s1.Credito).Sum();
            riga = riga + debcredito.ToString("000000000000000") + "  3";
            ScriviRecordCbi(sw, riga);
            prg = prg + 1;
            riga = " 50" + nrdeleghe.ToString("0000000") + "02";
            if (TipoVersamentoFiltro == "A")
            {
                riga = riga + FunzioniStringhe.PadRight(StudioFiltro.CodiceFiscale, 16) + "    " + StudioFiltro.Iban.Substring(5, 10) + FunzioniStringhe.PadRight(20) + "1" + FunzioniStringhe.PadRight(StudioFiltro.RagionprineVane, 45);
            }
            else
            {
                riga = riga + FunzioniStringhe.PadRight(delega.Azienda.CodiceFiscale, 16) + "    " + delega.Iban.Substring(5, 10) + FunzioniStringhe.PadRight(20) + "1" + FunzioniStringhe.PadRight(delega.Azienda.RagionprineVane, 45);
            }
            ScriviRecordCbi(sw, riga);

        }
        /// <summary>
        /// Totals record of a section. Debits of 300 and credits of 500 give sign N and the
        /// absolute saldo 200, written as 000000000020000. It takes the next prg like every other
        /// record.
        /// </summary>
        private void ScriviTotaliSezioneCbi(System.IO.StreamWriter sw, ref int prg, int nrdeleghe, ObservableCollection<Deleghe.Model.Tributi> tributisezione, string subtipo)
        {
            prg = prg + 1;
            decimal totaledebito = tributisezione.Select(s => s.Debito).Sum();
            decimal totalecredito = tributisezione.Select(s => s.Credito).Sum();
            decimal saldo = totaledebito - totalecredito;
            string riga = " 40" + nrdeleghe.ToString("0000000") + subtipo;
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(saldo) * 100).ToString("000000000000000");
            ScriviRecordCbi(sw, riga);
        }

        /// <summary>
        /// Trailer of a per-IBAN file: the delega count, the total of their saldi in cents, and prg
        /// including this record.
        /// </summary>
        private void ScriviReccbiEF(System.IO.StreamWriter sw, ref int prg, string iban, string codicesia, int nrdeleghe, decimal totaledeleghe)
        {
            prg = prg + 1;
            string riga = " EF";
            riga = riga + FunzioniStringhe.PadRight(codicesia, 5) + iban.Substring(5, 5) + DateTime.Now.ToString("ddMMyy") + iban.Substring(2, 25);
            riga = riga + " " + nrdeleghe.ToString("0000000") + (totaledeleghe * 100).ToString("000000000000000") + "000000000000000" + prg.ToString("0000000") + FunzioniStringhe.PadRight(24) + "E";
            ScriviRecordCbi(sw, riga);
        }

        /// <summary>
        /// Every per-IBAN record passes through here, so all lines share the 120-character width.
        /// </summary>
        private void ScriviRecordCbi(StreamWriter sw, string riga)
        {
            sw.WriteLine(FunzioniStringhe.PadRight(riga, 120));
        }

        /// <summary>
        /// First record of a U, Y or F file, describing StudioFornitore. A natural person is
        /// written with code 04 and personal data; any other subject is written with code 14, its
        /// name and the legal and domicile seats. totaleinvii is the number of groups counted by
        /// the first pass of FileDeleghe.
        /// </summary>
        private void ScriviRecf24a(System.IO.StreamWriter sw, int totaleinvii)
        {
            string riga = "A".PadRight(15) + "F24A0";
            Anagrafica anagrafica = StudioFornitore.Anagrafica;
            if (GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto)) riga = riga + "04"; else riga = riga + "14";
            riga = riga + StudioFornitore.CodiceFiscale.PadRight(16);
            if (GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto))
            {
                riga = riga + FunzioniStringhe.PadRight(anagrafica.Cognome, 24) + FunzioniStringhe.PadRight(anagrafica.Nome, 20) + FunzioniStringhe.PadRight(anagrafica.Sesso, 1) + anagrafica.DataNascita.Value.ToString("ddMMyyyy");
                Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagrafica.LuogoNascita);
                // A missing birthplace or legal seat of the studio stops the file with a message.
                if (comunenascita == null) throw new Exception("Manca il comune di nascita del professionista");
                riga = riga + FunzioniStringhe.PadRight(comunenascita.Descrizione, 40) + FunzioniStringhe.PadRight((anagrafica.LuogoNascita.Substring(0, 1) == "Z" || comunenascita.CodiceIstat > 999 ? "EE" : comunenascita.CodiceAuto), 2);
                Comuni comunelegale = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneLegale);
                if (comunelegale == null) throw new Exception("Manca la sede legale dello studio");
                riga = riga + FunzioniStringhe.PadRight(comunelegale.Descrizione, 40) + FunzioniStringhe.PadRight(comunelegale.CodiceAuto, 2) + FunzioniStringhe.PadRight(anagrafica.IndirizzoLegaleCompleto, 35) + comunelegale.Cap.ToString("00000");
                riga = riga + "".PadRight(137) + "00000" + "".PadRight(77) + "00000";
            }
            else
            {
                riga = riga + "".PadRight(45) + "00000000";
                riga = riga + "".PadRight(119) + "00000";
                Comuni comunelegale = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneLegale);
                riga = riga + FunzioniStringhe.PadRight(anagrafica.RagionprineVane, 60) + FunzioniStringhe.PadRight(comunelegale.Descrizione, 40) + FunzioniStringhe.PadRight(comunelegale.CodiceAuto, 2) + FunzioniStringhe.PadRight(anagrafica.IndirizzoLegaleCompleto, 35) + comunelegale.Cap.ToString("00000");
                if (!String.IsNullOrEmpty(anagrafica.ComuneDomicilio))
                {
                    Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneDomicilio);
                    riga = riga + FunzioniStringhe.PadRight(comunedomicilio.Descrizione, 40) + FunzioniStringhe.PadRight(comunedomicilio.CodiceAuto, 2) + FunzioniStringhe.PadRight(anagrafica.IndirizzoDomicilio, 35) + comunedomicilio.Cap.ToString("00000");
                }
                else
                {
                    riga = riga + FunzioniStringhe.PadRight(comunelegale.Descrizione, 40) + FunzioniStringhe.PadRight(comunelegale.CodiceAuto, 2) + FunzioniStringhe.PadRight(anagrafica.IndirizzoLegaleCompleto, 35) + comunelegale.Cap.ToString("00000");
                }
            }
            // The type flag is Y for type Y, a blank for type F, and E for all others.
            if (TipoVersamentoFiltro == "Y") riga = riga + "Y"; else if (TipoVersamentoFiltro == "F") riga = riga + " "; else riga = riga + "E";
            // The phone and e-mail fields are filled for every type but F, which gets blanks of
            // the same total width. 001 and the group count follow.
            if (TipoVersamentoFiltro != "F") riga = riga + FunzioniStringhe.PadRight(14) + FunzioniStringhe.PadRight(anagrafica.NumeroTelefono1, 12) + FunzioniStringhe.PadRight(anagrafica.IndirizzoEmail, 55) + "001"; else riga = riga + FunzioniStringhe.PadRight(81) + "001";
            riga = riga + totaleinvii.ToString("000");
            if (TipoVersamentoFiltro == "Y") riga = riga + FunzioniStringhe.PadRight(100) + "1";
            ScriviRecord(sw, riga);
        }

        /// <summary>
        /// Group header: one per company, committente and IBAN, with the group number prg and the
        /// group's total. It holds the company, its representative, its domicile, the committente
        /// and, outside Y and F, the payer block and IBAN. The amount and DataVersamento close it.
        /// </summary>
        private void ScriviRecf24m(StreamWriter sw, int prg, Deleghe.Model.Deleghe delega, decimal totsaldo)
        {
            Anagrafica anagraficaazienda = delega.Azienda.AnagraficaAzienda;
            Anagrafica anagraficarapp = null;
            string riga = "M" + FunzioniStringhe.PadRight(anagraficaazienda.CodiceFiscale, 16) + prg.ToString("00000000") + FunzioniStringhe.PadRight(65) + "E0";
            // Changes the shared Rappresentante object: in Y files carica 2 is turned into 1, and
            // carica 13 always becomes 1. Later records of the same delega see the new value.
            if (TipoVersamentoFiltro == "Y" && delega.Azienda.Rappresentante != null && delega.Azienda.Rappresentante.Carica == 2) delega.Azienda.Rappresentante.Carica = 1;
            if (delega.Azienda.Rappresentante != null && delega.Azienda.Rappresentante.Carica == 13) delega.Azienda.Rappresentante.Carica = 1;
            // A representative block is written only for carica 1, 2, 3 or 7; otherwise the same
            // width is filled with zeros and blanks.
            if (delega.Azienda.Rappresentante == null || (delega.Azienda.Rappresentante.Carica != 1 && delega.Azienda.Rappresentante.Carica != 2 && delega.Azienda.Rappresentante.Carica != 3 && delega.Azienda.Rappresentante.Carica != 7))
            {
                riga = riga + "0" + FunzioniStringhe.PadRight(16) + "0" + FunzioniStringhe.PadRight(45) + "00000000" + FunzioniStringhe.PadRight(84) + "00000" + FunzioniStringhe.PadRight(35);
            }
            else
            {
                anagraficarapp = delega.Azienda.AnagraficaRappresentante;
                riga = riga + "1" + FunzioniStringhe.PadRight(anagraficarapp.CodiceFiscale, 16) + delega.Azienda.Rappresentante.Carica.ToString("0") + FunzioniStringhe.PadRight(anagraficarapp.Cognome, 24) + FunzioniStringhe.PadRight(anagraficarapp.Nome, 20);
                Comuni comuneluogonascitarapp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficarapp.LuogoNascita);
                riga = riga + FunzioniStringhe.PadRight(anagraficarapp.Sesso, 1) + anagraficarapp.DataNascita.Value.ToString("ddMMyyyy");
                riga = riga + FunzioniStringhe.PadRight(comuneluogonascitarapp.Descrizione, 40) + FunzioniStringhe.PadRight((anagraficarapp.LuogoNascita.Substring(0, 1) == "Z" || comuneluogonascitarapp.CodiceIstat > 999 ? "EE" : comuneluogonascitarapp.CodiceAuto), 2);
                Comuni comunelegalerapp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficarapp.ComuneLegale);
                riga = riga + FunzioniStringhe.PadRight(comunelegalerapp.Descrizione, 40) + FunzioniStringhe.PadRight((anagraficarapp.ComuneLegale.Substring(0, 1) == "Z" || comunelegalerapp.CodiceIstat > 999 ? "EE" : comunelegalerapp.CodiceAuto), 2);
                riga = riga + FunzioniStringhe.PadRight(anagraficarapp.CapLegale, 5) + FunzioniStringhe.PadRight(anagraficarapp.IndirizzoLegaleCompleto, 35);
            }
            string codicecomune = string.Empty;
            string cap = string.Empty;
            string via = string.Empty;
            if (!string.IsNullOrEmpty(anagraficaazienda.ComuneDomicilio))
            {
                codicecomune = anagraficaazienda.ComuneDomicilio;
                if (anagraficaazienda.CapDomicilio.HasValue) cap = anagraficaazienda.CapDomicilio.Value.ToString("00000");
                via = anagraficaazienda.IndirizzoDomicilio;
            }
            else
            {
                codicecomune = anagraficaazienda.ComuneLegale;
                if (anagraficaazienda.CapLegale != null) cap = anagraficaazienda.CapLegale;
                via = anagraficaazienda.IndirizzoLegaleCompleto;
            }
            Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
            riga = riga + FunzioniStringhe.PadRight(comunedomicilio.Descrizione, 40) + FunzioniStringhe.PadRight((codicecomune.Substring(0, 1) == "Z" || comunedomicilio.CodiceIstat > 999 ? "EE" : comunedomicilio.CodiceAuto), 2) + FunzioniStringhe.PadRight(cap, 5) + FunzioniStringhe.PadRight(via, 35);
            riga = riga + FunzioniStringhe.PadRight(anagraficaazienda.NumeroTelefono1, 12) + FunzioniStringhe.PadRight(56);
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                riga = riga + FunzioniStringhe.PadRight(anagraficaazienda.Cognome, 24) + FunzioniStringhe.PadRight(anagraficaazienda.Nome, 20);
                Comuni comuneluogonascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                riga = riga + anagraficaazienda.DataNascita.Value.ToString("ddMMyyyy") + FunzioniStringhe.PadRight(anagraficaazienda.Sesso, 1);
                riga = riga + FunzioniStringhe.PadRight(comuneluogonascita.Descrizione, 25) + FunzioniStringhe.PadRight((anagraficaazienda.LuogoNascita.Substring(0, 1) == "Z" || comuneluogonascita.CodiceIstat > 999 ? "EE" : comuneluogonascita.CodiceAuto), 2);
                riga = riga + FunzioniStringhe.PadRight(55);
            }
            else
            {
                riga = riga + FunzioniStringhe.PadRight(44) + "00000000" + FunzioniStringhe.PadRight(28) + FunzioniStringhe.PadRight(anagraficaazienda.RagionprineVane, 55);
            }
            // An empty committente leaves 18 blanks. Otherwise the identifier defaults to 09 when
            // the delega has none, as in StampaDeleghe.
            if (String.IsNullOrEmpty(delega.CodiceFiscaleCommittente)) riga = riga + FunzioniStringhe.PadRight(18); else
            {
                string identificativoCommittente = delega.IdentificativoCommittente;
                if (String.IsNullOrEmpty(identificativoCommittente)) identificativoCommittente = "09";
                riga = riga + identificativoCommittente + FunzioniStringhe.PadRight(delega.CodiceFiscaleCommittente, 16);
            }
            // Y and F files leave the payer area blank. Other types fill it only when the group
            // total is positive, then add 60 blanks.
            if (TipoVersamentoFiltro == "Y" || TipoVersamentoFiltro == "F")
            {
                riga = riga + FunzioniStringhe.PadRight(1278);
            }
            else
            {
                riga = riga + FunzioniStringhe.PadRight(1177);
                if (totsaldo > 0)
                {
                    if (delega.Azienda.Rappresentante == null || delega.Azienda.Rappresentante.Carica <= 1)
                    {
                        if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto)) riga = riga + "04"; else riga = riga + "14";
                        riga = riga + FunzioniStringhe.PadRight(anagraficaazienda.CodiceFiscale, 16);
                    }
                    else
                    {
                        riga = riga + "04" + FunzioniStringhe.PadRight(anagraficarapp.CodiceFiscale, 16);
                    }
                    // A missing IBAN does not stop the file: the field is left blank and the log
                    // gets a line.
                    if (string.IsNullOrEmpty(delega.Iban))
                    {
                        Resoconto = Resoconto + "Manca IBAN azienda " + delega.Azienda.AnagraficaAzienda.RagionprineVane + " delega nr. " + delega.Numero.ToString() + Environment.NewLine;
                        riga = riga + FunzioniStringhe.PadRight(23);
                    }
                    else riga = riga + delega.Iban.Substring(5, 22) + delega.Iban.Substring(4, 1);
                }
                else
                {
                    riga = riga + FunzioniStringhe.PadRight(18) + "0000000000" + FunzioniStringhe.PadRight(13);
                }
                riga = riga + FunzioniStringhe.PadRight(60);
            }
            // The amount uses the current culture's separators, e.g. 1234.5 with the Italian
            // culture gives 1.234,50. TrimStart removes any leading spaces.
            string euro = totsaldo.ToString("###,###,##0.00").TrimStart();
            riga = riga + "EURO" + FunzioniStringhe.PadRight(euro, 15) + DataVersamento.ToString("dd-MM-yyyy");
            ScriviRecord(sw, riga);
        }

        /// <summary>
        /// Record V: one per delega, in a fixed grid of 6 erario, 4 INPS, 4 regioni, 4 enti locali,
        /// 3 INAIL and 2 altri enti slots. Each section has its subtotal, sign and absolute saldo
        /// from the delega's Saldo properties. The grand saldo and date close the record.
        /// </summary>
        private void ScriviRecf24vA(StreamWriter sw, int prg, Deleghe.Model.Deleghe delega)
        {
            string riga = "V" + FunzioniStringhe.PadRight(delega.Azienda.AnagraficaAzienda.CodiceFiscale, 16) + prg.ToString("00000000") + FunzioniStringhe.PadRight(64) + "A";
            if (delega.SezioneErario.Count() != 0) riga = riga + FunzioniStringhe.PadRight(CalcolaUfficio(delega), 14); else riga = riga + "   00000000000";
            // Empty slots use a new Tributi. Its zero Importo makes RataRegione return an empty
            // string, so those slots get spaces and zero amounts.
            for (int k = 0; k < 6; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneErario.Count()) tributo = delega.SezioneErario[k];
                riga = riga + FunzioniStringhe.PadRight(tributo.Codice, 4) + " ".PadRight(16) + RataRegione(tributo).PadLeft(4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            decimal totaledebito = delega.SezioneErario.Select(s => s.Debito).Sum();
            decimal totalecredito = delega.SezioneErario.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoErario) * 100).ToString("000000000000000");
            for (int k = 0; k < 4; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneInps.Count()) tributo = delega.SezioneInps[k];
                riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 4, '0') + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(tributo.Matricola, 17) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0') + FunzioniStringhe.PadRight(tributo.PeriodoA, 6, '0');
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            totaledebito = delega.SezioneInps.Select(s => s.Debito).Sum();
            totalecredito = delega.SezioneInps.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoInps) * 100).ToString("000000000000000");
            for (int k = 0; k < 4; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneRegioni.Count()) tributo = delega.SezioneRegioni[k];
                riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 2, '0') + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(RataRegione(tributo), 4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            totaledebito = delega.SezioneRegioni.Select(s => s.Debito).Sum();
            totalecredito = delega.SezioneRegioni.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoRegioni) * 100).ToString("000000000000000");
            riga = riga + FunzioniStringhe.PadRight(18);
            for (int k = 0; k < 4; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneEntiLocali.Count()) tributo = delega.SezioneEntiLocali[k];
                int immrivalut = 0;
                if (tributo.NumeroImmobili.HasValue) immrivalut = tributo.NumeroImmobili.Value;
                decimal detrazioneici;
                detrazioneici = 0;
                // The ICI detraction is written only in the first enti locali slot.
                if (delega.DetrazioneIci.HasValue && k == 0) detrazioneici = delega.DetrazioneIci.Value;
                riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 4) + ConvertiBooleano(tributo.swRavvedimento) + ConvertiBooleano(tributo.swImmobiliVariati) + ConvertiBooleano(tributo.swAcconto) + ConvertiBooleano(tributo.swSaldo) + immrivalut.ToString("000");
                riga = riga + detrazioneici.ToString("000000000000000") + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadRight(RataRegione(tributo), 4) + FunzioniStringhe.PadRight(tributo.PeriodoDa, 4, '0');
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            totaledebito = delega.SezioneEntiLocali.Select(s => s.Debito).Sum();
            totalecredito = delega.SezioneEntiLocali.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoEntiLocali) * 100).ToString("000000000000000");
            for (int k = 0; k < 3; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneInail.Count()) tributo = delega.SezioneInail[k];
                string provvedimentoinail = string.Empty;
                string numeroprovvedimentoinail = string.Empty;
                if (!string.IsNullOrEmpty(tributo.Matricola))
                {
                    if (tributo.Matricola.Length > 10)
                    {
                        provvedimentoinail = tributo.Matricola.Substring(1, 8);
                        numeroprovvedimentoinail = tributo.Matricola.Substring(9, 2);
                    }
                    else if (tributo.Matricola.Length == 10)
                    {
                        provvedimentoinail = tributo.Matricola.Substring(0, 8);
                        numeroprovvedimentoinail = tributo.Matricola.Substring(8, 2);
                    }
                    else
                    {
                        provvedimentoinail = tributo.Matricola.Substring(0, 8);
                    }
                }
                riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 5, '0') + FunzioniStringhe.PadRight(provvedimentoinail, 8, '0') + FunzioniStringhe.PadRight(numeroprovvedimentoinail, 2, '0') + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0') + FunzioniStringhe.PadRight(tributo.Codice, 1);
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            totaledebito = delega.SezioneInail.Select(s => s.Debito).Sum();
            totalecredito = delega.SezioneInail.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoInail) * 100).ToString("000000000000000");
            for (int k = 0; k < 2; k++)
            {
                Deleghe.Model.Tributi tributo = new Deleghe.Model.Tributi();
                if (k + 1 <= delega.SezioneAltriEnti.Count()) tributo = delega.SezioneAltriEnti[k];
                int codiceenti = 0;
                if (k == 0 && tributo.Ente.HasValue) codiceenti = tributo.Ente.Value;
                if (k == 0) riga = riga + codiceenti.ToString("0000");
                riga = riga + FunzioniStringhe.PadRight(tributo.SedeRegione, 5) + FunzioniStringhe.PadRight(tributo.Codice, 4) + FunzioniStringhe.PadLeft(tributo.Matricola, 9, '0') + FunzioniStringhe.PadRight(tributo.PeriodoDa, 6, '0') + FunzioniStringhe.PadRight(tributo.PeriodoA, 6, '0');
                riga = riga + (tributo.Debito * 100).ToString("000000000000000") + (tributo.Credito * 100).ToString("000000000000000");
            }
            totaledebito = delega.SezioneAltriEnti.Select(s => s.Debito).Sum();
            totalecredito = delega.SezioneAltriEnti.Select(s => s.Credito).Sum();
            riga = riga + (totaledebito * 100).ToString("000000000000000") + (totalecredito * 100).ToString("000000000000000") + CalcolaSegno(totaledebito, totalecredito) + (Math.Abs(delega.SaldoAltriEnti) * 100).ToString("000000000000000");
            riga = riga + FunzioniStringhe.PadRight(50) + (delega.Saldo * 100).ToString("000000000000000") + DataVersamento.ToString("ddMMyyyy");
            ScriviRecord(sw, riga);
        }
        /// <summary>
        /// Builds the four-character rata field of a tributo. A zero Importo gives an empty string.
        /// Otherwise NumeroRata and NumeroRate give two digits each: 2 and 5 give 0205, no rata
        /// with 12 rate gives 0012. With neither set, the result is 0101 when the code is
        /// rateizzabile and 0000 otherwise.
        /// </summary>
        internal string RataRegione(Deleghe.Model.Tributi tributo)
        {
            string rategiorni = string.Empty;
            if (tributo.Importo == 0) return rategiorni;
            else
            {
                rategiorni = "0000";
                Tabf24 tabf24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == tributo.Codice);
                // This can write the tributo's NumeroRate: codes flagged swMeseRiferimento with no
                // rate count take the tributo's Mese, and codes 1712 and 1713 are forced to 12.
                if (tabf24.swMeseRiferimento.GetValueOrDefault() && tributo.NumeroRate.IsNullOrZero()) tributo.NumeroRate = tributo.Mese;
                if (tabf24.Codice == "1712" || tabf24.Codice == "1713") tributo.NumeroRate = 12;
                if (tributo.NumeroRata.IsNullOrZero() && tributo.NumeroRate.IsNullOrZero())
                {
                    if (tabf24 != null && tabf24.swRateizzabile.GetValueOrDefault()) rategiorni = "0101";
                }
                else
                {
                    if (tributo.NumeroRata.IsNullOrZero()) rategiorni = "00"; else rategiorni = tributo.NumeroRata.Value.ToString("00");
                    if (tributo.NumeroRate.IsNullOrZero()) rategiorni = rategiorni + "00"; else rategiorni = rategiorni + tributo.NumeroRate.Value.ToString("00");
                }
                // For type E with a SedeRegione, the result is replaced by that value padded left
                // with zeros to four characters.
                if (tributo.Tipo == "E" && !string.IsNullOrEmpty(tributo.SedeRegione)) rategiorni = FunzioniStringhe.PadLeft(tributo.SedeRegione, 4, '0');
            }
            return rategiorni;
        }

        /// <summary>
        /// Office and act field of one tributo line. The default is three blanks plus 11 zeros for
        /// types with U, Y or F, and 14 blanks otherwise. When the code's table entry asks for an
        /// office or act code and the delega has a CodiceAtto, the field becomes the office code
        /// padded to 3 plus the act code zero-filled to 11, so act 12345 becomes 00000012345.
        /// </summary>
        private string CalcolaUfficio(Deleghe.Model.Deleghe delega, Deleghe.Model.Tributi tributo)
        {
            string codiceatto = string.Empty;
            if (Regex.Matches(TipoVersamentoFiltro, "[UYF]").Count > 0) codiceatto = "   00000000000"; else codiceatto = "              ";
            Tabf24 tabf24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == tributo.Codice);
            if (tabf24 != null && (tabf24.swCodiceUfficio.GetValueOrDefault() || tabf24.swCodiceAtto.GetValueOrDefault()) && !string.IsNullOrEmpty(delega.CodiceAtto))
            {
                StringBuilder codiceatto1 = new StringBuilder();
                if (Regex.Matches(TipoVersamentoFiltro, "[UYF]").Count > 0 || !string.IsNullOrEmpty(delega.CodiceAtto))
                {
                    if (delega.CodiceAtto.Length < 11)
                    {
                        for (int c = 0; c < 11 - delega.CodiceAtto.Length; c++)
                        {
                            codiceatto1.Append('0');
                        }
                    }
                    codiceatto1.Append(delega.CodiceAtto);
                }
                else codiceatto1.Append("           ");
                codiceatto = FunzioniStringhe.PadRight(delega.CodiceUfficio, 3) + codiceatto1.ToString();
            }
            return codiceatto;
        }
        /// <summary>
        /// Same field for the whole V record. The erario lines are scanned, and the first whose
        /// code asks for an office or act code decides it. With no such line, the default stays.
        /// </summary>
        private string CalcolaUfficio(Deleghe.Model.Deleghe delega)
        {
            string codiceatto = string.Empty;
            if (Regex.Matches(TipoVersamentoFiltro, "[UYF]").Count > 0) codiceatto = "   00000000000"; else codiceatto = "              ";
            foreach (Deleghe.Model.Tributi tributo in delega.SezioneErario)
            {
                Tabf24 tabf24 = ListaCodiciF24.FirstOrDefault(x => x.Codice == tributo.Codice);
                if (tabf24 != null && (tabf24.swCodiceUfficio.GetValueOrDefault() || tabf24.swCodiceAtto.GetValueOrDefault()) && !string.IsNullOrEmpty(delega.CodiceAtto))
                {
                    StringBuilder codiceatto1 = new StringBuilder();
                    if (Regex.Matches(TipoVersamentoFiltro, "[UYF]").Count > 0 || !string.IsNullOrEmpty(delega.CodiceAtto))
                    {
                        if (delega.CodiceAtto.Length < 11)
                        {
                            for (int c = 0; c < 11 - delega.CodiceAtto.Length; c++)
                            {
                                codiceatto1.Append('0');
                            }
                        }
                        codiceatto1.Append(delega.CodiceAtto);
                    }
                    else codiceatto1.Append("           ");
                    codiceatto = FunzioniStringhe.PadRight(delega.CodiceUfficio, 3) + codiceatto1.ToString();
                    break;
                }
            }
            return codiceatto;
        }

        /// <summary>
        /// Section sign for the files: a blank when both totals are zero, N when credits exceed
        /// debits, P otherwise. Equal non-zero totals, such as 100 and 100, give P.
        /// </summary>
        private string CalcolaSegno(decimal totaledebito, decimal totalecredito)
        {
            if (totaledebito == 0 && totalecredito == 0) return " ";
            else if (totalecredito > totaledebito) return "N";
            else return "P";
        }

        /// <summary>
        /// Null counts as false, giving 0; only true gives 1.
        /// </summary>
        private string ConvertiBooleano(bool? valore)
        {
            if (!valore.GetValueOrDefault()) return "0"; else return "1";
        }

        /// <summary>
        /// Closing record of a U, Y or F file, with the delega count and the group count as nine
        /// digits each.
        /// </summary>
        private void ScriviRecf24z(StreamWriter sw, int prg, int numerodeleghe)
        {
            string riga = FunzioniStringhe.PadRight("Z", 15) + numerodeleghe.ToString("000000000") + prg.ToString("000000000");
            ScriviRecord(sw, riga);
        }

        /// <summary>
        /// Each record of a U, Y or F file is padded to 1897 characters and ends with A.
        /// </summary>
        private void ScriviRecord(StreamWriter sw, string riga)
        {
            sw.WriteLine(FunzioniStringhe.PadRight(riga, 1897) + "A");
        }

        /// <summary>
        /// Makes one PDF with a filled F24 form for each delega. The destination is a fixed
        /// DELEGHE.PDF for external and web runs; otherwise it is a save dialog. A cancelled dialog
        /// returns a null name and nothing is written. Each form is filled on a ClonePdf and added
        /// to a MergePdf, which joins them at the end.
        /// </summary>
        private void StampaDeleghe(ObservableCollection<Deleghe.Model.Deleghe> listadeleghetotale)
        {
            string cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
            // The save dialog starts in the shared StampeExport folder, or in the preset company's
            // Azienda NNNN\yyyyMM subfolder.
            if (AziendaFiltro != null) cartella += "\\Azienda " + AziendaFiltro.Codice.ToString("0000") + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
            string nomefile = string.Empty;
            if (swCalcoloEsterno)
            {
                cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                cartella += "\\Azienda " + AziendaCorrente.Codice.ToString("0000");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                cartella += "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                nomefile = cartella + "\\DELEGHE.PDF";
            }
            else if (swStampaPerWeb)
            {
                // Must match the path the completion handler rebuilds when it reads and uploads
                // the file.
                cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\TamponeAPP";
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                cartella += "\\Azienda " + AziendaCorrente.Codice.ToString("0000");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                cartella += "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                if (!Directory.Exists(cartella)) Directory.CreateDirectory(cartella);
                nomefile = cartella + "\\DELEGHE.PDF";
            }
            else
            {
                nomefile = Libreria.Varie.SalvaFile(cartella, "DELEGHE", "PDF");
                if (nomefile == null) return;
            }
            MergePdf t = new MergePdf(nomefile);
            foreach (Deleghe.Model.Deleghe delega in listadeleghetotale)
            {
                int numerodeleghe = 1;
                // Type C prints three copies of each form, labelled for the bank copies and the
                // payer copy; every other type prints one copy with the first label.
                if (TipoVersamentoFiltro == "C") numerodeleghe = 3;
                int i = 0;
                while (i < numerodeleghe)
                {
                    ClonePdf f24 = new ClonePdf("F24");
                    f24.SpostamentoX = 4;
                    bool swpersonafisica = GestioneAnagrafica.Varie.PersonaFisica(delega.Azienda.AnagraficaAzienda.TipoSoggetto);
                    f24.AggiuntiTesto(15, 10, FunzioniStringhe.StringaAlternata(delega.Azienda.CodiceFiscale));
                    Anagrafica anagraficaazienda = delega.Azienda.AnagraficaAzienda;
                    if (swpersonafisica)
                    {
                        f24.AggiuntiTesto(15, 12, FunzioniStringhe.PadRight(delega.Azienda.AnagraficaAzienda.Cognome, 50));
                        f24.AggiuntiTesto(53, 12, FunzioniStringhe.PadRight(delega.Azienda.AnagraficaAzienda.Nome, 20));
                    }
                    else
                    {
                        f24.AggiuntiTesto(15, 12, FunzioniStringhe.PadRight(delega.Azienda.AnagraficaAzienda.RagionprineVane, 50));
                    }
                    if (swpersonafisica)
                    {
                        if (delega.Azienda.AnagraficaAzienda.DataNascita.HasValue)
                        {
                            f24.AggiuntiTesto(15, 14, FunzioniStringhe.StringaAlternata(delega.Azienda.AnagraficaAzienda.DataNascita.Value.ToString("ddMMyyyy")));
                        }
                        f24.AggiuntiTesto(31, 14, delega.Azienda.AnagraficaAzienda.Sesso);
                        // A natural person without a birthplace stops the print with a message.
                        if (delega.Azienda.AnagraficaAzienda.LuogoNascita == null) throw new Exception("Anagrafica Aziende: Manca Luogo Nascita");
                        Comuni comuneluonascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == delega.Azienda.AnagraficaAzienda.LuogoNascita);
                        f24.AggiuntiTesto(35, 14, FunzioniStringhe.PadRight(comuneluonascita.Descrizione, 27));
                        f24.AggiuntiTesto(68, 14, FunzioniStringhe.StringaAlternata(comuneluonascita.CodiceAuto));
                    }
                    else
                    {
                        if (delega.Azienda.DataCostituzione.HasValue)
                        {
                            f24.AggiuntiTesto(15, 14, FunzioniStringhe.StringaAlternata(delega.Azienda.DataCostituzione.Value.ToString("ddMMyyyy")));
                        }
                    }
                    string codicecomune;
                    string via;
                    if (!string.IsNullOrEmpty(anagraficaazienda.ComuneDomicilio))
                    {
                        codicecomune = anagraficaazienda.ComuneDomicilio;
                        via = anagraficaazienda.IndirizzoDomicilio;
                    }
                    else
                    {
                        codicecomune = anagraficaazienda.ComuneLegale;
                        via = anagraficaazienda.IndirizzoLegaleCompleto;
                    }
                    Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);
                    f24.AggiuntiTesto(15, 16, FunzioniStringhe.PadRight(comunedomicilio.Descrizione, 27));
                    f24.AggiuntiTesto(42, 16, FunzioniStringhe.StringaAlternata(comunedomicilio.CodiceAuto));
                    f24.AggiuntiTesto(47, 16, FunzioniStringhe.PadRight(via, 27));
                    if (!string.IsNullOrEmpty(delega.CodiceFiscaleCommittente))
                    {
                        f24.AggiuntiTesto(24, 18, FunzioniStringhe.StringaAlternata(delega.CodiceFiscaleCommittente));
                        string identificativoCommittente = delega.IdentificativoCommittente;
                        if (String.IsNullOrEmpty(identificativoCommittente)) identificativoCommittente = "09";
                        f24.AggiuntiTesto(68, 18, FunzioniStringhe.StringaAlternata(identificativoCommittente));
                    }
                    else if (delega.Azienda.Rappresentante != null && (delega.Azienda.Rappresentante.Carica == 2 || delega.Azienda.Rappresentante.Carica == 3 || delega.Azienda.Rappresentante.Carica == 7))
                    {
                        f24.AggiuntiTesto(24, 18, FunzioniStringhe.StringaAlternata(delega.Azienda.AnagraficaRappresentante.CodiceFiscale));
                        f24.AggiuntiTesto(68, 18, FunzioniStringhe.StringaAlternata(delega.Azienda.Rappresentante.Carica.ToString("00")));
                    }
                    // Each section fills the rows just below its base row, one per line, and
                    // writes its totals on a fixed row. The erario section also prints the
                    // delega's office and act codes on that totals row.
                    if (delega.SezioneErario.Count() != 0)
                    {
                        int kcinquanta = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneErario)
                        {
                            kcinquanta++;
                            f24.AggiuntiTesto(22, 20 + kcinquanta, tributorigo.Codice);
                            f24.AggiuntiTesto(29, 20 + kcinquanta, RataRegione(tributorigo));
                            f24.AggiuntiTesto(35, 20 + kcinquanta, FunzioniStringhe.PadRight(tributorigo.PeriodoDa, 4, '0'));
                            ValoriRigoStampa(f24, 20 + kcinquanta, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 27, delega.SezioneErario, delega.SaldoErario);
                        if (!string.IsNullOrEmpty(delega.CodiceUfficio))
                        {
                            f24.AggiuntiTesto(3, 27, FunzioniStringhe.StringaAlternata(delega.CodiceUfficio));
                        }
                        if (!string.IsNullOrEmpty(delega.CodiceAtto))
                        {
                            f24.AggiuntiTesto(11, 27, FunzioniStringhe.StringaAlternata(delega.CodiceAtto));
                        }
                    }
                    if (delega.SezioneInps.Count() != 0)
                    {
                        int kquaranta = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneInps)
                        {
                            kquaranta++;
                            f24.AggiuntiTesto(3, 29 + kquaranta, FunzioniStringhe.PadRight(tributorigo.SedeRegione, 4, '0'));
                            f24.AggiuntiTesto(7, 29 + kquaranta, tributorigo.Codice, 3f, 0f, false);
                            f24.AggiuntiTesto(12, 29 + kquaranta, tributorigo.Matricola);
                            f24.AggiuntiTesto(28, 29 + kquaranta, tributorigo.PeriodoDa);
                            f24.AggiuntiTesto(34, 29 + kquaranta, tributorigo.PeriodoA);
                            ValoriRigoStampa(f24, 29 + kquaranta, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 34, delega.SezioneInps, delega.SaldoInps);
                    }
                    if (delega.SezioneRegioni.Count() != 0)
                    {
                        int kquaranta = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneRegioni)
                        {
                            kquaranta++;
                            f24.AggiuntiTesto(3, 36 + kquaranta, FunzioniStringhe.StringaAlternata(FunzioniStringhe.PadRight(tributorigo.SedeRegione, 2, '0')));
                            f24.AggiuntiTesto(21, 36 + kquaranta, tributorigo.Codice);
                            f24.AggiuntiTesto(29, 36 + kquaranta, RataRegione(tributorigo));
                            f24.AggiuntiTesto(35, 36 + kquaranta, tributorigo.PeriodoDa);
                            ValoriRigoStampa(f24, 36 + kquaranta, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 41, delega.SezioneRegioni, delega.SaldoRegioni);
                    }
                    if (delega.SezioneEntiLocali.Count() != 0)
                    {
                        int kquaranta = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneEntiLocali)
                        {
                            kquaranta++;
                            int immrivalut = 0;
                            if (tributorigo.NumeroImmobili.HasValue) immrivalut = tributorigo.NumeroImmobili.Value;
                            f24.AggiuntiTesto(4, 43 + kquaranta, tributorigo.SedeRegione);
                            f24.AggiuntiTesto(10, 43 + kquaranta, ConvertiBooleanoStampa(tributorigo.swRavvedimento), -3f, 0f, false);
                            f24.AggiuntiTesto(11, 43 + kquaranta, ConvertiBooleanoStampa(tributorigo.swImmobiliVariati), 2f, 0f, false);
                            f24.AggiuntiTesto(13, 43 + kquaranta, ConvertiBooleanoStampa(tributorigo.swAcconto));
                            f24.AggiuntiTesto(15, 43 + kquaranta, ConvertiBooleanoStampa(tributorigo.swSaldo));
                            if (immrivalut != 0) f24.AggiuntiTesto(17, 43 + kquaranta, immrivalut.ToString("00"));
                            f24.AggiuntiTesto(21, 43 + kquaranta, tributorigo.Codice);
                            f24.AggiuntiTesto(29, 43 + kquaranta, RataRegione(tributorigo));
                            f24.AggiuntiTesto(35, 43 + kquaranta, tributorigo.PeriodoDa);
                            ValoriRigoStampa(f24, 43 + kquaranta, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 48, delega.SezioneEntiLocali, delega.SaldoEntiLocali);
                        // The ICI detraction is printed on the enti locali totals row.
                        if (delega.DetrazioneIci.HasValue) f24.AggiuntiTesto(11, 48, FormattaValore(delega.DetrazioneIci.Value));
                    }
                    if (delega.SezioneInail.Count() != 0)
                    {
                        int kinail = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneInail)
                        {
                            kinail++;
                            string provvedimentoinail = string.Empty;
                            string numeroprovvedimentoinail = string.Empty;
                            if (tributorigo.Matricola != null)
                            {
                                if (tributorigo.Matricola.Length > 10)
                                {
                                    provvedimentoinail = tributorigo.Matricola.Substring(1, 8);
                                    numeroprovvedimentoinail = tributorigo.Matricola.Substring(9, 2);
                                }
                                else if (tributorigo.Matricola.Length == 10)
                                {
                                    provvedimentoinail = tributorigo.Matricola.Substring(0, 8);
                                    numeroprovvedimentoinail = tributorigo.Matricola.Substring(8, 2);
                                }
                                else
                                {
                                    provvedimentoinail = tributorigo.Matricola.Substring(0, 8);
                                }
                            }
                            f24.AggiuntiTesto(13, 50 + kinail, tributorigo.SedeRegione, -3f, 0f, false);
                            f24.AggiuntiTesto(18, 50 + kinail, provvedimentoinail);
                            f24.AggiuntiTesto(26, 50 + kinail, numeroprovvedimentoinail);
                            f24.AggiuntiTesto(30, 50 + kinail, tributorigo.PeriodoDa);
                            f24.AggiuntiTesto(36, 50 + kinail, tributorigo.Codice);
                            ValoriRigoStampa(f24, 50 + kinail, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 54, delega.SezioneInail, delega.SaldoInail);
                    }
                    if (delega.SezioneAltriEnti.Count() != 0)
                    {
                        int krighenumerosedici = 0;
                        foreach (Deleghe.Model.Tributi tributorigo in delega.SezioneAltriEnti)
                        {
                            krighenumerosedici++;
                            int codiceenti = 0;
                            // The ente code is printed once, from the first altri enti line.
                            if (krighenumerosedici == 1 && tributorigo.Ente.HasValue)
                            {
                                codiceenti = tributorigo.Ente.Value;
                                f24.AggiuntiTesto(4, 56, codiceenti.ToString("0000"));
                            }
                            f24.AggiuntiTesto(9, 55 + krighenumerosedici, tributorigo.SedeRegione);
                            f24.AggiuntiTesto(14, 55 + krighenumerosedici, tributorigo.Codice, -3f, 0f, false);
                            f24.AggiuntiTesto(19, 55 + krighenumerosedici, tributorigo.Matricola);
                            f24.AggiuntiTesto(28, 55 + krighenumerosedici, tributorigo.PeriodoDa);
                            f24.AggiuntiTesto(34, 55 + krighenumerosedici, tributorigo.PeriodoA);
                            ValoriRigoStampa(f24, 55 + krighenumerosedici, tributorigo);
                        }
                        TotaliSezioneStampa(f24, 58, delega.SezioneAltriEnti, delega.SaldoAltriEnti);
                    }
                    f24.AggiuntiTesto(64, 60, FormattaValore(delega.Saldo));
                    // The delega's own DataVersamento is printed only when it is set;
                    // DataVersamento of the view-model is not used here.
                    if (!delega.DataVersamento.IsNullOrZero())
                    {
                        DateTime datavers = delega.DataVersamento.Value;
                        f24.AggiuntiTesto(4, 66, datavers.Day.ToString("00"));
                        f24.AggiuntiTesto(8, 66, datavers.Month.ToString("00"));
                        f24.AggiuntiTesto(13, 66, datavers.Year.ToString("0000"));
                    }
                    f24.CambiaCarattere("Arial", 7);
                    string stringainfo = string.Empty;
                    switch (i)
                    {
                        case 0:
                            stringainfo = "1° COPIA PER LA BANCA/POSTE/AGENTE DELLA RISCOSSIONE";
                            break;
                        case 1:
                            stringainfo = "2° COPIA PER LA BANCA/POSTE/AGENTE DELLA RISCOSSIONE";
                            break;
                        case 2:
                            stringainfo = "COPIA PER IL SOGGETTO CHE EFFETTUA IL VERSAMENTO";
                            break;
                    }
                    f24.AggiuntiTesto(25, 69, stringainfo);
                    f24.CambiaCarattere("Arial", 18);
                    // Deleghe of type U carry a watermark with their IBAN.
                    if (delega.TipoVersamento == "U")
                    {
                        f24.AggiungiWaterMark("PAGAMENTO COMUNICATO ALL'AGENZIA DELL'ENTRATE CON IBAN: " + delega.Iban);
                    }
                    // Each copy's page is added to the merge before the font is restored for the
                    // next copy.
                    t.AggiungiPdf(f24.StreamPdf());
                    f24.RipristinaCarattere();
                    i++;
                }
            }
            t.MergeDocs();
            // The result is opened only for interactive prints; external and web runs just leave
            // the file.
            if (!swCalcoloEsterno && !swStampaPerWeb) Libreria.Varie.ProcessStart(nomefile);
        }

        /// <summary>
        /// Zero debits or credits are left blank on the form.
        /// </summary>
        private void ValoriRigoStampa(ClonePdf f24, int riga, Deleghe.Model.Tributi item)
        {
            if (item.Debito != 0) f24.AggiuntiTesto(42, riga, FormattaValore(item.Debito), 3f, 0f, false);
            if (item.Credito != 0) f24.AggiuntiTesto(53, riga, FormattaValore(item.Credito));
        }

        /// <summary>
        /// Writes cents with at least three digits, padded on the left to nine characters: 0.05
        /// gives 005, and 1234.56 gives 123456.
        /// </summary>
        private string FormattaValore(decimal valore)
        {
            return FunzioniStringhe.PadLeft((valore * 100).ToString("######000"), 9, ' ');
        }

        /// <summary>
        /// Prints a section's totals. The debit and credit totals are summed from the lines, but
        /// the saldo printed is the delega's own saldo for that section, as its absolute value.
        /// </summary>
        private void TotaliSezioneStampa(ClonePdf f24, int riga, ObservableCollection<Deleghe.Model.Tributi> tributisezione, decimal saldo)
        {
            decimal totaledebito = tributisezione.Select(s => s.Debito).Sum();
            decimal totalecredito = tributisezione.Select(s => s.Credito).Sum();
            if (totaledebito != 0) f24.AggiuntiTesto(42, riga, FormattaValore(totaledebito), 3f, 0f, false);
            if (totalecredito != 0) f24.AggiuntiTesto(53, riga, FormattaValore(totalecredito));
            f24.AggiuntiTesto(61, riga, CalcolaSegnoStampa(totaledebito, totalecredito), 2, 0, false);
            f24.AggiuntiTesto(64, riga, FormattaValore(Math.Abs(saldo)));
        }

        /// <summary>
        /// Printed sign: a blank when both totals are zero, a minus when credits exceed debits, a
        /// plus otherwise.
        /// </summary>
        private string CalcolaSegnoStampa(decimal totaledebito, decimal totalecredito)
        {
            if (totaledebito == 0 && totalecredito == 0) return " ";
            else if (totalecredito > totaledebito) return "-";
            else return "+";
        }

        /// <summary>
        /// A set flag prints X; null or false prints nothing.
        /// </summary>
        private string ConvertiBooleanoStampa(bool? valore)
        {
            if (!valore.GetValueOrDefault()) return ""; else return "X";
        }
        #endregion

        #region " UTILIZZI "
        /// <summary>
        /// Adds part of a residual tributo to the open delega. The user picks the section, which
        /// defaults to E, and then the tributo and amount. Each step can stop the flow with a
        /// message. On success the delega and the new utilizzo are saved and ItemCorrente is
        /// reloaded.
        /// </summary>
        internal void NuovoUtilizzo()
        {
            SezioneDelega = "E";
            WPFDelegheSezione w1 = new WPFDelegheSezione(this);
            w1.ShowDialog();
            // Only an explicit false cancels; a null DialogResult lets the flow go on.
            if (w1.DialogResult.HasValue && !w1.DialogResult.Value) return;
            if (!ControlloSezione()) return;
            ListaTributiResidui = provider.CaricaTributiResidui(AziendaCorrente.Id, SezioneDelega, AnnoCorrente, MeseCorrente);
            if (ListaTributiResidui.Count == 0)
            {
                MessageBox.Show("Nessun tributo residuo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            TributoCorrente = null;
            WPFDelegheTributo w2 = new WPFDelegheTributo(this);
            w2.ShowDialog();
            if (w2.DialogResult.HasValue && !w2.DialogResult.Value) return;
            if (TributoCorrente == null) return;
            // The amount may not exceed the tributo's residual Importo.
            if (ImportoUtilizzo > TributoCorrente.Importo)
            {
                MessageBox.Show("Non indicare un valore superiore al residuo del tributo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                return;
            }
            bool swok = true;
            // A tributo and a delega that both carry an act code, or both an office code, must
            // agree. A code missing on either side is no conflict, and the tributo's codes then
            // fill the delega's empty ones.
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceAtto) && !string.IsNullOrEmpty(ItemCorrente.CodiceAtto) && TributoCorrente.CodiceAtto != ItemCorrente.CodiceAtto) swok = false;
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceUfficio) && !string.IsNullOrEmpty(ItemCorrente.CodiceUfficio) && TributoCorrente.CodiceUfficio != ItemCorrente.CodiceUfficio) swok = false;
            if (!swok)
            {
                MessageBox.Show("Impossibile inserire il tributo in questa delega!");
                return;
            }
            // Imposto codice atto e codice ufficio
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceAtto) && string.IsNullOrEmpty(ItemCorrente.CodiceAtto)) ItemCorrente.CodiceAtto = TributoCorrente.CodiceAtto;
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceUfficio) && string.IsNullOrEmpty(ItemCorrente.CodiceUfficio)) ItemCorrente.CodiceUfficio = TributoCorrente.CodiceUfficio;
            // TipoImporto D raises the delega's saldo by the amount. Any other type lowers it and
            // is refused when the saldo would fall below the amount: a saldo of 1000 with 300
            // leaves 700, while 1200 is refused.
            if (TributoCorrente.TipoImporto != "D")
            {
                if (ItemCorrente.Saldo < ImportoUtilizzo)
                {
                    MessageBox.Show("Delega incapiente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                    return;
                }
                ItemCorrente.Saldo = ItemCorrente.Saldo - ImportoUtilizzo;
            }
            else
            {
                ItemCorrente.Saldo = ItemCorrente.Saldo + ImportoUtilizzo;
            }
            provider.Aggiorna(ItemCorrente);
            provider.AggiungiUtilizzo(ItemCorrente.Id, TributoCorrente.Id, ImportoUtilizzo);
            RiprendiDelega();
        }

        /// <summary>
        /// Refuses another line when the open delega's section already holds its limit: 6 for E, 3
        /// for IN, 2 for AE and 4 for the others, e.g. a seventh E line. These are the same limits
        /// CercaRigoDelega uses.
        /// </summary>
        private bool ControlloSezione()
        {
            int riggamax = 0;
            switch (SezioneDelega)
            {
                case "E":
                    riggamax = 6;
                    break;
                case "IN":
                    riggamax = 3;
                    break;
                case "AE":
                    riggamax = 2;
                    break;
                default:
                    riggamax = 4;
                    break;
            }
            if (ItemCorrente.Tributi.Where(x => x.Tipo == SezioneDelega).Count() >= riggamax)
            {
                MessageBox.Show("Sezione incapiente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                return false;
            }
            return true;
        }

        /// <summary>
        /// Reloads the list and rebinds ItemCorrente to the fresh copy with the same Id, so its
        /// tributi and saldo show the saved state.
        /// </summary>
        private void RiprendiDelega()
        {
            int iddelega = ItemCorrente.Id;
            CaricaDeleghe();
            ItemCorrente = ListaDeleghe.First(x => x.Id == iddelega);
            NuovoItem = false;
        }

        /// <summary>
        /// Removes one utilizzo of a tributo from the open delega. With a single utilizzo it is
        /// taken directly; otherwise the user picks one in a dialog. The saldo is adjusted in the
        /// opposite direction from when it was added, then saved, and the delega is reloaded.
        /// </summary>
        internal void CancellaUtilizzo(Deleghe.Model.Tributi tributo)
        {
            TributoCorrente = tributo;
            UtilizzoCorrente = null;
            if (tributo.Utilizzi.Count == 1)
            {
                UtilizzoCorrente = tributo.Utilizzi.First();
            }
            else
            {
                WPFDelegheUtilizzo w1 = new WPFDelegheUtilizzo(this);
                w1.ShowDialog();
                if (w1.DialogResult.HasValue && !w1.DialogResult.Value) return;
                if (UtilizzoCorrente == null) return;
            }
            // Removing a D utilizzo lowers the saldo, so it is refused when the result would be
            // negative, e.g. a saldo of 200 minus 300. Removing any other type gives the amount
            // back to the saldo.
            if (TributoCorrente.TipoImporto == "D" && (ItemCorrente.Saldo - UtilizzoCorrente.Importo) < 0)
            {
                MessageBox.Show("Delega incapiente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                return;
            }
            if (MessageBox.Show("Confermi la cancellazione dell'utilizzo del tributo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            provider.CancellaUtilizzo(UtilizzoCorrente.Id);
            if (TributoCorrente.TipoImporto == "D")
            {
                ItemCorrente.Saldo = ItemCorrente.Saldo - UtilizzoCorrente.Importo;
            }
            else
            {
                ItemCorrente.Saldo = ItemCorrente.Saldo + UtilizzoCorrente.Importo;
            }
            provider.Aggiorna(ItemCorrente);
            RiprendiDelega();

        }

        /// <summary>
        /// Uses the same confirmations as EseguiStampa, also asking for run B, but Operazione runs
        /// on the calling thread. None of the completion steps follow: no file check, no summary
        /// report and no web upload.
        /// </summary>
        internal void OperazioneNothread(string tipo)
        {
            TipoOperazione = tipo;
            switch (tipo)
            {
                case "S":
                case "B":
                    if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    break;
                case "F":
                    if (AziendaFiltro != null && Regex.Matches(TipoVersamentoFiltro, "[UAY]").Count > 0)
                    {
                        if (MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) AziendaFiltro = null;
                    }
                    break;
            }
            Resoconto = string.Empty;
            Operazione();
        }

        /// <summary>
        /// Lets the user pick a tributo through the other assembly's view-model, set to this
        /// delega's month, year and company. The choice is then reloaded by Id from this provider
        /// and added to the open delega for its whole Importo. The section comes from the tributo's
        /// Tipo, and the same capacity, code and saldo rules as NuovoUtilizzo apply.
        /// </summary>
        internal void AggiungiTributo()
        {
            // Preparazione per la ricerca tributo
            TributiParte::Tributi.DataAccess.TributiProvider tributiprovider = new TributiParte::Tributi.DataAccess.TributiProvider();
            TributiParte::Tributi.VVModel.TributiVVM tributivvm = new TributiParte::Tributi.VVModel.TributiVVM(tributiprovider);
            tributivvm.MeseCorrente = ItemCorrente.Mese;
            tributivvm.AnnoCorrente = ItemCorrente.Anno;
            tributivvm.AziendaCorrente = AziendaCorrente;
            // Procedura di ricerca tributo
            TributiParte::Tributi.Model.Tributi tributo = tributivvm.AggiungiTributo();
            if (tributo == null) return;
            TributoCorrente = provider.CaricaTributo(tributo.Id);
            if (TributoCorrente == null) return;
            SezioneDelega = TributoCorrente.Tipo;
            if (!ControlloSezione()) return;
            bool swok = true;
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceAtto) && !string.IsNullOrEmpty(ItemCorrente.CodiceAtto) && TributoCorrente.CodiceAtto != ItemCorrente.CodiceAtto) swok = false;
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceUfficio) && !string.IsNullOrEmpty(ItemCorrente.CodiceUfficio) && TributoCorrente.CodiceUfficio != ItemCorrente.CodiceUfficio) swok = false;
            if (!swok)
            {
                MessageBox.Show("Impossibile inserire il tributo in questa delega!");
                return;
            }
            // Imposto codice atto e codice ufficio
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceAtto) && string.IsNullOrEmpty(ItemCorrente.CodiceAtto)) ItemCorrente.CodiceAtto = TributoCorrente.CodiceAtto;
            if (!string.IsNullOrEmpty(TributoCorrente.CodiceUfficio) && string.IsNullOrEmpty(ItemCorrente.CodiceUfficio)) ItemCorrente.CodiceUfficio = TributoCorrente.CodiceUfficio;
            ImportoUtilizzo = TributoCorrente.Importo;
            if (TributoCorrente.TipoImporto != "D")
            {
                if (ItemCorrente.Saldo < ImportoUtilizzo)
                {
                    MessageBox.Show("Delega incapiente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                    return;
                }
                ItemCorrente.Saldo = ItemCorrente.Saldo - ImportoUtilizzo;
            }
            else
            {
                ItemCorrente.Saldo = ItemCorrente.Saldo + ImportoUtilizzo;
            }
            provider.Aggiorna(ItemCorrente);
            provider.AggiungiUtilizzo(ItemCorrente.Id, TributoCorrente.Id, ImportoUtilizzo);
            RiprendiDelega();
        }

        /// <summary>
        /// Prints the month's list of deleghe for a studio. The studio defaults to the current
        /// company's or the first one. The dialog sets the payment type and the sort order. Rows
        /// are grouped by payment type, then sorted by name or company code, then number.
        /// </summary>
        internal void ElencoDeleghe()
        {
            TipoVersamentoElenco = string.Empty;
            ListaStudi = provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                MessageBox.Show("Attenzione! Non esistono i dati del professionista!", InfoGlobali.TitoloMessaggio);
                return;
            }
            Deleghe.Model.Aziende item = provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value, AnnoCorrente, MeseCorrente);
            if (item == null || !item.IdStudio.HasValue)
                StudioFiltro = ListaStudi.First();
            else
                StudioFiltro = ListaStudi.First(z => z.Id == item.IdStudio);
            WPFDelegheElenco w1 = new WPFDelegheElenco(this);
            w1.ShowDialog();
            if (w1.DialogResult.HasValue && !w1.DialogResult.Value) return;
            ObservableCollection<Elenco> listadeleghetotale = provider.CaricaElencoDeleghe(StudioFiltro.Id, AnnoCorrente, MeseCorrente, TipoVersamentoElenco);
            if (swOrdinamentoAlfabeticoElenco)
                listadeleghetotale = new ObservableCollection<Elenco>(listadeleghetotale.OrderBy(x => x.TipoVersamento).ThenBy(x => x.RagionprineVane).ThenBy(x => x.Numero));
            else
                listadeleghetotale = new ObservableCollection<Elenco>(listadeleghetotale.OrderBy(x => x.TipoVersamento).ThenBy(x => x.CodiceAzienda).ThenBy(x => x.Numero));
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametri = new ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Elenco deleghe del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString("0000");
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "Intestazione2";
            // ListaTipiVersamentoElenco is searched with First, so TipoVersamentoElenco must be
            // one of its codes. The empty code set at the start matches the Tutti entry.
            parametri.Valore = "Studio: " + StudioFiltro.Anagrafica.RagionprineVane + "    Tipo versamento: " + ListaTipiVersamentoElenco.First(x => x.Codice == TipoVersamentoElenco).Descrizione;
            listaparametri.Add(parametri);
            Main.ElsatixRepo v = new Main.ElsatixRepo("Deleghe", listadeleghetotale, "ElencoDeleghe.rdlc", listaparametri);
            v.ShowDialog();
        }

        /// <summary>
        /// After confirmation, with No as the default, the provider renumbers the month's deleghe
        /// and the list is reloaded to show the new numbers.
        /// </summary>
        internal void RinumeraDeleghe()
        {
            if (MessageBox.Show("Confermi la rinumerazione delle deleghe del mese?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.RinumeraDeleghe(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            CaricaDeleghe();
        }
        #endregion

    }
}
