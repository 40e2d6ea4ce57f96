/*
 * Runs a point-of-sale counter screen. It keeps one open receipt (ScontrinoCorrente) and the line
 * being typed (RigoScontrino), fills that line from article codes, barcodes, scale labels or the
 * on-screen keypad, and prices and totals it through the LibreriaMagazzino routines. Lines and
 * totals are echoed to a cash register. The constructor picks the sales document, deposit and
 * customer, then NuovoScontrino opens the first receipt, and each finished line passes through
 * ChiudiRigo, which saves the receipt and starts the next line. Further sections post daily
 * takings to the corrispettivi tables, build cash closings and cash movements, and print reports.
 */
using Controlli;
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
using Clifor = Venditabanco.Model.Clifor;
using Articoli = LibreriaMagazzino.Model.Articoli;
using ArchiviProvider = LibreriaMagazzino.DataAccess.ArchiviProvider;
using Varie = Libreria.Varie;
using StackPanel = System.Windows.Controls.StackPanel;
using TextBlock = System.Windows.Controls.TextBlock;
using LibreriaMagazzino;
using System.Data;
using System.IO;
using System.Printing;
using System.Windows.Media.Imaging;
using Venditabanco.VVModel;
using GestioneAnagrafica;
using LibreriaStampe;
using System.Media;
using static LibreriaModelStampe.Model.RegistratoreCassa;
using System.Reflection;
using static System.Windows.MessageBoxResult;
using static Controlli.TipoTexbox;
using LibreriaContabilita;
using LibreriaModelStampe;
using MagazzinoVarie = LibreriaMagazzino.VarieMagazzino;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.DataAccess;
using System.Windows.Documents;
using System.Data.SqlClient;
using System.Drawing.Printing;


namespace Venditabanco.VVModel;

public partial class VenditabancoVVM : ZENRELORModel
{
    #region PROPERTY
    /// <summary>
    /// Stack of user controls handed to InfoPage.CambiaPage when NewUc switches to the
    /// register-style screen.
    /// </summary>
    public Stack<UserControl> ListaUC;
    /// <summary>
    /// Data access for this screen, set once in the constructor. It serves customers, quick keys,
    /// receipt deletion, takings rows, closings and cash movements.
    /// </summary>
    private VenditabancoProvider provider;
    /// <summary>
    /// Main sales screen. It is still null while the constructor runs, so ImpostaDocumento,
    /// ImpostaClient, NuovoScontrino, NuovoRigoScontrino and ImpostaCodiceArticolo check it before
    /// touching any control.
    /// </summary>
    public UCVenditabanco UCVB;
    /// <summary>
    /// Register-style screen. ImpostaSchermo sizes its controls against a 1150 by 635 layout and
    /// AggiornaOrario writes its clock.
    /// </summary>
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
    /// <summary>
    /// When true, CalcoloPrezzo works out a price but does not write it to the line, and
    /// DopoCodiceArticolo merges a repeated article into an existing zero-price line instead of a
    /// same-price line. NuovoScontrino turns it off for every receipt.
    /// </summary>
    public bool swAzzeraPrezzi
    {
        get { return swazzeraprezzi; }
        set
        {
            swazzeraprezzi = value;
            OnPropertyChanged("swAzzeraPrezzi");
        }
    }
    /// <summary>
    /// When true, line and total messages are not sent to the register. NuovoScontrino resets it to
    /// false for each new receipt.
    /// </summary>
    public bool swEscludiEcr { get; set; }
    public Aziende AziendaCorrente { get; set; }
    public Documentimagazzino DocumentoMagazzinoCorrente { get; set; }
    /// <summary>
    /// Id of the chosen sales document. NuovoScontrino reloads DocumentoMagazzinoCorrente from it
    /// whenever the two differ, and CancellaIntestazione returns to it after an invoice switch.
    /// </summary>
    public int IdDocumentoMagazzino { get; set; }
    /// <summary>
    /// Document in use at start-up. NuovoScontrino(true) goes back to it when
    /// DGMagazzino.swVBRitornoDocumento is set.
    /// </summary>
    public int IdDocumentoMagazzinoIniziale { get; set; }
    public string DescrizioneDocumento { get; set; }
    public Deposito DepositoCorrente { get; set; }
    public string RagionprineVaneCliente { get; set; }
    public Clifor ClienteCorrente { get; set; }
    public Clifor Cliente { get; set; }
    public int IdCliforCorrente { get; set; }
    /// <summary>
    /// Customer in use at start-up. NuovoScontrino(true) goes back to it under the same setting as
    /// the document.
    /// </summary>
    public int IdCliforCorrenteIniziale { get; set; }
    /// <summary>
    /// Activity of the current deposit, copied by clcAttivita. It is part of the key of every
    /// corrispettivi row.
    /// </summary>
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
    /// <summary>
    /// Sum of the line quantities, cut to an integer by NuovoRigoScontrino and shown in
    /// txtNumeroArticoli.
    /// </summary>
    public int NumeroArticoli { get; set; }
    /// <summary>
    /// Index of the active tab. It decides which article list EvidenziaRigoModifica highlights,
    /// which change box ctrNettoPagare colours, and which received box ctrPunto reads.
    /// </summary>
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
    /// <summary>
    /// AttivaTotali uses this as the starting amount of its running total.
    /// </summary>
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
    /// <summary>
    /// When true, AttivaTotali has started a running count of receipts and TotaliScontrini and
    /// NumeroScontrini hold it.
    /// </summary>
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

