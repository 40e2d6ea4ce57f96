/*
 * Connects a WPF program to the EnoWeb portal. At construction it loads lookup tables from the
 * provider. It shows each page through InfoPage with itself as the bound context and turns page
 * actions into multipart POSTs. A Richiamo method checks module activation, resets selections
 * through ImpostaValoriDefault and opens a page. The page's actions then call ControlliDefault,
 * which picks RepartoCorrente from the ElencoReparti list built by those defaults, so the Richiamo
 * step must come first. Forms start from ImpostaLogin, movement forms get header fields and
 * tab-separated rows from ImpostaDati, and EseguiComandi posts them, leaving NumeroErrore and
 * IdMovimento for the caller to test. Downloaded spreadsheets are written to a temp file and read
 * row by row to update articles or to build stock-adjustment warehouse documents; CaricoInventario
 * builds one from a chosen local file instead.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using EnoWeb.DataAccess;
using EnoWeb.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using Main;
using System.Data;
using System.Reflection.PortableExecutable;
using System.Windows;
using System.Windows.Controls;
using System.Collections;
using System.Net.NetworkInformation;
using Controlli;
using System.Net.Http;
using System.Xml;
using System.Windows.Media.TextFormatting;
using System.Data.Common;
using System.Net;
using System.IO;
using Articoli = EnoWeb.Model.Articoli;
using Deposito = EnoWeb.Model.Deposito;
using Unitamisure = EnoWeb.Model.Unitamisure;
using Zone = EnoWeb.Model.Zone;

namespace EnoWeb.VVModel
{
    /// <summary>
    /// View model shared by every EnoWeb page: the same instance is passed to InfoPage.VediPage
    /// each time, so all pages read and write the same selections, lists and settings.
    /// </summary>
    public class EnoWebVVM : ZENRELORModel
    {
        /// <summary>
        /// Data access for the EnoWeb tables, given in the constructor; it serves the startup reads
        /// and every later lookup, save and movement update.
        /// </summary>
        EnoWebProvider provider;
        /// <summary>
        /// Stack of open pages handed to InfoPage when showing or closing a page; this class never
        /// assigns it, so its owner sets it before any page method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Backing field for swMagazzino; the constructor sets it to Visible only when module 3
        /// passes its activation check, otherwise it stays Hidden.
        /// </summary>
        private Visibility swmagazzino;
        private string tipoclassificazione;

        /// <summary>
        /// Backing field for ObviTix, the general settings record read by provider.LeggiDGH that
        /// holds the EnoWeb login, password, company id and DataLavoro.
        /// </summary>
        private Obvitix obvitix;

        /// <summary>
        /// Backing fields for the bindable selections below; each matching property setter stores
        /// the value and raises OnPropertyChanged with the property's own name.
        /// </summary>
        private int idum;
        private string codiceiva;
        private int idstruttura;
        private int idreparto;
        private DateTime datacomande;
        private int? idrettiticapositiva;
        private int? idrettiticanegativa;
        private int? iddocumentomagazzino;
        private bool? swinventarioiniziale;
        private DateTime datamovimento;
        private string numeromovimento;
        private int eserciziomovimento;
        private int? iddepositomagazzino;
        private string causaleenoweb;

        /// <summary>
        /// Department of the current action, set by ControlliDefault or CaricoInventario from
        /// ElencoReparti; its price list, deposit, reason and description feed URLs, forms and
        /// reports.
        /// </summary>
        private Reparti repartocorrente;

        private ObservableCollection<Deposito> listadepositi;
        private ObservableCollection<Gruppimerce> listagruppimerce;

        /// <summary>
        /// Variabili principali directory azienda corrente
        /// </summary>
        public Aziende AziendaCorrente { get; set; }

        /// <summary>
        /// Controls the warehouse-only parts of the pages; ImpostaValoriDefault and DownLoadListino
        /// also read it to choose and check the unit of measure for new articles.
        /// </summary>
        public Visibility swMagazzino
        {
            get
            {
                return swmagazzino;
            }

            set
            {
                swmagazzino = value;
                OnPropertyChanged("swMagazzino");
            }
        }

        /// <summary>
        /// Classification code sent as the Class query value and passed to the provider when
        /// clearing or reading department data; ImpostaValoriDefault resets it to 'v'.
        /// </summary>
        public string TipoClassificazione
        {
            get
            {
                return tipoclassificazione;
            }

            set
            {
                tipoclassificazione = value;
                OnPropertyChanged("TipoClassificazione");
            }
        }

        /// <summary>
        /// Warehouse general settings from ArchiviProvider, passed unchanged to every
        /// LibreriaMagazzino stock, price and total calculation in this class.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }

        /// <summary>
        /// Holds the EnoWeb credentials checked by ControlliDefault and sent by ImpostaLogin;
        /// AggiornaDGH saves it and ImpostaValoriDefault derives DataComande from it.
        /// </summary>
        public Obvitix ObviTix
        {
            get
            {
                return obvitix;
            }

            set
            {
                obvitix = value;
                OnPropertyChanged("ObviTix");
            }
        }

        /// <summary>
        /// Error code of the last EseguiComandi call: empty on success, the portal's own code, or
        /// 999, 998 and 997 for local failures; callers test it right after posting.
        /// </summary>
        public string NumeroErrore { get; set; }
        /// <summary>
        /// Movement id taken from the reply's testata/idMovimento element; reset to 0 before each
        /// post, then stored on sent charges or movements by the send methods.
        /// </summary>
        public int IdMovimento { get; set; }
        public int Progressivo { get; set; }
        /// <summary>
        /// Unit of measure given only to articles that DownLoadListino creates; chosen in
        /// ImpostaValoriDefault from the default unit or, without the warehouse module, the PZ
        /// unit.
        /// </summary>
        public int IdUM
        {
            get
            {
                return idum;
            }

            set
            {
                idum = value;
                OnPropertyChanged("IdUM");
            }
        }

        /// <summary>
        /// VAT code given only to newly created articles; ImpostaValoriDefault sets it to '10' and
        /// DownLoadListino refuses to run while it is empty.
        /// </summary>
        public string CodiceIVA
        {
            get
            {
                return codiceiva;
            }

            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIVA");
            }
        }

        /// <summary>
        /// Hotel structure id passed to provider.AggiornaArticolo for each imported article;
        /// ImpostaValoriDefault sets it to the current company's first structure.
        /// </summary>
        public int IdStruttura
        {
            get
            {
                return idstruttura;
            }

            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }

        /// <summary>
        /// Selected department id; 0 means none chosen and stops every EnoWeb action in
        /// ControlliDefault and the inventory load in CaricoInventario.
        /// </summary>
        public int IdReparto
        {
            get
            {
                return idreparto;
            }

            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public Reparti RepartoCorrente
        {
            get
            {
                return repartocorrente;
            }

            set
            {
                repartocorrente = value;
                OnPropertyChanged("RepartoCorrente");
            }
        }

        /// <summary>
        /// Date the order charges are read for; it is also the document, delivery and stock
        /// calculation date for adjustment and inventory documents.
        /// </summary>
        public DateTime DataComande
        {
            get
            {
                return datacomande;
            }

            set
            {
                datacomande = value;
                OnPropertyChanged("DataComande");
            }
        }

        /// <summary>
        /// Warehouse document for loading stock: positive adjustments in DownloadGiacenze and the
        /// whole file in CaricoInventario; both refuse to run while it is null or zero.
        /// </summary>
        public int? IdRettiticaPositiva
        {
            get
            {
                return idrettiticapositiva;
            }

            set
            {
                idrettiticapositiva = value;
                OnPropertyChanged("IdRettiticaPositiva");
            }
        }

        /// <summary>
        /// Warehouse document for negative adjustments; DownloadGiacenze requires it even when no
        /// article ends up with a negative difference.
        /// </summary>
        public int? IdRettiticaNegativa
        {
            get
            {
                return idrettiticanegativa;
            }

            set
            {
                idrettiticanegativa = value;
                OnPropertyChanged("IdRettiticaNegativa");
            }
        }

        /// <summary>
        /// Document filter for sending or cancelling warehouse movements; when null or zero the
        /// exercise and deposit are required instead of date and number.
        /// </summary>
        public int? IdDocumentoMagazzino
        {
            get
            {
                return iddocumentomagazzino;
            }

            set
            {
                iddocumentomagazzino = value;
                OnPropertyChanged("IdDocumentoMagazzino");
            }
        }

        public bool? swInventarioIniziale
        {
            get
            {
                return swinventarioiniziale;
            }

            set
            {
                swinventarioiniziale = value;
                OnPropertyChanged("swInventarioIniziale");
            }
        }

        /// <summary>
        /// Date of the warehouse document to send or cancel; passed to provider.LeggiMovimenti and
        /// sent as the EnoWeb document date.
        /// </summary>
        public DateTime DataMovimento
        {
            get
            {
                return datamovimento;
            }

            set
            {
                datamovimento = value;
                OnPropertyChanged("DataMovimento");
            }
        }

        /// <summary>
        /// Number of the warehouse document; required together with DataMovimento whenever a
        /// document is selected.
        /// </summary>
        public string NumeroMovimento
        {
            get
            {
                return numeromovimento;
            }

            set
            {
                numeromovimento = value;
                OnPropertyChanged("NumeroMovimento");
            }
        }

        /// <summary>
        /// Exercise required when no document is selected; MovimentiMagazzino starts it at the
        /// current year.
        /// </summary>
        public int EsercizioMovimento
        {
            get
            {
                return eserciziomovimento;
            }

            set
            {
                eserciziomovimento = value;
                OnPropertyChanged("EsercizioMovimento");
            }
        }

        /// <summary>
        /// Deposit required when no document is selected; MovimentiMagazzino resets it to null each
        /// time the page opens.
        /// </summary>
        public int? IdDepositoMagazzino
        {
            get
            {
                return iddepositomagazzino;
            }

            set
            {
                iddepositomagazzino = value;
                OnPropertyChanged("IdDepositoMagazzino");
            }
        }

        /// <summary>
        /// EnoWeb reason code sent as idCausale for warehouse movements; with '10' or '19'
        /// ImpostaDati adds each row's load price.
        /// </summary>
        public string CausaleEnoweb
        {
            get
            {
                return causaleenoweb;
            }

            set
            {
                causaleenoweb = value;
                OnPropertyChanged("CausaleEnoweb");
            }
        }

        /// <summary>
        /// Lista di classificazioni
        /// </summary>
        public ObservableCollection<Tabelle> ListaClassificazioni { get; set; }

        /// <summary>
        /// Lista delle causali ENOWEB
        /// </summary>
        public ObservableCollection<Tabelle> ListaCausaliEnoWeb { get; set; }

        /// <summary>
        /// Lista delle causali di vendita ENOWEB
        /// </summary>
        public ObservableCollection<Tabelle> ListaCausaliVenditaEnoWeb { get; set; }

        /// <summary>
        /// Deposits from the provider; a department's EnowebIdDeposito is matched against them to
        /// find the local deposit id, and AggiornaDepositi saves the whole list.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositi
        {
            get
            {
                return listadepositi;
            }
            set
            {
                listadepositi = value;
                OnPropertyChanged("ListaDepositi");
            }
        }

        /// <summary>
        /// Goods groups matched by EnowebIdCategoria against column J of the downloaded list; a row
        /// whose category has no match stops the import.
        /// </summary>
        public ObservableCollection<Gruppimerce> ListaGruppiMerce
        {
            get
            {
                return listagruppimerce;
            }
            set
            {
                listagruppimerce = value;
                OnPropertyChanged("ListaGruppiMerce");
            }
        }

        /// <summary>
        /// Lista dei reparti
        /// </summary>
        public ObservableCollection<Reparti> ListaReparti { get; set; }

        /// <summary>
        /// Elenco reparti
        /// </summary>
        public ObservableCollection<Reparti> ElencoReparti { get; set; }

        /// <summary>
        /// Lista delle UM
        /// </summary>
        public ObservableCollection<Unitamisure> ListaUM { get; set; }

        /// <summary>
        /// Lista Codice Iva
        /// </summary>
        public ObservableCollection<Codiciiva> ListaCodiva { get; set; }

        /// <summary>
        /// Lista Strutture ricettive
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStruttureRicettive { get; set; }

        /// <summary>
        /// Lista Documenti
        /// </summary>
        public ObservableCollection<Documentimagazzino> ListaDocumenti { get; set; }

        /// <summary>
        /// Lista Zone
        /// </summary>
        public ObservableCollection<Zone> ListaZone { get; set; }

        /// <summary>
        /// Address of the EnoWeb portal: the registry value IndirizzoEnoweb under the program's key
        /// (current user, then local machine), else the portal's own address.
        /// </summary>
        public string IndirizzoEnoweb { get; set; }

        /// <summary>
        /// Fills the fixed lookup lists, reads every provider table, the current company, warehouse
        /// settings and ObviTix, then resolves the portal address and module visibility.
        /// InfoGlobali.IdAziendaCorrente must have a value, since .Value is read here.
        /// </summary>
        public EnoWebVVM(EnoWebProvider provider)
        {
            this.provider = provider;

            #region Classificazione Documenti PDV 
            //Classificazione documenti 
            //Per ogni articolo viene specificata una classificazione che è eliminabile (funziona come una categoria)
            ListaClassificazioni = new ObservableCollection<Tabelle>();

            // Each fixed list begins with an empty Tabelle, so its first entry carries neither
            // code nor description.
            ListaClassificazioni.Add(new Tabelle());
            // Codice is the letter used as TipoClassificazione for the portal query and the
            // provider calls; ImpostaValoriDefault selects 'v'.
            ListaClassificazioni.Add(new Tabelle { Codice = "v", Descrizione = "Vini" });
            ListaClassificazioni.Add(new Tabelle { Codice = "b", Descrizione = "Birre" });
            ListaClassificazioni.Add(new Tabelle { Codice = "d", Descrizione = "Distillati" });
            ListaClassificazioni.Add(new Tabelle { Codice = "a", Descrizione = "Acque" });
            ListaClassificazioni.Add(new Tabelle { Codice = "z", Descrizione = "Altre bevande" });

            #endregion

            #region Causali  ENOWEB 
            ListaCausaliEnoWeb = new ObservableCollection<Tabelle>();

            ListaCausaliEnoWeb.Add(new Tabelle());
            // Codice holds the EnoWeb reason number as text; CausaleEnoweb binds to it and
            // ImpostaDati sends it unchanged as idCausale.
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "10", Descrizione = "Bolla di acquisto" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "11", Descrizione = "Campione omaggio" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "17", Descrizione = "Reso da vendita" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "18", Descrizione = "Rettifica positiva" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "19", Descrizione = "Inventario iniziale" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "20", Descrizione = "Scarico bottiglia" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "21", Descrizione = "Scarico mescita" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "22", Descrizione = "Consumo direzione" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "23", Descrizione = "Articolo difettoso" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "24", Descrizione = "Articolo rotto" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "25", Descrizione = "Articolo rubato" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "26", Descrizione = "Asporto" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "27", Descrizione = "Aperitivi" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "28", Descrizione = "Rettifica negativa" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "29", Descrizione = "Eventi" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "30", Descrizione = "Trasferimento interno" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "31", Descrizione = "Autoconsumo" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "32", Descrizione = "Omaggio a clienti" });
            ListaCausaliEnoWeb.Add(new Tabelle { Codice = "52", Descrizione = "Consumo cucina" });
            #endregion

            #region Causali vendite ENOWEB 
            //SOLO DDT
            ListaCausaliVenditaEnoWeb = new ObservableCollection<Tabelle>();

            // Unlike the other fixed lists, these entries set Id rather than Codice, reusing the
            // same reason numbers as the full list.
            ListaCausaliVenditaEnoWeb.Add(new Tabelle());
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 20, Descrizione = "Scarico bottiglia" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 21, Descrizione = "Scarico mescita" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 22, Descrizione = "Consumo direzione" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 23, Descrizione = "Articolo difettoso" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 29, Descrizione = "Eventi" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 32, Descrizione = "Omaggio a clienti" });
            ListaCausaliVenditaEnoWeb.Add(new Tabelle { Id = 52, Descrizione = "Consumo cucina" });

            #endregion

            // Each table is read once here; the pages edit these same collections and the Aggiorna
            // methods send them back, so nothing is reloaded afterwards.
            ListaDepositi = provider.LeggiDepositi();
            ListaGruppiMerce = provider.LeggiGrumer();
            ListaReparti = provider.LeggiReparti();
            ListaUM = provider.LeggiUM();
            ListaCodiva = provider.LeggiCodiva();
            ListaStruttureRicettive = provider.LeggiStrutture();
            ListaZone = provider.LeggiZone();

            // Company record used for the numbering key in AggiornaNumeroDocumento and for the
            // name and address parameters of both reports.
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();

            // Loaded before any page opens, because ImpostaValoriDefault and ControlliDefault read
            // its fields without a null check.
            ObviTix = provider.LeggiDGH();
            // TrimEnd removes trailing slashes, so appending paths that begin with '/' yields
            // exactly one slash at the join.
            IndirizzoEnoweb = (Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoEnoweb")
                ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoEnoweb")
                ?? "https://app.enoweb.com").ToString().TrimEnd('/');

            //Documenti Magazzino
            ListaDocumenti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();

            //Abilito modulo magazzino il controllo di chiamata modulo non serve
            swMagazzino = Visibility.Hidden;
            // Module 3 is checked here without a date and only decides visibility; ctrAttivazione
            // checks it again against today before a page opens.
            if (Varie.controlloattivazionemodulo(3))
                swMagazzino = Visibility.Visible;
        }

        /// <summary>
        /// Closes the top page through InfoPage using the shared stack; each Aggiorna method calls
        /// it right after its save.
        /// </summary>
        internal void ChiudiPagina()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Controllo attivazione modulo rest
        /// </summary>
        /// <returns></returns>
        internal bool ctrAttivazione()
        {
            // Guard used by the Richiamo methods: an expired module shows a message and returns
            // false, so the page is not opened and defaults are not reset.
            if (Varie.controlloattivazionemodulo(3, DateTime.Now.Date) == false)
            {
                MessageBox.Show("Modulo scaduto ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return false;
            }
            return true;
        }

        #region DG HOTEL
        /// <summary>
        /// Richiamo Pagina ObviTix
        /// </summary>
        public void RichiamoDGH()
        {
            // Shows the general settings page bound to this instance; AggiornaDGH later saves the
            // edited ObviTix and closes it.
            InfoPage.VediPage<UCEnoWebDGH>(ListaUC, this);
        }

        /// <summary>
        /// Aggiorna DG hotel
        /// </summary>
        public void AggiornaDGH()
        {
            // The save runs before closing, so the page is dismissed only after the provider call
            // has returned.
            provider.AggiornaDGH(ObviTix);
            ChiudiPagina();
        }
        #endregion

        #region  Depositi

        /// <summary>
        /// Richiamo depositi
        /// </summary>
        public void RichiamoDepositi()
        {
            // Shows the deposits page, whose edits land directly in ListaDepositi for
            // AggiornaDepositi to send.
            InfoPage.VediPage<UCEnoWebDepositi>(ListaUC, this);
        }

        /// <summary>
        /// Aggiorna depositi
        /// </summary>
        public void AggiornaDepositi()
        {
            // Sends the whole deposits list to the provider, then closes the page.
            provider.AggiornaDepositi(ListaDepositi);
            ChiudiPagina();
        }
        #endregion
        #region  Reparti

        /// <summary>
        /// Richiamo reparti
        /// </summary>
        public void RichiamoReparti()
        {
            // Shows the departments page over ListaReparti; the filtered ElencoReparti is rebuilt
            // from it only by ImpostaValoriDefault.
            InfoPage.VediPage<UCEnoWebReparti>(ListaUC, this);
        }
        /// <summary>
        /// Aggiorna reparti
        /// </summary>
        public void AggiornaReparti()
        {
            // Saves every department; ElencoReparti reflects the changes only after a Richiamo
            // method runs ImpostaValoriDefault again.
            provider.AggiornaReparti(ListaReparti);
            ChiudiPagina();
        }
        #endregion

        #region  Gruppi merceologici

        /// <summary>
        /// Richiamo gruppi
        /// </summary>
        public void RichiamoGrumer()
        {
            // Shows the goods groups page, where local groups are linked to EnoWeb categories and
            // glass groups.
            InfoPage.VediPage<UCEnoWebGruppiMerceologici>(ListaUC, this);
        }
        /// <summary>
        /// Aggiorna gruppi
        /// </summary>
        public void AggiornaGruMer()
        {
            // Saves every goods group, then closes the page.
            provider.AggiornaGruppi(ListaGruppiMerce);
            ChiudiPagina();
        }
        #endregion

        #region Articoli 

        /// <summary>
        /// Richiamo articoli
        /// </summary>
        public void RichiamoArticoli()
        {
            // Returns before defaults are reset when the module has expired, leaving the current
            // selections untouched.
            if (ctrAttivazione() == false)
                return;

            //Valori default

            ImpostaValoriDefault();

            // Opened after the defaults so the page starts with classification, VAT code, unit
            // and, when only one exists, department already set.
            InfoPage.VediPage<UCEnoWebArticoli>(ListaUC, this);
        }

        /// <summary>
        /// Download listino articoli
        /// </summary>
        public void DownLoadListino()
        {
            //Controllo dati generali
            bool swok = ControlliDefault();
            // ControlliDefault also assigns RepartoCorrente, which the URL and deposit lookup
            // below depend on.
            if (swok == false)
                return;

            // A unit is required only with the warehouse module on; with it off
            // ImpostaValoriDefault has already forced the PZ unit.
            if (FunzioniNumeriche.IsNullOrZero(IdUM) == true && swMagazzino == Visibility.Visible)
            {
                MessageBox.Show("Sceglire una UM per inserimento nuovo articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // The VAT code is checked before any download even though only newly created articles
            // receive it.
            if (String.IsNullOrEmpty(CodiceIVA))
            {
                MessageBox.Show("Scegliere un codice IVA ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // The department's EnowebIdListino becomes the last path segment, before the query
            // string is appended.
            string url = IndirizzoEnoweb + "/pub/downcassa/it/" + RepartoCorrente.EnowebIdListino.ToString();
            // TipoClassificazione selects the product class the portal returns; the other two
            // query values are fixed.
            url = url + "?Class=" + TipoClassificazione;
            //arrivo  'N' solo diponibili - 'A' solo non disponibili - 'a' elimina non disponibili fornitore - '' tutte
            url = url + "&Articoli=" + "bc"; //spedisce solo listini di vendita
            url = url + "&conGiacenza=" + "N";  //spedisce solo prodotti disponibili 

            // The download posts only the three login fields; no movement data is attached.
            MultipartFormDataContent form = ImpostaLogin();
            XmlDocument xDoc = new XmlDocument();

            // EseguiComandi clears NumeroErrore first, so an empty value right after means this
            // particular call succeeded.
            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                int lung = 0;
                // GetTempFileName creates an empty .tmp file; the .xls name derived from it is a
                // separate path, which FileMode.CreateNew below requires not to exist yet.
                string strfile = System.IO.Path.GetTempFileName().Replace(".tmp", ".xls");

                // Walks risposta, then contenuto; the CDATA child of contenuto carries the
                // spreadsheet as base64 text.
                foreach (XmlNode nodo in xDoc)
                {
                    if (nodo.Name == "risposta")
                    {
                        foreach (XmlElement xmlnodo in nodo.ChildNodes)
                        {
                            if (xmlnodo.Name == "contenuto")
                            {
                                foreach (XmlAttribute xmlat in xmlnodo.Attributes)
                                {
                                    if (xmlat.Name == "lunghezza")
                                        lung = Convert.ToInt32(xmlat.Value);
                                }

                                //Copio il file excel
                                foreach (XmlCDataSection xmlnodo1 in xmlnodo.ChildNodes)
                                {
                                    // Decodes the base64 text and writes the raw bytes to the .xls
                                    // path for FunzioniExcel to open.
                                    byte[] bytes = null;
                                    bytes = Convert.FromBase64String(xmlnodo1.InnerText);
                                    System.IO.FileStream stream1 = new System.IO.FileStream(strfile, System.IO.FileMode.CreateNew);
                                    System.IO.BinaryWriter writer = new System.IO.BinaryWriter(stream1);
                                    writer.Write(bytes, 0, bytes.Length);
                                    writer.Close();
                                }
                            }
                        }
                    }
                }

                // The provider clears this department's data for the classification before the
                // first row is read, so the clearing happens even if the file holds no rows.
                provider.CancellaReparto(TipoClassificazione, RepartoCorrente.Id);

                //Leggo excel
                Libreria.FunzioniExcel Excel1 = new Libreria.FunzioniExcel(strfile);

                string cella1 = string.Empty;
                string cella2 = string.Empty;
                string codicearticolo = string.Empty;
                string nomearticoloNotaOrdine = string.Empty;
                string nomearticolo = string.Empty;
                decimal prezzobicchiere = 0;
                decimal prezzobottiglia = 0;

                string dataprovenienza = string.Empty;
                string idgruppomerce = string.Empty;
                string capacita1 = string.Empty;
                string stato = string.Empty;
                string regione = string.Empty;
                int iddep = 0;

                // Maps the department's EnoWeb deposit to a local deposit id; iddep stays 0 when
                // no loaded deposit has that EnoWeb id.
                if (ListaDepositi != null)
                    if (ListaDepositi.FirstOrDefault(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito) != null)
                        iddep = ListaDepositi.First(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito).Id;

                // i is incremented before the first read, so row 1 is never read and scanning
                // starts at row 2.
                int i = 1;

                while (true)
                {
                    i = i + 1;

                    cella1 = "A" + i.ToString();
                    cella2 = "K" + i.ToString();

                    // Reads columns A to K of one row as a 1-based array: [1,1] is column A and
                    // [1,11] is column K.
                    var valori = Excel1.LeggiCelle(cella1, cella2);

                    // The first row with an empty column A ends the scan; nothing after it is
                    // read.
                    if (valori[1, 1] == null)
                        break;

                    codicearticolo = valori[1, 1].ToString().Trim();
                    nomearticoloNotaOrdine = valori[1, 2].ToString().Trim();
                    nomearticolo = valori[1, 3].ToString().Trim();

                    //Gestione zona
                    stato = valori[1, 4].ToString().Trim();
                    regione = valori[1, 5].ToString().Trim();

                    // Prices go through Convert.ToDecimal with the current culture, so the cell
                    // text must parse in that culture.
                    prezzobicchiere = Convert.ToDecimal(valori[1, 8].ToString().Trim());
                    prezzobottiglia = Convert.ToDecimal(valori[1, 7].ToString().Trim());
                    dataprovenienza = valori[1, 9].ToString().Trim();
                    idgruppomerce = valori[1, 10].ToString().Trim();
                    capacita1 = valori[1, 11].ToString().Trim();

                    //Cerco raggruppamento articolo
                    Articoli articolo = provider.LeggiArticolo(codicearticolo);

                    //Mi posiziono su articolo
                    if (articolo == null)
                    {
                        //entry
                        articolo = new Articoli();
                        articolo.IdAziende = InfoGlobali.IdAziendaCorrente.Value;
                        articolo.Codice = codicearticolo;
                        articolo.IdUnitaMisura = IdUM;
                        articolo.CodiceIva = CodiceIVA;
                    }

                    // Names are refreshed on every import for new and existing articles alike,
                    // while unit and VAT are set only when the article is created above.
                    articolo.Descrizione = nomearticolo;
                    articolo.DescrizioneAggiuntiva = nomearticoloNotaOrdine;

                    // Column J is parsed as an integer and matched against the EnoWeb category of
                    // each goods group.
                    Gruppimerce gruppimerce1 = ListaGruppiMerce.FirstOrDefault(x => x.EnowebIdCategoria == Convert.ToInt32(idgruppomerce));
                    //Non presente in tabella gruppi merce         
                    if (gruppimerce1 == null)
                    {
                        // The message shows column K; break leaves the row loop, so rows already
                        // saved stay saved and the file is still closed with the end message
                        // shown.
                        MessageBox.Show("Manca collegamento classificazione : " + capacita1, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        break;
                    }
                    
                    articolo.IdGruppoMerce = gruppimerce1.Id;
                    
                    // verifica se presente UnicumWine come idgruppomerce se codice articolo contiene un 4 punto
                    string[] elementi = codicearticolo.Split(".");
                    // A code with five dot-separated parts takes the group's glass group when that
                    // is set; a four-part code keeps gruppimerce1.Id.
                    if (elementi.Length == 5 && FunzioniNumeriche.IsNullOrZero(gruppimerce1.EnowebIdBicchiere) == false)
                        articolo.IdGruppoMerce = gruppimerce1.EnowebIdBicchiere;

                    //Sia per s che per f
                    articolo.swCodiceIvaServiziAlberghieri = true;
                    // Every imported article is flagged for the hotel services VAT treatment with
                    // service type S.
                    articolo.htlTipoServizio = "S";

                    // Clearing the end-of-use date makes an article that had one usable again.
                    articolo.DataFineUtilizzo = null;

                    // The third dot part is the vintage: '001.GV.2005.0000' splits into four
                    // parts, date[2] is '2005' and AnnoProduzione becomes 2005, while '0000'
                    // leaves it unchanged.
                    string[] date = codicearticolo.Split(".");
                    if (date[2] != "0000")
                        articolo.AnnoProduzione = Convert.ToInt32(date[2]);
                    
                    #region Gestione Zone
                        // Zones match by case-insensitive substring of their description: for
                        // Italy the region from column E is used, for any other country the
                        // country name from column D; an empty country skips zones.
                        if (!string.IsNullOrEmpty(stato))
                        {                            
                            //La nazione italia devo guardare la regione
                            if (stato.ToLower() == "italia")
                            {

                            if (ListaZone.FirstOrDefault(x => x.Descrizione.ToLower().Contains(regione.ToLower().Trim())) != null)
                                articolo.AreaGeografica = ListaZone.FirstOrDefault(x => x.Descrizione.ToLower().Contains(regione.ToLower().Trim())).Codice;
                            else
                            {                                
                                //Non lo trova inserire zona regione
                                provider.InserisceZona(regione);

                                // The new local zone uses the name cut to 10 characters as its
                                // code, so 'Emilia-Romagna' gets the code 'Emilia-Rom'.
                                Zone zona = new Zone();
                                if (regione.Length > 10)
                                    zona.Codice = regione.Substring(0, 10);
                                else
                                    zona.Codice = regione;

                                zona.Descrizione = regione;

                                // Only ListaZone is extended here; AreaGeografica is assigned on
                                // this row only when a zone matched, and later rows with the same
                                // name now find it.
                                ListaZone.Add(zona);
                            }

                            }
                            else
                            {
                                
                                // Same substring lookup, by country name, for origins outside
                                // Italy.
                                if (ListaZone.FirstOrDefault(x => x.Descrizione.ToLower().Contains(stato.ToLower().Trim())) != null)
                                    articolo.AreaGeografica = ListaZone.FirstOrDefault(x => x.Descrizione.ToLower().Contains(stato.ToLower().Trim())).Codice;
                                else
                                {
                                    //Non lo trova inserire zona generico paese
                                    provider.InserisceZona(stato);

                                    Zone zona = new Zone();

                                    if (stato.Length > 10)
                                        zona.Codice = stato.Substring(0, 10);
                                    else
                                        zona.Codice = stato;

                                    zona.Descrizione = stato;

                                    ListaZone.Add(zona);
                                }

                            }
                        }
                        #endregion
                    // Saves the article with deposit, provenance date, structure, department and
                    // both prices, and keeps the id the provider returns.
                    articolo.Id = provider.AggiornaArticolo(articolo, iddep,
                        dataprovenienza, IdStruttura, idreparto,
                         prezzobottiglia, prezzobicchiere);
                }

                //Chiudo file
                Excel1.Close();

                // Reached only when the download post succeeded; a portal or connection error has
                // already shown its own message from EseguiComandi.
                MessageBox.Show("Fine importazione listino", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Scheda articolo
        /// </summary>
        public void SchedaArticolo()
        {
            // Opens the warehouse article search dialog with no starting code; closing it without
            // a choice returns null and ends the method.
            LibreriaMagazzino.WPFRicercaArticoliMagazzino scegliarticolo = new LibreriaMagazzino.WPFRicercaArticoliMagazzino();
            scegliarticolo.CodiceArticolo = "";
            scegliarticolo.DataOdierna = DateTime.Now;
            ArticoliRicerca articoloric = scegliarticolo.ShowDialog();
            if (articoloric == null)
                return;
            //001.GV.2005.0000
            string url = IndirizzoEnoweb + "/pub/queryarticolo/" + articoloric.Codice + "/" + "it";
            // Starts from the login fields; the chosen article's code is placed in the URL path.
            MultipartFormDataContent form = ImpostaLogin();

            form.Add(new StringContent("ID_ATTIVITA_PLACEHOLDER"), "Attivita");

            XmlDocument xDoc = new XmlDocument();

            // Any portal or connection error is reported by EseguiComandi through its own message
            // box.
            xDoc = EseguiComandi(url, form);
        }
        #endregion

        #region Comande di vendita
        /// <summary>
        /// Richiamo comande
        /// </summary>
        public void RichiamoComande()
        {
            // Same activation guard and defaults as RichiamoArticoli, then the order charges page.
            if (ctrAttivazione() == false)
                return;

            //Valori default                  
            ImpostaValoriDefault();

            InfoPage.VediPage<UCEnoWebComande>(ListaUC, this);
        }

        /// <summary>
        /// Invia Comande
        /// </summary>
        public void InviaComande()
        {
            //Controllo dati generali
            bool swok = ControlliDefault();
            if (swok == false)
                return;

            // Reads the department's charges for DataComande and the classification; the last
            // argument is true here and false in the re-read after a successful send.
            var listamovimenti = provider.LeggiAddebiti(DataComande, IdReparto, TipoClassificazione, true);

            // Stops when the day has no charges for this department.
            if (listamovimenti == null || listamovimenti.Count() == 0)
            {
                MessageBox.Show("Non esistono comande ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            //Controllo che non sia inviata
            if (listamovimenti.Count(x => x.EnowebIdMovimento.HasValue) > 0)
            {
                // Even one charge that already carries an EnoWeb id blocks the send, so a partly
                // sent day cannot be resent from here.
                MessageBox.Show("Comande già inviato ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            /*
             Pub01 Impostare il numero di movimenti Pedice 20
                     id Movimento sempre = ‘x’
                     DATA Obbligatoria = data comanda
                     IdCausale = Causale enoweb di vendita obbligatoria
             Sempre riga articolo vuota fondamentale X
             */

            string url = IndirizzoEnoweb + "/pub/upmov/it/";
            //Causale default scarico bottiglia
            string causale = "20";

            // The department's own reason replaces the default 20; ToString("00") pads it, so 5 is
            // sent as '05'.
            if (FunzioniNumeriche.IsNullOrZero(RepartoCorrente.EnowebIdCausale) == false)
                causale = RepartoCorrente.EnowebIdCausale.Value.ToString("00");

            // The department description becomes the Note field and its EnoWeb deposit the
            // Magazzino field; a null idmovimento makes ImpostaDati build a new movement.
            MultipartFormDataContent form = ImpostaDati(DataComande, causale,
                RepartoCorrente.Descrizione, RepartoCorrente.EnowebIdDeposito, listamovimenti, null);
            XmlDocument xDoc = new XmlDocument();

            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                // Re-reads the charges with false before tagging them with the id just returned.
                var movimenti = provider.LeggiAddebiti(DataComande, IdReparto, TipoClassificazione, false);
                // Kind 'A' is used by every order charge path here, while the warehouse movement
                // paths use 'M'.
                provider.AggiornaMovimenti("A", IdMovimento, movimenti);

                MessageBox.Show("Fine Invio comande", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Cancellazione comande
        /// </summary>
        internal void CancellaComande()
        {
            //Controllo dati generali
            bool swok = ControlliDefault();
            if (swok == false)
                return;

            // Uses the same false read as StampaComande and the re-read in InviaComande.
            var listamovimenti = provider.LeggiAddebiti(DataComande, IdReparto, TipoClassificazione, false);

            if (listamovimenti == null || listamovimenti.Count() == 0)
            {
                MessageBox.Show("Non esistono comande ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            //Controllo che non sia inviata
            if (listamovimenti.Count(x => x.EnowebIdMovimento.HasValue) == 0)
            {
                // Cancelling requires at least one charge of the day to carry an EnoWeb id.
                MessageBox.Show("Comande non  inviato ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            string url = IndirizzoEnoweb + "/pub/upmov/it/";

            // Only the first charge's EnoWeb id is sent; ImpostaDati negates it and adds the
            // single X row.
            MultipartFormDataContent form = ImpostaDati(null, string.Empty, string.Empty, null, null, listamovimenti.First().EnowebIdMovimento);
            XmlDocument xDoc = new XmlDocument();

            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                // Passes null as the id for the same charges once the portal has accepted the
                // deletion.
                provider.AggiornaMovimenti("A", null, listamovimenti);

                MessageBox.Show("Cancellazione comande effettuate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Stampa comande
        /// </summary>
        internal void StampaComande()
        {
            //Controllo dati generali
            bool swok = ControlliDefault();
            if (swok == false)
                return;

            // Printing requires the day's charges to have been sent at least in part.
            var listamovimenti = provider.LeggiAddebiti(DataComande, IdReparto, TipoClassificazione, false);

            if (listamovimenti == null || listamovimenti.Count() == 0)
            {
                MessageBox.Show("Non esistono comande ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            //Controllo che non sia inviata
            if (listamovimenti.Count(x => x.EnowebIdMovimento.HasValue) == 0)
            {
                MessageBox.Show("Comande non  inviato ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }


            // Address, locality and VAT number for the report heading come from GetAnagrafica for
            // the company's IdAnagrafica.
            AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            // Parameters are matched to the report by Nome, so each name must exist as a parameter
            // in AddebitiComande.rdlc.
            List<ParametriReport> ListaParametri = new List<ParametriReport>();

            ParametriReport par1 = new ParametriReport();
            par1.Nome = "RagionprineVaneAzienda";
            par1.Valore = AziendaCorrente.RagionprineVane;
            ListaParametri.Add(par1);

            ParametriReport par2 = new ParametriReport();
            par2.Nome = "IndirizzoAzienda";
            par2.Valore = anagrafica.Indirizzo;
            ListaParametri.Add(par2);

            ParametriReport par3 = new ParametriReport();
            par3.Nome = "LocalitaAzienda";
            par3.Valore = anagrafica.Localita;
            ListaParametri.Add(par3);

            ParametriReport par4 = new ParametriReport();
            par4.Nome = "PartitaIvaAzienda";
            par4.Valore = "Partita IVA " + anagrafica.PartitaIva;
            ListaParametri.Add(par4);

            ParametriReport par5 = new ParametriReport();
            par5.Nome = "DataComande";
            par5.Valore = DataComande.ToShortDateString();
            ListaParametri.Add(par5);

            ParametriReport par6 = new ParametriReport();
            par6.Nome = "DescrizioneReparto";
            par6.Valore = RepartoCorrente.Descrizione;
            ListaParametri.Add(par6);


            //Richiamo stampa elsatix
            ElsatixRepo drep = new ElsatixRepo("EnoWeb", //Nome del DB su cui basare lo schema da utilizzare
                                            listamovimenti, //è la query se viene passato null si apre il report designer
                                            "AddebitiComande.rdlc", //Nome del file .rdlc
                                            ListaParametri);

            // Shows the report modally over the charges read above.
            drep.ShowDialog();
        }
        #endregion

        #region Rettifiche giacenze
        /// <summary>
        /// Richiamo giacenze
        /// </summary>
        public void RichiamoGiacenze()
        {
            // Same guard and defaults as the other pages; the defaults clear both adjustment
            // documents, so they are chosen again every time the page opens.
            if (ctrAttivazione() == false)
                return;

            //Valori default                  
            ImpostaValoriDefault();

            InfoPage.VediPage<UCEnoWebGiacenze>(ListaUC, this);
        }

        /// <summary>
        /// DownLoad giacenze
        /// </summary>
        public void DownloadGiacenze()
        {
            //Controllo dati generali
            bool swok = ControlliDefault();
            if (swok == false)
                return;

            // Both adjustment documents are required up front, whatever directions the differences
            // take later.
            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaPositiva))
            {
                MessageBox.Show("Sceglire un documento per la rettifica positiva", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaNegativa))
            {
                MessageBox.Show("Sceglire un documento per la rettifica negativa", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // Downloads the same price list as DownLoadListino; here only each row's code and
            // quantity are used.
            string url = IndirizzoEnoweb + "/pub/downcassa/it/" + RepartoCorrente.EnowebIdListino.ToString();
            url = url + "?Class=" + TipoClassificazione;
            //arrivo  'N' solo diponibili - 'A' solo non disponibili - 'a' elimina non disponibili fornitore - '' tutte
            url = url + "&Articoli=" + "bc"; //spedisce solo listini di vendita
            url = url + "&conGiacenza=" + "N";  //spedisce solo prodotti disponibili 

            MultipartFormDataContent form = ImpostaLogin();
            XmlDocument xDoc = new XmlDocument();

            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                int lung = 0;
                string strfile = System.IO.Path.GetTempFileName().Replace(".tmp", ".xls");

                // Same extraction of the base64 spreadsheet into a new temp .xls file as in
                // DownLoadListino.
                foreach (XmlNode nodo in xDoc)
                {
                    if (nodo.Name == "risposta")
                    {
                        foreach (XmlElement xmlnodo in nodo.ChildNodes)
                        {
                            if (xmlnodo.Name == "contenuto")
                            {
                                foreach (XmlAttribute xmlat in xmlnodo.Attributes)
                                {
                                    if (xmlat.Name == "lunghezza")
                                        lung = Convert.ToInt32(xmlat.Value);
                                }

                                //Copio il file excel
                                foreach (XmlCDataSection xmlnodo1 in xmlnodo.ChildNodes)
                                {
                                    byte[] bytes = null;
                                    bytes = Convert.FromBase64String(xmlnodo1.InnerText);
                                    System.IO.FileStream stream1 = new System.IO.FileStream(strfile, System.IO.FileMode.CreateNew);
                                    System.IO.BinaryWriter writer = new System.IO.BinaryWriter(stream1);
                                    writer.Write(bytes, 0, bytes.Length);
                                    writer.Close();
                                }
                            }
                        }
                    }
                }

                //Leggo excel
                Libreria.FunzioniExcel Excel1 = new Libreria.FunzioniExcel(strfile);

                string cella1 = string.Empty;
                string cella2 = string.Empty;

                string codicearticolo = string.Empty;
                string nomearticolo = string.Empty;
                decimal quantita = 0;
                int iddep = 0;

                // iddep must match a loaded deposit, since CreaRettifica looks it up with First.
                if (ListaDepositi != null)
                    if (ListaDepositi.FirstOrDefault(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito) != null)
                        iddep = ListaDepositi.First(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito).Id;

                //Lista articoli                
                ObservableCollection<Articoli> ListaArticoli = new ObservableCollection<Articoli>();
                // i is incremented before the first read, so scanning starts at row 2 as in
                // DownLoadListino.
                int i = 1;

                while (true)
                {
                    i = i + 1;

                    cella1 = "A" + i.ToString();
                    cella2 = "K" + i.ToString();

                    var valori = Excel1.LeggiCelle(cella1, cella2);

                    // The first empty code in column A ends the scan.
                    if (valori[1, 1] == null)
                        break;

                    codicearticolo = valori[1, 1].ToString().Trim();
                    // Column H is read as the counted quantity and must parse as a decimal in the
                    // current culture.
                    quantita = Convert.ToDecimal(valori[1, 8].ToString().Trim());

                    //Salto i codici a 4   
                    string[] elementi = codicearticolo.Split(".");
                    // Codes with five dot-separated parts are skipped; all other codes are looked
                    // up locally.
                    if (elementi.Length == 5)
                        continue;

                    //Cerco raggruppamento articolo
                    Articoli articolo = provider.LeggiArticolo(codicearticolo);

                    //Mi posiziono su articolo
                    if (articolo == null)
                    {
                        // An unknown code is reported and skipped, and the scan continues with the
                        // next row.
                        MessageBox.Show("Articolo non presente : " + codicearticolo, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        continue;
                    }
                    else
                    {
                        // Quantita carries the counted stock into the comparison with the computed
                        // existence below.
                        articolo.Quantita = quantita;
                        ListaArticoli.Add(articolo);
                    }
                }

                //Chiudo file
                Excel1.Close();

                //Aggiorno le giacenze
                ObservableCollection<ArticoliGiacenze> ListaArticoli1 = new ObservableCollection<ArticoliGiacenze>();

                //Inserisco gli articoli d calcolare
                foreach (Articoli articoli2 in ListaArticoli)
                {
                    // Stock calculation input: one entry per found article, with capacity copied
                    // when it is set.
                    ArticoliGiacenze art1 = new ArticoliGiacenze();
                    art1.Id = articoli2.Id;
                    if (articoli2.Capacita != null)
                        art1.Capacita = articoli2.Capacita;

                    ListaArticoli1.Add(art1);
                }

                // One entry is added per loaded deposit, and each entry carries iddep as its id.
                ObservableCollection<DepositiGiacenze> ListaDepositi2 = new ObservableCollection<DepositiGiacenze>();

                foreach (Deposito deposito1 in ListaDepositi)
                {
                    DepositiGiacenze dep1 = new DepositiGiacenze();
                    dep1.Id = iddep;

                    ListaDepositi2.Add(dep1);
                }

                //Calcolo giacenze
                ObservableCollection<GiacenzeCalcolo> giacenze = new ObservableCollection<GiacenzeCalcolo>();
                // Computes stock for the year of DataComande, using DataComande as both date
                // bounds.
                giacenze = LibreriaMagazzino.Giacenze.CalcoloGiacenze(ListaArticoli1,
                            ListaDepositi2,
                            DataComande.Year,
                            1, DataComande, DataComande, DGMagazzino);

                foreach (Articoli item in ListaArticoli)
                {
                    // With no stock record the whole count becomes Rettifica, so a count of 10
                    // loads 10; when existence differs, SottraiValore's result is used; when
                    // equal, Rettifica is not assigned here and the article joins neither list
                    // below.
                    GiacenzeCalcolo giac = giacenze.FirstOrDefault(x => x.IdArticolo == item.Id);
                    //Se a 0 carico tutto
                    if (giac == null)
                        item.Rettifica = item.Quantita;
                    else
                    {
                        if (giac.Esistenza != item.Quantita)
                            item.Rettifica = FunzioniNumeriche.SottraiValore(item.Quantita, giac.Esistenza);
                    }

                    // A zero count also marks the article through AggiornaArticoloUtilizzo,
                    // whatever its difference turned out to be.
                    if (item.Quantita == 0)
                        provider.AggiornaArticoloUtilizzo(item.Id);
                }

                //Carico Rettifica
                ObservableCollection<Articoli> ListaArticoli2 = new ObservableCollection<Articoli>();
                // Positive values load stock through the positive document and negative ones
                // unload through the negative one; each makes bridator own warehouse document.
                ListaArticoli2 = new ObservableCollection<Articoli>(ListaArticoli.Where(x => x.Rettifica > 0));

                //Crea movimenti magazzino
                CreaRettifica(ListaArticoli2, IdRettiticaPositiva, iddep);

                //Scarico Rettifica
                ObservableCollection<Articoli> ListaArticoli3 = new ObservableCollection<Articoli>();
                // Negative differences go to the negative document; AggiornaArticoli writes their
                // absolute value as the quantity.
                ListaArticoli3 = new ObservableCollection<Articoli>(ListaArticoli.Where(x => x.Rettifica < 0));
                CreaRettifica(ListaArticoli3, IdRettiticaNegativa, iddep);

                // Shown even when both lists were empty and CreaRettifica created no document.
                MessageBox.Show("Fine Aggiornamento rettifiche", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Creao movimenti di magazzino
        /// </summary>
        /// <param name="articolirettifica"></param>
        /// <param name="iddocumentomagazzino"></param>
        /// <param name="iddep"></param>
        private void CreaRettifica(ObservableCollection<Articoli> articolirettifica,
                                                    int? iddocumentomagazzino,
                                                    int iddep)
        {
            //Non ci sono rettifiche
            if (articolirettifica.Count() == 0)
                return;

            //18/05/2018 Passato da pedice 1 (Carico scarico a pedice 0)
            // Perno documento carico che non aggiorna  parametri
            bool swCoefficiente = true;
            // swMisura stays true for every row, while AggiornaArticoli turns swCoefficiente off
            // after the first row.
            bool swMisura = true;

            // An empty list has already returned above, so a document is built only when at least
            // one article needs adjusting.
            Documentimagazzino documentomagazzinocorrente = new Documentimagazzino();
            // First throws when the id is not in ListaDocumenti, so the chosen document must come
            // from that list.
            documentomagazzinocorrente = ListaDocumenti.First(x => x.Id == iddocumentomagazzino);
            Deposito depositocorrente = new Deposito();
            // Likewise iddep must be the id of a loaded deposit; the 0 left by an unmatched
            // department is not one.
            depositocorrente = ListaDepositi.First(x => x.Id == iddep);

            //Creo intestazione
            Movimentimagazzino movimento = new Movimentimagazzino();
            movimento.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;

            // Sectional 1, matching the Sezionale that AggiornaArticoli sets on each row.
            movimento.Sezionale = 1;
            movimento.IdDocumentiMagazzino = iddocumentomagazzino.Value;
            // Dating the document on DataComande keeps it on the same day as the stock calculation
            // that produced the differences.
            movimento.DataDocumento = DataComande;
            movimento.DataConsegnaMerce = DataComande;

            // Numbering runs after DataDocumento is set, because its year is part of the numbering
            // key.
            AggiornaNumeroDocumento(movimento, documentomagazzinocorrente, depositocorrente);           
            movimento.IdDeposito = depositocorrente.Id;

            // An alternative numerator, when set, replaces the document id as the numerator.
            if (documentomagazzinocorrente.NumeratoreAlternativo.HasValue)
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.NumeratoreAlternativo.Value;
            else
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.Id;

            //19/07/2019 Esigibilità accise e doppia relazione tra indirizzi di spedizione e documenti di magazzino
            LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(movimento,
                                    documentomagazzinocorrente,
                                    FunzioniNumeriche.ToInt(depositocorrente.IdSede));

            // Empty row, account and VAT lists are created; the header is then saved once before
            // the rows, whose IdMovimentoMagazzino copies movimento.Id.
            movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

            //al primo articolo 
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, true);                                    
            //Aggiorno i movimenti articoli
            AggiornaArticoli(articolirettifica, movimento, documentomagazzinocorrente, depositocorrente, swCoefficiente, swMisura);
            // Totals are computed only after every row is in ListaMovimentiArticoli; the closing
            // AggiornaMovimento with false then stores the header again.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzinocorrente, 
                                                    movimento, false, DGMagazzino);
            //Aggiorno i complessivi dell'intestazione
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimento);

            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, false);
        }

        /// <summary>
        /// Aggiorna numero documento
        /// </summary>
        /// <returns></returns>
        private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente)
        {
            // Only automatic numbering assigns a number; with TipoNumerazione 'M' or a null
            // document, NumeroDocumento is left as it was.
            if (documentomagazzinocorrente != null)
                if (documentomagazzinocorrente.TipoNumerazione != "M") //Se non manuale verifico se aggiornare la numerazione
                {
                    string aggcodice = string.Empty;

                    // The numbering key uses the alternative numerator's code when one is set,
                    // otherwise the document's own code.
                    if (documentomagazzinocorrente.NumeratoreAlternativo == null)
                        aggcodice = documentomagazzinocorrente.Codice;
                    else
                        aggcodice = documentomagazzinocorrente.CodiceNumeratoreAlternativo;

                    int aggcodiceatt = 0;

                    // The activity code is taken from the deposit only when it has an activity id;
                    // otherwise 0 goes into the key.
                    if (depositocorrente != null && depositocorrente.IdAziendeAttivita != null)
                        aggcodiceatt = depositocorrente.CodiceAttivita.Value;

                    // Asks for the next DOCMAG progressive keyed by company code, activity,
                    // document year and the code chosen above.
                    int progr = Varie.GetNumerazione("DOCMAG",
                                                (int)AziendaCorrente.Codice, aggcodiceatt, movimento.DataDocumento.Year, 0, aggcodice, true);

                    string numdoc = progr.ToString();

                    // A suffix is appended after a slash: progressive 15 with suffix 'B' gives
                    // '15/B'.
                    if (documentomagazzinocorrente.Suffisso != null)
                        numdoc = numdoc + "/" + documentomagazzinocorrente.Suffisso;

                    movimento.NumeroDocumento = numdoc;
                }
        }

        /// <summary>
        /// Aggiorna gli oggetti articoli del movimento magazzino
        /// </summary>
        private void AggiornaArticoli( ObservableCollection<Articoli> articolirettifica,
                                        Movimentimagazzino movimento,
                                        Documentimagazzino documentomagazzinocorrente,
                                        Deposito depositocorrente, bool swCoefficiente, bool swMisura)
        {
            // contatore numbers the rows 1, 2, 3 in list order through Rigo.
            int contatore = 0;
            LibreriaMagazzino.Model.Articoli articolo = new LibreriaMagazzino.Model.Articoli();

            foreach (Articoli item in articolirettifica)
            {
                //Cerco giacenza
                GiacenzeCalcolo giacenza = new GiacenzeCalcolo();
                // Stock of this article in this deposit on DataComande; its costs feed the price
                // request built in CalcoloPrezzoUnitario.
                giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze(item.Id,
                                                          depositocorrente.Id,
                                                          DataComande.Year, 1, DataComande, DataComande, DGMagazzino);

                Movimentimagazzinoarticoli movimentoarticolo = new Movimentimagazzinoarticoli();
                //Leggo Articolo
                articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.Id);

                contatore = contatore + 1;

                //Articoli della griglia
                movimentoarticolo.IdMovimentoMagazzino = movimento.Id;
                movimentoarticolo.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
                movimentoarticolo.Rigo = contatore;
                movimentoarticolo.IdArticolo = item.Id;
                movimentoarticolo.DescrizioneRigo = item.Descrizione;
                movimentoarticolo.IdUnitaMisura = articolo.IdUnitaMisura;
                movimentoarticolo.IdDeposito = depositocorrente.Id;
                // The sign is dropped, so -2 becomes 2; the direction comes from which document
                // CreaRettifica was given.
                movimentoarticolo.QuantitaImputata = Math.Abs(item.Rettifica.Value);
                movimentoarticolo.CodiceIva = articolo.CodiceIva;

                // Fills row data from the warehouse article; swCoefficiente is true only for the
                // first row of the document.
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolo, articolo,
                                       documentomagazzinocorrente, swCoefficiente, swMisura);

                swCoefficiente = false;

                // The charge and discharge coefficient is cleared after LeggiArticolo and before
                // the quantity calculation.
                movimentoarticolo.CoefficienteCaricoScarico = null;

                // Runs before the local price lookup, which reads Quantita.Value from this row.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);

                //Lettura accise 
                LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro,
                                    movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);

                //Calcolo prezzo unitario - Cerco prezzo listino (se c'è)
                CalcoloPrezzoUnitario(movimentoarticolo, movimento, documentomagazzinocorrente, giacenza);

                movimentoarticolo.Sezionale = 1;
                movimentoarticolo.DataDocumento = DataComande;
                //Calcolo prezzo finale
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);
                // Amounts are computed from the unit price just finalised, then AggiornaArticolo
                // updates the row against the header; swCoefficiente is already false here on
                // every row.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolo, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura,
                                        true, DGMagazzino);

                // The row joins the header's list only after all its values are set; CreaRettifica
                // totals that list afterwards.
                movimento.ListaMovimentiArticoli.Add(movimentoarticolo);                
            }
        }

        /// <summary>
        /// Calcolo prezzo unitario
        /// </summary>
        /// <param name="movimentoarticolo"></param>
        /// <param name="movimento"></param>
        /// <param name="documentomagazzinocorrente"></param>
        /// <param name="giacenza"></param>
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento,
            Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {
            //Leggo prezzo base
            CalcoloPrezzi calcolo = new CalcoloPrezzi();
            // The price request names no customer, price list, category, producer or unit, so the
            // lookup rests on article, date, quantity and the stock costs.
            calcolo.IdCliente = 0;
            calcolo.Listino = null;
            calcolo.IdArticolo = movimentoarticolo.IdArticolo.Value;
            calcolo.DataDocumento = movimento.DataDocumento;
            calcolo.Quantita = movimentoarticolo.Quantita.Value;
            calcolo.IdCategoria = null;
            calcolo.IdProduttore = null;
            calcolo.IdUnitaMisura = 0;

            // Costs come from the same article's stock in the same deposit: last cost, loading
            // average, internal average, opening average and weighted average.
            calcolo.CostoUltimo = giacenza.CostoUltimo;
            calcolo.CostoMedio = giacenza.CarichiMedia;
            calcolo.CostoMedioInterno = giacenza.CarichiPassaggiMedia;
            calcolo.CostoMedioIniziale = giacenza.InizialeMedia;
            calcolo.CostoMedioPonderato = giacenza.Cmp;
            calcolo.TipoCalcolo = string.Empty;
            calcolo.Prezzo = 0;
            calcolo.Sconto01 = null;
            calcolo.Sconto02 = null;
            calcolo.Sconto03 = null;
            calcolo.ScontoImporto = null;
            calcolo.QuantitaPromozione = 0;
            calcolo.QuantitaSconto = 0;
            calcolo.TipoSconto = null;
            // The document's price calculation order is passed on to CalcoloPrezzoDepositi
            // together with these values.
            calcolo.OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo;

            calcolo = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcolo, DGMagazzino);

            //Se non ho prezzo da listino gestisco la config doc
            if (calcolo.swPrezzoIvato == true)
            {
                // Aligns VAT handling: a VAT-inclusive price on a VAT-exclusive document has the
                // tax removed, and the opposite case also subtracts, with false as the last
                // CalcoloImposta argument.
                if (documentomagazzinocorrente.swPrezzoIvato != true)
                    calcolo.Prezzo = calcolo.Prezzo - Libreria.Varie.CalcoloImposta(calcolo.Prezzo, movimentoarticolo.CodiceIva, true);
            }
            else
            {
                if (documentomagazzinocorrente.swPrezzoIvato == true)
                    calcolo.Prezzo = calcolo.Prezzo - Libreria.Varie.CalcoloImposta(calcolo.Prezzo, movimentoarticolo.CodiceIva, false);
            }

            // The unit price, three percentage discounts and the amount discount are copied back
            // onto the row.
            movimentoarticolo.PrezzoUnitarioImputato = calcolo.Prezzo;
            movimentoarticolo.Sconto01 = calcolo.Sconto01;
            movimentoarticolo.Sconto02 = calcolo.Sconto02;
            movimentoarticolo.Sconto03 = calcolo.Sconto03;
            movimentoarticolo.ScontoImporto = calcolo.ScontoImporto;
        }

        /// <summary>
        /// Caricamento prima inventario da file xls generico
        /// </summary>
        internal void CaricoInventario()
        {
            // Checks only the department and the positive document; no EnoWeb login is needed,
            // since this load posts nothing.
            if (IdReparto == 0)
            {
                MessageBox.Show("Scegliere un reparto ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            if (FunzioniNumeriche.IsNullOrZero(IdRettiticaPositiva))
            {
                MessageBox.Show("Sceglire un documento per l'inventario", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // Lets the user pick an .xls file, starting in the StampeExport folder of the shared
            // server directory; a null result ends the method.
            var file = Varie.SceltaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "xls");
            if (file == null)
                return;

            string nomefile = file[0];
            // First throws when IdReparto is not in ElencoReparti, which ImpostaValoriDefault
            // builds.
            RepartoCorrente = ElencoReparti.First(x => x.Id == IdReparto);

            int iddep = 0;

            if (ListaDepositi != null)
                if (ListaDepositi.FirstOrDefault(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito) != null)
                    iddep = ListaDepositi.First(x => x.EnowebIdDeposito == RepartoCorrente.EnowebIdDeposito).Id;

            int contatore = 0;

            //18/05/2018 Passato da pedice 1 (Carico scarico a pedice 0)
            // Perno documento carico che non aggiorna  parametri
            bool swCoefficiente = true;
            bool swMisura = true;

            //Documenti magazzino
            Documentimagazzino documentomagazzinocorrente = new Documentimagazzino();
            // The whole file becomes one document of the positive adjustment type.
            documentomagazzinocorrente = ListaDocumenti.First(x => x.Id == IdRettiticaPositiva);
            Deposito depositocorrente = new Deposito();
            depositocorrente = ListaDepositi.First(x => x.Id == iddep);

            //Creo intestazione
            Movimentimagazzino movimento = new Movimentimagazzino();
            movimento.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;

            movimento.Sezionale = 1;
            movimento.IdDocumentiMagazzino = IdRettiticaPositiva.Value;
            movimento.DataDocumento = DataComande;
            movimento.DataConsegnaMerce = DataComande;

            // Numbering, deposit, numerator, excise data and the first header save follow the same
            // steps as CreaRettifica.
            AggiornaNumeroDocumento(movimento, documentomagazzinocorrente, depositocorrente);          
            movimento.IdDeposito = depositocorrente.Id;

            if (documentomagazzinocorrente.NumeratoreAlternativo.HasValue)
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.NumeratoreAlternativo.Value;
            else
                movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.Id;

            //19/07/2019 Esigibilità accise e doppia relazione tra indirizzi di spedizione e documenti di magazzino
            LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(movimento,
                                    documentomagazzinocorrente,
                                    FunzioniNumeriche.ToInt(depositocorrente.IdSede));


            movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

            //al primo articolo 
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, true);

            //Aggiungo le righe di dettaglio
            Libreria.FunzioniExcel Excel1 = new Libreria.FunzioniExcel(nomefile);

            string cella1 = string.Empty;
            string cella2 = string.Empty;

            //Righe incluse 
            int i = 1;

            string codice = string.Empty;
            decimal quantitafilevino = 0;
            decimal prezzofilevino = 0;

            while (true)
            {
                i = i + 1;

                cella1 = "A" + i.ToString();
                // Reads columns A to F: A must be non-empty, B holds the article code, D the
                // quantity and F the unit price.
                cella2 = "F" + i.ToString();

                var valori = Excel1.LeggiCelle(cella1, cella2);

                if (valori[1, 1] == null)
                    break;

                // Only trailing spaces are trimmed, so any leading spaces in the code remain part
                // of the lookup.
                codice = valori[1, 2].ToString().TrimEnd();
                quantitafilevino = 0;
                prezzofilevino = 0;

                if (valori[1, 4] != null)
                    quantitafilevino = Convert.ToDecimal(valori[1, 4].ToString().TrimEnd());
                if (valori[1, 6] != null)
                    prezzofilevino = Convert.ToDecimal(valori[1, 6].ToString().TrimEnd());

                // Rows with zero or empty quantity or price are ignored, as are codes the provider
                // does not find.
                if (quantitafilevino != 0 && prezzofilevino != 0)
                {
                    //Cerco raggruppamento articolo
                    Articoli artorigine = provider.LeggiArticolo(codice);

                    if (artorigine != null)
                    {
                        LibreriaMagazzino.Model.Articoli articolo = new LibreriaMagazzino.Model.Articoli();
                        Movimentimagazzinoarticoli movimentoarticolo = new Movimentimagazzinoarticoli();

                        //Leggo Articolo
                        articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(artorigine.Id);

                        contatore = contatore + 1;

                        //Articoli della griglia
                        movimentoarticolo.IdMovimentoMagazzino = movimento.Id;
                        movimentoarticolo.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
                        movimentoarticolo.Rigo = contatore;
                        movimentoarticolo.IdArticolo = artorigine.Id;
                        movimentoarticolo.DescrizioneRigo = artorigine.Descrizione;
                        movimentoarticolo.IdUnitaMisura = articolo.IdUnitaMisura;
                        movimentoarticolo.IdDeposito = depositocorrente.Id;
                        // The quantity comes straight from column D, with no comparison against
                        // current stock.
                        movimentoarticolo.QuantitaImputata = quantitafilevino;
                        movimentoarticolo.CodiceIva = articolo.CodiceIva;

                        LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolo, articolo,
                                               documentomagazzinocorrente, swCoefficiente, swMisura);

                        // As in AggiornaArticoli, only the first added row passes swCoefficiente
                        // true to LeggiArticolo.
                        swCoefficiente = false;

                        movimentoarticolo.CoefficienteCaricoScarico = null;

                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);

                        //Lettura accise 
                        LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro,
                                            movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);

                        //Prezzo unitario da file
                        movimentoarticolo.PrezzoUnitarioImputato = prezzofilevino;

                        // The file price replaces the price request used by CreaRettifica; the
                        // library then finishes price and amounts from it.
                        movimentoarticolo.Sezionale = 1;
                        movimentoarticolo.DataDocumento = DataComande;
                        //Calcolo prezzo finale
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolo, documentomagazzinocorrente, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolo, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura,
                                                true, DGMagazzino);

                        movimento.ListaMovimentiArticoli.Add(movimentoarticolo);
                    }
                }
            }

            //Chiudo file
            Excel1.Close();

            // Totals and the second header save run after the file is closed, even when no row was
            // added.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzinocorrente,
                                                movimento, false, DGMagazzino);
            //Aggiorno i complessivi dell'intestazione
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimento);

            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, false);

            // contatore reports how many rows were added to the document.
            MessageBox.Show("Acquisizione terminata! " + contatore.ToString());
        }
        #endregion


        #region Movimenti MAGAZZINO
        /// <summary>
        /// Richiamo movimenti magazzino
        /// </summary>
        internal void MovimentiMagazzino()
        {
            // Sets its own defaults instead of ImpostaValoriDefault: no document, today as date
            // and year, no deposit and reason 10.
            if (ctrAttivazione() == false)
                return;

            //Valori default                  
            IdDocumentoMagazzino = null;
            swInventarioIniziale = false;
            DataMovimento = DateTime.Now;
            NumeroMovimento = string.Empty;
            EsercizioMovimento = DateTime.Now.Year;
            IdDepositoMagazzino = null;
            CausaleEnoweb = "10";

            InfoPage.VediPage<UCEnoWebMovimentiMagazzino>(ListaUC, this);
        }

        /// <summary>
        /// Invia documenti
        /// </summary>
        internal void InviaMovimenti()
        {
            ObservableCollection<Addebiti> listamovimenti;

            //Controllo dati obbligatori  se documento
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzino) == false)
            {
                // With a document selected, its date and number are both required.
                if (FunzioniNumeriche.IsNullOrZero(DataMovimento))
                {
                    MessageBox.Show("Impostare data movimento ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }

                if (String.IsNullOrEmpty(NumeroMovimento))
                {
                    MessageBox.Show("Impostare numero movimento ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }
            else
            {
                // Without a document, exercise and deposit must be set instead.
                if (FunzioniNumeriche.IsNullOrZero(EsercizioMovimento))
                {
                    MessageBox.Show("Impostare esercizio inventario ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }

                if (FunzioniNumeriche.IsNullOrZero(IdDepositoMagazzino))
                {
                    MessageBox.Show("Impostare deposito inventario", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }

            if (String.IsNullOrEmpty(CausaleEnoweb))
            {
                MessageBox.Show("Impostare causale ENOWEB ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // Movements are looked up by date, number and document id.
            listamovimenti = provider.LeggiMovimenti(DataMovimento, NumeroMovimento, IdDocumentoMagazzino);

            if (listamovimenti == null || listamovimenti.Count() == 0)
            {
                MessageBox.Show("Non esistono movimenti ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            //Controllo che non sia inviata
            if (listamovimenti.Count(x => x.EnowebIdMovimento.HasValue) > 0)
            {
                MessageBox.Show("Documento già inviato ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The first movement's deposit supplies the EnoWeb warehouse; First throws if that
            // deposit is not in ListaDepositi.
            Deposito depositocorrente = ListaDepositi.First(x => x.Id == listamovimenti.First().IdDeposito);
            string url = IndirizzoEnoweb + "/pub/upmov/it/";
            // No note is sent and the reason chosen on the page becomes idCausale; reasons 10 and
            // 19 add the load price to each row.
            MultipartFormDataContent form = ImpostaDati(DataMovimento, CausaleEnoweb,
                string.Empty, depositocorrente.EnowebIdDeposito, listamovimenti, null);
            XmlDocument xDoc = new XmlDocument();

            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                // Tags the movements with kind 'M' and the id returned by the portal.
                provider.AggiornaMovimenti("M", IdMovimento, listamovimenti);

                MessageBox.Show("Fine Invio movimenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Cancella movimenti
        /// </summary>
        internal void CancellaMovimenti()
        {
            //Controllo dati obbligatori  se documento
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzino) == false)
            {
                // Same field checks as InviaMovimenti, depending on whether a document is
                // selected.
                if (FunzioniNumeriche.IsNullOrZero(DataMovimento))
                {
                    MessageBox.Show("Impostare data movimento ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }

                if (String.IsNullOrEmpty(NumeroMovimento))
                {
                    MessageBox.Show("Impostare numero movimento ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }
            else
            {
                if (FunzioniNumeriche.IsNullOrZero(EsercizioMovimento))
                {
                    MessageBox.Show("Impostare esercizio inventario ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }

                if (FunzioniNumeriche.IsNullOrZero(IdDepositoMagazzino))
                {
                    MessageBox.Show("Impostare deposito inventario", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }

            var listamovimenti = provider.LeggiMovimenti(DataMovimento, NumeroMovimento, IdDocumentoMagazzino);

            if (listamovimenti == null || listamovimenti.Count() == 0)
            {
                MessageBox.Show("Non esistono movimenti ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            //Controllo che non sia inviata
            if (listamovimenti.Count(x => x.EnowebIdMovimento.HasValue) == 0)
            {
                // Cancelling requires at least one movement already carrying an EnoWeb id.
                MessageBox.Show("Documento non inviato ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            string url = IndirizzoEnoweb + "/pub/upmov/it/";

            // As in CancellaComande, only the first movement's EnoWeb id is sent, negated,
            // together with the X row.
            MultipartFormDataContent form = ImpostaDati(null, string.Empty,
                 string.Empty, null, null, listamovimenti.First().EnowebIdMovimento);
            XmlDocument xDoc = new XmlDocument();

            xDoc = EseguiComandi(url, form);
            if (String.IsNullOrEmpty(NumeroErrore))
            {
                // Passes null as the id for the same movements once the portal confirms the
                // deletion.
                provider.AggiornaMovimenti("M", null, listamovimenti);

                MessageBox.Show("cancellazione Invio movimenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Asks for a year, prefilled with DataMovimento's year, then prints the charges the
        /// provider returns as not sent for that year.
        /// </summary>
        internal void MovimentiNonInviati()
        {
            int anno = DataMovimento.Year;
            //Richiedo l'esercizio
            InputBox input = new InputBox("Esercizio", TipoTexbox.Intero, 4);
            input.Valore = anno;
            input.ShowDialog();

            // Tests the text of Valore, then converts ValoreIntero; an empty entry skips the
            // report.
            if (String.IsNullOrEmpty(input.Valore.ToString()) == false)
            {
                anno = Convert.ToInt32(input.ValoreIntero.ToString());

                var listamovimenti = provider.MovimentiNonInviati(anno);

                if (listamovimenti == null || listamovimenti.Count() == 0)
                {
                    MessageBox.Show("Non esistono addebiti non inviati ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }

                AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                List<ParametriReport> ListaParametri = new List<ParametriReport>();

                ParametriReport par1 = new ParametriReport();
                par1.Nome = "RagionprineVaneAzienda";
                par1.Valore = AziendaCorrente.RagionprineVane;
                ListaParametri.Add(par1);

                ParametriReport par2 = new ParametriReport();
                par2.Nome = "IndirizzoAzienda";
                par2.Valore = anagrafica.Indirizzo;
                ListaParametri.Add(par2);

                ParametriReport par3 = new ParametriReport();
                par3.Nome = "LocalitaAzienda";
                par3.Valore = anagrafica.Localita;
                ListaParametri.Add(par3);

                ParametriReport par4 = new ParametriReport();
                par4.Nome = "PartitaIvaAzienda";
                par4.Valore = "Partita IVA " + anagrafica.PartitaIva;
                ListaParametri.Add(par4);


                //Richiamo stampa elsatix
                ElsatixRepo drep = new ElsatixRepo("EnoWeb", //Nome del DB su cui basare lo schema da utilizzare
                                                listamovimenti, //è la query se viene passato null si apre il report designer
                                                "AddebitiNonInviati.rdlc", //Nome del file .rdlc
                                                ListaParametri);

                // Shows the report modally with the same company parameters as StampaComande,
                // without date and department.
                drep.ShowDialog();
            }
        }

            #endregion

            #region Metodi generici

            /// <summary>
            /// Imposta valori default generali
            /// </summary>
            private void ImpostaValoriDefault()
        {

            // Resets the shared selections before each page opens; both adjustment documents
            // return to null so they are chosen again.
            TipoClassificazione = "v";
            IdReparto = 0;
            IdUM = 0;

            CodiceIVA = "10";
            IdStruttura = 0;
            IdRettiticaPositiva = null;
            IdRettiticaNegativa = null;

            // Orders are sent for the day before ObviTix.DataLavoro; ObviTix must be loaded, or
            // this line throws.
            DataComande = ObviTix.DataLavoro.AddDays(-1);

            // The default unit is taken when one exists; with the module off, PZ overrides it, and
            // First throws if ListaUM has no PZ.
            if (ListaUM.FirstOrDefault(x => x.swDefault == true) != null)
                IdUM = ListaUM.First(x => x.swDefault == true).Id;

            if (swMagazzino == Visibility.Hidden)
                IdUM = ListaUM.First(x => x.Codice == "PZ").Id;

            // Picks the first structure of the current company; First throws if the list is
            // non-null but has none for it.
            if (ListaStruttureRicettive != null)
                IdStruttura = ListaStruttureRicettive.First(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente).Id;

            //Rinfresco elenco reparti            
            ElencoReparti = new ObservableCollection<Reparti>(ListaReparti.Where(x => x.EnowebIdListino != null && x.EnowebIdDeposito != null));

            // One usable department is selected automatically: with exactly one listed, IdReparto
            // takes its id; with two or more it stays 0.
            if (ElencoReparti != null && ElencoReparti.Count() == 1)
                IdReparto = ElencoReparti.First().Id;
        }

        /// <summary>
        /// Controlli default
        /// </summary>
        /// <returns></returns>
        private bool ControlliDefault()
        {
            //Controllo dati generali
            if (String.IsNullOrEmpty(ObviTix.EnowebLogin))
            {
                // Checks login, password and company id in ObviTix, then the department; the first
                // missing value is reported and false returned.
                MessageBox.Show("Impostare Login in dati generali ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return false;
            }

            if (String.IsNullOrEmpty(ObviTix.EnowebPassword))
            {
                MessageBox.Show("Impostare Password in dati generali ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return false;
            }

            if (FunzioniNumeriche.IsNullOrZero(ObviTix.EnowebIdAzienda))
            {
                MessageBox.Show("Impostare Id azienda in dati generali ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return false;
            }

            if (IdReparto == 0)
            {
                MessageBox.Show("Scegliere un reparto ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return false;
            }

            // Sets RepartoCorrente as a side effect that every caller reads after a true result;
            // First throws if IdReparto is not in ElencoReparti.
            RepartoCorrente = ElencoReparti.First(x => x.Id == IdReparto);

            return true;
        }

        /// <summary>
        /// Imposta login progetto
        /// </summary>
        /// <returns></returns>
        private MultipartFormDataContent ImpostaLogin()
        {
            // Builds a new form on each call with Login, Password and Azienda text fields; every
            // post in this class starts from it.
            MultipartFormDataContent impostalog = new MultipartFormDataContent();

            impostalog.Add(new StringContent(ObviTix.EnowebLogin), "Login");
            impostalog.Add(new StringContent(ObviTix.EnowebPassword), "Password");
            // EnowebIdAzienda is sent as its default ToString text.
            impostalog.Add(new StringContent(ObviTix.EnowebIdAzienda.ToString()), "Azienda");

            return impostalog;
        }

        /// <summary>
        /// Imposta dati form
        /// </summary>
        /// <returns></returns>
        private MultipartFormDataContent ImpostaDati(DateTime? datadocumento,
                                                    string causale,
                                                    string note,
                                                    int? enowebiddeposito,
                                                    ObservableCollection<Addebiti> listamovimenti,
                                                    int? idmovimento)
        {
            // Builds a new-movement form when idmovimento is null or zero, otherwise a delete form
            // in which id 1234 is sent as -1234.
            MultipartFormDataContent impostaform = ImpostaLogin();

            //'Dati testata;  solo se id movimento vuoto
            if (FunzioniNumeriche.IsNullOrZero(idmovimento))
            {
                // The header date is sent as four-digit year, two-digit month and two-digit day
                // joined by hyphens; datadocumento must have a value on this path.
                impostaform.Add(new StringContent(datadocumento.Value.Year.ToString("0000") + "-" +
                                                                   datadocumento.Value.Month.ToString("00") + "-" +
                                                                   datadocumento.Value.Day.ToString("00")), "Data");

                //Default Vendite = 20; Acquisti = 10
                impostaform.Add(new StringContent(causale), "idCausale");

                //Magazzino
                impostaform.Add(new StringContent(enowebiddeposito.ToString()), "Magazzino");

                // Note is added only when non-empty, so InviaMovimenti sends none.
                if (String.IsNullOrEmpty(note) == false)
                    impostaform.Add(new StringContent(note), "Note");
            }
            else
            {
                //Solo cancellazione
                impostaform.Add(new StringContent((idmovimento.Value * (-1)).ToString()), "IdMovimento");
            }

            //Dettaglio
            string stampadetail = string.Empty;

            //Quantita
            if (FunzioniNumeriche.IsNullOrZero(idmovimento))
            {
                // listamovimenti must be non-null on the new-movement path, because it is
                // enumerated here.
                foreach (Addebiti item in listamovimenti)
                {
                    //Struttura stampa detail

                    //        <Pedice00>: €(Bottiglia=B, Unità Consumo=C, Formato/Bicchiere=F)
                    //<Pedice01>: Codice scorta
                    //<Pedice02>: Quantità
                    //<Pedice03>: Prezzo (vendita), NdC (prezzo carico) 
                    //<Pedice04>: Omaggio: Y=Sì, N=No
                    //<Pedice05>: Omaggio Ordine: Y=Sì, N=No
                    //<Pedice06>: Sconto
                    //<Pedice07>: Magazzino          

                    //bc001.GV.040.B

                    //'Riferimento vendite all'articolo Bottiglia. 1 Unità = 1 Bottiglia . 

                    //'Riferimento Vendite all'articolo Bicchiere: 1 Unità = 1 Bicchiere o "litro spillato.

                    //Riferimento per le vendite degli articoli A SCORTA che derivano da aperture di 
                    //bottiglie o articoli formato particolari dove la quantità di riferimento del 
                    //prodotto la consideriamo riferita ad una Scorta Vendita. 
                    //Il formato di articolo A Scorta avrà nel campo potenza il numero corrispondente 
                    //all'unità di scorta di vendita in capo ad ogni bottiglia.


                    //Riferimento per le vendite di Articoli di tipo Birra Spillata o Miscelati 
                    //soggetti a gazzosa con articoli A SCORTA derivanti da bottiglie a rendere.

                    //EURO : campo opzionale che indica la provenienza del prezzo registrato nel  
                    //documento di articoli di tipo "B" Bottiglia. 
                    //Forfetario = Il prezzo è a forfait. 
                    //Scalare = prezzo che comprende il calcolo sugli altri bicchieri derivanti  
                    //dalla terza bottiglia in poi, se non espresso la scalare è nulla.

                    string[] elementi = item.CodiceArticolo.Split(".");
                    //Solo 4
                    if (elementi.Length == 4)
                    {
                        // '001.GV.2005.0000' has four parts and becomes a row; a code with any
                        // other number of parts is left out of the upload.
                        stampadetail = stampadetail + "N" + "\t";  //Excel
                        stampadetail = stampadetail + item.CodiceArticolo + "\t";  //Codice scorta
                        // Quantity is formatted as a whole number, so 3.6 is sent as 4.
                        stampadetail = stampadetail + item.Quantita.ToString("#0").Trim() + "\t";  //Quantità

                        // Load price only for reasons 10 and 19; the comma is swapped for a dot,
                        // so a culture writing 12,50 still sends 12.50.
                        if (causale == "10" || causale == "19") //Prezzo di carico
                            stampadetail = stampadetail + item.PrezzoUnitario.ToString().Replace(",", ".") + "\t";
                        else
                            stampadetail = stampadetail + "\t";

                        // Two empty gift fields and a newline close each row.
                        stampadetail = stampadetail + "\t";  //Omaggio
                        stampadetail = stampadetail + "\t";  //Omaggio ordine                  
                        stampadetail = stampadetail + "\n";
                    }
                }
            }
            else
            {
                // A delete sends one row that starts with X and leaves every other field empty.
                stampadetail = stampadetail + "X" + "\t";  //Excel                  
                stampadetail = stampadetail + "\t";  //Codice scorta
                stampadetail = stampadetail + "\t";  //Quantità
                stampadetail = stampadetail + "\t";  //Omaggio
                stampadetail = stampadetail + "\t";  //Omaggio ordine                
                stampadetail = stampadetail + "\t";  //Magazzino
                stampadetail = stampadetail + "\n";
            }

            // The rows are encoded as ASCII and attached as a file part named Dettagli; non-ASCII
            // characters become '?'.
            impostaform.Add(new ByteArrayContent(Encoding.ASCII.GetBytes(stampadetail)), "Dettagli", "Dettagli");

            return impostaform;
        }

        /// <summary>
        /// Esegue comando
        /// </summary>
        /// <param name="url"></param>
        /// <param name="form"></param>
        /// <returns></returns>
        private XmlDocument EseguiComandi(string url, MultipartFormDataContent form)
        {
            // Posts the form and parses the XML reply; callers read the outcome through
            // NumeroErrore and IdMovimento, and the downloads also read the returned document.
            XmlDocument xDoc = new XmlDocument();
            // Resetting these first means a stale error or id from an earlier call is never read
            // after this one.
            NumeroErrore = string.Empty;
            string messaggio = string.Empty;
            IdMovimento = 0;
            Progressivo = 0;

            try
            {
                using (var httpsClient = new HttpClient())
                {
                    // .Result blocks until the reply arrives; a failed task throws an
                    // AggregateException that the general catch below handles by showing the inner
                    // message.
                    var response = httpsClient.PostAsync(url, form).Result;

                    //Esecuzione riuscita
                    if (response.IsSuccessStatusCode)
                    {
                        // The whole body is read as UTF-8 text and parsed as XML; a body that is
                        // not XML throws and is reported as 997.
                        StreamReader reader = new StreamReader(response.Content.ReadAsStreamAsync().Result, Encoding.UTF8);

                        string strXML1 = reader.ReadToEnd();

                        xDoc.LoadXml(strXML1);
                        // Each reply is saved to a fixed file, on a separate path in debug mode,
                        // replacing the previous one.
                        if (InfoGlobali.ModalitaDebug)
                            xDoc.Save("w:\\enowebrisposta.xml");
                        else
                            xDoc.Save("enowebrisposta.xml");
                        
                        // Scans risposta for errori/errore elements and for testata/idMovimento.
                        foreach (XmlNode nodo in xDoc)
                        {
                            if (nodo.Name == "risposta")
                            {
                                foreach (XmlElement xmlnodo in nodo.ChildNodes)
                                {
                                    if (xmlnodo.Name == "errori")
                                    {
                                        foreach (XmlElement xmlerrori in xmlnodo.ChildNodes)
                                        {
                                            if (xmlerrori.Name == "errore")
                                            {
                                                foreach (XmlAttribute errore in xmlerrori.Attributes)
                                                {
                                                    if (errore.Name == "codice")
                                                    {
                                                        // The last errore with a codice attribute sets the
                                                        // code; the message is the text of the whole errori
                                                        // element.
                                                        NumeroErrore = errore.Value.ToString();
                                                        messaggio = xmlnodo.InnerText;
                                                    }
                                                }
                                            }//fine errore
                                        }
                                    }

                                    if (xmlnodo.Name == "testata")
                                    {                                        
                                        foreach (XmlElement testata in xmlnodo.ChildNodes)
                                        {
                                            // The idMovimento text must be an integer; it becomes
                                            // IdMovimento for the caller.
                                            if (testata.Name == "idMovimento")
                                                IdMovimento = Convert.ToInt32(testata.InnerText.ToString());
                                        }
                                    }
                                }
                            }
                        }

                        // Portal errors are shown here, so callers only need to stop when
                        // NumeroErrore is not empty.
                        if (String.IsNullOrEmpty(NumeroErrore) == false)
                            MessageBox.Show("Errore su download listino : " + NumeroErrore + " - " + messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    }
                    else
                    {
                        // A non-success HTTP status becomes code 999 and shows the reason phrase.
                        NumeroErrore = "999";
                        MessageBox.Show("Errore su download listino : " + NumeroErrore + " - " + response.ReasonPhrase, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    }
                }
            }
            catch (WebException wexc)
            {
                // A WebException becomes code 998 and shows its status and message.
                NumeroErrore = "998";
                MessageBox.Show("Errore su download listino : " + NumeroErrore + " - " + wexc.Status.ToString() + ": " + wexc.Message, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }
            catch (Exception exc)
            {
                // Any other failure becomes code 997, showing the inner exception's message when
                // it has one.
                string messecc = exc.Message;

                if (exc.InnerException != null && String.IsNullOrEmpty(exc.InnerException.Message) == false)
                    messecc = exc.InnerException.Message;

                NumeroErrore = "997";
                MessageBox.Show("Errore su download listino : " + NumeroErrore + " - " + messecc, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
            }

            // Callers test NumeroErrore before reading this document, so a failed call's empty
            // document is not walked for content.
            return xDoc;
        }

        #endregion
    }
}
