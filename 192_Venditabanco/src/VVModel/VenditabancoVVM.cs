using Controlli;
using Controlli.ControlliDataTable;
using Controlli.ControlliHelpers;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Threading;
using Venditabanco.DataAccess;
using Venditabanco.Model;
using Venditabanco.Pagine;


namespace Venditabanco.VVModel;

public partial class VenditabancoVVM : ZENRELORModel
{
    #region PROPERTY
    public Stack<UserControl> ListaUC;
    private VenditabancoProvider provider;
    public UCVenditabanco UCVB;
    public UCRegistratoreCassa UCVBR;
    public Dgmagazzino DGMagazzino { get; set; }
    public Accessi Accessi { get; set; }
    public ObservableCollection<Accessi> ListaPostazioni { get; set; }
    private DateTime datalavoro;
    public DateTime DataLavoro
    {
        get { return datalavoro; }
        set
        {
            datalavoro = value;
            OnPropertyChanged("DataLavoro");
        }
    }
    public string Username { get; set; }
    private bool swazzeraprezzi;
    public bool swAzzeraPrezzi
    {
        get { return swazzeraprezzi; }
        set
        {
            swazzeraprezzi = value;
            OnPropertyChanged("swAzzeraPrezzi");
        }
    }
    public bool swEscludiEcr { get; set; }
    public Aziende AziendaCorrente { get; set; }
    public Documentimagazzino DocumentoMagazzinoCorrente { get; set; }
    public int IdDocumentoMagazzino { get; set; }
    public int IdDocumentoMagazzinoIniziale { get; set; }
    public string DescrizioneDocumento { get; set; }
    public Deposito DepositoCorrente { get; set; }
    public string RagionprineVaneCliente { get; set; }
    public Clifor ClienteCorrente { get; set; }
    public Clifor Cliente { get; set; }
    public int IdCliforCorrente { get; set; }
    public int IdCliforCorrenteIniziale { get; set; }
    public int IdAttivita { get; set; }
    public int CodiceAttivita { get; set; }
    public Causalicontabili CausaleCorrente { get; set; }
    public Sezionaliiva SezionaleCorrente { get; set; }
    private Movimentimagazzino scontrinocorrente;
    public Movimentimagazzino ScontrinoCorrente
    {
        get { return scontrinocorrente; }
        set
        {
            scontrinocorrente = value;
            OnPropertyChanged("ScontrinoCorrente");
        }
    }
    public int NumeroArticoli { get; set; }
    public int NumeroTabControl { get; set; }
    private decimal? importoricevuto;
    public decimal? ImportoRicevuto
    {
        get { return importoricevuto; }
        set
        {
            importoricevuto = value;
            OnPropertyChanged("ImportoRicevuto");
        }
    }
    public decimal? ImportoResto { get; set; }
    public string NumeroPrecedente { get; set; }
    public decimal? ScontrinoPrecedente { get; set; }
    public decimal? RestoPrecedente { get; set; }
    private Visibility swnrdocumento;
    public Visibility swNrDocumento
    {
        get { return swnrdocumento; }
        set
        {
            swnrdocumento = value;
            OnPropertyChanged("swNrDocumento");
        }
    }
    private decimal? incassocredito;
    public decimal? IncassoCredito
    {
        get
        { return incassocredito; }
        set
        {
            incassocredito = value;
            OnPropertyChanged("IncassoCredito");
        }
    }
    public bool swAttivaTotali { get; set; }
    public decimal? TotaliScontrini { get; set; }
    public decimal? UltimiDue { get; set; }
    public int? NumeroScontrini { get; set; }
    private datirt datirt;
    public datirt DatiRT
    {
        get { return datirt; }
        set
        {
            datirt = value;
            OnPropertyChanged("DatiRT");
        }
    }
    private bool swpdf;
    public bool swPdf
    {
        get { return swpdf; }
        set
        {
            swpdf = value;
            OnPropertyChanged("swPdf");
        }
    }
    private ObservableCollection<Clifordestinazioni> listadestinazioni;
    public ObservableCollection<Clifordestinazioni> ListaDestinazioni
    {
        get { return listadestinazioni; }
        set
        {
            listadestinazioni = value;
            OnPropertyChanged("ListaDestinazioni");
        }
    }