    /// <summary>
    /// Line being entered or edited. It is already in ScontrinoCorrente.ListaMovimentiArticoli
    /// while being typed, so list queries see it too.
    /// </summary>
    public Movimentimagazzinoarticoli RigoScontrino { get; set; }
    /// <summary>
    /// Article read for the current line. ChiudiRigo, VisualizzaRT and CalcoloPrezzo all take their
    /// data from it.
    /// </summary>
    public Articoli ItemArticolo { get; set; }
    public CalcoloPrezzi CalcoloPrezzi { get; set; }
    public GiacenzeCalcolo Giacenza { get; set; }
    /// <summary>
    /// Article last read into the current line. CrtArticolo compares it with the line to choose a
    /// LeggiArticolo overload, and NuovoRigoScontrino clears it for each new line.
    /// </summary>
    public int? IdArticoloPrecedente { get; set; }
    private bool swbarcode;
    /// <summary>
    /// The setter also calls btnBarcodeArticolo, so every assignment re-lays out the code boxes and
    /// moves focus, even when the value does not change.
    /// </summary>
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
    /// <summary>
    /// Part of a scale label cut out by DopoCodiceArticolo. BilanciaPrezzo is the price part
    /// already divided by 100; both are cleared on each lookup.
    /// </summary>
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
    /// <summary>
    /// Sezionale passed to receipt recall, closing and takings queries. The constructor starts it
    /// at 1.
    /// </summary>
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
    /// <summary>
    /// Id of the receipt last put on hold. RichiamoScontrinoSospeso overwrites it with
    /// ScontrinoAttuale after a recall.
    /// </summary>
    public int ScontrinoSospeso { get; set; }
    /// <summary>
    /// Id of the receipt kept aside when a held receipt is recalled, so it can be recalled in its
    /// turn.
    /// </summary>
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
    /// <summary>
    /// True makes closings, closing prints and movement prints cover every station. False limits
    /// them to Username. The constructor starts it at true.
    /// </summary>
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
    /// <summary>
    /// Name of the field the keypad writes into. GestisciTastiera, ctrPunto and AzzeraValori each
    /// switch on these exact strings, so a new keypad field needs a case in every one of them.
    /// </summary>
    public string CampoTastiera { get; set; }
    /// <summary>
    /// "N" turns on digit counting in ctrLunghezza; "S" makes ctrPunto report that no decimal part
    /// exists.
    /// </summary>
    public string TipoCampoTastiera { get; set; }
    /// <summary>
    /// Most characters the buffer may hold. InteroTastiera and Decimalitastiera limit the digits
    /// before and after the comma for "N" fields.
    /// </summary>
    public int LunghezzaTastiera { get; set; }
    public int InteroTastiera { get; set; }
    public int Decimalitastiera { get; set; }
    /// <summary>
    /// Keypad buffer. It uses "," as the decimal mark and GestisciTastiera parses it into the field
    /// named by CampoTastiera after every key.
    /// </summary>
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
    /// <summary>
    /// Scale factors set by ImpostaSchermo: the screen height over 635 and the width over 1150,
    /// rounded to two decimals.
    /// </summary>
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
    /// <summary>
    /// Loads the lookup lists, picks the sales document, deposit and customer, and opens the first
    /// receipt. Any missing set-up ends in EsciVenditabanco.
    /// </summary>
    public VenditabancoVVM(VenditabancoProvider provider)
    {
        this.provider = provider;
        // The company is read first because ListaClienti below needs its StrutturaBilancio.
        AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
        DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
        ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
        // Only documents with TipoRichiesta "C" and type DDT, CO, FT or NC are offered. Every
        // later lookup of a document by Id or Codice searches this filtered list.
        ListaDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoRichiesta == "C" && (x.TipoDocumento == "DDT" || x.TipoDocumento == "CO" || x.TipoDocumento == "FT" || x.TipoDocumento == "NC")));
        ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
        ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
        ListaGruppiMerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
        ListaTipiIncasso = provider.GetTipiIncasso();
        ListaComuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
        ListaCodiciIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
        ListaUnitaMisure = LibreriaMagazzino.DataAccess.ArchiviProvider.GetUnitaMisure();
        ListaTipoMovimenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
        // Codes of the cash movements: "I", "P" and "V". ChiusuraCassa sums movements by these
        // same codes.
        ListaTipoMovimenti.Add(new Tabelle { Codice = "I", Descrizione = "Iniziale" });
        ListaTipoMovimenti.Add(new Tabelle { Codice = "P", Descrizione = "Prelievo" });
        ListaTipoMovimenti.Add(new Tabelle { Codice = "V", Descrizione = "Versamento" });
        Accessi = GestioneAnagrafica.Varie.GetAccessiCorrente();
        ListaPostazioni = GestioneAnagrafica.Varie.GetAccessi();
        ListaRaggruppamenti = provider.GetRaggruppamenti();
        ScontrinoCorrente = new Movimentimagazzino();
        DocumentoMagazzinoCorrente = null;
        // The warehouse default is taken first and then replaced by the station's document code
        // when the station has one. A station code that is not in the filtered list leaves null,
        // and the dialog below opens.
        if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.IdDocumentoVenditaBanco))
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == DGMagazzino.IdDocumentoVenditaBanco);
        if (!string.IsNullOrEmpty(Accessi.DocumentoVenditaBanco))
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == Accessi.DocumentoVenditaBanco);
        // The dialog receives this view model and is expected to set DocumentoMagazzinoCorrente.
        // The second null check covers a dialog closed without a choice.
        if (DocumentoMagazzinoCorrente == null)
        {
            WPFVenditabancoRicercaTipoDocumento r = new WPFVenditabancoRicercaTipoDocumento(this);
            r.ShowDialog();
        }
        // Each failed check below calls EsciVenditabanco and skips the rest of the set-up, so the
        // deposit, receipt and timers are never prepared in those branches.
        if (DocumentoMagazzinoCorrente == null)
        {
            MessageBox.Show("Manca documento vendita al banco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            EsciVenditabanco();
        }
        else if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.TipoDocumentoStampa) ||
            (DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC" && FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa) && DocumentoMagazzinoCorrente.TipoDocumento == "CO"))
        {
            // Reached when the document has no print type, or is a CO printed as "RC" without a
            // linked register.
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
            // Records the chosen document before ImpostaDocumento reads its causale and IVA
            // sezionale.
            IdDocumentoMagazzino = DocumentoMagazzinoCorrente.Id;
            ImpostaDocumento();
            DepositoCorrente = null;
            if (FunzioniNumeriche.IsNullOrZero(Accessi.IdDepositoPredefinito))
            {
                MessageBox.Show("Manca deposito predefinito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                EsciVenditabanco();
            }
            else
            {
                // Searches the deposit list for the station's default deposit. If it is not found,
                // only clcAttivita is skipped.
                DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == Accessi.IdDepositoPredefinito);

                if (DepositoCorrente != null)
                    clcAttivita();
                // ctrCliente must run before NuovoScontrino, which copies the price list, payment
                // terms and fixed discount from ClienteCorrente.
                ctrCliente();
                swPdf = false;
                // PDF mode is on only when the module check for 81 on today's date returns true.
                var modulo = Libreria.Varie.controlloattivazionemodulo(81, DateTime.Today);
                if (modulo == true)
                    swPdf = true;


                ScontrinoPrecedente = null;
                RestoPrecedente = null;
                NumeroPrecedente = string.Empty;
                // The sezionale selector is shown only when sezionali are in use and
                // LivelloVisibilita is 9.
                if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                    swSezionale = Visibility.Visible;
                else
                    swSezionale = Visibility.Hidden;
                ScontrinoSezionale = 1;
                // The working date starts at today, and the movement print range starts on that
                // single day.
                DataLavoro = DateTime.Today;
                Username = InfoGlobali.NomeTerminale;
                DallaData = DataLavoro;
                AllaData = DataLavoro;
                swUsername = true;
                // The backing field is set without notification; the property then turns the
                // keypad off, with notification, when the station disables it.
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
                // The start-up document and customer are stored only after ctrCliente, so they
                // hold the values actually chosen.
                IdDocumentoMagazzinoIniziale = IdDocumentoMagazzino;
                IdCliforCorrenteIniziale = IdCliforCorrente;
                // false: the first receipt does not try to return to the start-up document or
                // customer.
                NuovoScontrino(false);
                // Starts the two-hour date check. The main window timer is switched on only
                // outside debug mode, and EsciVenditabanco switches both off again.
                ImpostaTimer();
                if (!InfoGlobali.ModalitaDebug)
                    MainWindow.AttivaDisattivaTimer(true);
            }
        }
    }

    /// <summary>
    /// Lets the user pick another sales document in mid-session. Closing the dialog with no
    /// document leaves the counter; otherwise ctrCliente applies the new document's fixed customer,
    /// if any, and NuovoScontrino starts a receipt under it.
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
    /// Builds the button label as trimmed code, " - ", description. For example, code "CO1 " and
    /// description "Counter" give "CO1 - Counter". With a document, it also reads its causale and
    /// sezionale.
    /// </summary>
    internal void ImpostaDocumento()
    {
        DescrizioneDocumento = string.Empty;
        if (DocumentoMagazzinoCorrente != null)
        {
            DescrizioneDocumento = DocumentoMagazzinoCorrente.Codice.Trim() + " - " + DocumentoMagazzinoCorrente.Descrizione;
            LetturaDatiDocumento();
        }
        if (UCVB != null)
            UCVB.btnDocumento.Content = DescrizioneDocumento;
    }
    /// <summary>
    /// Reads the causale and the IVA sezionale that RegistraPNCorrispettivi books against. Without
    /// a causale, both stay as empty new objects.
    /// </summary>
    internal void LetturaDatiDocumento()
    {
        CausaleCorrente = new Causalicontabili();
        SezionaleCorrente = new Sezionaliiva();
        if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento))
        {
            CausaleCorrente = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoCorrente.CausaleRegistrazioneDocumento);
            // A missing SezionaleIVA becomes 1 on the causale object inside ListaCausali itself,
            // so later reads of that causale also see 1.
            if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVA))
                CausaleCorrente.SezionaleIVA = 1;
            SezionaleCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(CausaleCorrente.RegistroIVA, (int)CausaleCorrente.SezionaleIVA);
        }
    }
    /// <summary>
    /// Copies the deposit's activity Id and code. The casts need both values to be set on the
    /// deposit.
    /// </summary>
    void clcAttivita()
    {
        IdAttivita = (int)DepositoCorrente.IdAziendeAttivita;
        CodiceAttivita = (int)DepositoCorrente.CodiceAttivita;
    }
    /// <summary>
    /// Uses the document's fixed customer when it has one; otherwise it asks through the customer
    /// dialog. With no customer the counter closes; a customer without a price list only triggers a
    /// warning.
    /// </summary>
    void ctrCliente()
    {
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
            // The dialog in RicercaCliente may already have loaded this customer, and then it is
            // not read again.
            if (ClienteCorrente == null || ClienteCorrente.Id != idclifor)
            {
                ClienteCorrente = LetturaCliente(idclifor);
                IdCliforCorrente = idclifor;
            }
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
        // The notes dialog is modal, so the caller receives the customer only after the notice has
        // been closed.
        Cliente = provider.GetCliente(idclifor);
        if (!string.IsNullOrEmpty(Cliente.AvvisoEmissioneDocumenti))
        {
            WPFVenditabancoGestioneNote n = new WPFVenditabancoGestioneNote(this);
            n.ShowDialog();
        }
        return Cliente;
    }

    /// <summary>
    /// Opens the customer dialog again. An Id of 0, meaning no customer was chosen, leaves the
    /// counter; otherwise focus returns to the article code.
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
        /// <summary>
        /// Returns the Id of the customer chosen in the dialog, or 0. For a chosen customer it
        /// applies the fixed discount to the open receipt and loads the destinations: a single
        /// destination is assigned directly, and several open the destination dialog.
        /// </summary>
        internal int RicercaCliente()
        {
            int result = 0;
            WPFVenditabancoRicercaClienti wpfVenditabancoRicercaClienti = new WPFVenditabancoRicercaClienti(this);
            wpfVenditabancoRicercaClienti.ShowDialog();
            if (ClienteCorrente != null)
            {
                result = ClienteCorrente.Id;
                ScontrinoCorrente.Sconto01 = ClienteCorrente.ScontoFisso;
                ListaDestinazioni = provider.GetDestinazioni(ScontrinoCorrente.IdClifor.Value);
                if (ListaDestinazioni != null && ListaDestinazioni.Count() > 0)
                {
                    if (ListaDestinazioni.Count() == 1)
                    {
                        ScontrinoCorrente.IdDestinazione = ListaDestinazioni.First().Id;
                    }

                    else
                    {
                        WPFVenditabancoRicercaDestinazione wpfVenditabancoRicercaDestinazione = new WPFVenditabancoRicercaDestinazione(this);
                        wpfVenditabancoRicercaDestinazione.ShowDialog();
                    }
                }
            }
            return result;
        }
        /// <summary>
        /// Creates a new timer on each call with a two-hour interval, wired to refreshtimer_Tick.
        /// ChiudiTimer is its counterpart.
        /// </summary>
        public void ImpostaTimer()
        {
            RefreshTimer = new DispatcherTimer();
            RefreshTimer.Interval = new TimeSpan(2, 0, 0);
            RefreshTimer.Tick += refreshtimer_Tick;
            RefreshTimer.Stop();
            RefreshTimer.Start();
        }
        /// <summary>
        /// Disabling stops further ticks before the reference is dropped.
        /// </summary>
        public void ChiudiTimer()
        {
            if (RefreshTimer != null)
            {
                RefreshTimer.IsEnabled = false;
                RefreshTimer = null;
            }
        }
        /// <summary>
        /// Acts only before 06:00. The first tick after midnight moves DataLavoro to the new day
        /// and closes out the open receipt through AzzeraScontrino; any later tick before 06:00
        /// repeats this and shows the message again.
        /// </summary>
        private void refreshtimer_Tick(object sender, EventArgs e)
        {
            var ora = DateTime.Now.TimeOfDay;
            if (ora > new TimeSpan(23, 59, 59) || ora < new TimeSpan(6, 00, 00))
            {
                DataLavoro = DateTime.Today;
                AzzeraScontrino();
                MessageBox.Show("Data aggiornata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        /// <summary>
        /// Opens a fresh receipt. swctr is true when called from AzzeraScontrino, CambioPostazione,
        /// SospensioneScontrino, EmissioneIncassoCredito or a failed recall; only then may the
        /// start-up document and customer come back.
        /// </summary>
        private void NuovoScontrino(bool swctr)
        {
            // Re-reads the customer when it differs from IdCliforCorrente, which also shows its
            // document notice again.
            if (ClienteCorrente != null && ClienteCorrente.Id != IdCliforCorrente)
                ClienteCorrente = LetturaCliente(ClienteCorrente.Id);
            // Brings DocumentoMagazzinoCorrente back in line with IdDocumentoMagazzino, for
            // example after ImpostaFattura switched to the invoice document. First throws when
            // that Id is not in the filtered list.
            if (DocumentoMagazzinoCorrente.Id != IdDocumentoMagazzino)
                DocumentoMagazzinoCorrente =
                    ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzino);
            if (swctr && DGMagazzino.swVBRitornoDocumento == true)
            {
                if (!FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoIniziale) && DocumentoMagazzinoCorrente.Id != IdDocumentoMagazzinoIniziale)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoIniziale);
                    IdDocumentoMagazzino = IdDocumentoMagazzinoIniziale;
                    ImpostaDocumento();
                }
                if (!FunzioniNumeriche.IsNullOrZero(IdCliforCorrenteIniziale) && ClienteCorrente.Id != IdCliforCorrenteIniziale)
                {
                    ClienteCorrente = LetturaCliente(IdCliforCorrenteIniziale);
                    IdCliforCorrente = IdCliforCorrenteIniziale;
                    ImpostaClient();
                }
            }
            // Every new receipt gets DataLavoro as its document and delivery date and starts
            // flagged swSospeso.
            ScontrinoCorrente = new Movimentimagazzino();
            ScontrinoCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            ScontrinoCorrente.DataDocumento = DataLavoro;
            ScontrinoCorrente.DataConsegnaMerce = DataLavoro;
            ScontrinoCorrente.swSospeso = true;
            ScontrinoCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            // An alternative numerator, when set, numbers the receipt; otherwise the document's
            // own Id is used as numerator.
            if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.NumeratoreAlternativo))
                ScontrinoCorrente.IdNumeratoreDocumenti =
                    (int)DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
            else ScontrinoCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;
            ScontrinoCorrente.IdDeposito = DepositoCorrente.Id;
            ScontrinoCorrente.IdDepositoCollegato = null;
            ScontrinoCorrente.IdClifor = ClienteCorrente.Id;
            ScontrinoCorrente.IdListinoVendita = ClienteCorrente.IdListinoVendita;
            ScontrinoCorrente.CodicePagamento = ClienteCorrente.CondizionePagamento;
            ScontrinoCorrente.Iban = ClienteCorrente.Iban;
            ScontrinoCorrente.EsenzioneIva = ClienteCorrente.EsenzioneIva;
            // The agent is looked up from the customer and the destination; IdDestinazione is not
            // set on this new header.
            ScontrinoCorrente.IdAgente =
                provider.CercaAgente(ScontrinoCorrente.IdClifor, ScontrinoCorrente.IdDestinazione);
            ScontrinoCorrente.IdTipoPorto = ClienteCorrente.IdTipoPorto;
            ScontrinoCorrente.IdTipoSpedizione = ClienteCorrente.IdTipoSpedizione;
            ScontrinoCorrente.swCalcoloSpeseFattura = ClienteCorrente.swCalcoloSpeseFattura;
            ScontrinoCorrente.swRaggruppamentoDDT =
                ClienteCorrente.swRaggruppamentoDDT;
            ScontrinoCorrente.swRaggruppamentoOrdini =
                ClienteCorrente.swRaggruppamentoOrdini;
            ScontrinoCorrente.swRaggruppamentoDestinazioni =
                ClienteCorrente.swRaggruppamentoDestinazioni;
            ScontrinoCorrente.NumeroCopieFatture = ClienteCorrente.NumeroCopieFatture;
            ScontrinoCorrente.IdCausaleTrasporto = DocumentoMagazzinoCorrente.IdCausaleTrasporto;
            ScontrinoCorrente.AspettoBeni = DocumentoMagazzinoCorrente.AspettoBeni;
            ScontrinoCorrente.TrasportoCura = DocumentoMagazzinoCorrente.TrasportoCura;
            ScontrinoCorrente.Sconto01 = ClienteCorrente.ScontoFisso;
            // Empty line, account and VAT collections, so later steps can add to them without null
            // checks.
            ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            NumeroArticoli = 0;
            // The header is passed to AggiornaMovimento before the first line is built, so
            // NuovoRigoScontrino copies ScontrinoCorrente.Id as it stands after that call.
            MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, true);
            // Clears the recalled-number display and all payment fields left from the previous
            // receipt.
            swNrDocumento = Visibility.Hidden;
            NumeroScontrino = 0;
            IncassoCredito = null;
            ImportoRicevuto = null;
            ImportoResto = null;
            swAzzeraPrezzi = false;
            swEscludiEcr = false;
            // Excise data is read for the deposit's IdSede.
            Accise.LetturaDatiDocumentoAccise(ScontrinoCorrente, DocumentoMagazzinoCorrente, FunzioniNumeriche.ToInt(DepositoCorrente.IdSede));
            // The on-screen counters and the start panel are refreshed only once the screen
            // exists.
            if (UCVB != null)
            {
                UCVB.txtNumeroArticoli.Text = "";
                UCVB.txtResto.Text = "";
                RichiamoPannelloIniziale();
            }
            NuovoRigoScontrino();
        }
        /// <summary>
        /// Needs UCVB: fills the customer button and the station name, then the quick keys.
        /// </summary>
        public void CaricaDatiIniziali()
        {
            ImpostaClient();
            UCVB.txtPostazione.Text = Username;
            CaricaDatiArticoli();
        }
        /// <summary>
        /// Rebuilds the quick-key panel. Group and article lists are cleared too, so only quick
        /// keys remain until a group is opened.
        /// </summary>
        public void CaricaDatiArticoli()
        {
            UCVB.lsbGruppi.Items.Clear();
            UCVB.lsbArticoli.Items.Clear();
            UCVB.lsbRapidi.Items.Clear();
            if (ClienteCorrente != null)
            {
                var articoli = provider.ArticoliRaggrupamento("R", 0, ClienteCorrente.Id);
                foreach (var item in articoli)
                {
                    // The tag is the article Id padded to 10 digits followed by its code, for
                    // example Id 42 and code "ABC" give "0000000042ABC". RichiamoArticolo cuts off
                    // those 10 characters.
                    CreaButton("V", item.Id.ToString("0000000000") + item.Codice, item.Descrizione, null);
                }
            }
        }
        /// <summary>
        /// Builds the group panel from article groupings that are not quick-key groupings and from
        /// every merchandise group, then shows the articles of the default grouping.
        /// </summary>
        internal void CaricaDatiRaggruppamento()
        {
            UCVB.lsbGruppi.Items.Clear();
            UCVB.lsbArticoli.Items.Clear();
            ListaGruppi = new ObservableCollection<Gruppi>();
            Gruppi gruppo = new Gruppi();
            ObservableCollection<ListaTasti> listatasto = new ObservableCollection<ListaTasti>();
            foreach (var item in ListaRaggruppamenti)
            {
                if (item.swRaggruppamentoTastiRapidi == false || item.swRaggruppamentoTastiRapidi == null)
                {
                    var riga = new ListaTasti();
                    riga.Id = item.Id;
                    riga.Tipo = "R";
                    riga.ordine = item.OrdineVenditaBanco;
                    listatasto.Add(riga);
                }
            }
            foreach (var item in ListaGruppiMerceologici)
            {
                var riga = new ListaTasti();
                riga.Id = item.Id;
                riga.Tipo = "G";
                riga.ordine = item.OrdineVenditaBanco;
                listatasto.Add(riga);
            }
            // Keys with an order come first, ascending. For orders 3, 1, 0 and null the buttons
            // come out as 1, 3, then the 0 and null keys in list order, with groupings before
            // merchandise groups.
            foreach (var item in listatasto.Where(x => x.ordine > 0).OrderBy(o => o.ordine))
            {
                switch (item.Tipo)
                {
                    case "R":
                        Raggruppamentoarticoli? raggr = ListaRaggruppamenti.First(x => x.Id == item.Id);
                        CreaTastoRaggruppamento(raggr, gruppo);
                        break;
                    case "G":
                        GruppiMerceologici? grumer = ListaGruppiMerceologici.First(x => x.Id == item.Id);
                        CreaTastoGrumer(grumer, gruppo);
                        break;
                }
            }
            foreach (var item in listatasto.Where(x => x.ordine == 0 || x.ordine == null))
            {
                switch (item.Tipo)
                {
                    case "R":
                        Raggruppamentoarticoli? raggr = ListaRaggruppamenti.First(x => x.Id == item.Id);
                        CreaTastoRaggruppamento(raggr, gruppo);
                        break;
                    case "G":
                        GruppiMerceologici? grumer = ListaGruppiMerceologici.First(x => x.Id == item.Id);
                        CreaTastoGrumer(grumer, gruppo);
                        break;
                }
            }
            // The default grouping with Id 7 gives "R0000000007". Without a default, "G0000000000"
            // is used, which asks for merchandise group 0.
            string chiave = string.Empty;
            var rdef = ListaRaggruppamenti.FirstOrDefault(x => x.swRaggruppamentoDefault == true);
            if (rdef != null)
                chiave = "R" + rdef.Id.ToString("0000000000");
            if (!string.IsNullOrEmpty(chiave))
                VisualizzaArticoli(chiave);
            else
                VisualizzaArticoli("G0000000000");
        }

        /// <summary>
        /// A merchandise group gets a button only when CountArticoliGruppoMerce finds articles in
        /// it; the key is "G" plus the Id in 10 digits.
        /// </summary>
        private void CreaTastoGrumer(GruppiMerceologici grumer, Gruppi gruppo)
        {
            if (provider.CountArticoliGruppoMerce(grumer.Id) != 0)
            {
                gruppo = new Gruppi();
                gruppo.Chiave = "G" + grumer.Id.ToString("0000000000");
                gruppo.Descrizione = grumer.Descrizione;
                ListaGruppi.Add(gruppo);
                CreaButton("G", gruppo.Chiave, grumer.Descrizione, grumer);
            }
        }

        /// <summary>
        /// Groupings always get a button. Their colour and image are copied into a temporary
        /// GruppiMerceologici so CreaButton handles both kinds the same way.
        /// </summary>
        private void CreaTastoRaggruppamento(Raggruppamentoarticoli raggr, Gruppi gruppo)
        {
            gruppo = new Gruppi();
            gruppo.Chiave = "R" + raggr.Id.ToString("0000000000");
            gruppo.Descrizione = raggr.Descrizione;
            ListaGruppi.Add(gruppo);
            GruppiMerceologici gr = new GruppiMerceologici();
            gr.Colore = raggr.Colore;
            gr.Immagine = raggr.Immagine;
            CreaButton("R", gruppo.Chiave, raggr.Descrizione, gr);
        }

        /// <summary>
        /// Click handler of group buttons; the key comes from the button Tag.
        /// </summary>
        private void VisualizzaArticoli(object sender, RoutedEventArgs e)
        {
            var chiave = (sender as Controlli.Button).Tag.ToString();
            VisualizzaArticoli(chiave);
        }
        /// <summary>
        /// The first character of the key picks the source and the rest is parsed as an integer.
        /// "R0000000007" asks ArticoliRaggrupamento for grouping 7, and "G0000000012" asks
        /// ArticoliGruppoMerce for group 12.
        /// </summary>
        private void VisualizzaArticoli(string chiave)
        {
            UCVB.lsbArticoli.Items.Clear();
            ObservableCollection<ArticoliRicercaVB> resultModel = new ObservableCollection<ArticoliRicercaVB>();
            if (chiave.Substring(0, 1) == "R" && !string.IsNullOrEmpty(chiave.Substring(1)))
                resultModel = provider.ArticoliRaggrupamento("G", Convert.ToInt32(chiave.Substring(1)), ClienteCorrente.Id);
            if (chiave.Substring(0, 1) == "G" && !string.IsNullOrEmpty(chiave.Substring(1)))
                resultModel = provider.ArticoliGruppoMerce(Convert.ToInt32(chiave.Substring(1)), ClienteCorrente.Id);
            foreach (var item in resultModel)
            {
                CreaButton("A", item.Id.ToString("0000000000") + item.Codice, item.Descrizione, null);
            }
        }
        /// <summary>
        /// Click handler of article and quick-key buttons. Substring(10) drops the padded Id, and
        /// DopoCodiceArticolo(false) then looks the article up by code rather than by barcode.
        /// </summary>
        private void RichiamoArticolo(object sender, RoutedEventArgs e)
        {
            var chiave = (sender as Controlli.Button).Tag.ToString();
            ImpostaCodiceArticolo(chiave.Substring(10));
            DopoCodiceArticolo(false);
        }
        /// <summary>
        /// tipobottone "G" or "R" adds a group button, "A" an article button, and "V" a quick-key
        /// button. Each goes to its own list on the screen.
        /// </summary>
        private void CreaButton(string tipobottone, string tag, string descrizione, GruppiMerceologici grumer)
        {
            Double size = 10;
            var path = string.Empty;
            // Images live in the immagini folder of the shared folder on the server named in
            // InfoGlobali.
            if (grumer != null)
                path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\immagini\" + grumer.Immagine;
            Controlli.Button Btnc = new Controlli.Button()
            {
                HorizontalAlignment = HorizontalAlignment.Left,
                Width = 80,
                Height = 60,
                HorizontalContentAlignment = HorizontalAlignment.Left,
                VerticalAlignment = VerticalAlignment.Center,
                Tag = tag,
            };
            switch (tipobottone)
            {
                case "G":
                case "R":
                    Btnc.Click += VisualizzaArticoli;
                    // The colour is used only when there is no usable image, so an existing image
                    // always wins over the colour.
                    if (grumer != null && !string.IsNullOrEmpty(grumer.Colore) && (string.IsNullOrEmpty(grumer.Immagine) || !File.Exists(path)))
                        Btnc.Background = (Brush)new BrushConverter().ConvertFromString(grumer.Colore);
                    break;
                case "A":
                    Btnc.Click += RichiamoArticolo;
                    break;
                case "V":
                    Btnc.Click += RichiamoArticolo;
                    break;
                default:
                    break;
            }
            // Image buttons show only the picture; the description moves to the tooltip.
            if (grumer != null && !string.IsNullOrEmpty(grumer.Immagine) && File.Exists(path))
            {
                StackPanel sp = new StackPanel();
                sp.Orientation = Orientation.Horizontal;
                Image immagine = new Image()
                {
                    HorizontalAlignment = HorizontalAlignment.Left,
                    Source = new BitmapImage(new Uri(path, UriKind.Absolute)),
                };
                sp.Children.Add(immagine);
                Btnc.Content = sp;
                Btnc.ToolTip = descrizione;
            }
            else
            {
                // Text buttons use white text on a coloured background and black otherwise.
                Brush colore = Brushes.Black;
                if (grumer != null && !string.IsNullOrEmpty(grumer.Colore))
                    colore = Brushes.White;
                Btnc.Content = new TextBlock()
                {
                    FontSize = size,
                    Foreground = colore,
                    Text = descrizione,
                    TextAlignment = TextAlignment.Center,
                    TextWrapping = TextWrapping.Wrap
                };
            }
            switch (tipobottone)
            {
                case "G":
                case "R":
                    UCVB.lsbGruppi.Items.Add(Btnc);
                    break;
                case "A":
                    UCVB.lsbArticoli.Items.Add(Btnc);
                    break;
                case "V":
                    UCVB.lsbRapidi.Items.Add(Btnc);
                    break;
            }
        }
        /// <summary>
        /// Opens a further page named "Venditabanco" through MainWindow.NuovaPagina.
        /// </summary>
        internal void AltraInstanza()
        {
            object p = MainWindow.NuovaPagina("Venditabanco", false);
        }
        /// <summary>
        /// An unnumbered receipt is deleted. A numbered one is added to the corrispettivi with sign
        /// 1 when its document books them, matching the -1 applied by RichiamoScontrino. A new
        /// receipt follows in both cases.
        /// </summary>
        internal void AzzeraScontrino()
        {
            if (string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
                provider.CancellaMovimento(ScontrinoCorrente);
            else
            {
                if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                    RegistraPNCorrispettivi(1);
            }
            NuovoScontrino(true);
        }
		#region Metodi

		/// <summary>
		/// Imposta i valori di ricerca in base alla data di Lavoro selezionata
		/// </summary>
		internal void CambioDataLavoro()
		{
			// An enabled date box means the date is already unlocked. Otherwise the "DATACASSA"
			// password dialog must end with DialogResult true.
			if (UCVB.txtDataLavoro.IsEnabled)
				return;

			var wpfInputPassword = new WPFInputPassword("", "DATACASSA");
			wpfInputPassword.ShowDialog();
			if (wpfInputPassword.DialogResult == null || wpfInputPassword.DialogResult == false)
				return;

			// The movement print range collapses onto the current working date before the box is
			// unlocked.
			DallaData = DataLavoro;
			AllaData = DataLavoro;
			UCVB.txtDataLavoro.IsEnabled = true;
			UCVB.txtDataLavoro.Focus();
		}

		/// <summary>
		/// Cambio di postazione
		/// </summary>
		internal void CambioPostazione()
		{
			
			// A receipt with no document number was never closed, so bridator movement is removed
			// before switching station; otherwise an empty or partial receipt would stay behind.
			if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
				provider.CancellaMovimento(ScontrinoCorrente);

			// Only an explicit false from the username dialog cancels; a null result carries on
			// with the new station.
			var wpfusername = new WPFVenditabancoUsername(this);
			wpfusername.ShowDialog();
			if (wpfusername.DialogResult.HasValue && wpfusername.DialogResult.Value == false)
				return;

			// Shows the new station name and starts a receipt under it.
			UCVB.txtPostazione.Text = Username;
			NuovoScontrino(true);
		}

		/// <summary>
		/// Calcola il totale degli scontrini successivi all'ultimo scontrino
		/// </summary>
		internal void AttivaTotali()
		{
			// Toggles the running total. Turning it on seeds the total with the previous receipt
			// and a count of 1, so a previous receipt of 12.50 shows 12.50 and 1; turning it off
			// clears both.
			if (swAttivaTotali)
			{
				swAttivaTotali = false;
				UCVB.btnAttivaTotali.Content = "Attiva";
				TotaliScontrini = null;
				NumeroScontrini = null;
			}
			else
			{
				swAttivaTotali = true;
				UCVB.btnAttivaTotali.Content = "Disattiva";
				TotaliScontrini = ScontrinoPrecedente;
				NumeroScontrini = 1;
			}
			UCVB.txtTotaliscontrino.Text = FunzioniNumeriche.ToDecimal(TotaliScontrini).ToString("#####0.00");
			UCVB.txtNumeroscontrino.Text = FunzioniNumeriche.ToDecimal(NumeroScontrini).ToString("#####0");
		}

		/// <summary>
		/// Visualizza il totale dello scontrino corrente sul registratore di cassa
		/// </summary>
		internal void VisualizzaTotaleRT()
		{	
			// Only CO documents, and FT documents printed as "RC", send to the register. The "CMD"
			// message carries one line with the receipt total for the customer display.
			if (DocumentoMagazzinoCorrente.TipoDocumento == "CO"
				|| (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
			{
				var stampa = new RegistratoreCassa();
				stampa.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
				stampa.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
				stampa.TipoMovimento = "CMD";
				stampa.DataDocumento = ScontrinoCorrente.DataDocumento;
				stampa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
				stampa = TipoRegistratore(stampa);

				var rigo = new RegistratoreCassaDettaglio();
				rigo.TipoRigo = "";

				string dato = String.Empty;
				// Each register type gets its own display format, and each text is a 20-character
				// label padded right plus a 20-character amount padded left, 40 characters in all.
				// The BRT and CUSTOM_WS forms use a different euro character reference than EPSON.
				switch (stampa.TipoRegistratore)
				{
					case TipoRegistratoreCassa.BRT:
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#128; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "7007" + dato;
						break;
					case TipoRegistratoreCassa.CUSTOM_WS:
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#128; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "<displayText data=\"" + dato + "\"/>";
						break;
					case TipoRegistratoreCassa.EPSON:
						dato = FunzioniStringhe.PadRight("TOTALE SCONTRINO - ", 20) + FunzioniStringhe.PadLeft("&#8364; " + ScontrinoCorrente.TotaleDocumento.ToString("####0.00"), 20);
						rigo.DescrizioneRigo = "<displayText operator=\"1\" data=\"" + dato + "\"/>";
						break;
				}
				stampa.ListaArticoli.Add(rigo);
				// Sent only when the register is not excluded, the sezionale is not 99, and one of
				// the three register types above filled in the text.
				if (swEscludiEcr == false && ScontrinoCorrente.Sezionale != 99 && string.IsNullOrEmpty(rigo.DescrizioneRigo) == false)
					CollegaRT(stampa);
			}
		}

		/// <summary>
		/// Imposta i dati iniziali del rigo
		/// </summary>
		public void NuovoRigoScontrino()
		{
			var iQuantitaArticolo = 1;

			var id = 0;
			ImpostaCodiceArticolo(string.Empty);
			QuantitaArticolo = iQuantitaArticolo;
			DescrizioneArticolo = string.Empty;
			PrezzoArticolo = (Decimal?)null;
			swPrezzo = false;
			ScontoArticolo = (Decimal?)null;
			ScontoImportoArticolo = (Decimal?)null;
			TotaleArticolo = (Decimal?)null;

			// Determina il successivo rigo
			if (ScontrinoCorrente.ListaMovimentiArticoli == null)
				ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
			var ultimoRigo = ScontrinoCorrente.ListaMovimentiArticoli.OrderByDescending(dati => dati.Rigo).FirstOrDefault();

			if (ultimoRigo != null)
				id = ultimoRigo.Rigo;

			// Counted before the new line is added. Lines of 2 and 1.5 sum to 3.5, shown as 3
			// because the cast cuts the decimals.
			var i = ScontrinoCorrente.ListaMovimentiArticoli.Sum(x => x.QuantitaImputata);
			NumeroArticoli = (int)i.Value;
			if (UCVB != null)
				UCVB.txtNumeroArticoli.Text = NumeroArticoli.ToString("##0");
			
			id++;
			RigoScontrino = new Movimentimagazzinoarticoli();
			RigoScontrino.IdMovimentoMagazzino = ScontrinoCorrente.Id;
			RigoScontrino.IdDocumentoMagazzino = ScontrinoCorrente.IdDocumentiMagazzino;
			RigoScontrino.Rigo = id;
			RigoScontrino.IdDeposito = ScontrinoCorrente.IdDeposito;
			RigoScontrino.Quantita = iQuantitaArticolo;
			RigoScontrino.QuantitaImputata = iQuantitaArticolo;
			ScontrinoCorrente.ListaMovimentiArticoli.Add(RigoScontrino);
			// The list is replaced with a copy sorted by Rigo, so code holding the old collection
			// does not see later changes.
			ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.OrderBy(o => o.Rigo));

			// Lines start with the document's proposed line type, when it has one.
			if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.PropostaTipoRigo) == false)
				RigoScontrino.TipoRigo = DocumentoMagazzinoCorrente.PropostaTipoRigo;

			// Documents that take barcode input switch the screen to the barcode box; the
			// swBarcode setter re-lays out the boxes.
			if (DocumentoMagazzinoCorrente.swInputCodiceBarre == true)
				swBarcode = true;
			// Clearing this makes CrtArticolo call the first-read LeggiArticolo overload for the
			// next article.
			IdArticoloPrecedente = (int?)null;
			if (UCVB != null)
			{
				EvidenziaRigoModifica();
				FocusArticolo();
			}
		}

		/// <summary>
		/// Loads a saved line back into the entry fields for changes. Empty lines are ignored, and
		/// the pending blank line is dropped so only lines with an article remain.
		/// </summary>
		internal void ModificaRigo(Movimentimagazzinoarticoli documentoselezionato)
		{
			if (documentoselezionato != null)
			{
				if (documentoselezionato.IdArticolo.IsNullOrZero())
					return;

				// Toglie i righi senza articolo
				ScontrinoCorrente.ListaMovimentiArticoli =
					new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo.IsNullOrZero() == false));

				IdArticoloPrecedente = null;
				RigoScontrino = documentoselezionato;
				IdArticoloPrecedente = RigoScontrino.IdArticolo;
				// An edited line is re-entered by code, not by barcode.
				swBarcode = false;

				// Imposta i campi
				ItemArticolo = ArchiviProvider.GetArticolo((int)RigoScontrino.IdArticolo);
				ImpostaCodiceArticolo(ItemArticolo.Codice);
				QuantitaArticolo = RigoScontrino.QuantitaImputata;
				DescrizioneArticolo = ItemArticolo.Descrizione;
				PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
				swPrezzo = true;
				ScontoArticolo = RigoScontrino.Sconto01;
				ScontoImportoArticolo = RigoScontrino.ScontoImporto;
				TotaleArticolo = RigoScontrino.Totale;
				EvidenziaRigoModifica();
				FocusArticolo();
			}
		}

		/// <summary>
		/// Empties both code boxes and fills the one that matches swBarcode. CodiceArticolo is
		/// assigned only while UCVB exists, so the value is kept unchanged without a screen.
		/// </summary>
		internal void ImpostaCodiceArticolo(string valore)
		{
			if (UCVB != null)
			{
				UCVB.txtCodiceArticolo.Text = "";
				UCVB.txtCodiceArticolo.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticolo.IsEnabled = false;
				UCVB.txtCodiceArticoloBarCode.Text = "";
				UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticoloBarCode.IsEnabled = false;
				CodiceArticolo = valore;
				if (swBarcode)
				{
					UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticoloBarCode.IsEnabled = true;
					UCVB.txtCodiceArticoloBarCode.Text = CodiceArticolo;
				}
				else
				{
					UCVB.txtCodiceArticolo.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticolo.IsEnabled = true;
					UCVB.txtCodiceArticolo.Text = CodiceArticolo;
				}
			}
		}

		/// <summary>
		/// Mette in evidenza il rigo in modifica selezionato
		/// </summary>
		private void EvidenziaRigoModifica()
        {
            // Selects the line in the list of the active tab, tab 0 or 1. IndexOf gives -1 when
            // the line is not in the list.
            var selezionaarticolo =
                ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.Rigo == RigoScontrino.Rigo).FirstOrDefault();

            if (NumeroTabControl == 0)
                UCVB.lstArticoli.SelectItem(ScontrinoCorrente.ListaMovimentiArticoli.IndexOf(selezionaarticolo));

            if (NumeroTabControl == 1)
                UCVB.lstArticoli1.SelectItem(ScontrinoCorrente.ListaMovimentiArticoli.IndexOf(selezionaarticolo));
        }

		/// <summary>
		/// Deletes the current line after a Yes, defaulting to No. When CancellaRigo reports false,
		/// nothing else changes.
		/// </summary>
		public void CancellaArticolo()
		{
			int riga = RigoScontrino.Rigo;

			if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;

			if (MovimentiMagazzino.CancellaRigo(RigoScontrino.Id) == false)
				return;

			// Ricarica la lista degli articoli togliendo il rigo cancellato
			ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.Rigo != RigoScontrino.Rigo));
			// Totals are recalculated before the register update starts in the background and
			// before the new blank line is built.
			MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true, DGMagazzino);

			var work = new BackgroundWorker();
			work.DoWork += VisualizzaRT;
			work.RunWorkerCompleted += FineVisualizzaRT;
			work.RunWorkerAsync();

			NuovoRigoScontrino();
		}

		/// <summary>
		/// Shows one of the two code rows at height 23 and hides the other at 0, swaps the barcode
		/// button image and border, and sets swgrpBarCode or swgrpCodice to match.
		/// </summary>
		internal void btnBarcodeArticolo(bool swleggiiarticoli)
		{
			if (UCVB != null)
			{
				UCVB.grdArticoloCodice.Height = 0;
				UCVB.grdArticoloBarCode.Height = 0;
				swgrpBarCode = false;
				swgrpCodice = false;
				if (swBarcode)
				{
					UCVB.btnBarcode.BorderBrush = Brushes.Red;
					UCVB.imgBarcode.Source = new BitmapImage(new Uri(@"immagini\RicercaBarcode.bmp", UriKind.Relative));
					swgrpBarCode = true;
					UCVB.grdArticoloBarCode.Height = 23;
				}
				else
				{
					UCVB.btnBarcode.BorderBrush = ColoreBarcode;
					UCVB.imgBarcode.Source = new BitmapImage(new Uri(@"immagini\barcode.bmp", UriKind.Relative));
					swgrpCodice = true;
					UCVB.grdArticoloCodice.Height = 23;
				}
				FocusArticolo();
			}
		}

		/// <summary>
		/// Barcode mode stays off when the line already has an article, when no barcodes are stored
		/// (ContaBarCode returns 0), or when ctrbarcode is false. The setter then re-lays out the
		/// boxes.
		/// </summary>
		internal void BarcodeArticolo(bool ctrbarcode)
		{
			var conta = ArticoliProvider.ContaBarCode();
			if ((RigoScontrino.IdArticolo != null || conta == 0) || ctrbarcode == false)
				swBarcode = false;
			else
				swBarcode = true;
			FocusArticolo();
		}

		/// <summary>
		/// Hides both code boxes, then shows, enables and focuses the one matching swBarcode.
		/// </summary>
		public void FocusArticolo()
		{
			if (UCVB != null)
			{
				UCVB.txtCodiceArticolo.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticolo.IsEnabled = false;
				UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Hidden;
				UCVB.txtCodiceArticoloBarCode.IsEnabled = false;
				if (swBarcode)
				{
					UCVB.txtCodiceArticoloBarCode.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticoloBarCode.IsEnabled = true;
					UCVB.txtCodiceArticoloBarCode.Focus();
				}
				else
				{
					UCVB.txtCodiceArticolo.Visibility = Visibility.Visible;
					UCVB.txtCodiceArticolo.IsEnabled = true;
					UCVB.txtCodiceArticolo.Focus();
				}
			}
		}

		#endregion
        #region Routine

        /// <summary>
        /// Controllo codice ricercadfs
        /// </summary>
        internal Boolean DopoCodiceArticolo(Boolean swbutton)
        {

            // Resolves CodiceArticolo into an article for RigoScontrino, then either asks for
            // quantity and price or closes the line at once. Returns false for an empty code, a
            // barcode that is not found, a cancelled search, or an article refused by CrtArticolo.
            Int32 idumbarcode;
            if (String.IsNullOrEmpty(CodiceArticolo)) return false;
            Boolean swTrovato = true;

            Boolean swBarcodeCorrente = swBarcode;
            // The barcode path is used only when the call comes from the keypad Enter (swbutton
            // true) while barcode mode is on; button clicks and searches always look up by code.
            if (!swbutton) swBarcodeCorrente = false;

            // per imputazione quantità
            ItemArticolo = null;
            Int32 idart = 0;
            BilanciaBarcode = String.Empty;
            BilanciaPrezzo = null;
            idumbarcode = 0;
            if (swBarcodeCorrente)
            {
                Boolean swLetto = false;
                // A scale label is tried only when the barcode position, length and
                // BilanciaSuffissoBarcode are all set.
                if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizioneBarcode) && !FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaBarcode) && !String.IsNullOrEmpty(DGMagazzino.BilanciaSuffissoBarcode))
                {
                    // Position 1 and length 7 need a code of at least 7 characters and take
                    // characters 1 to 7. For "2123456012505" that gives "2123456", which is looked
                    // up only if it starts with BilanciaSuffissoBarcode.
                    Int32 lungh = (Int32)FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizioneBarcode, DGMagazzino.BilanciaLunghezzaBarcode);
                    if (CodiceArticolo.Length >= lungh - 1)
                    {
                        BilanciaBarcode = CodiceArticolo.Substring((Int32)DGMagazzino.BilanciaPosizioneBarcode - 1, (Int32)DGMagazzino.BilanciaLunghezzaBarcode);
                        if (BilanciaBarcode.StartsWith(DGMagazzino.BilanciaSuffissoBarcode)) idart = ArticoliProvider.LeggiIdArticolo("B", BilanciaBarcode, ClienteCorrente.Id);
                        if (idart != 0)
                        {
                            lungh = (Int32)FunzioniNumeriche.AggiungiValore(DGMagazzino.BilanciaPosizionePrezzo, DGMagazzino.BilanciaLunghezzaPrezzo);
                            if (!FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaPosizionePrezzo) && !FunzioniNumeriche.IsNullOrZero(DGMagazzino.BilanciaLunghezzaPrezzo) && CodiceArticolo.Length >= lungh - 1)
                            {
                                // Price position 8 and length 5 on "2123456012505" give "01250",
                                // and 1250 / 100 = 12.50.
                                BilanciaPrezzo = Convert.ToDecimal(CodiceArticolo.Substring((Int32)DGMagazzino.BilanciaPosizionePrezzo - 1, (Int32)DGMagazzino.BilanciaLunghezzaPrezzo)) / 100;
                            }
                            swLetto = true;
                        }
                    }
                }
                // The ordinary barcode path runs when the scale path found nothing. A 12-character
                // code gets a leading "0", so it is looked up as 13 characters.
                if (!swLetto)
                {
                    // controlla se 12 caratteri ma preceduto da 0 
                    if (CodiceArticolo.Trim().Length == 12)
                        CodiceArticolo = "0" + CodiceArticolo;

                    idart = ArticoliProvider.LeggiIdArticolo("B", CodiceArticolo, ClienteCorrente.Id);
                    if (idart != 0)
                    {
                        // A barcode may be tied to a specific unit of measure of the article. Bridator
                        // id is kept to choose the unit of the line below.
                        ListaBarCode lb = ArchiviProvider.GetBarCode(CodiceArticolo);
                        if (lb != null && !FunzioniNumeriche.IsNullOrZero(lb.IdArticoliUnitaMisure))
                        {
                            idumbarcode = (Int32)lb.IdArticoliUnitaMisure;
                        }
                    }
                }
            }
            else
            {
                // "A" looks the article up by code for the current customer.
                idart = ArticoliProvider.LeggiIdArticolo("A", CodiceArticolo, ClienteCorrente.Id);

            }

            // Not found: a barcode plays the error sound and fails; a typed code opens the search
            // dialog, and the outcome depends on whether that search left a code.
            if (idart != 0) ItemArticolo = ArchiviProvider.GetArticolo(idart);
            if (ItemArticolo == null)
            {
                if (swBarcodeCorrente)
                {
                    EseguiSuono("Errore.wav");
                    swTrovato = false;
                }
                else
                {
                    RicercaArticolo();
                    if (String.IsNullOrEmpty(CodiceArticolo)) swTrovato = false;
                }
            }

            if (swTrovato)
            {
                // se 1 articolo o cmq selezionati
                if (!swBarcodeCorrente && ArticoliProvider.ContaArticoli(ItemArticolo.Codice) > 1)
                {

                    // When a code belongs to more than one article, CercaProduttore picks one,
                    // taking the previous article into account; a non-zero answer becomes the
                    // line's article.
                    RigoScontrino.IdArticolo = VarieMagazzino.CercaProduttore(ItemArticolo.Id, IdArticoloPrecedente);
                    if (RigoScontrino.IdArticolo != 0)
                    {
                        ItemArticolo = ArchiviProvider.GetArticolo((Int32)RigoScontrino.IdArticolo);
                    }
                }
                else RigoScontrino.IdArticolo = ItemArticolo.Id;

                // The barcode unit is used only if the article still lists it. The next check
                // falls back to the article's base unit when the chosen unit is not among bridator
                // units.
                if (idumbarcode != 0 && ItemArticolo.ListaUnitaMisure.FirstOrDefault(x => x.Id == idumbarcode) != null)
                    RigoScontrino.IdUnitaMisura = ItemArticolo.ListaUnitaMisure.First(x => x.Id == idumbarcode).IdUnitaMisure;
                else RigoScontrino.IdUnitaMisura = ItemArticolo.IdUnitaMisura;
                // A unit that the article does not list falls back to the article's base unit, so
                // the unit lookup below has a known unit.
                if (ItemArticolo.ListaUnitaMisure.FirstOrDefault(x => x.IdUnitaMisure == RigoScontrino.IdUnitaMisura) == null)
                    RigoScontrino.IdUnitaMisura = ItemArticolo.IdUnitaMisura;

                // First throws when the unit Id is not in ListaUnitaMisure.
                RigoScontrino.CodiceUM = ListaUnitaMisure.First(x => x.Id == RigoScontrino.IdUnitaMisura).Codice;

                // CrtArticolo also asks about obsolete articles and reads the article's data into
                // the line; a refusal ends here with focus back on the code.
                if (CrtArticolo() == false)
                {
                    FocusArticolo();
                    return false;
                }
                RigoScontrino.QuantitaImputata = QuantitaArticolo;
                RigoScontrino.DescrizioneMovimento = ItemArticolo.Descrizione;

                // Quantity and excise values are computed with the entered quantity before
                // pricing, because price lookup reads the line quantity.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino, DGMagazzino);

                LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)ScontrinoCorrente.DataDocumento, ScontrinoCorrente.utifRegistro, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);

                // A scale price is used only when the line has no price yet, and the price list is
                // consulted only when the line still has none after that.
                if (!FunzioniNumeriche.IsNullOrZero(BilanciaPrezzo) && FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato)) RigoScontrino.PrezzoUnitarioImputato = BilanciaPrezzo;

                if (!FunzioniNumeriche.IsNullOrZero(RigoScontrino.IdArticolo) && FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato)) CalcoloPrezzo();

                Boolean swRigoUguale = false;
                // In zero-price mode the article is merged into an earlier zero-price line of the
                // same unit, instead of a line with the same price.
                if (swAzzeraPrezzi)
                {
                    Movimentimagazzinoarticoli? riguguale = ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.IdArticolo == ItemArticolo.Id
                                                                                     && dati.IdUnitaMisura == RigoScontrino.IdUnitaMisura
                                                                                     && dati.Rigo != RigoScontrino.Rigo
                                                                                     && FunzioniNumeriche.IsNullOrZero(dati.PrezzoUnitarioImputato)).FirstOrDefault();

                    if (RigoScontrino.Id == 0 && riguguale != null && !FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato))
                    {
                        // The current line is dropped from the list and bridator quantity is added to
                        // the matching line, which becomes the current line. For example, 2 plus 3
                        // gives 5 on the existing line.
                        ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => !(x.Rigo == RigoScontrino.Rigo)));
                        RigoScontrino = ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == ItemArticolo.Id && FunzioniNumeriche.IsNullOrZero(x.PrezzoUnitarioImputato)).FirstOrDefault();
                        RigoScontrino.QuantitaImputata = FunzioniNumeriche.AggiungiValore(RigoScontrino.QuantitaImputata, QuantitaArticolo);
                        QuantitaArticolo = RigoScontrino.QuantitaImputata;
                        PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                        ScontoArticolo = RigoScontrino.Sconto01;
                        ScontoImportoArticolo = RigoScontrino.ScontoImporto;
                        TotaleArticolo = RigoScontrino.Totale;
                        swRigoUguale = true;
                    }
                }
                else
                {
                    // Normal mode merges only into an earlier line of the same article and unit
                    // with the same non-zero price, for example two scans at 3.00 become one line
                    // of quantity 2.
                    Movimentimagazzinoarticoli? riguguale = ScontrinoCorrente.ListaMovimentiArticoli.Where(dati => dati.IdArticolo == ItemArticolo.Id
                                                                                    && dati.IdUnitaMisura == RigoScontrino.IdUnitaMisura
                                                                                    && dati.Rigo != RigoScontrino.Rigo
                                                                                    && !FunzioniNumeriche.IsNullOrZero(dati.PrezzoUnitarioImputato)
                                                                                    && dati.PrezzoUnitarioImputato == RigoScontrino.PrezzoUnitarioImputato).FirstOrDefault();

                    if (RigoScontrino.Id == 0 && riguguale != null && !FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato))
                    {
                        ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(ScontrinoCorrente.ListaMovimentiArticoli.Where(x => !(x.Rigo == RigoScontrino.Rigo)));
                        RigoScontrino = ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.IdArticolo == ItemArticolo.Id && !FunzioniNumeriche.IsNullOrZero(x.PrezzoUnitarioImputato)).FirstOrDefault();
                        RigoScontrino.QuantitaImputata = FunzioniNumeriche.AggiungiValore(RigoScontrino.QuantitaImputata, QuantitaArticolo);
                        QuantitaArticolo = RigoScontrino.QuantitaImputata;
                        PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                        ScontoArticolo = RigoScontrino.Sconto01;
                        ScontoImportoArticolo = RigoScontrino.ScontoImporto;
                        TotaleArticolo = RigoScontrino.Totale;
                        swRigoUguale = true;
                    }
                }

                // Repeated after a possible merge, because the current line and its quantity may
                // have changed.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino, DGMagazzino);

                LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)ScontrinoCorrente.DataDocumento, ScontrinoCorrente.utifRegistro, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);

                // Quantity and price are asked for when the price is missing, the line is already
                // saved, or the article is sold by weight, unless a merge happened or zero-price
                // mode is on. A new article with a list price of 3.00 that is not sold by weight
                // closes straight away.
                if ((FunzioniNumeriche.IsNullOrZero(RigoScontrino.PrezzoUnitarioImputato) || RigoScontrino.Id != 0 || ItemArticolo.htlswVenditaPeso == true) && !swRigoUguale && !swAzzeraPrezzi)
                {
                    swPrezzo = true;
                    UCVB.txtQuantita.Focus();
                }
                else
                {
                    ChiudiRigo(true);
                }
            }
            return swTrovato;

        }

        /// <summary>
        /// Plays a sound embedded as "Venditabanco.Audio." plus the file name. SoundPlayer.Play
        /// does not wait for the sound to finish.
        /// </summary>
        private void EseguiSuono(String suono)
        {
            string res = "Venditabanco.Audio." + suono.Trim();

            var assembly = Assembly.GetExecutingAssembly();
            var resourceStream = assembly.GetManifestResourceStream(res);

            System.Media.SoundPlayer player = new System.Media.SoundPlayer(resourceStream);
            player.Play();
        }

        /// <summary>
        /// Finishes the current line: prices and amounts, document totals, lots, expiry dates and
        /// serial numbers, then saves the receipt, updates the register and optionally starts a new
        /// line. ModificaChiusuraDocumento calls it with false to recompute saved lines without
        /// prompts or new lines.
        /// </summary>
        public void ChiudiRigo(Boolean swNuovoRigo)
        {
            if (ItemArticolo != null && ItemArticolo.swRichiestaDescrizioneAggiuntiva == true && swNuovoRigo)
            {
                Boolean swFineCiclo = false;
                // The prompt repeats until the line has an extra description; an empty answer
                // keeps an earlier text, and the loop ends only once some text is set.
                while (!swFineCiclo)
                {
                    InputBox ip = new InputBox("Descrizione aggiuntiva", TipoTexbox.TestoNoDecimal, 50);
                    ip.Valore = RigoScontrino.DescrizioneAggiuntiva;
                    ip.ShowDialog();
                    if (!String.IsNullOrEmpty(ip.Valore.ToString())) RigoScontrino.DescrizioneAggiuntiva = ip.Valore.ToString();
                    if (!string.IsNullOrEmpty(RigoScontrino.DescrizioneAggiuntiva)) swFineCiclo = true;
                }
            }

            // Order matters: unit price, then line amounts, then AggiornaArticolo with automatic
            // amount updates, then the document total from the updated line.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, DGMagazzino);
            Boolean swAggiornaImportiAutomatico01 = true;
            Boolean swAggiornaImportiAutomatico02 = true;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, RigoScontrino, ScontrinoCorrente, DocumentoMagazzinoCorrente, swAggiornaImportiAutomatico01, swAggiornaImportiAutomatico02, true, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true, DGMagazzino);

            // Lot, expiry or serial handling is opened when the document manages lots and the
            // article uses them, when expiry applies ("A" always, "V" only with GestioneLotti
            // "-"), or when the article has serial numbers.
            if (ItemArticolo != null)
            {
                Boolean swGestioneScadenze = false;
                if (!String.IsNullOrEmpty(ItemArticolo.GestioneScadenze))
                {
                    if (ItemArticolo.GestioneScadenze == "A") swGestioneScadenze = true;
                    if (ItemArticolo.GestioneScadenze == "V" && DocumentoMagazzinoCorrente.GestioneLotti == "-") swGestioneScadenze = true;
                }
                if ((!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti) && (Boolean)ItemArticolo.swLotti) || swGestioneScadenze || !String.IsNullOrEmpty(ItemArticolo.GestioneMatricole))
                {
                    LibreriaMagazzino.LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(DocumentoMagazzinoCorrente.EsistenzaQuantita, DocumentoMagazzinoCorrente.GestioneLotti, ItemArticolo.swLotti, ItemArticolo.GestioneScadenze, ItemArticolo.GestioneMatricole, RigoScontrino.Id,
                                                           (DateTime)ScontrinoCorrente.DataDocumento, ItemArticolo, (Int32)RigoScontrino.IdDeposito, (Decimal)RigoScontrino.Quantita, null, "",
                                                           DocumentoMagazzinoCorrente.swScaricoLottiAutomatico, DGMagazzino);
                }
            }

            // Header totals are recomputed and the receipt is saved after every closed line, so a
            // stored receipt always matches its lines.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ScontrinoCorrente);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);

            // With a linked register and a sezionale other than 99, a register record of origin
            // "M" for this receipt is read, and a new one is created when none exists yet.
            if (ScontrinoCorrente.Sezionale != 99 && !FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa))
            {
                DatiRT = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("M", ScontrinoCorrente.Id);
                if (DatiRT == null)
                {
                    DatiRT = new Libreria.Model.datirt();

                    DatiRT.Provenienza = "M";
                    DatiRT.IdProvenienza = ScontrinoCorrente.Id;
                    DatiRT.DataOraStampa = System.DateTime.Now;
                    DatiRT.swStampaPdf = false;
                    LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
                }
            }
            // The register display is updated on a worker thread so the counter is not held up by
            // the connection.
            BackgroundWorker work = new BackgroundWorker();
            work.DoWork += VisualizzaRT;
            work.RunWorkerCompleted += FineVisualizzaRT;
            work.RunWorkerAsync();

            ctrNettoPagare();

            EseguiSuono("Conferma.wav");

            // False here leaves RigoScontrino on the line just closed.
            if (swNuovoRigo) NuovoRigoScontrino();
        }

        /// <summary>
        /// Runs on the worker thread started by ChiudiRigo or CancellaArticolo and reads
        /// RigoScontrino and ItemArticolo as they are at that moment. It sends one "D" line only
        /// for CO documents, or FT printed as "RC".
        /// </summary>
        private void VisualizzaRT(object sender, DoWorkEventArgs e)
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                LibreriaModelStampe.Model.RegistratoreCassa recassa = new LibreriaModelStampe.Model.RegistratoreCassa();
                recassa.ListaArticoli = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
                recassa.ListaIncassi = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();
                recassa.TipoMovimento = "D";
                recassa.DataDocumento = ScontrinoCorrente.DataDocumento;
                recassa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
                recassa = TipoRegistratore(recassa);

                LibreriaModelStampe.Model.RegistratoreCassaDettaglio retcdet = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                retcdet.TipoRigo = RigoScontrino.TipoRigo;
                // The register gets its own short description when the article has one, otherwise
                // the normal description.
                if (!String.IsNullOrEmpty(ItemArticolo.DescrizioneRegistratoreCassa))
                    retcdet.DescrizioneRigo = ItemArticolo.DescrizioneRegistratoreCassa;
                else
                    retcdet.DescrizioneRigo = ItemArticolo.Descrizione;
                retcdet.Totale = FunzioniNumeriche.ToDecimal(RigoScontrino.Totale);
                // PrezzoUnitario carries the whole receipt total, not the line's unit price.
                retcdet.PrezzoUnitario = ScontrinoCorrente.TotaleDocumento;
                recassa.ListaArticoli.Add(retcdet);
                if (!swEscludiEcr && ScontrinoCorrente.Sezionale != 99) CollegaRT(recassa);
            }
        }

        /// <summary>
        /// Sends "PING" to the register for CO documents, or FT printed as "RC". Any non-empty
        /// answer text counts as failure, shows it and returns false; other documents always return
        /// true.
        /// </summary>
        private Boolean ControlloCollegamentoRT()
        {
            Boolean swResult = true;
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                LibreriaModelStampe.Model.RegistratoreCassa recassa = new LibreriaModelStampe.Model.RegistratoreCassa();
                recassa.ListaArticoli = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
                recassa.ListaIncassi = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();
                recassa.TipoMovimento = "PING";
                recassa.DataDocumento = ScontrinoCorrente.DataDocumento;
                recassa.NumeroDocumento = ScontrinoCorrente.NumeroDocumento;
                recassa = TipoRegistratore(recassa);

                LibreriaModelStampe.Model.RispostaRT risp = CollegaRT(recassa);
                if (!String.IsNullOrEmpty(risp.Risposta))
                {
                    swResult = false;
                    MessageBox.Show("Errore ping : " + risp.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }

            }
            return swResult;
        }

        /// <summary>
        /// Completion handler for the register workers; nothing runs here after the update.
        /// </summary>
        private void FineVisualizzaRT(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        #endregion

        #region Metodi

        /// <summary>
        /// Opens the article search with the typed code and receipt date. A chosen article is set
        /// as the code and processed by a nested DopoCodiceArticolo(false); a cancel empties the
        /// code.
        /// </summary>
        public void RicercaArticolo()
        {
            LibreriaMagazzino.WPFRicercaArticoliMagazzino dialog = new LibreriaMagazzino.WPFRicercaArticoliMagazzino();
            dialog.CodiceArticolo = CodiceArticolo;
            dialog.DataOdierna = ScontrinoCorrente.DataDocumento;
            LibreriaMagazzino.Model.ArticoliRicerca articolo = new LibreriaMagazzino.Model.ArticoliRicerca();
            articolo = dialog.ShowDialog();
            if (articolo != null)
            {
                ImpostaCodiceArticolo(articolo.Codice);
                DopoCodiceArticolo(false);
            }
            else ImpostaCodiceArticolo(String.Empty);
        }

        /// <summary>
        /// Returns false when there is no article or the user declines an article past bridator
        /// end-of-use date.
        /// </summary>
        internal Boolean CrtArticolo()
        {
            // Sets the line's article before any check, so a refusal still leaves the Id on the
            // line. An end-of-use date earlier than the receipt date asks for confirmation,
            // defaulting to No.
            if (ItemArticolo == null) return false;

            RigoScontrino.IdArticolo = ItemArticolo.Id;

            if (!FunzioniNumeriche.IsNullOrZero(ItemArticolo.DataFineUtilizzo) && ItemArticolo.DataFineUtilizzo < ScontrinoCorrente.DataDocumento)
            {
                if (MessageBox.Show("Articolo obsoleto. Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return false;
            }

            Boolean swLettura01 = false;
            Boolean swLettura02 = false;
            Decimal? importoEsenzione = null;
            // The customer's VAT exemption amount is passed on only for a saved customer (Id not
            // 0) that has one.
            if (ClienteCorrente != null && ClienteCorrente.Id != 0 && !FunzioniNumeriche.IsNullOrZero(ClienteCorrente.ImportoEsenzioneIVA)) importoEsenzione = ClienteCorrente.ImportoEsenzioneIVA;

            // A new article on the line uses the first-read overload; reading the same article
            // again uses the short overload.
            if (IdArticoloPrecedente != RigoScontrino.IdArticolo)
            {
                IdArticoloPrecedente = RigoScontrino.IdArticolo;
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ScontrinoCorrente, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, swLettura01, swLettura02, importoEsenzione);
            }
            else
            {
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ScontrinoCorrente, RigoScontrino, ItemArticolo, DocumentoMagazzinoCorrente, importoEsenzione);
            }

            ImpostaCodiceArticolo(ItemArticolo.Codice);
            DescrizioneArticolo = String.Empty;
            // Producer "P1" and description "Pane" give "P1-Pane"; without a producer only the
            // description is shown.
            if (!String.IsNullOrEmpty(ItemArticolo.Produttore)) DescrizioneArticolo = DescrizioneArticolo + ItemArticolo.Produttore.Trim() + "-";
            DescrizioneArticolo += ItemArticolo.Descrizione.Trim();
            return true;
        }
        #endregion
        #region "Dataentry-vaia"
        /// <summary>
        /// Prices the line from the customer's price list, only when the line price is null; a
        /// price of exactly 0 is left alone. Stock costs and the line data go into
        /// CalcoloPrezzoCLiente, and the result is converted between net and gross to match the
        /// document.
        /// </summary>
        internal void CalcoloPrezzo()
        {
            if (RigoScontrino.PrezzoUnitarioImputato == null)
            {
                // Stock is computed up to 31 December of the receipt year, for the receipt's
                // sezionale, to supply the last and highest cost.
                Giacenza = Giacenze.CalcoloGiacenze(RigoScontrino.IdArticolo.Value, RigoScontrino.IdDeposito.Value, ScontrinoCorrente.DataDocumento.Year, (short)ScontrinoCorrente.Sezionale, new DateTime(ScontrinoCorrente.DataDocumento.Year, 12, 31), ScontrinoCorrente.DataDocumento,DGMagazzino);
                CalcoloPrezzi = new CalcoloPrezzi();
                CalcoloPrezzi.IdCliente = ScontrinoCorrente.IdClifor.Value;
                CalcoloPrezzi.Listino = ScontrinoCorrente.IdListinoVendita;
                CalcoloPrezzi.IdArticolo = RigoScontrino.IdArticolo.Value;
                CalcoloPrezzi.DataDocumento = ScontrinoCorrente.DataDocumento;
                CalcoloPrezzi.Quantita = RigoScontrino.Quantita.Value;
                CalcoloPrezzi.IdCategoria = ItemArticolo.IdCategoriaScontoVendita;
                CalcoloPrezzi.IdProduttore = ItemArticolo.IdProduttore != null ? (int?)ItemArticolo.IdProduttore : null;
                CalcoloPrezzi.IdUnitaMisura = RigoScontrino.IdUnitaMisura.Value;
                CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
                CalcoloPrezzi.CostoAlto = Giacenza.CostoAlto;
                // A missing highest cost falls back to the last cost.
                if (Giacenza.CostoAlto.IsNullOrZero()) CalcoloPrezzi.CostoAlto = Giacenza.CostoUltimo;
                CalcoloPrezzi.TipoCalcolo = string.Empty;
                CalcoloPrezzi.Prezzo = 0.0M;
                CalcoloPrezzi.Sconto01 = RigoScontrino.Sconto01;
                CalcoloPrezzi.Sconto02 = null;
                CalcoloPrezzi.Sconto03 = null;
                CalcoloPrezzi.ScontoImporto = null;
                CalcoloPrezzi.QuantitaPromozione = 0.0M;
                CalcoloPrezzi.QuantitaSconto = 0.0M;
                CalcoloPrezzi.TipoSconto = null;
                CalcoloPrezzi = Prezzi.CalcoloPrezzoCLiente(CalcoloPrezzi,DGMagazzino);
                // A gross list price on a gross document is re-based when the article and line VAT
                // codes differ. A gross list price on a net document has its tax removed, and a
                // net list price on a gross document has tax added; each result is rounded to the
                // configured decimals.
                if (CalcoloPrezzi.swPrezzoIvato == true)
                {
                    if (DocumentoMagazzinoCorrente.swPrezzoIvato == true )
                    {
                        if (ItemArticolo.CodiceIva != RigoScontrino.CodiceIva)
                        {
                            CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, false);
                            CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, false);
                        }
                        if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                    }
                    else
                    {
                        CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, true);
                        if (!DGMagazzino.CifreDecimaliPrezzo.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzo.Value);
                    }
                }
                else if (DocumentoMagazzinoCorrente.swPrezzoIvato == true)
                {
                    CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, false);
                    if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                }
                // Rounds the cents up to the next 5 or 10. 12.43 gives 12.45, 12.47 gives 12.50,
                // 12.40 gives 12.45, and 12.97 gives 13.00 because 90 cents plus 10 reaches a
                // whole unit.
                if (DocumentoMagazzinoCorrente.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                {
                    decimal DecimaliPrz = CalcoloPrezzi.Prezzo;
                    int IntPrezzo = (int)((CalcoloPrezzi.Prezzo * 100) % 100);
                    DecimaliPrz = DecimaliPrz - ((decimal)IntPrezzo / 100);
                    int DV = IntPrezzo % 10;
                    IntPrezzo = IntPrezzo - DV;
                    if (DV >= 0 && DV <= 5) DV = 5;
                    if (DV >= 6 && DV <= 9) DV = 10;
                    IntPrezzo = IntPrezzo + DV;
                    CalcoloPrezzi.Prezzo = DecimaliPrz + ((decimal)IntPrezzo / 100);
                }
                // In zero-price mode the computed price is discarded and the line keeps no price
                // or discounts.
                if (!swAzzeraPrezzi)
                {
                    RigoScontrino.PrezzoUnitarioImputato = CalcoloPrezzi.Prezzo;
                    RigoScontrino.Sconto01 = CalcoloPrezzi.Sconto01;
                    RigoScontrino.Sconto02 = CalcoloPrezzi.Sconto02;
                    RigoScontrino.Sconto03 = CalcoloPrezzi.Sconto03;
                    RigoScontrino.ScontoImporto = CalcoloPrezzi.ScontoImporto;
                    PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                }
            }
        }
        #endregion

        /// <summary>
        /// Writes the entered quantity to the line and recomputes it; the keypad field is cleared
        /// when the line unit differs from the article's base unit and has a conversion
        /// coefficient. Focus moves on to price.
        /// </summary>
        internal void DopoQuantita()
        {
            UCVB.txtFocusQuantita.IsEnabled = false;
            RigoScontrino.QuantitaImputata = QuantitaArticolo;
            MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino,DGMagazzino);
            if (ItemArticolo!=null && RigoScontrino.IdUnitaMisura != ItemArticolo.IdUnitaMisura && !RigoScontrino.CoefficienteCaricoScarico.IsNullOrZero())
                CampoTastiera = string.Empty;
            UCVB.txtPrezzo.Focus();
        }

        /// <summary>
        /// A zero or missing price keeps focus on the price box. A new line skips the discount
        /// fields and closes at once, while a saved line moves on to the percentage discount.
        /// </summary>
        internal void DopoPrezzo()
        {
            if (!PrezzoArticolo.IsNullOrZero())
            {
                UCVB.txtFocusPrezzo.IsEnabled = false;
                RigoScontrino.PrezzoUnitarioImputato = PrezzoArticolo;
                CampoTastiera = string.Empty;
                if (RigoScontrino.Id == 0)
                    DopoScontoImporto();
                else
                    UCVB.txtSconto.Focus();
            }
            else
                UCVB.txtPrezzo.Focus();
        }

        /// <summary>
        /// Ends entry of the copy count and returns to the article code.
        /// </summary>
        internal void DopoCopie()
        {
            CampoTastiera = string.Empty;
            FocusArticolo();
        }

        /// <summary>
        /// Stores the percentage discount and moves on to the amount discount.
        /// </summary>
        internal void DopoSconto()
        {
            UCVB.txtFocusSconto.IsEnabled = false;
            RigoScontrino.Sconto01 = ScontoArticolo;
            CampoTastiera = string.Empty;
            UCVB.txtScontoImporto.Focus();
        }

        /// <summary>
        /// Stores the amount discount and closes the line, which also starts the next one.
        /// </summary>
        internal void DopoScontoImporto()
        {
            UCVB.txtFocusScontoImporto.IsEnabled = false;
            RigoScontrino.ScontoImporto = ScontoImportoArticolo;
            CampoTastiera = string.Empty;
            ChiudiRigo(true);
        }

        #region "Totale e calcolo netto"
        /// <summary>
        /// First pairs payment types and amounts: a type without an amount, or an amount without a
        /// type, clears the other half. Returns false when the payments exceed what is due, and
        /// otherwise shows the change and stores the net amount.
        /// </summary>
        internal bool ctrNettoPagare()
        {
            if (ScontrinoCorrente.IdTipoIncasso01.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso01 = null;
            if (ScontrinoCorrente.IdTipoIncasso02.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso02 = null;
            if (ScontrinoCorrente.IdTipoIncasso03.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso03 = null;
            if (ScontrinoCorrente.IdTipoIncasso04.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso04 = null;
            if (ScontrinoCorrente.ImportoIncasso01.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso01 = null;
            if (ScontrinoCorrente.ImportoIncasso02.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso02 = null;
            if (ScontrinoCorrente.ImportoIncasso03.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso03 = null;
            if (ScontrinoCorrente.ImportoIncasso04.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso04 = null;

            // With a total of 50 and 20 paid by card, the net is 30; 50 received gives 20 change.
            // When received is null, the change is null too.
            decimal? valore = CalcoloNetto();
            ImportoResto = null;
            if (valore < 0)
            {
                // On tab 2 an over-large cash discount is dropped.
                if (NumeroTabControl == 2) ScontrinoCorrente.ScontoCassa = null;
                return false;
            }
            else
            {
                // Nothing left to pay clears the received amount, so no change is shown.
                if (valore == 0) ImportoRicevuto = null;
                ImportoResto = ImportoRicevuto - valore;
                UCVB.txtResto.Text = Libreria.FunzioniNumeriche.ToDecimal(ImportoResto).ToString("#####0.00");
                if (ImportoResto < 0)
                    UCVB.txtResto.Foreground = Brushes.Red;
                else
                    UCVB.txtResto.Foreground = Brushes.Black;
                ScontrinoCorrente.NettoPagare = valore;
                switch (NumeroTabControl)
                {
                    case 0:
                    case 1:
                        if (ImportoResto < 0)
                            UCVB.txtResto.Foreground = Brushes.Red;
                        else
                            UCVB.txtResto.Foreground = Brushes.Black;
                        break;

                    case 2:
                        if (ImportoResto < 0)
                            UCVB.txtResto1.Foreground = Brushes.Red;
                        else
                            UCVB.txtResto1.Foreground = Brushes.Black;
                        break;
                }
                return true;
            }
        }

        /// <summary>
        /// Adds a banknote or coin amount to what was received, for example 20 then 50 gives 70,
        /// and refreshes the change.
        /// </summary>
        internal void AggiuntiRicevuto(decimal importo)
        {
            ImportoRicevuto = Libreria.FunzioniNumeriche.AggiungiValore(ImportoRicevuto, importo);
            ctrNettoPagare();
        }

        /// <summary>
        /// Document total less cash discount and the four payment amounts, in that order. 100 with
        /// a 5 discount and 30 by card gives 65.
        /// </summary>
        internal decimal? CalcoloNetto()
        {
            decimal? valore = ScontrinoCorrente.TotaleDocumento;
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ScontoCassa);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso01);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso02);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso03);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso04);
            return valore;
        }
        #endregion

        #region "Ricalcoli"
        /// <summary>
        /// Used after the header discount changes: recomputes line-based and header totals, saves
        /// the receipt and refreshes the net amount.
        /// </summary>
        internal void RicalcoloTotali()
        {
            MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true,DGMagazzino);
            MovimentiMagazzino.CalcoloTotaliDocumento(ScontrinoCorrente);
            MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente,false);
            ctrNettoPagare();
        }

        #endregion

        #region "Scontrino su registratore di cassa"
        /// <summary>
        /// Fills the register type, model, serial number and network address from the register
        /// linked to the document. Enum.Parse throws when RTTipo is not a TipoRegistratoreCassa
        /// name, and the port is read only when an IP address is set.
        /// </summary>
        private RegistratoreCassa TipoRegistratore(RegistratoreCassa Scontrino)
        {
            Stampantiruoli rtruolo = MagazzinoVarie.LeggiRT(DocumentoMagazzinoCorrente.IdRegistratoreCassa.Value);
            Scontrino.TipoRegistratore = (TipoRegistratoreCassa)Enum.Parse(typeof(TipoRegistratoreCassa), rtruolo.RTTipo);
            Scontrino.CodiceDocumento = DocumentoMagazzinoCorrente.TipoDocumentoStampa;
            Scontrino.ModelloRT = rtruolo.RTModello;
            Scontrino.Matricola = rtruolo.RTMatricola;
            if (!String.IsNullOrEmpty(rtruolo.RTIndirizzoIP))
            {
                Scontrino.IndirizzoIP = rtruolo.RTIndirizzoIP;
                if (!String.IsNullOrEmpty(rtruolo.RTPorta))
                    Scontrino.PortaIndirizzoIP = Convert.ToInt32(rtruolo.RTPorta);
            }
            return Scontrino;
        }
        /// <summary>
        /// Reopens a stored receipt by working date, number and sezionale under the current
        /// document, after deleting the open unnumbered one. Only an explicit false from the dialog
        /// cancels.
        /// </summary>
        internal void RichiamoScontrino()
        {
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
                provider.CancellaMovimento(ScontrinoCorrente);
            VaiaDataScontrino = DataLavoro;
            WPFVenditabancoRichiamoScontrino VRichiamoScontrino = new WPFVenditabancoRichiamoScontrino(this);
            VRichiamoScontrino.ShowDialog();
            if (VRichiamoScontrino.DialogResult.HasValue && !VRichiamoScontrino.DialogResult.Value) return;
            if (!VaiaDataScontrino.HasValue || String.IsNullOrEmpty(VaiaNumeroScontrino))
                MessageBox.Show("Dati non sufficienti per ricerca", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                int IDScontrino = MovimentiMagazzino.GetMovimentoMagazzino(DocumentoMagazzinoCorrente.Id, VaiaDataScontrino, VaiaNumeroScontrino, ScontrinoSezionale);
                if (IDScontrino != 0)
                {
                    ScontrinoCorrente = new Movimentimagazzino();
                    ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                    ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                    ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                    ScontrinoCorrente = MovimentiMagazzino.GetMovimentoMagazzino(IDScontrino);
                    MovimentiMagazzino.LetturaArticoli(ScontrinoCorrente);
                    MovimentiMagazzino.CalcoloNettoPagare(ScontrinoCorrente);
                    swNrDocumento = Visibility.Visible;
                    // The recalled receipt's amounts are taken out of the corrispettivi with sign
                    // -1; AzzeraScontrino or EsciVenditabanco adds them back with +1 once it is
                    // closed.
                    if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                        RegistraPNCorrispettivi(-1);
                    UCVB.txtNumeroDocumento.Text = ScontrinoCorrente.NumeroDocumento;
                    RichiamoPannelloIniziale();
                }
                else
                    MessageBox.Show("Movimento inesistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Only an unnumbered receipt can be held. It stays stored, its Id is shown and kept, and a
        /// new receipt takes its place.
        /// </summary>
        internal void SospensioneScontrino()
        {
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                ScontrinoSospeso = ScontrinoCorrente.Id;
                MessageBox.Show("Scontrino sospeso nr. " + ScontrinoCorrente.Id, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                NuovoScontrino(true);
            }
        }

        /// <summary>
        /// Recalls a held receipt by the Id typed into NumeroScontrino. An open unnumbered receipt
        /// with lines is kept only on a Yes (default No) and otherwise deleted.
        /// </summary>
        internal void RichiamoScontrinoSospeso()
        {
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                bool swCancella = true;
                if (ScontrinoCorrente.ListaMovimentiArticoli != null && ScontrinoCorrente.ListaMovimentiArticoli.Count() > 0)
                    if (MessageBox.Show("Conservo lo scontrino attuale?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) swCancella = false;
                if (swCancella)
                    provider.CancellaMovimento(ScontrinoCorrente);
                else
                    ScontrinoAttuale = ScontrinoCorrente.Id;
            }
            // NumeroScontrino 0 means no Id was typed, so nothing is recalled.
            if (NumeroScontrino != 0)
            {
                ScontrinoCorrente = new Movimentimagazzino();
                ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                ScontrinoCorrente = MovimentiMagazzino.GetMovimentoMagazzino(NumeroScontrino);
                if (ScontrinoCorrente == null)
                {
                    MessageBox.Show("Scontrino non esistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    NuovoScontrino(true);
                }
                else
                {
                    MovimentiMagazzino.LetturaArticoli(ScontrinoCorrente);
                    MovimentiMagazzino.CalcoloNettoPagare(ScontrinoCorrente);
                    swNrDocumento = Visibility.Hidden;
                    NumeroScontrino = 0;
                    RichiamoPannelloIniziale();
                }
                // The receipt kept aside becomes the next one to recall.
                ScontrinoSospeso = ScontrinoAttuale;
            }
        }

        /// <summary>
        /// Asks the register to reprint its last receipt after a Yes, defaulting to No.
        /// </summary>
        internal void RistampaScontrino()
        {
            if (MessageBox.Show("Confermi la ristampa dell'ultimo scontrino?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                RegistratoreCassa Scontrino = new RegistratoreCassa();
                // "R" asks the register to reprint bridator last receipt, so no articles or totals are
                // attached.
                Scontrino.TipoMovimento = "R";
                Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                Scontrino = TipoRegistratore(Scontrino);
                CollegaRT(Scontrino);
            }
        }

        /// <summary>
        /// Sends "A" to the register with the current time, then returns focus to the article code.
        /// </summary>
        internal void AperturaCassetto()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            Scontrino.TipoMovimento = "A";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
            FocusArticolo();
        }

        /// <summary>
        /// Sends "CG" to the register with the current time.
        /// </summary>
        internal void ChiusuraGiornaliera()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            Scontrino.TipoMovimento = "CG";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
        }

        /// <summary>
        /// Sends "RG" to the register with the current time.
        /// </summary>
        internal void RiepilogoGiornaliero()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            Scontrino.TipoMovimento = "RG";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
        }

        /// <summary>
        /// Sends a "C" message carrying the credit amount after a Yes. A new receipt is opened
        /// whether or not anything was sent.
        /// </summary>
        internal void EmissioneIncassoCredito()
        {
            if (!IncassoCredito.IsNullOrZero())
                if (MessageBox.Show("Confermi l'incasso a credito?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    RegistratoreCassa Scontrino = new RegistratoreCassa();
                    Scontrino.TipoMovimento = "C";
                    Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                    Scontrino = TipoRegistratore(Scontrino);
                    Scontrino.TotaleDocumento = IncassoCredito.Value;
                    CollegaRT(Scontrino);
                }
            NuovoScontrino(true);
        }
        #endregion

        /// <summary>
        /// Adds (segno 1) or removes (segno -1) the receipt's amounts in the day's corrispettivi
        /// rows for the activity and sezionale. Receipts with sezionale 99 or without a number are
        /// skipped, and a removal with no rows for the day stops early.
        /// </summary>
        private void RegistraPNCorrispettivi(int segno)
        {
            if (DocumentoMagazzinoCorrente == null || CausaleCorrente == null) return;
            if (ScontrinoCorrente.Sezionale == 99 || string.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento)) return;
            LibreriaContabilita.Model.Modellicontabili Cau = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // The account of the causale model with line type "PA" takes the cash remainder.
            LibreriaContabilita.Model.Modellicontabiliconti ContoCassa = Cau.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
            ListaCorrispettivi = provider.GetCorrispettivi(IdAttivita, SezionaleCorrente.Sezionale, ScontrinoCorrente.DataDocumento);
            ListaCorrispettiviConti = provider.GetCorrispettiviConti(IdAttivita, SezionaleCorrente.Sezionale, ScontrinoCorrente.DataDocumento);
            if (ListaCorrispettivi.Count() == 0 && ListaCorrispettiviConti.Count() == 0 && segno == -1) return;

            foreach (LibreriaMagazzino.Model.Movimentimagazzinoiva itemi in ScontrinoCorrente.ListaMovimentiIva)
            {
                AggiornaCorrispettivi(itemi, segno);
            }

            decimal? totbolla = ScontrinoCorrente.TotaleDocumento;
            // Reads IdTipoIncasso01 to IdTipoIncasso04 and ImportoIncasso01 to ImportoIncasso04 by
            // name; n.ToString("00") gives "01" to "04".
            for (int n = 1; n <= 4; n++)
            {
                if (ScontrinoCorrente.GetType().GetProperty("IdTipoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null) != null)
                {
                    int Id = Convert.ToInt32(ScontrinoCorrente.GetType().GetProperty("IdTipoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null).ToString());
                    int? SottocontoContabiletest = ListaTipiIncasso.First(x => x.Id == Id).SottocontoContabile;
                    decimal? importoincasso = Convert.ToDecimal(ScontrinoCorrente.GetType().GetProperty("ImportoIncasso" + n.ToString("00")).GetValue(ScontrinoCorrente, null).ToString());
                    if (!SottocontoContabiletest.IsNullOrZero() && !importoincasso.IsNullOrZero())
                    {
                        AggiornaCorrispettiviConti("I", SottocontoContabiletest, importoincasso, null, segno);
                        // Each payment posted to bridator own account is removed from the receipt
                        // total, so only the remainder is booked to the cash account below. With a
                        // total of 100, 30 by card and 20 by voucher, the cash line gets 50.
                        totbolla = totbolla.SottraiValore(importoincasso);
                    }
                }
            }
            if (!totbolla.IsNullOrZero()) AggiornaCorrispettiviConti("I", ContoCassa.IdScheda, totbolla, null, segno);

            // Each revenue line except type "O" adds its amount and then its tax to the same row,
            // since both calls share line type, account and VAT code, so the row ends up holding
            // the gross amount.
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoconti rigo in
                ScontrinoCorrente.ListaMovimentiConti.Where(x => x.TipoRigoConti != "O"))
            {
                AggiornaCorrispettiviConti("R", rigo.IdSottoconto, rigo.Importo, rigo.CodiceIva, segno);
                decimal imposta = Varie.CalcoloImposta(rigo.Importo, rigo.CodiceIva, false);
                AggiornaCorrispettiviConti("R", rigo.IdSottoconto, imposta, rigo.CodiceIva, segno);
            }
            // The updated lists are saved as a whole.
            provider.AggiornaCorrispettivi(ListaCorrispettivi);
            provider.AggiornaCorrispettiviConti(ListaCorrispettiviConti);
        }

        /// <summary>
        /// Finds the row for activity, sezionale, date, line type, account, VAT code, contract,
        /// site and cost centre, creating it when missing. The amount is multiplied by segno, so a
        /// row at 150 reversed by a receipt of 40 becomes 110.
        /// </summary>
        private void AggiornaCorrispettiviConti(string tiporigo, int? idscheda, decimal? importoricavo, string codiceciva, int segno)
        {
            Corrispettiviconti corrispettiviconti = ListaCorrispettiviConti.FirstOrDefault(
                x => x.IdAttivita == IdAttivita && x.Sezionale == SezionaleCorrente.Sezionale
                    && x.DataCorrispettivi == ScontrinoCorrente.DataDocumento && x.TipoRigo == tiporigo
                    && x.IdSchedaContabile == idscheda && x.CodiceIva == codiceciva
                    && x.IdAppaltoCommessa == ScontrinoCorrente.IdAppaltoCommessa
                    && x.IdCantiere == ScontrinoCorrente.IdCantiere && x.IdCentroCosto == ScontrinoCorrente.IdCentroCosto);
            if (corrispettiviconti == null)
            {
                corrispettiviconti = new Corrispettiviconti();
                corrispettiviconti.IdAttivita = IdAttivita;
                corrispettiviconti.Sezionale = SezionaleCorrente.Sezionale;
                corrispettiviconti.DataCorrispettivi = ScontrinoCorrente.DataDocumento;
                corrispettiviconti.TipoRigo = tiporigo;
                corrispettiviconti.IdSchedaContabile = idscheda.Value;
                corrispettiviconti.CodiceIva = codiceciva;
                corrispettiviconti.IdAppaltoCommessa = ScontrinoCorrente.IdAppaltoCommessa;
                corrispettiviconti.IdCantiere = ScontrinoCorrente.IdCantiere;
                corrispettiviconti.IdCentroCosto = ScontrinoCorrente.IdCentroCosto;
                ListaCorrispettiviConti.Add(corrispettiviconti);
            }
            corrispettiviconti.Importo = FunzioniNumeriche.AggiungiValore(corrispettiviconti.Importo, importoricavo * segno).Value;
        }

        /// <summary>
        /// One row per VAT code and day takes the taxable amount and the tax, both times segno.
        /// </summary>
        private void AggiornaCorrispettivi(LibreriaMagazzino.Model.Movimentimagazzinoiva itemi, int segno)
        {
            Corrispettivi corrispettivi = ListaCorrispettivi.FirstOrDefault(x => x.IdAttivita == IdAttivita && x.Sezionale == SezionaleCorrente.Sezionale
                                    && x.DataCorrispettivi == ScontrinoCorrente.DataDocumento && x.CodiceIva == itemi.CodiceIva);
            if (corrispettivi == null)
            {
                corrispettivi = new Corrispettivi();
                corrispettivi.IdAttivita = IdAttivita;
                corrispettivi.Sezionale = SezionaleCorrente.Sezionale;
                corrispettivi.DataCorrispettivi = ScontrinoCorrente.DataDocumento;
                corrispettivi.CodiceIva = itemi.CodiceIva;
                ListaCorrispettivi.Add(corrispettivi);
            }
            corrispettivi.ImportoCorrispettivo = corrispettivi.ImportoCorrispettivo.AggiungiValore(itemi.Imponibile * segno);
            corrispettivi.ImportoCorrispettivo = corrispettivi.ImportoCorrispettivo.AggiungiValore(itemi.Imposta * segno);
        }

        /// <summary>
        /// Switches an unfinished receipt to the station's invoice document after a Yes, when the
        /// current document is not FT and the station has one, then relinks and recomputes its
        /// lines.
        /// </summary>
        internal void ImpostaFattura()
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento != "FT" && !Accessi.DocumentoVenditaBancoFt.IsNullOrZero())
            {
                if (MessageBox.Show("Emissione fattura ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Codice == Accessi.DocumentoVenditaBancoFt);
                    ModificaChiusuraDocumento();
                }
            }
            swIntestazioneFattura = false;
        }

        /// <summary>
        /// Moves the header and the saved lines (Id not 0) to the current document and recomputes
        /// each line with ChiudiRigo(false). Unsaved lines are not relinked.
        /// </summary>
        private void ModificaChiusuraDocumento()
        {
            ScontrinoCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente, false);
            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemart in ScontrinoCorrente.ListaMovimentiArticoli.Where(x => x.Id != 0))
            {
                itemart.IdDocumentoMagazzino = DocumentoMagazzinoCorrente.Id;
                RigoScontrino = itemart;
                ChiudiRigo(false);
            }
        }

        /// <summary>
        /// Opens the customer dialog to pick whom the invoice is for.
        /// </summary>
        internal void FatturaCliente()
        {
            WPFVenditabancoRicercaClienti rc = new WPFVenditabancoRicercaClienti(this);
            rc.ShowDialog();
        }

        /// <summary>
        /// Returns an FT receipt to the document held in IdDocumentoMagazzino after a Yes, and
        /// reloads the customer from IdCliforCorrente.
        /// </summary>
        internal void CancellaIntestazione()
        {
            if (DocumentoMagazzinoCorrente.TipoDocumento == "FT" && !Accessi.DocumentoVenditaBanco.IsNullOrZero())
            {
                if (MessageBox.Show("Cancello fattura ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzino);
                    ModificaChiusuraDocumento();
                    ClienteCorrente = LetturaCliente(IdCliforCorrente);
                }
            }
            RichiamoPannelloIniziale();
        }

        /// <summary>
        /// A blank customer with Id 0 is what SalvaIntestazione later stores as a new customer.
        /// </summary>
        internal void NuovaIntestazioneFattura()
        {
            ClienteCorrente = new Venditabanco.Model.Clifor();
            swIntestazioneFattura = true;
            UCVB.txtRagsocFattura.Focus();
        }

        /// <summary>
        /// Opens the town search dialog for the invoice address.
        /// </summary>
        internal void RicercaComune()
        {
            WPFVenditabancoRicercaComuni rc = new WPFVenditabancoRicercaComuni(this);
            rc.ShowDialog();
        }

        /// <summary>
        /// Only a customer not yet saved (Id 0) is written. The registry record is created first so
        /// bridator Id can be linked, then a new code is taken from the CLIFOR numbering.
        /// </summary>
        internal void SalvaIntestazione()
        {
            if (ClienteCorrente.Id != 0) return;

            Anagrafica an = new Anagrafica();
            an.RagionprineVane = ClienteCorrente.RagionprineVane;
            an.CodiceFiscale = ClienteCorrente.CodiceFiscale;
            an.PartitaIva = ClienteCorrente.PartitaIva;
            an.IndirizzoLegale = ClienteCorrente.Indirizzo;
            an.ComuneLegale = ClienteCorrente.ComuneLegale;
            GestioneAnagraficaProvider.PutAnagrafica(an);

            ClienteCorrente.IdAnagrafica = an.Id;
            ClienteCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
            provider.AggiornaClifor(ClienteCorrente);
            // The customer list is refreshed so the new customer can be found in later searches.
            ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
            ImpostaClient();
            ScontrinoCorrente.IdClifor = ClienteCorrente.Id;
            swIntestazioneFattura = false;
            ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
        }

        /// <summary>
        /// Sets the customer label as code, " - ", name, or an empty label when there is no
        /// customer.
        /// </summary>
        internal void ImpostaClient()
        {
            RagionprineVaneCliente = string.Empty;
            if (ClienteCorrente != null) RagionprineVaneCliente = ClienteCorrente.Codice.ToString() + " - " + ClienteCorrente.RagionprineVane;
            if (UCVB != null) UCVB.btnCliente.Content = RagionprineVaneCliente;
        }

        /// <summary>
        /// Builds the cash closing for the working date. Per station (swUsername false) on a past
        /// date with saved closings, the last saved closing is shown; otherwise a new one is
        /// computed from takings, movements, departments and opening balances.
        /// </summary>
        internal void ChiusuraCassa()
        {
            if (ListaPostazioni == null) return;
            ListaChiusure = new System.Collections.ObjectModel.ObservableCollection<Venditabancochiusure>();
            if (!swUsername)
            {
                ListaChiusure = provider.LeggiChiusure(DataLavoro, Username);
                foreach (Venditabancochiusure itemc in ListaChiusure)
                {
                    itemc.ListaIncassi = provider.LeggiIncassi(DataLavoro, itemc.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                    itemc.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, itemc.OraChiusura, string.Empty, string.Empty, swCancellati);
                    itemc.ListaReparti = provider.LeggiReparti(DataLavoro, itemc.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                }
            }

            if (DataLavoro != DateTime.Today && ListaChiusure.Count() != 0 && !swUsername)
            {
                ChiusuraTotali = ListaChiusure.LastOrDefault();
            }
            else
            {
                ChiusuraTotali = new Venditabancochiusure();
                ChiusuraTotali.Username = Username;
                ChiusuraTotali.DataChiusura = DataLavoro;
                ChiusuraTotali.OraChiusura = DateTime.Now.TimeOfDay;
                ChiusuraTotali.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<ChiusuraIncassi>();
                ChiusuraTotali.ListaReparti = new System.Collections.ObjectModel.ObservableCollection<StampaReparti>();
                // Per station, takings come from the current document; for all stations they are
                // added up over every station's counter document found in the list.
                if (!swUsername) ChiusuraTotali.ListaIncassi = provider.LeggiIncassi(DataLavoro, null, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                ChiusuraTotali.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<ChiusuraIncassi>(ChiusuraTotali.ListaIncassi.Concat(provider.LeggiIncassi(DataLavoro, null, docu.Id, ScontrinoSezionale)));
                            }
                        }
                    }
                }

                if (!swUsername) ChiusuraTotali.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, null, string.Empty, string.Empty, swCancellati);
                else ChiusuraTotali.ElencoMovimenti = provider.GetMovimenti(string.Empty, DataLavoro, DataLavoro, null, string.Empty, string.Empty, swCancellati);
                if (!swUsername) ChiusuraTotali.ListaReparti = provider.LeggiReparti(DataLavoro, null, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                ChiusuraTotali.ListaReparti = new System.Collections.ObjectModel.ObservableCollection<StampaReparti>(ChiusuraTotali.ListaReparti.Concat(provider.LeggiReparti(DataLavoro, null, docu.Id, ScontrinoSezionale)));
                            }
                        }
                    }
                }

                if (!swUsername)
                {
                    // Opening balances are read for payment codes 1 and 4, the same codes that
                    // feed the cash (Contanti) and PE totals below.
                    ChiusuraTotali.AperturaContanti = provider.SaldoApertura(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale, ListaTipiIncasso, InfoGlobali.NomeTerminale, 1);
                    ChiusuraTotali.AperturaPE = provider.SaldoApertura(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale, ListaTipiIncasso, InfoGlobali.NomeTerminale, 4);
                }
                else
                {
                    foreach (Accessi item in ListaPostazioni)
                    {
                        if (!string.IsNullOrEmpty(item.DocumentoVenditaBanco))
                        {
                            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice == item.DocumentoVenditaBanco) != null)
                            {
                                LibreriaMagazzino.Model.Documentimagazzino docu = ListaDocumentiMagazzino.First(x => x.Codice == item.DocumentoVenditaBanco);
                                ChiusuraTotali.AperturaContanti = ChiusuraTotali.AperturaContanti.AggiungiValore(provider.SaldoApertura(DataLavoro, docu.Id, ScontrinoSezionale, ListaTipiIncasso, item.Id, 1));
                                ChiusuraTotali.AperturaPE = ChiusuraTotali.AperturaPE.AggiungiValore(provider.SaldoApertura(DataLavoro, docu.Id, ScontrinoSezionale, ListaTipiIncasso, item.Id, 4));
                            }
                        }
                    }
                }

                // Opening movements ("I") replace the computed opening when they add up to
                // something. An opening of 200 with "I" movements of 150 for code 1 shows 150.
                decimal du = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "I" && t.PagamentoRegistratoreCassa == 1).Sum(x => x.Importo);
                if (du != 0) ChiusuraTotali.AperturaContanti = du;
                du = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "I" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
                if (du != 0) ChiusuraTotali.AperturaPE = du;
                // Takings with code 4 count as PE and all other codes as cash; withdrawals ("P")
                // and deposits ("V") are split the same way.
                ChiusuraTotali.TotaleIncassiContanti = ChiusuraTotali.ListaIncassi.Where(x => x.CodiceIncasso != 4).Sum(x => x.Incasso);
                ChiusuraTotali.TotaleIncassiPE = ChiusuraTotali.ListaIncassi.Where(x => x.CodiceIncasso == 4).Sum(x => x.Incasso);
                ChiusuraTotali.TotaleIncassi99 = ChiusuraTotali.ListaIncassi.Sum(x => x.Incasso99);
                ChiusuraTotali.PrelieviContanti = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "P" && t.PagamentoRegistratoreCassa != 4).Sum(x => x.Importo);
                ChiusuraTotali.PrelieviPE = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "P" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
                ChiusuraTotali.VersamentiContanti = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "V" && t.PagamentoRegistratoreCassa != 4).Sum(x => x.Importo);
                ChiusuraTotali.VersamentiPE = ChiusuraTotali.ElencoMovimenti.Where(t => t.TipoMovimento == "V" && t.PagamentoRegistratoreCassa == 4).Sum(x => x.Importo);
            }
        }
        #region "Comandi del venditabanco"
        // "Sezione chiusura"
        internal void SalvaChiusura()
        {
            // Closings covering all stations cannot be saved. A single-station save asks first,
            // defaulting to Yes.
            if (swUsername)
                MessageBox.Show("Chiusura non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                if (MessageBox.Show("Confermi il salvatagio della chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;

                provider.AggiornaChiusura(ChiusuraTotali);
            }
        }
        /// <summary>
        /// The cash count dialog is only for a single station.
        /// </summary>
        internal void Distinta()
        {
            if (swUsername)
                MessageBox.Show("Distinta non inseribile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                WPFVenditabancoDistintaChiusura f = new WPFVenditabancoDistintaChiusura(this);
                f.ShowDialog();
            }
        }
        /// <summary>
        /// Makes a stored closing the current one.
        /// </summary>
        internal void ModificaChiusura(Venditabancochiusure vbc)
        {
            ChiusuraTotali = vbc;
        }
        /// <summary>
        /// Only a stored closing (Id not 0) can be deleted; after a Yes, the closing is rebuilt.
        /// </summary>
        internal void CancellaChiusura()
        {
            if (ChiusuraTotali.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione della chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    provider.CancellaChiusura(ChiusuraTotali.Id);
                    ChiusuraCassa();
                }
            }
        }
        /// <summary>
        /// Prints the stored closings of Username when swUsername is true, otherwise the closing on
        /// screen, with takings, movements and departments as linked sub-reports.
        /// </summary>
        internal void StampaChiusure()
        {
            ListaChiusure = new ObservableCollection<Venditabancochiusure>();

            if (swUsername)
            {
                ListaChiusure = provider.LeggiChiusure(DataLavoro, Username);
                foreach (var itemm in ListaChiusure)
                {
                    itemm.ListaIncassi = provider.LeggiIncassi(DataLavoro, itemm.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                    itemm.ElencoMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, itemm.OraChiusura, "", "", swCancellati);
                    itemm.ListaReparti = provider.LeggiReparti(DataLavoro, itemm.OraChiusura, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
                }
            }
            else
            {
                // An Id of 0 formatted with "##########" gives an empty string, so the on-screen
                // closing gets Id 1 to give its child rows the link "1".
                if (ChiusuraTotali.Id == 0) ChiusuraTotali.Id = 1;
                ListaChiusure.Add(ChiusuraTotali);
            }

            ObservableCollection<Model.StampaChiusure> listachiusure = new ObservableCollection<Model.StampaChiusure>();
            ObservableCollection<Model.StampaIncassi> listaincassi = new ObservableCollection<Model.StampaIncassi>();
            ObservableCollection<Model.StampaMovimenti> listamovimenti = new ObservableCollection<Model.StampaMovimenti>();
            ObservableCollection<Model.StampaReparti> listareparti = new ObservableCollection<Model.StampaReparti>();
            foreach (var item in ListaChiusure)
            {
                StampaChiusure valoreC = new StampaChiusure();
                GestioneDB.CopiaProprieta(item, valoreC);

                valoreC.Apertura = FunzioniNumeriche.AggiungiValore(item.AperturaContanti, item.AperturaPE);
                valoreC.TotaleIncassi = FunzioniNumeriche.AggiungiValore(item.TotaleIncassiContanti, item.TotaleIncassiPE);
                valoreC.Prelievi = FunzioniNumeriche.AggiungiValore(item.PrelieviContanti, item.PrelieviPE);
                valoreC.Versamenti = FunzioniNumeriche.AggiungiValore(item.VersamentiContanti, item.VersamentiPE);
                valoreC.SaldoCassa = FunzioniNumeriche.AggiungiValore(item.SaldoCassaContanti, item.SaldoCassaPE);
                valoreC.FondoCassa = FunzioniNumeriche.AggiungiValore(item.FondoCassaContanti, item.FondoCassaPE);
                // A TimeSpan of 14:05:09 becomes "14:05:09".
                valoreC.OraChiusura = item.OraChiusura.Hours.ToString("00") + ":" + item.OraChiusura.Minutes.ToString("00") + ":" + item.OraChiusura.Seconds.ToString("00");

                listachiusure.Add(valoreC);

                foreach (var itemi in item.ListaIncassi)
                {
                    StampaIncassi newitemi = new StampaIncassi();
                    GestioneDB.CopiaProprieta(itemi, newitemi);
                    // The child rows carry the parent closing's Id as text, for example 42 becomes
                    // "42". This is the only value that ties an income, movement or department row
                    // to bridator closing in the report.
                    newitemi.Id = item.Id.ToString("##########");
                    listaincassi.Add(newitemi);
                }
                foreach (var itemm in item.ElencoMovimenti)
                {
                    StampaMovimenti newitemm = new StampaMovimenti();
                    GestioneDB.CopiaProprieta(itemm, newitemm);
                    newitemm.OraRegistrazione = itemm.OraRegistrazione.Value.Hours.ToString("00") + ":" + itemm.OraRegistrazione.Value.Minutes.ToString("00");
                    newitemm.TipoIncasso = ListaTipiIncasso.First(x => x.Id == itemm.IdTipoIncasso).Descrizione;
                    // Withdrawals print as negative amounts, so 30 taken out shows -30.
                    if (newitemm.TipoMovimento == "P")
                        newitemm.Importo = itemm.Importo * -1;
                    // A cancelled movement ("C") is still listed. Bridator amount moves into the
                    // description and Importo is set to 0, so the movement adds nothing to the
                    // totals.
                    if (newitemm.swStato == "C")
                    {
                        newitemm.DescrizioneMovimento = newitemm.DescrizioneMovimento.TrimEnd() + " importo:" + newitemm.Importo.ToString();
                        newitemm.Importo = 0;
                    }
                    newitemm.Id = item.Id.ToString("##########");
                    listamovimenti.Add(newitemm);
                }
                foreach (var itemr in item.ListaReparti)
                {
                    // Each department gets its VAT rate from ListaCodiciIva; First throws when the
                    // code is missing.
                    itemr.AliquotaIVA = ListaCodiciIva.First(x => x.Codice == itemr.CodiceIVA).Aliquota;
                    StampaReparti newitemr = new StampaReparti();
                    GestioneDB.CopiaProprieta(itemr, newitemr);
                    newitemr.Id = item.Id.ToString("##########");
                    listareparti.Add(newitemr);
                }
            }
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DataChiusura";
            par1.Valore = DataLavoro.ToShortDateString();
            listaParametri.Add(par1);

            List<object> listaReport = new List<object>();
            listaReport.Add(listachiusure);
            listaReport.Add(listaincassi);
            listaReport.Add(listamovimenti);
            listaReport.Add(listareparti);

            // Sub-report names follow the order of the data sets after the main one: takings,
            // movements, departments.
            ObservableCollection<object> listasottore = new ObservableCollection<object>
            {
                "VenditabancoIncassi",
                "VenditabancoChiusuraMovimenti",
                "VenditabancoReparti"
            };
            ElsatixRepo f = new ElsatixRepo("Venditabanco", listaReport, "VenditabancoChiusure.rdlc", listaParametri, true, listasottore);
            f.Show();
        }
        /// <summary>
        /// Prints the summary closing for the working date, document and sezionale, with takings
        /// and departments only.
        /// </summary>
        internal void Stampariepilogativa()
        {
            ListaChiusure = provider.LeggiChiusureRiepilogo(DataLavoro, DocumentoMagazzinoCorrente.Id, ScontrinoSezionale);
            ObservableCollection<Model.StampaChiusure> listachiusure = new ObservableCollection<Model.StampaChiusure>();
            ObservableCollection<Model.StampaIncassi> listaincassi = new ObservableCollection<Model.StampaIncassi>();
            ObservableCollection<Model.StampaReparti> listareparti = new ObservableCollection<Model.StampaReparti>();
            foreach (var item in ListaChiusure)
            {
                StampaChiusure valoreC = new StampaChiusure();
                GestioneDB.CopiaProprieta(item, valoreC);
                listachiusure.Add(valoreC);
                foreach (var itemi in item.ListaIncassi)
                {
                    StampaIncassi newitemi = new StampaIncassi();
                    GestioneDB.CopiaProprieta(itemi, newitemi);
                    newitemi.Id = item.Id.ToString("##########");
                    listaincassi.Add(newitemi);
                }
                foreach (var itemr in item.ListaReparti)
                {
                    itemr.AliquotaIVA = ListaCodiciIva.First(x => x.Codice == itemr.CodiceIVA).Aliquota;
                    StampaReparti newitemr = new StampaReparti();
                    GestioneDB.CopiaProprieta(itemr, newitemr);
                    newitemr.Id = item.Id.ToString("##########");
                    listareparti.Add(newitemr);
                }
            }
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DataChiusura";
            par1.Valore = DataLavoro.ToShortDateString();
            listaParametri.Add(par1);

            List<object> listaReport = new List<object>();
            listaReport.Add(listachiusure);
            listaReport.Add(listaincassi);

            listaReport.Add(listareparti);

            ObservableCollection<object> listasottore = new ObservableCollection<object>
            {
                "VenditabancoIncassi",
                    "VenditabancoReparti"
            };

            ElsatixRepo f = new ElsatixRepo("Venditabanco", listaReport, "VenditabancoRiepilogo.rdlc", listaParametri, true, listasottore);
            f.Show();

        }
        //Movimenti
        internal void LeggiMovimenti()
        {
            // Loads the station's movements for the working date and leaves an empty, non-editable
            // current movement.
            ListaMovimenti = provider.GetMovimenti(Username, DataLavoro, DataLavoro, null, "", "", swCancellati);
            MovimentoCorrente = new Venditabancomovimenti();
            swMovimento = false;
        }
        /// <summary>
        /// New movements default to the first payment type with register code 1 and the working
        /// date, and focus goes to the movement type.
        /// </summary>
        internal void NuovoMovimento()
        {
            MovimentoCorrente = new Venditabancomovimenti();
            MovimentoCorrente.Username = Username;
            MovimentoCorrente.DataMovimento = DataLavoro;
            MovimentoCorrente.IdTipoIncasso = ListaTipiIncasso.First(x => x.PagamentoRegistratoreCassa == 1).Id;
            swMovimento = true;
            UCVB.cmbTipoMovimento.Focus();
        }
        /// <summary>
        /// Opens a listed movement for editing.
        /// </summary>
        internal void ModificaMovimento(Venditabancomovimenti vbm)
        {
            MovimentoCorrente = vbm;
            swMovimento = true;
            UCVB.cmbTipoMovimento.Focus();
        }
        /// <summary>
        /// A movement without payment type, amount or description is silently not saved.
        /// </summary>
        public void AggiornaMovimento()
        {
            bool swok = true;
            if (MovimentoCorrente == null) swok = false;
            else
            {
                if (MovimentoCorrente.IdTipoIncasso == 0) swok = false;
                if (MovimentoCorrente.Importo == 0M) swok = false;
                if (String.IsNullOrEmpty(MovimentoCorrente.DescrizioneMovimento)) swok = false;
            }
            if (swok)
            {
                // NumeroMovimento 0 marks a movement that has never been saved, and only then is a
                // new MOVCASSA number taken. A saved movement keeps bridator number and is marked "M"
                // as modified.
                if (MovimentoCorrente.NumeroMovimento == 0)
                    MovimentoCorrente.NumeroMovimento = Libreria.Varie.GetNumerazione("MOVCASSA", 0, 0, 0, 0, DocumentoMagazzinoCorrente.Codice, true);
                else
                    MovimentoCorrente.swStato = "M";
                provider.AggiornaMovimento(MovimentoCorrente);
                LeggiMovimenti();
            }
        }
        /// <summary>
        /// Deletion is logical: the movement is stored with status "C" and stays listed.
        /// </summary>
        public void CancellaMovimento()
        {
            if (MovimentoCorrente.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    MovimentoCorrente.swStato = "C";
                    provider.AggiornaMovimento(MovimentoCorrente);
                    LeggiMovimenti();
                }
            }
        }
        /// <summary>
        /// Prints movements in the DallaData to AllaData range, for every station when swUsername
        /// is true, including cancelled ones, sorted by user, date, type, registration date and
        /// time.
        /// </summary>
        internal void StampaMovimenti()
        {
            string u = Username;
            if (swUsername) u = string.Empty;
            ObservableCollection<Model.Venditabancomovimenti> listamovimenti = provider.GetMovimenti(u, DallaData, AllaData, null, "", "", true);
            ObservableCollection<Model.StampaMovimenti> stampamovimenti = new ObservableCollection<Model.StampaMovimenti>();
            foreach (var itemm in listamovimenti)
            {
                StampaMovimenti newitemm = new StampaMovimenti();
                GestioneDB.CopiaProprieta(itemm, newitemm);
                newitemm.OraRegistrazione = itemm.OraRegistrazione.Value.Hours.ToString("00") + ":" + itemm.OraRegistrazione.Value.Minutes.ToString("00");
                newitemm.TipoIncasso = ListaTipiIncasso.First(x => x.Id == itemm.IdTipoIncasso).Descrizione;
                if (newitemm.TipoMovimento == "P")
                    newitemm.Importo = newitemm.Importo * -1;
                if (newitemm.swStato == "C")
                {
                    newitemm.DescrizioneMovimento = newitemm.DescrizioneMovimento.TrimEnd() + " importo:" + newitemm.Importo.ToString();
                    newitemm.Importo = 0;
                }
                stampamovimenti.Add(newitemm);
            }
            stampamovimenti = new ObservableCollection<StampaMovimenti>(stampamovimenti.OrderBy(u => u.Username).ThenBy(d => d.DataMovimento).ThenBy(t => t.TipoMovimento).ThenBy(r => r.DataRegistrazione).ThenBy(o => o.OraRegistrazione));
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            listaParametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "DallaData";
            if (!FunzioniNumeriche.IsNullOrZero(DallaData)) par1.Valore = DallaData.Value.ToShortDateString();
            else par1.Valore = System.String.Empty;
            listaParametri.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "AllaData";
            if (!FunzioniNumeriche.IsNullOrZero(AllaData)) par2.Valore = AllaData.Value.ToShortDateString();
            else par2.Valore = System.String.Empty;
            listaParametri.Add(par2);
            ElsatixRepo f = new ElsatixRepo("Venditabanco", stampamovimenti, "VenditabancoMovimenti.rdlc", listaParametri);
            f.Show();
        }
        /// <summary>
        /// An unnumbered receipt is deleted after a Yes (default Yes), and a failed delete keeps
        /// the counter open. A numbered one is added to the corrispettivi instead. Then pages are
        /// re-enabled, timers stopped and the page closed.
        /// </summary>
        internal void EsciVenditabanco()
        {
            if (ScontrinoCorrente != null && String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                if (MessageBox.Show("Confermi l'uscita cancellando lo scontrino corrente ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                if (!provider.CancellaMovimento(ScontrinoCorrente)) return;
            }
            else
            {
                if (DocumentoMagazzinoCorrente != null && (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi ?? false))
                    RegistraPNCorrispettivi(1);
            }

            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);

            if (!InfoGlobali.ModalitaDebug)
                Main.MainWindow.AttivaDisattivaTimer(false);
            ChiudiTimer();
            InfoGlobali.ChiudiPagina("Venditabanco");
        }
        /// <summary>
        /// Refreshes the code-entry layout, reloads the quick keys (tab 0) or the groups (tab 1),
        /// and selects the tab by index. Tabs past 1 are selected without reloading.
        /// </summary>
        internal void RichiamoTabPanel(Int32 pannello)
        {
            btnBarcodeArticolo(false);
            switch (pannello)
            {
                case 0:
                    CaricaDatiArticoli();
                    break;
                case 1:
                    CaricaDatiRaggruppamento();
                    break;
            }

            var listfun = UCVB.tbcVenditaBanco.Items.Cast<TabItem>().Select(t => t);
            UCVB.tbcVenditaBanco.SelectedItem = listfun.ElementAt(pannello);
            FocusArticolo();
        }
        /// <summary>
        /// The start panel is the quick-key tab when swVenditaBancoArticoli is set, otherwise the
        /// group tab.
        /// </summary>
        internal void RichiamoPannelloIniziale()
        {
            if (DGMagazzino.swVenditaBancoArticoli ?? false)
                RichiamoTabPanel(0);

            else
                RichiamoTabPanel(1);
        }
        #endregion

        /// <summary>
        /// Handles one keypad key in two passes: the first switch edits the buffer or runs an
        /// action, and the second writes the buffer into the field named by CampoTastiera.
        /// </summary>
        public void GestisciTastiera(string tag)
        {
            int nc = 1;
        switch (tag)
        {
            case "Sx":
                if (ValoreStringa.Length != 0)
                {
                    if (ValoreStringa.Length == 1)
                        ValoreStringa = string.Empty;
                    else
                        ValoreStringa = ValoreStringa.Substring(0, ValoreStringa.Length - 1);
                    // Called here for bridator side effect: if the whole text of the active box is
                    // selected, the buffer is cleared completely.
                    ctrPunto(tag);
                }
                break;
            // On the article code field, "+" raises the quantity of the current line, for example
            // 1 to 2; on other fields it adds 1 to the buffer's value.
            case "+":
                if (CampoTastiera == "CodiceArticolo")
                {
                    QuantitaArticolo = QuantitaArticolo + 1;
                    RigoScontrino.QuantitaImputata = QuantitaArticolo;
                    FocusArticolo();
                }
                else
                {
                    decimal s = Convert.ToDecimal(ValoreStringa);
                    s++;
                    ValoreStringa = s.ToString();
                }

                break;
            // On the article code field, "-" lowers the quantity but stops at 1, so 3 becomes 2
            // and 1 stays 1.
            case "-":
                if (CampoTastiera == "CodiceArticolo")
                {
                    if (QuantitaArticolo != nc)
                    {
                        QuantitaArticolo = QuantitaArticolo - 1;
                        RigoScontrino.QuantitaImputata = QuantitaArticolo;
                    }
                    FocusArticolo();
                }
                else
                {
                    decimal s = Convert.ToDecimal(ValoreStringa);
                    s--;
                    ValoreStringa = s.ToString();
                }

                break;
            // After AzzeraValori, the second switch runs with an empty buffer, so Numerocopie ends
            // at 1 even though AzzeraValori sets 0.
            case "Cancella":
                AzzeraValori();
                if (CampoTastiera == "CodiceArticolo")
                    FocusArticolo();
                break;
            // Every branch empties CampoTastiera before calling bridator follow-up. The second switch
            // below then has no field to write to and leaves the model alone, unless the called
            // method picks a new field.
            case "Enter":
                    switch (CampoTastiera)
                    {
                        case "CodiceArticolo":
                            CampoTastiera = string.Empty;
                            if (!DopoCodiceArticolo(true))
                                FocusArticolo();
                            break;
                        case "QuantitaArticolo":
                            CampoTastiera = string.Empty;
                            DopoQuantita();
                            break;
                        case "PrezzoArticolo":
                            CampoTastiera = string.Empty;
                            DopoPrezzo();
                            break;
                        case "Numerocopie":
                            CampoTastiera = string.Empty;
                            DopoCopie();
                            break;
                        case "ScontoArticolo":
                            CampoTastiera = string.Empty;
                            DopoSconto();
                            break;
                        case "ScontoImportoArticolo":
                            CampoTastiera = string.Empty;
                            DopoScontoImporto();
                            break;
                        case "Sconto01":
                            CampoTastiera = string.Empty;
                            RicalcoloTotali();
                            break;
                        case "ScontrinoCorrente.ScontoCassa":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtScontoCassa.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso01":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso01.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso02":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso02.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso03":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso03.Focus();
                            break;
                        case "ScontrinoCorrente.ImportoIncasso04":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtIncasso04.Focus();
                            break;
                        case "ImportoRicevuto":
                            CampoTastiera = string.Empty;
                            if (!ctrNettoPagare())
                                UCVB.txtRicevuto1.Focus();
                            break;
                        case "NumeroScontrino":
                            CampoTastiera = string.Empty;
                            RichiamoScontrinoSospeso();
                            break;
                        case "IncassoCredito":
                            CampoTastiera = string.Empty;
                            EmissioneIncassoCredito();
                            break;
                        case "ScontrinoSezionale":
                            CampoTastiera = string.Empty;
                            ChiusuraCassa();
                            break;
                    // Denomination fields only end entry on Enter; their counts were already
                    // written by the second switch on earlier keys.
                    case "Cent1":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent2":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent5":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent10":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent20":
                        CampoTastiera = string.Empty;
                        break;
                    case "Cent50":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro1":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro2":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro5":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro10":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro20":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro50":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro100":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro200":
                        CampoTastiera = string.Empty;
                        break;
                    case "Euro500":
                        CampoTastiera = string.Empty;
                        break;
                        case "Importo":
                            CampoTastiera = string.Empty;
                            UCVB.txtDescrizioneMovimento.Focus();
                            break;
                    default:
                        CampoTastiera = string.Empty;
                        break;
                    }
                break;
            // Outside a decimal part, "." appends "," to the buffer, or "0," when it is empty; the
            // second ctrPunto call then rechecks the selection.
            case ".":
                if (!ctrPunto(tag))
                {
                        if (!string.IsNullOrEmpty(ValoreStringa))
                            ValoreStringa += ",";
                        else
                            ValoreStringa += "0,";
                }
                ctrPunto(tag);
                break;
            // Each digit is appended only when ctrLunghezza allows it.
            case "0":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "1":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "2":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "3":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "4":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "5":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "6":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "7":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "8":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
            case "9":
                if (ctrLunghezza(tag))
                    ValoreStringa += tag;
                break;
        }
            // Runs after every key. An empty buffer sets most numeric fields to null, while copies
            // fall back to 1 and counts to 0.
            switch (CampoTastiera)
            {
                case "CodiceArticolo":
                    ImpostaCodiceArticolo(ValoreStringa);
                    break;
                case "QuantitaArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        QuantitaArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        QuantitaArticolo = null;
                    break;
                case "PrezzoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        PrezzoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        PrezzoArticolo = null;
                    break;
                case "Numerocopie":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        Numerocopie = Convert.ToInt32(ValoreStringa);
                    else
                        Numerocopie = 1;
                    break;
                case "ScontoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontoArticolo = null;
                    break;
                case "ScontoImportoArticolo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontoImportoArticolo = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontoImportoArticolo = null;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ScontoCassa = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ScontoCassa = null;
                    break;
                case "Sconto01":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.Sconto01 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.Sconto01 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso01 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso01 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso02":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso02 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso02 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso03":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso03 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso03 = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso04":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoCorrente.ImportoIncasso04 = Convert.ToDecimal(ValoreStringa);
                    else
                        ScontrinoCorrente.ImportoIncasso04 = null;
                    break;
                case "ImportoRicevuto":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ImportoRicevuto = Convert.ToDecimal(ValoreStringa);
                    else
                        ImportoRicevuto = null;
                    break;
                case "NumeroScontrino":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        NumeroScontrino = Convert.ToInt32(ValoreStringa);
                    else
                        NumeroScontrino = 0;
                    break;
                case "IncassoCredito":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        IncassoCredito = Convert.ToDecimal(ValoreStringa);
                    else
                        IncassoCredito = null;
                    break;
                case "ScontrinoSezionale":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ScontrinoSezionale = byte.Parse(ValoreStringa);
                    else
                        ScontrinoSezionale = 0;
                    break;
                case "Cent1":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent1 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent1 = null ;
                    break;
                case "Cent2":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent2 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent2 = null;
                    break;
                case "Cent5":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent5 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent5 = null;
                    break;
                case "Cent10":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent10 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent10 = null;
                    break;
                case "Cent20":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent20 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent20 = null;
                    break;
                case "Cent50":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Cent50 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Cent50 = null;
                    break;
                case "Euro1":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro1 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro1 = null;
                    break;
                case "Euro2":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro2 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro2 = null;
                    break;
                case "Euro5":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro5 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro5 = null;
                    break;
                case "Euro10":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro10 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro10 = null;
                    break;
                case "Euro20":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro20 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro20 = null;
                    break;
                case "Euro50":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro50 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro50 = null;
                    break;
                case "Euro100":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro100 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro100 = null;
                    break;
                case "Euro200":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro200 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro200 = null;
                    break;
                case "Euro500":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        ChiusuraTotali.Euro500 = Convert.ToInt32(ValoreStringa);
                    else ChiusuraTotali.Euro500 = null;
                    break;
                case "Importo":
                    if (!string.IsNullOrEmpty(ValoreStringa))
                        MovimentoCorrente.Importo = Convert.ToDecimal(ValoreStringa);
                    else MovimentoCorrente.Importo = 0;
                    break;
            }
        }

        /// <summary>
        /// Returns true only when the buffer already has a "," and the field type is not "S". The
        /// result tells callers whether the value is in bridator decimal part.
        /// </summary>
        private bool ctrPunto(string valoreinput)
        {
            // Maps the active field to its text box so the selection can be read. When the whole
            // text is selected, the buffer is cleared, so the next key replaces the value instead
            // of adding to it.
            int impostoselezionato = 0;
            int totalecaratteri = 0;
            // Maps the active field to bridator on-screen box, so the selection state can be read.
            // Fields without a mapping skip the selection check.
            Controlli.TextBox txtobj = null;
            switch (CampoTastiera)
            {
                case "QuantitaArticolo":
                    txtobj = UCVB.txtQuantita;
                    break;
                case "PrezzoArticolo":
                    txtobj = UCVB.txtPrezzo;
                    break;
                case "ScontoArticolo":
                    txtobj = UCVB.txtSconto;
                    break;
                case "ScontoImportoArticolo":
                    txtobj = UCVB.txtScontoImporto;
                    break;
                case "Sconto01":
                    txtobj = UCVB.txtSconto01;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    txtobj = UCVB.txtScontoCassa;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                        txtobj = UCVB.txtIncasso01;
                        break;
                case "ScontrinoCorrente.ImportoIncasso02":
                        txtobj = UCVB.txtIncasso02;
                        break;
                case "ScontrinoCorrente.ImportoIncasso03":
                        txtobj = UCVB.txtIncasso03;
                        break;
                case "ScontrinoCorrente.ImportoIncasso04":
                        txtobj = UCVB.txtIncasso04;
                        break;
                case "ImportoRicevuto":
                    if (NumeroTabControl == 1)
                        txtobj = UCVB.txtRicevuto;
                    else
                        txtobj = UCVB.txtRicevuto1;
                    break;
                case "NumeroScontrino":
                    txtobj = UCVB.txtNrScontrino;
                    break;
                case "IncassoCredito":
                    txtobj = UCVB.txtIncasso;
                    break;
            }
            // Fields without a box keep selection length and text length at 0, which skips the
            // clearing.
            if (txtobj != null)
            {
                impostoselezionato = txtobj.SelectionLength;
                if (txtobj.Text != null)
                    totalecaratteri = txtobj.Text.ToString().Length;
            }
                
            if (impostoselezionato>0 && impostoselezionato == totalecaratteri)
                AzzeraValori();

            if (ValoreStringa.IndexOf(",") == -1)
                return false;
            if (TipoCampoTastiera == "S")
                return false;

            return true;
        }

        /// <summary>
        /// Empties the buffer and resets the active field. Sezionale goes back to 1, copies to 0,
        /// and the movement amount to 0.
        /// </summary>
        public void AzzeraValori()
        {
            ValoreStringa = string.Empty;
            switch (CampoTastiera)
            {
                case "CodiceArticolo":
                    ImpostaCodiceArticolo(string.Empty);
                    break;
                case "QuantitaArticolo":
                    QuantitaArticolo = null;
                    break;
                case "PrezzoArticolo":
                    PrezzoArticolo = null;
                    break;
                case "Numerocopie":
                    Numerocopie = 0;
                    break;
                case "ScontoArticolo":
                    ScontoArticolo = null;
                    break;
                case "ScontoImportoArticolo":
                    ScontoImportoArticolo = null;
                    break;
                case "ScontrinoCorrente.ScontoCassa":
                    ScontrinoCorrente.ScontoCassa = null;
                    break;
                case "ScontrinoCorrente.ImportoIncasso01":
                        ScontrinoCorrente.ImportoIncasso01 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso02":
                        ScontrinoCorrente.ImportoIncasso02 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso03":
                        ScontrinoCorrente.ImportoIncasso03 = null;
                        break;
                case "ScontrinoCorrente.ImportoIncasso04":
                        ScontrinoCorrente.ImportoIncasso04 = null;
                        break;
                case "ImportoRicevuto":
                    ImportoRicevuto = null;
                    break;
                case "NumeroScontrino":
                    NumeroScontrino = 0;
                    break;
                case "IncassoCredito":
                    IncassoCredito = null;
                    break;
                case "ScontrinoSezionale":
                    ScontrinoSezionale = 1;
                    break;
                case "Cent1":
                    ChiusuraTotali.Cent1 = null;
                    break;
                case "Cent2":
                    ChiusuraTotali.Cent2 = null;
                    break;
                case "Cent5":
                    ChiusuraTotali.Cent5 = null;
                    break;
                case "Cent10":
                    ChiusuraTotali.Cent10 = null;
                    break;
                case "Cent20":
                    ChiusuraTotali.Cent20 = null;
                    break;
                case "Cent50":
                    ChiusuraTotali.Cent50 = null;
                    break;
                case "Euro1":
                    ChiusuraTotali.Euro1 = null;
                    break;
                case "Euro2":
                    ChiusuraTotali.Euro2 = null;
                    break;
                case "Euro5":
                    ChiusuraTotali.Euro5 = null;
                    break;
                case "Euro10":
                    ChiusuraTotali.Euro10 = null;
                    break;
                case "Euro20":
                    ChiusuraTotali.Euro20 = null;
                    break;
                case "Euro50":
                    ChiusuraTotali.Euro50 = null;
                    break;
                case "Euro100":
                    ChiusuraTotali.Euro100 = null;
                    break;
                case "Euro200":
                    ChiusuraTotali.Euro200 = null;
                    break;
                case "Euro500":
                    ChiusuraTotali.Euro500 = null;
                    break;
                case "Importo":
                    MovimentoCorrente.Importo = 0;
                    break;
            }
        }

        /// <summary>
        /// Allows one more character unless the buffer is full. For "N" fields it also counts
        /// digits around the comma, so with 3 integer and 2 decimal digits, "123" takes no more
        /// digits and "12,34" is full.
        /// </summary>
        private bool ctrLunghezza(string valoreinput)
        {
            bool lunghezzaok = true;
            if (ValoreStringa.Length == LunghezzaTastiera)
                lunghezzaok = false;
            if (TipoCampoTastiera == "N")
            {
                bool esisteunpunto = false;
                int puntodovevenireposizionato = 0;
                if (ValoreStringa.IndexOf(",") != -1)
                    puntodovevenireposizionato = ValoreStringa.IndexOf(",") + 1;

                if (ValoreStringa.Length >= puntodovevenireposizionato)
                    esisteunpunto = true;

                if ((!string.IsNullOrEmpty(ValoreStringa)) && FunzioniNumeriche.IsNullOrZero(Convert.ToDecimal(ValoreStringa)) && (!esisteunpunto))
                    AzzeraValori();

                    // Counts digits before and after the first comma; "12,3" gives 2 before and 1
                    // after.
                    bool trovatoprimopunto = false;
                        int charprima = 0;
                        int charopo = 0;
                        foreach (var s in ValoreStringa)
                        {
                            if (s != ',')
                            {
                                if (trovatoprimopunto == true)
                                    charopo += 1;
                                else
                                    charprima += 1;
                            }
                            else
                            {
                                trovatoprimopunto = true;
                            }
                        }
                        // Each ctrPunto call here can also clear a fully selected box before the
                        // digit is appended.
                        if ((!ctrPunto(valoreinput)) && (InteroTastiera == charprima))
                            lunghezzaok = false;
                        if (ctrPunto(valoreinput) && (Decimalitastiera == charopo))
                            lunghezzaok = false;
                }

            return lunghezzaok;
        }

        /// <summary>
        /// Sets the base sizes for the register-style screen before switching to it; ImpostaSchermo
        /// later scales these sizes.
        /// </summary>
        internal void NewUc()
        {

            IconeWidth = 35;
            ButtonWidth = 50;
            OrologioWidth = 21;
            RettangoloCalc = 176;
            IntestazioneHeight = 70;
            AltezzaText = 23;
            swNewUC = true;
            InfoPage.CambiaPage<UCRegistratoreCassa>(ListaUC, this);
        }
        /// <summary>
        /// Sizes the register screen from the ratio between its real size and 1150 by 635. A height
        /// of 762 gives 1.2, so the header grows from 70 to 84 and the buttons from 50 to 60.
        /// </summary>
        internal void ImpostaSchermo()
        {
            
            InfoPage.ImpostaDimensioniSchermo(UCVBR);
            UCH = (decimal)UCVBR.Height/635;
            UCH=FunzioniNumeriche.Arrotonda(UCH, 2);
            UCW = (decimal)UCVBR.Width/1150;
            UCW=FunzioniNumeriche.Arrotonda(UCW,2);
            int nf = 0;
            // Each size is multiplied by bridator current value, not by a fixed base. A second call
            // without NewUc in between scales the sizes again.
            IntestazioneHeight = (int)FunzioniNumeriche.Arrotonda((decimal)IntestazioneHeight * UCH, 0);
            IconeWidth = (int)FunzioniNumeriche.Arrotonda((decimal)IconeWidth * UCH, 0);
            ButtonWidth = (int)FunzioniNumeriche.Arrotonda((decimal)ButtonWidth * UCH, 0);
            OrologioWidth = (int)FunzioniNumeriche.Arrotonda((decimal)OrologioWidth * UCW, 0);
            // Uses the button width already scaled, so 60 gives 60 * 4 + 25 = 265.
            RettangoloCalc = (int)FunzioniNumeriche.Arrotonda((decimal)ButtonWidth * 4, 0) + 25;
            AltezzaText = (int)FunzioniNumeriche.Arrotonda((decimal)AltezzaText * UCH, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(175m * UCH, 0);
            UCVBR.retVendita.Height = nf;
            nf = (int)FunzioniNumeriche.Arrotonda(40m * UCH, 0);
            MargineCodice = new Thickness(5, nf, 0, 0);
            UCVBR.cbxAzzeraprezzi.Margin = new Thickness(180, nf, 0, 0);
            UCVBR.btnAzzeroPrezzi.Margin = new Thickness(240, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(68m * UCH, 0);
            MargineDescrizione = new Thickness(5, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(90m * UCH, 0);
            UCVBR.lblQuantita.Margin= new Thickness(0,nf,0, 0);
            UCVBR.txtQuantita.Margin = new Thickness(55, nf, 0, 0);
            UCVBR.txtFocusQuantita.Margin=new Thickness(125,nf, 0, 0);
            UCVBR.lblPrezzo.Margin= new Thickness(140, nf, 0 ,0);
            UCVBR.txtPrezzo.Margin = new Thickness(190, nf, 0, 0);
            UCVBR.txtFocusPrezzo.Margin = new Thickness(260, nf, 0, 0);
            nf = (int)FunzioniNumeriche.Arrotonda(118m * UCH, 0);
            UCVBR.lblSconto.Margin= new Thickness(0, nf, 0, 0);
            UCVBR.txtSconto.Margin = new Thickness(55, nf, 0, 0);
            UCVBR.txtFocusSconto.Margin = new Thickness(130, nf, 0, 0);
            UCVBR.lblScontoImporto.Margin= new Thickness(140, nf, 0, 0);
            UCVBR.txtScontoImporto.Margin = new Thickness(190, nf, 0, 0);
            UCVBR.txtFocusScontoImporto.Margin=new Thickness(280, nf, 0 , 0);
            nf = (int)FunzioniNumeriche.Arrotonda(146m * UCH, 0);
            UCVBR.lblTotale.Margin= new Thickness(0, nf, 0,0);
            UCVBR.txtTotale.Margin=new Thickness(55, nf, 0, 0);
            // A new 100 ms timer is started on each call to keep the on-screen clock updated.
            System.Windows.Threading.DispatcherTimer time1 = new System.Windows.Threading.DispatcherTimer();
            time1.Interval = new TimeSpan(0, 0, 0, 0, 100);
            time1.Tick += new EventHandler(AggiornaOrario);
            time1.Start();

        }
        /// <summary>
        /// Writes the date on the first line and the time with seconds on the second.
        /// </summary>
        private void AggiornaOrario(object sender, EventArgs e)
        {
            UCVBR.tbk_clock.Text = DateTime.Now.ToString("dd/MM/yyy") + Environment.NewLine + DateTime.Now.ToString("HH:mm:ss");
        }


}