    public Movimentimagazzinoarticoli RigoScontrino { get; set; }
    public Articoli ItemArticolo { get; set; }
    public CalcoloPrezzi CalcoloPrezzi { get; set; }
    public GiacenzeCalcolo Giacenza { get; set; }
    public int? IdArticoloPrecedente { get; set; }
    private bool swbarcode;
    public bool swBarcode
    {
        get { return swbarcode; }
        set
        {
            swbarcode = value;
            OnPropertyChanged("swBarcode");
            btnBarcodeArticolo(true);
        }
    }
    private bool swgrpcodice;
    public bool swgrpCodice
    {
        get { return swgrpcodice; }
        set
        {
            swgrpcodice = value;
            OnPropertyChanged("swgrpCodice");
        }
    }
    private bool swgrpbarcode;
    public bool swgrpBarCode
    {
        get { return swgrpbarcode; }
        set
        {
            swgrpbarcode = value;
            OnPropertyChanged("swgrpBarCode");
        }
    }
    public Brush ColoreBarcode { get; set; }
    public string CodiceArticolo { get; set; }
    public string BilanciaBarcode { get; set; }
    public decimal? BilanciaPrezzo { get; set; }
    private string descrizionearticolo;
    public string DescrizioneArticolo
    {
        get { return descrizionearticolo; }
        set
        {
            descrizionearticolo = value;
            OnPropertyChanged("DescrizioneArticolo");
        }
    }
    private decimal? quantitaarticolo;
    public decimal? QuantitaArticolo
    {
        get { return quantitaarticolo; }
        set
        {
            quantitaarticolo = value;
            OnPropertyChanged("QuantitaArticolo");
        }
    }
    private decimal? prezzoarticolo;
    public decimal? PrezzoArticolo
    {
        get { return prezzoarticolo; }
        set
        {
            prezzoarticolo = value;
            OnPropertyChanged("PrezzoArticolo");
        }
    }
    private decimal? scontoarticolo;
    public decimal? ScontoArticolo
    {
        get { return scontoarticolo; }
        set
        {
            scontoarticolo = value;
            OnPropertyChanged("ScontoArticolo");
        }
    }
    private decimal? scontoimportoarticolo;
    public decimal? ScontoImportoArticolo
    {
        get { return scontoimportoarticolo; }
        set
        {
            scontoimportoarticolo = value;
            OnPropertyChanged("ScontoImportoArticolo");
        }
    }
    private decimal? totalearticolo;
    public decimal? TotaleArticolo
    {
        get { return totalearticolo; }
        set
        {
            totalearticolo = value;
            OnPropertyChanged("TotaleArticolo");
        }
    }
    private bool swprezzo;
    public bool swPrezzo
    {
        get { return swprezzo; }
        set
        {
            swprezzo = value;
            OnPropertyChanged("swPrezzo");
        }
    }
    private int numerocopie;
    public int Numerocopie
    {
        get { return numerocopie; }
        set
        {
            numerocopie = value;
            OnPropertyChanged("Numerocopie");
        }
    }
    private Visibility swsezionale;
    public Visibility swSezionale
    {
        get { return swsezionale; }
        set
        {
            swsezionale = value;
            OnPropertyChanged("swSezionale");
        }
    }
    private byte scontrinosezionale;
    public byte ScontrinoSezionale
    {
        get { return scontrinosezionale; }
        set
        {
            scontrinosezionale = value;
            OnPropertyChanged("ScontrinoSezionale");
        }
    }
    private DateTime? vaiadatascontrino;
    public DateTime? VaiaDataScontrino
    {
        get { return vaiadatascontrino; }
        set
        {
            vaiadatascontrino = value;
            OnPropertyChanged("VaiaDataScontrino");
        }
    }
    private string vaianumeroscontrino;
    public string VaiaNumeroScontrino
    {
        get { return vaianumeroscontrino; }
        set
        {
            vaianumeroscontrino = value;
            OnPropertyChanged("VaiaNumeroScontrino");
        }
    }
    private int numeroscontrino;
    public int NumeroScontrino
    {
        get { return numeroscontrino; }
        set
        {
            numeroscontrino = value;
            OnPropertyChanged("NumeroScontrino");
        }
    }
    public ObservableCollection<Corrispettivi> ListaCorrispettivi { get; set; }
    public ObservableCollection<Corrispettiviconti> ListaCorrispettiviConti { get; set; }
    private Venditabancochiusure chiusuratotali;
    public Venditabancochiusure ChiusuraTotali
    {
        get { return chiusuratotali; }
        set
        {
            chiusuratotali = value;
            OnPropertyChanged("ChiusuraTotali");
        }
    }
    private ObservableCollection<Venditabancochiusure> listachiusure;
    public ObservableCollection<Venditabancochiusure> ListaChiusure
    {
        get { return listachiusure; }
        set
        {
            listachiusure = value;
            OnPropertyChanged("ListaChiusure");
        }
    }
    private ObservableCollection<Venditabancomovimenti> listamovimenti;
    public ObservableCollection<Venditabancomovimenti> ListaMovimenti
    {
        get { return listamovimenti; }
        set
        {
            listamovimenti = value;
            OnPropertyChanged("ListaMovimenti");
        }
    }
    private Venditabancomovimenti movimentocorrente;
    public Venditabancomovimenti MovimentoCorrente
    {
        get { return movimentocorrente; }
        set
        {
            movimentocorrente = value;
            OnPropertyChanged("MovimentoCorrente");
        }
    }
    private bool swmovimento;
    public bool swMovimento
    {
        get { return swmovimento; }
        set
        {
            swmovimento = value;
            OnPropertyChanged("swMovimento");
        }
    }
    private bool swcancellati;
    public bool swCancellati
    {
        get { return swcancellati; }
        set
        {
            swcancellati = value;
            OnPropertyChanged("swCancellati");
        }
    }
    public int ScontrinoSospeso { get; set; }
    public int ScontrinoAttuale { get; set; }
    private DateTime? dalladata;
    public DateTime? DallaData
    {
        get { return dalladata; }
        set
        {
            dalladata = value;
            OnPropertyChanged("DallaData");
        }
    }
    private DateTime? alladata;
    public DateTime? AllaData
    {
        get { return alladata; }
        set
        {
            alladata = value;
            OnPropertyChanged("AllaData");
        }
    }
    private bool swusername;
    public bool swUsername
    {
        get { return swusername; }
        set
        {
            swusername = value;
            OnPropertyChanged("swUsername");
        }
    }
    private bool swintestazionefattura;
    public bool swIntestazioneFattura
    {
        get { return swintestazionefattura; }
        set
        {
            swintestazionefattura = value;
            OnPropertyChanged("swIntestazioneFattura");
        }
    }
    public ObservableCollection<Deposito> ListaDepositi { get; set; }
    public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }
    public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
    public ObservableCollection<Raggruppamentoarticoli> ListaRaggruppamenti { get; set; }
    public ObservableCollection<Tipiincassi> ListaTipiIncasso { get; set; }
    public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
    public ObservableCollection<ClientiFornitori> ListaClienti { get; set; }
    public ObservableCollection<Gruppi> ListaGruppi { get; set; }
    public ObservableCollection<Tabelle> ListaTipoMovimenti { get; set; }
    public ObservableCollection<Comuni> ListaComuni { get; set; }
    public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
    public ObservableCollection<Unitamisure> ListaUnitaMisure { get; set; }
    public string CampoTastiera { get; set; }
    public string TipoCampoTastiera { get; set; }
    public int LunghezzaTastiera { get; set; }
    public int InteroTastiera { get; set; }
    public int Decimalitastiera { get; set; }
    public string ValoreStringa { get; set; }
    public int IdOsk { get; set; }
    private bool? swtastiera;
    public bool? swTastiera
    {
        get { return swtastiera; }
        set
        {
            swtastiera = value;
            OnPropertyChanged("swTastiera");
        }
    }
    public ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiStampa { get; set; }
    public bool swNewUC { get; set; }
    private DispatcherTimer refreshtimer;
    public DispatcherTimer RefreshTimer
    {
        get { return refreshtimer; }
        set
        {
            refreshtimer = value;
            OnPropertyChanged("RefreshTimer");
        }
    }
    public decimal UCH { get; set; }
    public decimal UCW { get; set; }
    private int iconewidth;
    public int IconeWidth
    {
        get { return iconewidth; }
        set
        {
            iconewidth = value;
            OnPropertyChanged("IconeWidth");
        }
    }
    private int buttonwidth;
    public int ButtonWidth
    {
        get { return buttonwidth; }
        set
        {
            buttonwidth = value;
            OnPropertyChanged("ButtonWidth");
        }
    }
    private int orologiowidth;
    public int OrologioWidth
    {
        get { return orologiowidth; }
        set
        {
            orologiowidth = value;
            OnPropertyChanged("OrologioWidth");
        }
    }
    private int rettangolocalc;
    public int RettangoloCalc
    {
        get { return rettangolocalc; }
        set
        {
            rettangolocalc = value;
            OnPropertyChanged("RettangoloCalc");
        }
    }
    private int intestazioneheight;
    public int IntestazioneHeight
    {
        get { return intestazioneheight; }
        set
        {
            intestazioneheight = value;
            OnPropertyChanged("IntestazioneHeight");
        }
    }
    private Thickness marginecodice;
    public Thickness MargineCodice
    {
        get { return marginecodice; }
        set
        {
            marginecodice = value;
            OnPropertyChanged("MargineCodice");
        }
    }
    private Thickness marginedescrizione;
    public Thickness MargineDescrizione
    {
        get { return marginedescrizione; }
        set
        {
            marginedescrizione = value;
            OnPropertyChanged("MargineDescrizione");
        }
    }
    private int altezzatext;
    public int AltezzaText
    {
        get { return altezzatext; }
        set
        {
            altezzatext = value;
            OnPropertyChanged("AltezzaText");
        }
    }
    private ToolTip tooltip = new ToolTip();
    #endregion PROPERTY
    public event PropertyChangedEventHandler? PropertyChanged;
    public VenditabancoVVM(VenditabancoProvider provider)
    {
        this.provider = provider;
        AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
        DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
        ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
        // Only documents with TipoRichiesta "C" and TipoDocumento DDT, CO, FT or NC are offered,
        // so every later lookup of the counter document searches only this filtered list.
        ListaDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoRichiesta == "C" && (x.TipoDocumento == "DDT" || x.TipoDocumento == "CO" || x.TipoDocumento == "FT" || x.TipoDocumento == "NC")));
        ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
        ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
        ListaGruppiMerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
        ListaTipiIncasso = provider.GetTipiIncasso();
        ListaComuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
        ListaCodiciIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
        ListaUnitaMisure = LibreriaMagazzino.DataAccess.ArchiviProvider.GetUnitaMisure();
        ListaTipoMovimenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        ListaTipoMovimenti.Add(new Tabelle { Codice = "I", Descrizione = "Iniziale" });
        ListaTipoMovimenti.Add(new Tabelle { Codice = "P", Descrizione = "Prelievo" });
        ListaTipoMovimenti.Add(new Tabelle { Codice = "V", Descrizione = "Versamento" });
        Accessi = GestioneAnagrafica.Varie.GetAccessiCorrente();
        ListaPostazioni = GestioneAnagrafica.Varie.GetAccessi();
        ListaRaggruppamenti = provider.GetRaggruppamenti();
        ScontrinoCorrente = new Movimentimagazzino();
        DocumentoMagazzinoCorrente = null;
        // The company-wide default document is looked up first; a document code set on the
        // workstation access record overrides it, because it is applied afterwards. If that code
        // matches nothing in the filtered list, the result becomes null even when the company
        // default matched.
        if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.IdDocumentoVenditaBanco))
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == DGMagazzino.IdDocumentoVenditaBanco);
        if (!string.IsNullOrEmpty(Accessi.DocumentoVenditaBanco))
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == Accessi.DocumentoVenditaBanco);
        // With no default found, the user picks a document in a dialog that sets
        // DocumentoMagazzinoCorrente through this view model; the null check that follows sees the
        // choice.
        if (DocumentoMagazzinoCorrente == null)
        {
            WPFVenditabancoRicercaTipoDocumento r = new WPFVenditabancoRicercaTipoDocumento(this);
            r.ShowDialog();
        }
        // Setup stops at the first missing requirement: document, printer link, sales line,
        // default warehouse, then customer. Each failure shows a message and calls
        // EsciVenditabanco, and the constructor does not go on to the later steps.
        if (DocumentoMagazzinoCorrente == null)
        {
            MessageBox.Show("Manca documento vendita al banco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            EsciVenditabanco();
        }
        else if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.TipoDocumentoStampa) ||
            (DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC" && FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa) && DocumentoMagazzinoCorrente.TipoDocumento == "CO"))
        {
            MessageBox.Show("Manca modulo collegamento con ECR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            EsciVenditabanco();
        }
        else if (FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti))
        {
            MessageBox.Show("Manca Linea vendita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            EsciVenditabanco();
        }
        else
        {
            IdDocumentoMagazzino = DocumentoMagazzinoCorrente.Id;
            // ImpostaDocumento reads the accounting reason and VAT section of the document, so it
            // must run before any receipt is created.
            ImpostaDocumento();
            DepositoCorrente = null;
            if (FunzioniNumeriche.IsNullOrZero(Accessi.IdDepositoPredefinito))
            {
                MessageBox.Show("Manca deposito predefinito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                EsciVenditabanco();
            }
            else
            {
                // If the default warehouse id matches no warehouse, DepositoCorrente stays null
                // and clcAttivita is skipped, leaving IdAttivita and CodiceAttivita at their
                // previous values.
                DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == Accessi.IdDepositoPredefinito);

                if (DepositoCorrente != null)
                    clcAttivita();
                // ctrCliente can show a search dialog and can exit the screen when no customer is
                // chosen; the steps below still run after it returns.
                ctrCliente();
                swPdf = false;
                // The PDF option is enabled only when module 81 is active on today's date.
                var modulo = Libreria.Varie.controlloattivazionemodulo(81, DateTime.Today);
                if (modulo == true)
                    swPdf = true;


                ScontrinoPrecedente = null;
                RestoPrecedente = null;
                NumeroPrecedente = string.Empty;
                // Sections can be chosen only when the warehouse settings use them and the user's
                // visibility level is exactly 9; otherwise the control is hidden, and the section
                // defaults to 1 either way.
                if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                    swSezionale = Visibility.Visible;
                else
                    swSezionale = Visibility.Hidden;
                ScontrinoSezionale = 1;
                DataLavoro = DateTime.Today;
                Username = InfoGlobali.NomeTerminale;
                DallaData = DataLavoro;
                AllaData = DataLavoro;
                swUsername = true;
                // The backing field is set directly so this default raises no change notification;
                // only turning the keyboard off, through the property, notifies the view.
                swtastiera = true;
                if (Accessi.swTastiera == false)
                    swTastiera = false;
                swAzzeraPrezzi = false;
                swEscludiEcr = false;
                swAttivaTotali = false;
                TotaliScontrini = null;
                NumeroScontrini = null;
                UltimiDue = null;
                Numerocopie = 1;
                swNewUC = false;
                // The starting document and customer ids are stored after ctrCliente has settled
                // the customer, so later code can restore the state the screen opened with.
                IdDocumentoMagazzinoIniziale = IdDocumentoMagazzino;
                IdCliforCorrenteIniziale = IdCliforCorrente;
                // The first receipt is prepared only after document, warehouse and customer are
                // set, and the timer is started only after that.
                NuovoScontrino(false);
                ImpostaTimer();
                // The main window timer is left off in debug mode.
                if (!InfoGlobali.ModalitaDebug)
                    MainWindow.AttivaDisattivaTimer(true);
            }
        }
    }

    /// <summary>
    /// A new document choice keeps the current warehouse, but the customer is checked again,
    /// because the document can carry a fixed customer, and a fresh receipt is started. Clearing
    /// the choice exits the screen.
    /// </summary>
    internal void CambioDocumento()
    {
        WPFVenditabancoRicercaTipoDocumento d = new WPFVenditabancoRicercaTipoDocumento(this);
        d.ShowDialog();
        if (DocumentoMagazzinoCorrente == null)
            EsciVenditabanco();
        else
        {
            IdDocumentoMagazzino = DocumentoMagazzinoCorrente.Id;
            ctrCliente();
            NuovoScontrino(false);
        }
    }


    /// <summary>
    /// DescrizioneDocumento is cleared first so that a null document shows an empty label on the
    /// button. The button is updated only once the user control exists; during the constructor it
    /// may still be null.
    /// </summary>
    internal void ImpostaDocumento()
    {
        DescrizioneDocumento = string.Empty;
        if (DocumentoMagazzinoCorrente != null)
        {
            // Codice is trimmed but Descrizione is not, for example "CO  " and "Scontrino" give
            // "CO - Scontrino".
            DescrizioneDocumento = DocumentoMagazzinoCorrente.Codice.Trim() + " - " + DocumentoMagazzinoCorrente.Descrizione;
            LetturaDatiDocumento();
        }
        if (UCVB != null)
            UCVB.btnDocumento.Content = DescrizioneDocumento;
    }
    /// <summary>
    /// Without a registration reason, empty Causalicontabili and Sezionaliiva objects are left in
    /// place instead of null, so callers can read their members. The caller must guarantee
    /// DocumentoMagazzinoCorrente is not null.
    /// </summary>
    internal void LetturaDatiDocumento()
    {
        CausaleCorrente = new Causalicontabili();
        SezionaleCorrente = new Sezionaliiva();
        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento))
        {
            CausaleCorrente = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento);
            // A missing or zero VAT section is treated as section 1. This changes the cached
            // reason object held in ListaCausali, so the default persists for later reads in this
            // session.
            if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVA))
                CausaleCorrente.SezionaleIVA = 1;
            SezionaleCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(CausaleCorrente.RegistroIVA, (int)CausaleCorrente.SezionaleIVA);
        }
    }
    void clcAttivita()
    {
        // The casts throw if the warehouse has no activity id or code, so every warehouse chosen
        // here needs both.
        IdAttivita = (int)DepositoCorrente.IdAziendeAttivita;
        CodiceAttivita = (int)DepositoCorrente.CodiceAttivita;
    }
    /// <summary>
    /// A fixed customer on the document takes precedence; otherwise the user is asked to search.
    /// Zero from both means no customer, and the screen is closed.
    /// </summary>
    void ctrCliente()
    {
        // ClienteCorrente is cleared on entry, so the reload condition below is always true here
        // and the customer is read again each time.
        ClienteCorrente = null;
        int idclifor = 0;
        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdClienteFisso))
            idclifor = (int)DocumentoMagazzinoCorrente.IdClienteFisso;
        if (idclifor == 0)
            idclifor = RicercaCliente();
        if (idclifor == 0)
        {
            MessageBox.Show("Manca cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            EsciVenditabanco();
        }
        else
        {
            if (ClienteCorrente == null || ClienteCorrente.Id != idclifor)
            {
                ClienteCorrente = LetturaCliente(idclifor);
                IdCliforCorrente = idclifor;
            }
            // A missing price list only warns; the screen stays open and ImpostaClient still runs.
            if (FunzioniNumeriche.IsNullOrZero(ClienteCorrente.IdListinoVendita))
                MessageBox.Show("Manca Listino di vendita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            ImpostaClient();
        }
    }
    /// <summary>
    /// The read customer is stored in Cliente before the notes dialog opens, so the dialog can show
    /// bridator document-issue notice through this view model.
    /// </summary>
    internal Clifor LetturaCliente(int idclifor)
    {
        Cliente = provider.GetCliente(idclifor);
        if (!string.IsNullOrEmpty(Cliente.AvvisoEmissioneDocumenti))
        {
            WPFVenditabancoGestioneNote n = new WPFVenditabancoGestioneNote(this);
            n.ShowDialog();
        }
        return Cliente;
    }

    /// <summary>
    /// Cancelling the customer search, which returns 0, closes the whole counter sales screen
    /// rather than keeping the previous customer.
    /// </summary>
    internal void CambioCliente()
    {
        int idclifor = RicercaCliente();
        if (idclifor == 0)
        {
            EsciVenditabanco();
        }
        else
            FocusArticolo();
    }
}
