/*
 * View model for the open items (partite) of customers and suppliers. It loads a counterparty's
 * documents with their instalments (scadenze) and receipts or payments (incassi), lets the user
 * edit all three, builds printed reports, checks open items against ledger balances and posts
 * receipts to prima nota. The constructor fills the lookup lists and the list commands, and the
 * filter properties drive LeggiPartite. The page methods push user controls onto ListaUC through
 * Libreria.InfoPage, and VediPageGestione creates the editing commands that ChiudiPageGestione
 * disposes. Editing state is shared through PartitaAperta, ScadenzaCorrente and Incasso, which are
 * reloaded from storage after each save. Printing runs RicercaSospesi on a BackgroundWorker, and
 * FineStampaSospesi then shows the report chosen by TipoStampaStampa.
 */
using Controlli.Command;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneSospesi.DataAccess;
using GestioneSospesi.Model;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using LibreriaContabilita.DataAccess;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;
using System.Reflection;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Scadenze = Libreria.PartiteAperte.Scadenze;
using Partite = Libreria.PartiteAperte.Partite;
using Partitescadenze = Libreria.PartiteAperte.Partitescadenze;
using Partiteincassi = Libreria.PartiteAperte.Partiteincassi;
using MessageBox = System.Windows.MessageBox;
using ParametriReport = Main.ParametriReport;
using System.Windows.Media;
using Screen = System.Windows.Forms.Screen;
using SystemParameters = System.Windows.SystemParameters;

namespace GestioneSospesi.VVModel;

public class GestioneSospesiVVM : INotifyPropertyChanged
{
    /// <summary>
    /// Page stack handed to Libreria.InfoPage.VediPage and EsciPage. No code in this class assigns
    /// it, so it holds whatever the creator of the view model stores in it before any page method
    /// runs.
    /// </summary>
    public Stack<UserControl> ListaUC;
    /// <summary>
    /// Data access used for payment types, counterparties, activities, warehouse movements, prima
    /// nota, the control queries and the balance report sources.
    /// </summary>
    private GestioneSospesiProvider provider;
    /// <summary>
    /// Main control, created in the constructor with this view model. Its grdDoc column and
    /// grdDocFE panel host the side document that UCDocumento opens and ChiudiDocumento closes.
    /// </summary>
    public UCGestioneSospesi UCP;
    /// <summary>
    /// Editing control whose txtMessaggi VisualizzaMessaggio colours and whose date fields and
    /// lists the instalment and receipt methods focus and select.
    /// </summary>
    public UCGestioneSospesiGestione UCPA;
    public UCGestioneSospesiStampa UCPS;
    public UCGestioneSospesiIncassi9 UCPS9;
    /// <summary>
    /// Rebuilt every time UCDocumento opens an "X" panel. LeggiXml then navigates its webDocumento
    /// to the XML file.
    /// </summary>
    public UCGestioneSospesiXML UCPX;
    
    /// <summary>
    /// The order matters. UCPA must exist before anything calls VisualizzaMessaggio,
    /// AziendaCorrente is set before UCP is built with this view model, and the lookup lists are
    /// filled before the filters and commands that read them.
    /// </summary>
    public GestioneSospesiVVM(GestioneSospesiProvider provider)
    {
        this.provider = provider;
        UCPA = new UCGestioneSospesiGestione();
        ListaAziende = RicercaAziendaProvider.GetAziende();
        // Starts as an empty Aziende, so AziendaCorrente is not null even when no company is
        // current. It is replaced only when the global company id is set.
        AziendaCorrente = new Aziende();
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(Libreria.InfoGlobali.IdAziendaCorrente))
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
        UCP = new UCGestioneSospesi(this);
        // Payment-type table. Codes are later looked up by Codice or Id to fill TipoPagamento, and
        // a Sottotipo of "E" marks bank drafts (effetti), as the "EF" filter and the CreaEffetti
        // calls show.
        ListaTipiEffetti = GestoreTabelle.GetTabelle(7, ValoreNullo.In);
        ListaTipoRichiesta = new ObservableCollection<Tabelle>();
        // The null code stands for "Tutti", so binding it sets TipoRichiestaFiltro or
        // TipoRichiestaStampa to null, which LeggiPartite and LeggiIncassi receive as no
        // restriction by type.
        ListaTipoRichiesta.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
        ListaTipoRichiesta.Add(new Tabelle { Codice = "C", Descrizione = "Cliente" });
        ListaTipoRichiesta.Add(new Tabelle { Codice = "F", Descrizione = "Fornitore" });
        // Same entries as ListaTipoRichiesta without the null "Tutti" row, for fields where a type
        // is mandatory.
        ListaTipoClifor = new ObservableCollection<Tabelle>(ListaTipoRichiesta.Where(x => x.Codice != null));
        ListaTipoIncpag = new ObservableCollection<Tabelle>();
        ListaTipoIncpag.Add(new Tabelle { Codice = "D", Descrizione = "Decremento" });
        ListaTipoIncpag.Add(new Tabelle { Codice = "I", Descrizione = "Incremento" });
        ListaTipoIncpag.Add(new Tabelle { Codice = "N", Descrizione = "Non valorizzato" });
        // Report kinds. The code is stored in TipoStampaStampa, and RicercaSospesi and
        // FineStampaSospesi dispatch on it to pick the data set and the rdlc file.
        ListaTipoStampa = new ObservableCollection<Tabelle>();
        ListaTipoStampa.Add(new Tabelle { Codice = "R", Descrizione = "Sintetica" });
        ListaTipoStampa.Add(new Tabelle { Codice = "C", Descrizione = "Sintetica con scadenze" });
        ListaTipoStampa.Add(new Tabelle { Codice = "D", Descrizione = "Dettagliata" });
        ListaTipoStampa.Add(new Tabelle { Codice = "S", Descrizione = "Scadenzario" });
        ListaTipoStampa.Add(new Tabelle { Codice = "SC", Descrizione = "Scadenzario ordinato per ragione sociale" });
        ListaTipoStampa.Add(new Tabelle { Codice = "SS", Descrizione = "Scadenzario sintetico per ragione sociale" });
        ListaTipoStampa.Add(new Tabelle { Codice = "SA", Descrizione = "Saldi sospesi" });
        // "EI" is offered only at visibility level 9, and it is the only kind handled in the else
        // branch of RicercaSospesi outside the scadenzario kinds.
        if (Libreria.InfoGlobali.LivelloVisibilita == 9) ListaTipoStampa.Add(new Tabelle { Codice = "EI", Descrizione = "Elenco Incassi" });
        ListaTipoScadenza = new ObservableCollection<Tabelle>();
        ListaTipoScadenza.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
        ListaTipoScadenza.Add(new Tabelle { Codice = "EF", Descrizione = "Solo effetti bancari" });
        ListaTipoScadenza.Add(new Tabelle { Codice = "NE", Descrizione = "Escludi effetti bancari" });
        // The three fixed choices are followed by every payment-type row. The default branch of
        // the filter switch in RicercaSospesi then matches any of those codes against a document's
        // TipoPagamento.
        ListaTipoScadenza = new ObservableCollection<Tabelle>(ListaTipoScadenza.Concat(ListaTipiEffetti));
        // Uses the global company id read above, so it runs after AziendaCorrente is resolved.
        LeggiAttivita();
        ListaPagamenti = provider.CaricaTipiPagamenti();
        ListaClientiFornitori = provider.GetClientiFornitori();
        // Static, so every instance shares the same chart-of-accounts list. ControlloPartite uses
        // it to turn sottoconto ids of "G" rows into codes.
        ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
        ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali();
        ListaDocumentiMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
        DallaDataFiltro = null;
        AllaDataFiltro = null;
        // True by default, so the first LeggiPartite shows only documents with something left to
        // pay (DaSaldare not 0).
        swPartiteSaldateFiltro = true;
        TipoRichiestaFiltro = null;
        // In module 6 the list starts restricted to customers.
        if (Libreria.InfoGlobali.ModuloUtente == 6) TipoRichiestaFiltro = "C";
        IdCliforFiltro = null;
        // Both commands use AbilitaNuovaCommand, so adding and viewing both need a chosen
        // counterparty and an active module for the user.
        NuovaCommand = new DelegateCommand(o => Aggiungi(), o => AbilitaNuovaCommand());
        VisualizzaCommand = new DelegateCommand(o => LeggiPartite(), o => AbilitaNuovaCommand());
        StampaDirettaCommand = new DelegateCommand(o => StampaDiretta(), o => AbilitaStampaDirettaCommand());
        IncassoCommand = new DelegateCommand(o => Incassi(), o => AbilitaIncassiCommand());
        // controlloattivazionemodulo returns a nullable result, and "!= true" treats null as not
        // active. The protocol option is turned off only when that module is not active and the
        // user's module is 2, 3 or 13.
        swProtocollo = true;
        if (Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today) != true)
            if (Libreria.InfoGlobali.ModuloUtente == 2 || Libreria.InfoGlobali.ModuloUtente == 3 ||
                Libreria.InfoGlobali.ModuloUtente == 13)
                swProtocollo = false;
        // With no current company, focus goes to the company combo so the user picks one first.
        if (Libreria.FunzioniNumeriche.IsNullOrZero(Libreria.InfoGlobali.IdAziendaCorrente)) UCP.cmbAzienda.Focus();
        swVisibilitaIncasso = Visibility.Visible;
        // The receipt section is hidden when module 2 or module 6 is active, unless running in
        // debug mode. The licence check below can show it again in every case.
        if ((Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today) == true ||
             Libreria.Varie.controlloattivazionemodulo(6, DateTime.Today) == true) &&
            !Libreria.InfoGlobali.ModalitaDebug) swVisibilitaIncasso = Visibility.Hidden;
        if (Libreria.InfoGlobali.LicenzaUso == "94") swVisibilitaIncasso = Visibility.Visible;
    }

    #region Comandi

    public DelegateCommand NuovaCommand { get; private set; }
    public DelegateCommand VisualizzaCommand { get; private set; }
    public DelegateCommand StampaDirettaCommand { get; set; }
    public DelegateCommand IncassoCommand { get; set; }
    
    /// <summary>
    /// These and the other editing commands below are created in VediPageGestione and disposed in
    /// ChiudiPageGestione, so they are null until the editing page has been opened once.
    /// </summary>
    public DelegateCommand AggiornaCommand { get; private set; }
    public DelegateCommand CancellaCommand { get; private set; }
    public DelegateCommand CancellaArticoloCommand { get; private set; }
    public DelegateCommand NuovoScadenzaCommand { get; private set; }
    public DelegateCommand CancellaScadenzaCommand { get; private set; }
    public DelegateCommand CreaScadenzaCommand { get; private set; }
    public DelegateCommand NuovoIncpagCommand { get; private set; }
    public DelegateCommand CancellaIncpagCommand { get; private set; }
    
    #endregion

    #region Interfaccia
    
    public event PropertyChangedEventHandler PropertyChanged;
    #endregion

    #region Azienda

    public Aziende AziendaCorrente { get; set; }
    private Aziendeattivita attivitacorrente;

    public Aziendeattivita AttivitaCorrente
    {
        get => attivitacorrente;
        set
        {
            attivitacorrente = value;
            OnPropertyChanged("AttivitaCorrente");
        }
    }

    private ObservableCollection<Aziendeattivita> listaattivita;

    public ObservableCollection<Aziendeattivita> ListaAttivita
    {
        get => listaattivita;
        set
        {
            listaattivita = value;
            OnPropertyChanged("ListaAttivita");
        }
    }

    private ClientiFornitori cliforcorrente;

    public ClientiFornitori CliforCorrente
    {
        get => cliforcorrente;
        set
        {
            cliforcorrente = value;
            OnPropertyChanged("CliforCorrente");
        }
    }

    #endregion

    #region Messaggi

    private string messaggioerrore;

    public string MessaggioErrore
    {
        get => messaggioerrore;
        set
        {
            messaggioerrore = value;
            OnPropertyChanged("MessaggioErrore");
        }
    }

    /// <summary>
    /// Visibility of the message strip on the editing page. VisualizzaMessaggio sets it together
    /// with MessaggioErrore.
    /// </summary>
    private Visibility swmessaggi;

    public Visibility swMessaggi
    {
        get => swmessaggi;
        set
        {
            swmessaggi = value;
            OnPropertyChanged("swMessaggi");
        }
    }

    /// <summary>
    /// Visibility of the receipt controls, decided once in the constructor from the active modules
    /// and the licence.
    /// </summary>
    private Visibility swvisibilitaincasso;

    public Visibility swVisibilitaIncasso
    {
        get => swvisibilitaincasso;
        set
        {
            swvisibilitaincasso = value;
            OnPropertyChanged("swVisibilitaIncasso");
        }
    }
    #endregion

    #region Liste
    private ObservableCollection<Aziende> listaaziende;

    public ObservableCollection<Aziende> ListaAziende
    {
        get => listaaziende;
        set
        {
            listaaziende = value;
            OnPropertyChanged("ListaAziende");
        }
    }
    
    public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
    public static ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
    public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
    public ObservableCollection<Tabelle> ListaTipoRichiesta { get; set; }
    public ObservableCollection<Tabelle> ListaTipoClifor { get; set; }
    public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
    public ObservableCollection<Tabelle> ListaTipoIncpag{ get; set; }
    public ObservableCollection<Tipipagamenti> ListaPagamenti { get; set; }
    public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }
    public ObservableCollection<Tabelle> ListaTipoScadenza { get; set; }
    #endregion

    #region Filtro

    private DateTime? dalladataFiltro;

    public DateTime? DallaDataFiltro
    {
        get => dalladataFiltro;
        set
        {
            dalladataFiltro = value;
            OnPropertyChanged("DallaDataFiltro");
        }
    }

    private DateTime? alladataFiltro;

    public DateTime? AllaDataFiltro
    {
        get => alladataFiltro;
        set
        {
            alladataFiltro = value;
            OnPropertyChanged("AllaDataFiltro");
        }
    }

    /// <summary>
    /// When true, documents with DaSaldare 0 are dropped by LeggiPartite.
    /// </summary>
    private bool swpartitesaldatefiltro;

    public bool swPartiteSaldateFiltro
    {
        get => swpartitesaldatefiltro;
        set
        {
            swpartitesaldatefiltro = value;
            OnPropertyChanged("swPartiteSaldateFiltro");
        }
    }

    private string tiporichiestaFiltro;

    /// <summary>
    /// Holds "C", "F" or null for both. It is passed to LeggiPartite and becomes the Tipo of new
    /// documents in Aggiungi.
    /// </summary>
    public string TipoRichiestaFiltro
    {
        get => tiporichiestaFiltro;
        set
        {
            tiporichiestaFiltro = value;
            OnPropertyChanged("TipoRichiestaFiltro");
        }
    }

    private int? idcliforFiltro;

    /// <summary>
    /// Selected counterparty. When it is null or zero, the list stays empty and the add, view,
    /// print and receipt commands are disabled.
    /// </summary>
    public int? IdCliforFiltro
    {
        get => idcliforFiltro;
        set
        {
            idcliforFiltro = value;
            OnPropertyChanged("IdCliforFiltro");
        }
    }

    #endregion

    #region Page

    private bool swscadenze;

    /// <summary>
    /// True while an instalment is being edited or added. It enables the receipt commands and the
    /// instalment delete command, and saving or deleting an instalment clears it.
    /// </summary>
    public bool swScadenze
    {
        get => swscadenze;
        set
        {
            swscadenze = value;
            OnPropertyChanged("swScadenze");
        }
    }

    private bool swscontocassa;

    /// <summary>
    /// Lets the user edit the cash discount. Modifica clears it for documents created from a
    /// warehouse movement.
    /// </summary>
    public bool swScontoCassa
    {
        get => swscontocassa;
        set
        {
            swscontocassa = value;
            OnPropertyChanged("swScontoCassa");
        }
    }

    private bool swincasso;

    /// <summary>
    /// True while a receipt is being edited. AbilitaCancellaIncpagCommand requires it, and saving
    /// or deleting a receipt clears it.
    /// </summary>
    public bool swIncasso
    {
        get => swincasso;
        set
        {
            swincasso = value;
            OnPropertyChanged("swIncasso");
        }
    }

    private bool swmodificabile;

    /// <summary>
    /// False when the document is linked to a cash entry, a warehouse movement or a prima nota
    /// entry. This is the same rule AbilitaCancellaCommand uses to block deletion.
    /// </summary>
    public bool swModificabile
    {
        get => swmodificabile;
        set
        {
            swmodificabile = value;
            OnPropertyChanged("swModificabile");
        }
    }

    private ObservableCollection<Libreria.PartiteAperte.Partite> listapartite;

    public ObservableCollection<Libreria.PartiteAperte.Partite> ListaPartite
    {
        get => listapartite;
        set
        {
            listapartite = value;
            OnPropertyChanged("ListaPartite");
        }
    }

    private decimal? totaledocumenti;

    public decimal? TotaleDocumenti
    {
        get => totaledocumenti;
        set
        {
            totaledocumenti = value;
            OnPropertyChanged("TotaleDocumenti");
        }
    }

    private decimal totalesrenrilor;

    /// <summary>
    /// Sum of Srenrilor over the shown documents, set by LeggiPartite. Unlike the other two totals,
    /// it is not nullable.
    /// </summary>
    public decimal TotaleSrenrilor
    {
        get => totalesrenrilor;
        set
        {
            totalesrenrilor = value;
            OnPropertyChanged("TotaleSrenrilor");
        }
    }

    private decimal? totaledasaldare;

    public decimal? TotaleDaSaldare
    {
        get => totaledasaldare;
        set
        {
            totaledasaldare = value;
            OnPropertyChanged("TotaleDaSaldare");
        }
    }

    private Libreria.PartiteAperte.Partite partitaaperta;

    /// <summary>
    /// Document being edited. It is replaced by a fresh copy from Libreria.PartiteAperte.GetPartita
    /// after each instalment or receipt change, so references kept from before a save are stale.
    /// </summary>
    public Libreria.PartiteAperte.Partite PartitaAperta
    {
        get => partitaaperta;
        set
        {
            partitaaperta = value;
            OnPropertyChanged("PartitaAperta");
        }
    }

    private Libreria.PartiteAperte.Partitescadenze scadenzacorrente;

    /// <summary>
    /// Instalment being edited. After a reload it is found again by Id in the new
    /// PartitaAperta.ListaScadenze, so that later edits act on the reloaded objects.
    /// </summary>
    public Libreria.PartiteAperte.Partitescadenze ScadenzaCorrente
    {
        get => scadenzacorrente;
        set
        {
            scadenzacorrente = value;
            OnPropertyChanged("ScadenzaCorrente");
        }
    }

    private Tipipagamenti pagamento;

    /// <summary>
    /// Payment condition chosen in the payment dialog opened by AggiornaPartita. It is preset from
    /// the counterparty's condition code, and null means no instalments are generated.
    /// </summary>
    public Tipipagamenti Pagamento
    {
        get => pagamento;
        set
        {
            pagamento = value;
            OnPropertyChanged("Pagamento");
        }
    }

    private decimal pagamentoimposta;

    /// <summary>
    /// No code in this class assigns it. Its value is passed to Libreria.Varie.CalcoloScadenze when
    /// instalments are generated.
    /// </summary>
    public decimal PagamentoImposta
    {
        get => pagamentoimposta;
        set
        {
            pagamentoimposta = value;
            OnPropertyChanged("PagamentoImposta");
        }
    }

    private ObservableCollection<Partiteincassi> listaincassi;

    /// <summary>
    /// Copy of ScadenzaCorrente.ListaIncassi used as the receipt list on the editing page. It is
    /// rebuilt after each receipt save or delete.
    /// </summary>
    public ObservableCollection<Partiteincassi> ListaIncassi
    {
        get => listaincassi;
        set
        {
            listaincassi = value;
            OnPropertyChanged("ListaIncassi");
        }
    }

    private Partiteincassi incasso;

    public Partiteincassi Incasso
    {
        get => incasso;
        set
        {
            incasso = value;
            OnPropertyChanged("Incasso");
        }
    }

    private Movimentimagazzino movimento;

    public Movimentimagazzino Movimento
    {
        get => movimento;
        set
        {
            movimento = value;
            OnPropertyChanged("Movimento");
        }
    }

    private Documentimagazzino documentomagazzino;

    public Documentimagazzino DocumentoMagazzino
    {
        get => documentomagazzino;
        set
        {
            documentomagazzino = value;
            OnPropertyChanged("DocumentoMagazzino");
        }
    }

    private ObservableCollection<Documentimagazzino> listadocumentimagazzino;

    public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino
    {
        get => listadocumentimagazzino;
        set
        {
            listadocumentimagazzino = value;
            OnPropertyChanged("ListaDocumentiMagazzino");
        }
    }

    private ObservableCollection<Scadenze> listascadenze;

    /// <summary>
    /// Instalments offered in the receipts dialog, loaded by Incassi. SaldoTotaleIncPag writes
    /// amounts into them, and AggiornaPartite stores each one that has an amount.
    /// </summary>
    public ObservableCollection<Scadenze> ListaScadenze
    {
        get => listascadenze;
        set
        {
            listascadenze = value;
            OnPropertyChanged("ListaScadenze");
        }
    }
    
    private TotaliScadenze totaliscadenze;

    /// <summary>
    /// Totals recomputed by CalcoloTotaliScadenze whenever the instalment amounts change.
    /// </summary>
    public TotaliScadenze TotaliScadenze
    {
        get => totaliscadenze;
        set
        {
            totaliscadenze = value;
            OnPropertyChanged("TotaliScadenze");
        }
    }

    private Libreria.PartiteAperte.Scadenze incpagcorrente;

    public Libreria.PartiteAperte.Scadenze IncPagCorrente
    {
        get => incpagcorrente;
        set
        {
            incpagcorrente = value;
            OnPropertyChanged("IncPagCorrente");
        }
    }

    private bool swscadenza;

    public bool swScadenza
    {
        get => swscadenza;
        set
        {
            swscadenza = value;
            OnPropertyChanged("swScadenza");
        }
    }
    
    private decimal importototale;

    /// <summary>
    /// Total amount the user wants to spread over the instalments. SaldoTotaleIncPag may flip its
    /// sign, then resets it to 0 when it finishes.
    /// </summary>
    public decimal ImportoTotale
    {
        get => importototale;
        set
        {
            importototale = value;
            OnPropertyChanged("ImportoTotale");
        }
    }

    private DateTime dataregistrazione;

    /// <summary>
    /// Registration date passed to AggiornaIncassoPagamento for every receipt written by
    /// AggiornaPartite. Incassi sets it to the current time.
    /// </summary>
    public DateTime DataRegistrazione
    {
        get => dataregistrazione;
        set
        {
            dataregistrazione = value;
            OnPropertyChanged("DataRegistrazione");
        }
    }

    private string descrizioneincpag;

    public string DescrizioneIncpag
    {
        get => descrizioneincpag;
        set
        {
            descrizioneincpag = value;
            OnPropertyChanged("DescrizioneIncpag");
        }
    }
    
    private Primanota primanota;

    /// <summary>
    /// Prima nota entry shown by the prima nota page after LeggiPN.
    /// </summary>
    public Primanota PrimaNota
    {
        get => primanota;
        set
        {
            primanota = value;
            OnPropertyChanged("PrimaNota");
        }
    }
    
    private Causalicontabili causalecorrente;

    /// <summary>
    /// Causal for the shown prima nota entry, and the causal that Incassi9 checks and posts with.
    /// VediPageIncassi9 clears it so that a choice is required.
    /// </summary>
    public Causalicontabili CausaleCorrente
    {
        get => causalecorrente;
        set
        {
            causalecorrente = value;
            OnPropertyChanged("CausaleCorrente");
        }
    }
    
    #endregion

    #region Stampa

    private DateTime? dalladatastampa;

    /// <summary>
    /// The print fields below are either reset by RichiamoStampa or copied from the list filters by
    /// StampaDiretta, and RicercaSospesi reads them.
    /// </summary>
    public DateTime? DallaDataStampa
    {
        get => dalladatastampa;
        set
        {
            dalladatastampa = value;
            OnPropertyChanged("DallaDataStampa");
        }
    }

    private DateTime? alladatastampa;

    public DateTime? AllaDataStampa
    {
        get => alladatastampa;
        set
        {
            alladatastampa = value;
            OnPropertyChanged("AllaDataStampa");
        }
    }

    private bool swpartitesaldatestampa;

    public bool swPartiteSaldateStampa
    {
        get => swpartitesaldatestampa;
        set
        {
            swpartitesaldatestampa = value;
            OnPropertyChanged("swPartiteSaldateStampa");
        }
    }

    private string tiporichiestastampa;

    public string TipoRichiestaStampa
    {
        get => tiporichiestastampa;
        set
        {
            tiporichiestastampa = value;
            OnPropertyChanged("TipoRichiestaStampa");
        }
    }

    private int? idcliforStampa;

    public int? IdCliforStampa
    {
        get => idcliforStampa;
        set
        {
            idcliforStampa = value;
            OnPropertyChanged("IdCliforStampa");
        }
    }

    private string tipostampastampa;

    public string TipoStampaStampa
    {
        get => tipostampastampa;
        set
        {
            tipostampastampa = value;
            OnPropertyChanged("TipoStampaStampa");
        }
    }

    private string tiposcadenzastampa;

    public string TipoScadenzaStampa
    {
        get => tiposcadenzastampa;
        set
        {
            tiposcadenzastampa = value;
            OnPropertyChanged("TipoScadenzaStampa");
        }
    }
    
    private bool swsaldofinoalladatastampa;

    /// <summary>
    /// When true, receipts dated after AllaDataStampa are removed before the report is built, so
    /// balances are shown as they stood at that date.
    /// </summary>
    public bool swSaldoFinoAlladataStampa
    {
        get => swsaldofinoalladatastampa;
        set
        {
            swsaldofinoalladatastampa = value;
            OnPropertyChanged("swSaldoFinoAlladataStampa");
        }
    }

    private bool swprotocollostampa;

    /// <summary>
    /// Chooses the protocol variant of the summary report and fills ProtocolloIVA from the prima
    /// nota rows.
    /// </summary>
    public bool swProtocolloStampa
    {
        get => swprotocollostampa;
        set
        {
            swprotocollostampa = value;
            OnPropertyChanged("swProtocolloStampa");
        }
    }

    private string ricercasospesimessaggi;

    /// <summary>
    /// Progress text appended by RicercaSospesi while it runs on the worker thread.
    /// </summary>
    public string RicercaSospesiMessaggi
    {
        get => ricercasospesimessaggi;
        set
        {
            ricercasospesimessaggi = value;
            OnPropertyChanged("RicercaSospesiMessaggi");
        }
    }

    private bool swprotocollo;

    /// <summary>
    /// Whether the protocol option is available at all, decided once in the constructor.
    /// </summary>
    public bool swProtocollo
    {
        get => swprotocollo;
        set
        {
            swprotocollo = value;
            OnPropertyChanged("swProtocollo");
        }
    }

    private ObservableCollection<StampaSintetica> listasintetica;

    public ObservableCollection<StampaSintetica> ListaSintetica
    {
        get => listasintetica;
        set
        {
            listasintetica = value;
            OnPropertyChanged("ListaSintetica");
        }
    }

    private FiltroClientiFornitori filtriclifor;

    /// <summary>
    /// Counterparty and agent filters from the filter dialog. FiltroClifor replaces it with an
    /// empty filter when no dialog is shown.
    /// </summary>
    public FiltroClientiFornitori FiltriClifor
    {
        get => filtriclifor;
        set
        {
            filtriclifor = value;
            OnPropertyChanged("FiltriClifor");
        }
    }

    private ObservableCollection<StampaSinteticaScadenze> listasinteticascadenze;

    public ObservableCollection<StampaSinteticaScadenze> ListaSinteticaScadenze
    {
        get => listasinteticascadenze;
        set
        {
            listasinteticascadenze = value;
            OnPropertyChanged("ListaSinteticaScadenze");
        }
    }
    
    private ObservableCollection<StampaDettagliata> listadettagliata;

    public ObservableCollection<StampaDettagliata> ListaDettagliata
    {
        get => listadettagliata;
        set
        {
            listadettagliata = value;
            OnPropertyChanged("ListaDettagliata");
        }
    }

    private ObservableCollection<StampaScadenzario> listascadenzario;

    public ObservableCollection<StampaScadenzario> ListaScadenzario
    {
        get => listascadenzario;
        set
        {
            listascadenzario = value;
            OnPropertyChanged("ListaScadenzario");
        }
    }

    private ObservableCollection<StampaSaldi> listasaldi;

    public ObservableCollection<StampaSaldi> ListaSaldi
    {
        get => listasaldi;
        set
        {
            listasaldi = value;
            OnPropertyChanged("ListaSaldi");
        }
    }

    private ObservableCollection<ScadenzeSintetiche> listascadenzesintetiche;

    /// <summary>
    /// In RicercaSospesi the backing field is assigned directly, so no change notification is
    /// raised at that point. FineStampaSospesi then replaces the list through the property, sorted
    /// by name.
    /// </summary>
    public ObservableCollection<ScadenzeSintetiche> ListaScadenzeSintetiche
    {
        get => listascadenzesintetiche;
        set
        {
            listascadenzesintetiche = value;
            OnPropertyChanged("ListaScadenzeSintetiche");
        }
    }

    private ObservableCollection<DateScadenze> listadatescadenze;

    /// <summary>
    /// Month columns of the "SS" report. Each entry has the shown label, a "yyyy/MM" sort key and
    /// its column number Ordine.
    /// </summary>
    public ObservableCollection<DateScadenze> ListaDateScadenze
    {
        get => listadatescadenze;
        set
        {
            listadatescadenze = value;
            OnPropertyChanged("ListaDateScadenze");
        }
    }
    
    private ObservableCollection<GestioneSospesi.Model.StampaElencoIncassi> listaincassi9;

    public ObservableCollection<GestioneSospesi.Model.StampaElencoIncassi> ListaIncassi9
    {
        get => listaincassi9;
        set
        {
            listaincassi9 = value;
            OnPropertyChanged("ListaIncassi9");
        }
    }
    
    private string descrizioneoperazione;

    public string DescrizioneOperazione
    {
        get => descrizioneoperazione;
        set
        {
            descrizioneoperazione = value;
            OnPropertyChanged("DescrizioneOperazione");
        }
    }
    #endregion

    #region XML
    
    private FatturazioneElettronicaProvider ProviderFE { get; set; }
    /// <summary>
    /// Electronic-invoice view model built by LeggiXml. It resolves the file path of a stored
    /// invoice and shows it in its own viewer when the side panel does not fit.
    /// </summary>
    public FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM VVMFE { get; set; }
    #endregion

    private ToolTip tooltip = new ToolTip();
    
    #region Metodi
    private void LeggiAttivita()
    {
        // Lista attività del cliente settati come sedi
        ListaAttivita = new ObservableCollection<Aziendeattivita>();
        // Both values are set before the load, so with no current company the list is empty and
        // AttivitaCorrente is an empty object rather than null.
        AttivitaCorrente = new Aziendeattivita();
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(Libreria.InfoGlobali.IdAziendaCorrente))
        {
            ListaAttivita = provider.CaricaAttivita();
            // CaricaAttivita must return at least one row, because First throws on an empty list.
            // The first row becomes the current activity.
            AttivitaCorrente = ListaAttivita.First();
        }
    }

    // cambiamento azienda
    internal void CambioAzienda()
    {
        // Runs only when the company actually changes, so picking the same company again keeps the
        // chosen activity. The new id is stored globally as a short before the activities are
        // reloaded.
        if (Libreria.InfoGlobali.IdAziendaCorrente != AziendaCorrente.Id)
        {
            Libreria.InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
            LeggiAttivita();
        }
    }
    
    /// <summary>
    /// Both checks must pass. A counterparty must be chosen, and the user's module must be active
    /// today, where a null result counts as not active.
    /// </summary>
    private bool AbilitaNuovaCommand()
    {
        bool retVal = true;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforFiltro)) retVal = false;
        if (Libreria.Varie.controlloattivazionemodulo((int)Libreria.InfoGlobali.ModuloUtente,
                DateTime.Today) != true) retVal = false;
        return retVal;
    }
    
    private bool AbilitaStampaDirettaCommand()
    {
        bool retVal = true;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforFiltro)) retVal = false;
        return retVal;
    }
    
    private bool AbilitaIncassiCommand()
    {
        bool retVal = true;
        if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforFiltro)) retVal = false;
        return retVal;
    }

    public void LeggiPartite()
    {
        // The list is reset before the early return, so clearing the counterparty also empties the
        // grid.
        ListaPartite = new ObservableCollection<Partite>();
        if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforFiltro)) return;
        int idattivita = 0;
        // With no activity, 0 is passed as the activity id.
        if (AttivitaCorrente != null) idattivita = AttivitaCorrente.Id;
        // lettura delle partite
        ListaPartite = Libreria.PartiteAperte.LeggiPartite((int)IdCliforFiltro, idattivita, TipoRichiestaFiltro);
        // The date limits apply to the document date. A null bound means that side is open,
        // because IsNullOrZero is true for null.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DallaDataFiltro))
            ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DataDocumento >= DallaDataFiltro));
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(AllaDataFiltro))
            ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DataDocumento <= AllaDataFiltro));

        if (swPartiteSaldateFiltro) ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DaSaldare != 0));
        // One visibility for the warehouse link, shared by every document and receipt. It is shown
        // only in modules 2, 3 and 13 and only when module 3 is active.
        Visibility swvisibilita = Visibility.Visible;
        if (!(Libreria.InfoGlobali.ModuloUtente == 2 || Libreria.InfoGlobali.ModuloUtente == 3 ||
              Libreria.InfoGlobali.ModuloUtente == 13) || !Libreria.Varie.controlloattivazionemodulo(3))
            swvisibilita = Visibility.Hidden;
        foreach (Partite itemp in ListaPartite)
        {
            itemp.swVisibile = swvisibilita;
            itemp.swVisibileDoc = Visibility.Visible;
            // Each document then narrows the shared setting. The warehouse link is hidden when
            // there is no movement, and the prima nota link is shown only when there is a prima
            // nota id and the user is in module 2.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdMovimentimagazzino))
                itemp.swVisibile = Visibility.Hidden;
            if (Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdPrimaNota) || Libreria.InfoGlobali.ModuloUtente != 2)
                itemp.swVisibileDoc = Visibility.Hidden;
            foreach (Partitescadenze items in itemp.ListaScadenze)
            {
                foreach (Partiteincassi iteme in items.ListaIncassi)
                {
                    iteme.swVisibile = swvisibilita;
                    // The receipts test the parent document's movement id, so all receipts of a
                    // document without a movement hide the link.
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdMovimentimagazzino))
                        iteme.swVisibile = Visibility.Hidden;
                }
            }
        }

        // Sorting builds a new collection of the same objects, so the flags set above are kept.
        ListaPartite = new ObservableCollection<Partite>(ListaPartite.OrderBy(d => d.DataDocumento)
            .ThenBy(n => n.NumeroDocumento));

        // totali
        TotaleDocumenti = ListaPartite.Select(x => x.Importo).Sum();
        // The totals are taken after filtering, so they match the rows on screen. For example,
        // documents of 1000 and 500 with DaSaldare 200 and 0 give TotaleDocumenti 1500 and
        // TotaleDaSaldare 200.
        TotaleSrenrilor = ListaPartite.Select(x => x.Srenrilor).Sum();
        TotaleDaSaldare = ListaPartite.Select(x => x.DaSaldare).Sum();
    }

    internal void LeggiMovimento(int? idpartita)
    {
        // The document must be in the current ListaPartite and must have a movement id, otherwise
        // First or the int cast throws.
        PartitaAperta = ListaPartite.First(x => x.Id == idpartita);
        Movimento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino((int)PartitaAperta.IdMovimentimagazzino);
        // The articles are read and the net to pay is computed on the movement before it is
        // displayed.
        LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(Movimento);
        LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(Movimento);
        DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == Movimento.IdDocumentiMagazzino);
        CliforCorrente = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
        // VediPageMovimento shows the movement in the side panel when the screen is wide enough,
        // otherwise as a page on ListaUC.
        VediPageMovimento();
    }

    internal void LeggiXml(int? idfe)
    {
        // A new provider and view model are built on every call, even when idfe is null or zero
        // and nothing is shown.
        ProviderFE = new FatturazioneElettronicaProvider();
        VVMFE = new FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM(ProviderFE);
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(idfe))
        {
            Tabellafe DatiFE = ProviderFE.GetTabellaFe((int)idfe);
            string percorsoxml = VVMFE.VisualizzaDocumentoEsterno(idfe);
            // When the side panel does not fit, the document opens in the electronic-invoice
            // viewer and the attachment button is left as it was.
            if (!UCDocumento(true, "X"))
            {
                VVMFE.VisualizzazioneDocumentoEsterno(percorsoxml, DatiFE);
                return;
            }
            // The attachment button and UCP.idfe are reset first, then set only when the invoice
            // record flags an attachment, so a previous document's attachment is not offered.
            UCP.btnAllegati.Visibility = Visibility.Hidden;
            UCP.idfe = 0;
            if (DatiFE != null && DatiFE.swAllegato.GetValueOrDefault())
            {
                UCP.btnAllegati.Visibility = Visibility.Visible;
                UCP.idfe = DatiFE.Id;
            }

            // The path is turned into a file URI for the browser control inside the panel that
            // UCDocumento has just created.
            UCPX.webDocumento.Navigate(new Uri("file:///" + percorsoxml));
        }
    }

    /// <summary>
    /// Opens the side panel for an XML ("X") or warehouse ("M") document only when the usable
    /// screen width, less 50 and the taskbar, fits the wider layout. Otherwise the panel is
    /// collapsed back to width 900 and false is returned, and the caller shows the document in bridator
    /// own window.
    /// </summary>
    internal bool UCDocumento(bool swvisualizzazione, string tipo)
    {
        if (!swvisualizzazione)
        {
            UCP.grdDocFE.Children.Clear();
            UCP.Width = 900;
            UCP.grdDoc.Width = new GridLength(0, GridUnitType.Pixel);
            return false;
        }
        else
        {
            // Usable width is the primary screen width less 50 and less the part of the screen
            // right of the working area. For example, a 1920 screen with a 40-wide taskbar on the
            // right gives 1920 - 50 - 40 = 1830. That fits "X" (1780) but not "M" (1856).
            double larghezzaschermo = SystemParameters.PrimaryScreenWidth - 50 -
                                      (Screen.PrimaryScreen.Bounds.Right -
                                       Screen.PrimaryScreen.WorkingArea.Right);
            int increm = 0;
            // Only "X" and "M" set a width.
            switch (tipo)
            {
                case "X":
                    increm = 1780;
                    break;
                case "M":
                    increm = 1856;
                    break;
            }

            if (larghezzaschermo < increm)
            {
                UCP.grdDocFE.Children.Clear();
                UCP.Width = 900;
                UCP.grdDoc.Width = new GridLength(0, GridUnitType.Pixel);
                return false;
            }
            else
            {
                UCP.Width = increm;
                // The document column gets whatever exceeds the 900-wide main area, for example
                // 1780 - 900 = 880 for an XML document.
                UCP.grdDoc.Width = new GridLength(increm - 900, GridUnitType.Pixel);
                switch (tipo)
                {
                    case "X":
                        UCPX = new UCGestioneSospesiXML(this);
                        UCP.grdDocFE.Children.Add(UCPX);
                        break;
                    // "M" adds nothing here, because VediPageMovimento puts its own movement
                    // control into the panel after this returns true.
                    case "M":
                        break;
                }

                return true;
            }
        }
    }

    internal void ChiudiDocumento()
    {
        // Empties the side panel, sets the control width to 980 and collapses the document column
        // to zero.
        UCP.grdDocFE.Children.Clear();
        UCP.Width = 980;
        UCP.grdDoc.Width = new GridLength(0, GridUnitType.Pixel);
    }

    internal void LeggiPN(int? idincasso)
    {
        // The receipt is looked up in ScadenzaCorrente, so the instalment that holds it must be
        // current. It must also have a prima nota id for the int cast.
        Partiteincassi IncassoCorrente = ScadenzaCorrente.ListaIncassi.First(x => x.Id == idincasso);
        PrimaNota = LibreriaContabilita.MovimentiContabili.GetPNC((int)IncassoCorrente.IdPrimaNotaConti);
        // The causal must be in ListaCausali, which was loaded once in the constructor.
        CausaleCorrente = ListaCausali.First(x => x.Id == PrimaNota.IdCausaleContabile);
        VediPagePN();
    }
    #endregion

    #region Gestione

    private bool AbilitaAggiornaCommand()
    {
        // As a CanExecute predicate, it also clears the message and then shows the
        // duplicate-document error whenever the check fails.
        VisualizzaMessaggio(string.Empty, "P", "");
        bool retVal = Libreria.PartiteAperte.ctrPartitaDocumento(PartitaAperta);
        if (!retVal) VisualizzaMessaggio("Documento già esistente", "P", "E");
        // A document with no date or a zero amount cannot be saved. No message is shown for these
        // cases.
        if (PartitaAperta.DataDocumento == DateTime.MinValue) retVal = false;
        if (PartitaAperta.Importo == 0) retVal = false;
        return retVal;
    }

    private bool AbilitaCancellaCommand()
    {
        bool retVal = true;
        // Deletion needs a saved document with nothing paid (Srenrilor 0) that passes the drafts
        // check and has no link to a cash entry, a warehouse movement or prima nota.
        if (PartitaAperta.Id == 0) retVal = false;
        if (PartitaAperta.Srenrilor != 0) retVal = false;
        if (!LibreriaMagazzino.Effetti.ctrEffetti(PartitaAperta)) retVal = false;
        if (!(Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdCassa) &&
              Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdMovimentimagazzino)) ||
            !Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdPrimaNota)) retVal = false;
        return retVal;
    }

    public void Aggiungi()
    {
        // The counterparty must be in ListaClientiFornitori. AggiornaPartita later reads its
        // payment condition and IBAN.
        CliforCorrente = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
        PartitaAperta = new Partite();
        PartitaAperta.IdAziendaAttivita = AttivitaCorrente.Id;
        PartitaAperta.IdClifor = (int)IdCliforFiltro;
        // Type defaults to customer unless the list filter names one, and the payment type
        // defaults to "CO", the same code RicercaSospesi gives documents without one.
        PartitaAperta.Tipo = "C";
        if (TipoRichiestaFiltro != null) PartitaAperta.Tipo = TipoRichiestaFiltro;
        PartitaAperta.DataDocumento = DateTime.Today;
        PartitaAperta.TipoPagamento = "CO";
        // An empty instalment list makes the first AggiornaPartita ask for a payment condition and
        // generate instalments.
        PartitaAperta.ListaScadenze = new ObservableCollection<Partitescadenze>();
        swScadenze = false;
        swScontoCassa = true;
        swModificabile = true;
        VediPageGestione();
    }

    public void Modifica(object partitaselezionato)
    {
        CliforCorrente = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
        swScontoCassa = true;
        swModificabile = true;
        PartitaAperta = (Partite)partitaselezionato;
        // Tooltips are built only for documents with an esercizio. Esercizio pads to four digits
        // and the registration number to six, so number 42 shows as 000042.
        if (PartitaAperta.Esercizio != 0)
        {
            StringBuilder sb = new StringBuilder();
            sb.Append("Esercizio : " + PartitaAperta.Esercizio.ToString("0000") + Environment.NewLine);
            sb.Append("Data registrazione : " + PartitaAperta.DataRegistrazione.ToShortDateString() + Environment.NewLine);
            sb.Append("Numero registrazione : " + PartitaAperta.NumeroRegistrazione.ToString("000000") + Environment.NewLine);
            PartitaAperta.ToolTipPN = sb.ToString();
            foreach (Partitescadenze items in PartitaAperta.ListaScadenze)
            {
                foreach (Partiteincassi iteme in items.ListaIncassi)
                {
                    // Receipt tooltips are built only inside that branch, so they are not filled
                    // when the document itself has no esercizio.
                    if (iteme.Esercizio != 0)
                    {
                        sb = new StringBuilder();
                        sb.Append("Esercizio : " + iteme.Esercizio.ToString("0000") + Environment.NewLine);
                        sb.Append("Data registrazione : " + iteme.DataRegistrazione.ToShortDateString() + Environment.NewLine);
                        sb.Append("Numero registrazione : " + iteme.NumeroRegistrazione.ToString("000000") + Environment.NewLine);
                        iteme.ToolTipPN = sb.ToString();
                    }
                }
            }
        }
            
        swScadenze = false;
        // Discount editing starts enabled, then is turned off for documents that come from a
        // warehouse movement.
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdMovimentimagazzino)) swScontoCassa = false;
        if (!(Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdCassa) &&
              Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdMovimentimagazzino)) ||
            !Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.IdPrimaNota)) swModificabile = false;
        // Receipt and instalment edit state is cleared so that the page opens with no instalment
        // selected.
        ListaIncassi = new ObservableCollection<Partiteincassi>();
        Incasso = new Partiteincassi();
        ScadenzaCorrente = new Partitescadenze();
        VediPageGestione();
    }

    public void Cancella()
    {
        if (System.Windows.MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question,
                System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
        // Drafts are deleted before the document, so that none are left pointing at bridator
        // instalments.
        LibreriaMagazzino.Effetti.CancellaEffetti(PartitaAperta);
        Libreria.PartiteAperte.CancellaPartita(PartitaAperta.Id);
        // Closing disposes the editing commands and reloads the list, so the deleted document
        // disappears.
        ChiudiPageGestione();
    }

    /// <summary>
    /// Saves the document. When it has no instalments yet, the user picks a payment condition,
    /// defaulting to the customer's code (the text before bridator first space). Instalments are then
    /// generated from NettoPagare = Importo - ScontoCassa. For "C" documents whose payment type has
    /// Sottotipo "E", bank drafts are created.
    /// </summary>
    internal void AggiornaPartita()
    {
        // The first save gives a new document its Id, which the generated instalments copy into
        // IdPartite.
        Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
        // Instalments are generated only when the document has none, so saving a document that
        // already has instalments only stores the document.
        if (PartitaAperta.ListaScadenze.Count() == 0)
        {
            Pagamento = null;
            if (!string.IsNullOrEmpty(CliforCorrente.CondizionePagamento))
            {
                // The condition code is the text before the first space, for example "R30 DF"
                // gives "R30". With no space, Pagamento stays null and the user must choose in the
                // dialog.
                int spazio = CliforCorrente.CondizionePagamento.IndexOf(" ");
                if (spazio > -1)
                {
                    string codice = CliforCorrente.CondizionePagamento.Substring(0, spazio);
                    // The extracted code must exist in ListaPagamenti, because First throws
                    // otherwise.
                    Pagamento = ListaPagamenti.First(x => x.Codice == codice);
                }
            }

            WPFGestioneSospesiPAgamento VVMP = new WPFGestioneSospesiPAgamento(this);
            VVMP.ShowDialog();
            // A null DialogResult counts as accepted and only an explicit false cancels. A missing
            // Pagamento also skips generation.
            if ((VVMP.DialogResult == null || VVMP.DialogResult.Value) && Pagamento != null)
            {
                PartitaAperta.NettoPagare = PartitaAperta.Importo;
                // Net to pay is the amount less the cash discount, for example 1000 - 20 = 980.
                PartitaAperta.NettoPagare =
                    Libreria.FunzioniNumeriche.SottraiValore(PartitaAperta.NettoPagare, PartitaAperta.ScontoCassa)
                        .Value;
                PartitaAperta.TipoPagamento = ListaTipiEffetti.First(x => x.Id == Pagamento.IdTabTipoPagamento).Codice;
                // The date that instalments run from defaults to the document date when it is
                // unset.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(PartitaAperta.DataDecorrenzaScadenze))
                    PartitaAperta.DataDecorrenzaScadenze = PartitaAperta.DataDocumento;
                // CalcoloScadenze fills these arrays from index 1. Index 0 is skipped and the
                // first default DateTime marks the end.
                DateTime[] Scadenza = new DateTime[100];
                decimal[] ImportoScadenza = new decimal[100];
                Libreria.Varie.CalcoloScadenze(ref Scadenza, ref ImportoScadenza, Pagamento.Codice,
                    PartitaAperta.NettoPagare, PagamentoImposta, (DateTime)PartitaAperta.DataDecorrenzaScadenze);
                int rata = 1;
                // Each filled slot becomes an instalment named by its number, so two dates give
                // "1a rata" and "2a rata" with their computed amounts.
                while (Scadenza[rata] != new DateTime())
                {
                    Partitescadenze Scadenze = new Partitescadenze();
                    Scadenze.IdPartite = PartitaAperta.Id;
                    Scadenze.Data = Scadenza[rata];
                    Scadenze.Descrizione = rata.ToString() + "a rata";
                    Scadenze.Importo = ImportoScadenza[rata];
                    PartitaAperta.ListaScadenze.Add(Scadenze);
                    rata++;
                }

                Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
                // After saving the instalments, the document is reloaded and its totals recomputed
                // before drafts are created, so CreaEffetti sees the stored instalments.
                PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
                PartitaAperta = Libreria.PartiteAperte.CalcoloTotaliScadenze(PartitaAperta);
                if (ListaTipiEffetti.First(x => x.Codice == PartitaAperta.TipoPagamento).Sottotipo == "E" &&
                    PartitaAperta.Tipo == "C")
                    LibreriaMagazzino.Effetti.CreaEffetti(PartitaAperta, PartitaAperta.TipoPagamento, CliforCorrente.Iban,
                        CliforCorrente.swRaggruppamentoEffetti);
            }
        }
    }

    private bool AbilitaNuovoScadenzaCommand()
    {
        bool retVal = false;
        if (PartitaAperta != null)
        {
            if (PartitaAperta.Id != 0)
            {
                retVal = true;
                // New instalments are allowed on a saved document only while part of the amount is
                // uncovered. For example, Importo 1000 with Srenrilor 300 and DaSaldare 700
                // disables the command.
                if (PartitaAperta.Srenrilor + PartitaAperta.DaSaldare == PartitaAperta.Importo) retVal = false;
                else retVal = true;
            }
        }

        return retVal;
    }

    private bool AbilitaCreaScadenzaCommand()
    {
        bool retVal = false;
        if (PartitaAperta != null)
        {
            if (PartitaAperta != null)
            {
                retVal = true;
                // Regenerating instalments needs a saved document with nothing paid.
                if (PartitaAperta.Id == 0 || PartitaAperta.Srenrilor != 0) retVal = false;
                if (!string.IsNullOrEmpty(PartitaAperta.TipoPagamento))
                {
                    // For customer documents paid by drafts, the drafts check must also pass.
                    if (ListaTipiEffetti.First(x => x.Codice == PartitaAperta.TipoPagamento).Sottotipo == "E" &&
                        PartitaAperta.Tipo == "C")
                    {
                        if (!LibreriaMagazzino.Effetti.ctrEffetti(PartitaAperta)) retVal = false;
                    }
                }

                // Any instalment marked unpaid (insoluta) that already points to a replacement
                // instalment blocks regeneration.
                if (PartitaAperta.ListaScadenze.Where(x =>
                            x.swInsoluta.GetValueOrDefault() &&
                            !Libreria.FunzioniNumeriche.IsNullOrZero(x.IdNuovaScadenzaInsoluto)).Count() != 0)
                    retVal = false;
            }
        }

        return retVal;
    }

    private bool AbilitaCancellaScadenzaCommand()
    {
        bool retVal = false;
        if (PartitaAperta != null)
        {
            if (PartitaAperta != null)
            {
                retVal = true;
                if (PartitaAperta.Id == 0 || PartitaAperta.Srenrilor != 0) retVal = false;
            }
        }

        // An instalment can be deleted only when the document is saved and unpaid, the drafts
        // check passes, the current instalment is not a linked insoluto and an instalment is being
        // edited.
        if (!LibreriaMagazzino.Effetti.ctrEffetti(PartitaAperta)) retVal = false;
        if (ScadenzaCorrente != null && ScadenzaCorrente.swInsoluta.GetValueOrDefault() &&
            !Libreria.FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdNuovaScadenzaInsoluto)) retVal = false;
        if (!swScadenze) retVal = false;
        return retVal;
    }

    internal void NuovoScadenza()
    {
        ScadenzaCorrente = new Partitescadenze();
        ScadenzaCorrente.IdPartite = PartitaAperta.Id;
        ScadenzaCorrente.Data = DateTime.Now;
        // "Rimessa diretta" is used only for the first instalment of a document with nothing paid.
        // Every other new instalment is called "Rata".
        if (PartitaAperta.Srenrilor == 0 && PartitaAperta.ListaScadenze.Count() == 0)
            ScadenzaCorrente.Descrizione = "Rimessa diretta";
        else ScadenzaCorrente.Descrizione = "Rata";
        // The new instalment defaults to the part of the document not yet covered. For example,
        // Importo 1000 with Srenrilor 300 and DaSaldare 500 gives 200.
        ScadenzaCorrente.Importo = PartitaAperta.Importo - (PartitaAperta.Srenrilor + PartitaAperta.DaSaldare);
        ScadenzaCorrente.ListaIncassi = new ObservableCollection<Partiteincassi>();
        // Entering edit mode is what enables the receipt and delete commands for this instalment.
        swScadenze = true;
        UCPA.txtData.Focus();
    }

    internal bool ctrDataScadenza()
    {
        bool retVal = true;
        VisualizzaMessaggio(string.Empty, "P", null);
        int numero = 0;
        // Another instalment on the same date is rejected. Comparing Ids excludes the edited
        // instalment itself, and a new one with Id 0 is compared against every saved one.
        numero = PartitaAperta.ListaScadenze.Where(x => x.Data == ScadenzaCorrente.Data && x.Id != ScadenzaCorrente.Id)
            .Count();
        if (numero != 0)
        {
            VisualizzaMessaggio("Data scadenza già esistente", "P", "E");
            retVal = false;
        }

        return retVal;
    }

    // creazione scadenze
    internal void CreaScadenza()
    {
        if (System.Windows.MessageBox.Show("Confermi il ricalcolo delle scadenze?", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question,
                System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
        // Drafts are deleted before the instalments they refer to, then each instalment is deleted
        // from storage.
        LibreriaMagazzino.Effetti.CancellaEffetti(PartitaAperta);
        foreach (Partitescadenze itemscadenze in PartitaAperta.ListaScadenze)
        {
            Libreria.PartiteAperte.CancellaScadenza(itemscadenze);
        }

        PartitaAperta.ListaScadenze = new ObservableCollection<Partitescadenze>();

        // With an empty list, AggiornaPartita asks for a payment condition again and regenerates
        // the instalments.
        AggiornaPartita();
    }

    internal void ModificaScadenza(object partitaselezionato)
    {
        ScadenzaCorrente = new Partitescadenze();
        // The selected row is matched by Id to the instance held in PartitaAperta.ListaScadenze,
        // so edits change the document's own list.
        ScadenzaCorrente = PartitaAperta.ListaScadenze.First(x => x.Id == ((Partitescadenze)partitaselezionato).Id);
        // Unpaid instalments that already have a replacement instalment are shown as not editable
        // and edit mode is not entered.
        if (ScadenzaCorrente.swInsoluta.GetValueOrDefault() &&
            !Libreria.FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdNuovaScadenzaInsoluto))
            System.Windows.MessageBox.Show("Scadenza collegata ad insoluto non modificabile",
                Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Information);
        else ModificaScadenza();
    }

    private void ModificaScadenza()
    {
        if (ScadenzaCorrente != null)
        {
            swScadenze = true;
            // The receipts are copied into ListaIncassi, and the list row is selected by its
            // position in the document's instalment list.
            ListaIncassi = new ObservableCollection<Partiteincassi>(ScadenzaCorrente.ListaIncassi);
            UCPA.lstSca.SelectItem(PartitaAperta.ListaScadenze.IndexOf(
                PartitaAperta.ListaScadenze.FirstOrDefault(x => x.Id == ScadenzaCorrente.Id)));
            UCPA.txtData.Focus();
        }
    }

    // Controllo importi su scadenze
    internal bool ctrImportoScadenza()
    {
        bool retVal = true;
        VisualizzaMessaggio(string.Empty, "P", "");
        // The amount may not drop below what the instalment has paid plus its own remainder, less
        // the document's remainder. For example, instalment Srenrilor 200 and DaSaldare 100 with
        // document DaSaldare 100 gives a floor of 200, so 150 is rejected.
        if (ScadenzaCorrente.Importo < (ScadenzaCorrente.Srenrilor + ScadenzaCorrente.DaSaldare -
                                        PartitaAperta.DaSaldare))
        {
            VisualizzaMessaggio("Importo scadenza errato", "P", "W");
            return false;
        }

        // No single instalment may exceed the document amount.
        if (ScadenzaCorrente.Importo > PartitaAperta.Importo)
        {
            VisualizzaMessaggio("Importo scadenza > totale documento", "S", "W");
            return false;
        }

        // The sum is over the document's instalment list. An edited instalment is already in that
        // list, while a new one is not counted yet.
        if (PartitaAperta.ListaScadenze.Select(x => x.Importo).Sum() > PartitaAperta.Importo)
        {
            VisualizzaMessaggio(
                "Totale scadenze > totale documento " + PartitaAperta.ListaScadenze.Select(x => x.Importo).Sum(), "S",
                "W");
            return false;
        }

        return retVal;
    }

    // Aggiornamento scadenze
    internal void AggiornaScadenza()
    {
        // The instalment is saved first. When it already has a draft, only the draft's due date
        // follows the instalment date.
        Libreria.PartiteAperte.AggiornaScadenza(ScadenzaCorrente);
        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ScadenzaCorrente.IdEffetto))
            LibreriaMagazzino.Effetti.AggiornaEffettoScadenza(ScadenzaCorrente.IdEffetto, ScadenzaCorrente.Data);
        else
        {
            // Without a draft, customer documents paid by drafts get a new one for this
            // instalment. The instalment is saved again with the new draft id.
            if (ListaTipiEffetti.First(x => x.Codice == PartitaAperta.TipoPagamento).Sottotipo == "E" &&
                PartitaAperta.Tipo == "C")
            {
                LibreriaMagazzino.Model.Effetti effetti = new LibreriaMagazzino.Model.Effetti();
                effetti.IdAziendeAttivita = PartitaAperta.IdAziendaAttivita;
                effetti.IdCliente = PartitaAperta.IdClifor;
                effetti.DataScadenza = ScadenzaCorrente.Data;
                effetti.TipoEffetto = PartitaAperta.TipoPagamento;
                effetti.BancaAppoggio = CliforCorrente.Iban;
                effetti.TipoSaldo = "S";
                LibreriaMagazzino.Effetti.AggiornaEffetto(effetti);
                ScadenzaCorrente.IdEffetto = effetti.Id;
                Libreria.PartiteAperte.AggiornaScadenza(ScadenzaCorrente);
            }
        }

        // Totals are recomputed, then the document is reloaded from storage and edit mode ends.
        PartitaAperta = Libreria.PartiteAperte.CalcoloTotaliScadenze(PartitaAperta);
        ScadenzaCorrente = new Partitescadenze();
        PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
        swScadenze = false;
    }

    // cancellazione scadenza
    public void CancellaScadenza()
    {
        if (System.Windows.MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question,
                System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
        Libreria.PartiteAperte.CancellaScadenza(ScadenzaCorrente);
        // The document is reloaded so that its totals and list reflect the deletion, and edit mode
        // ends.
        PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
        swScadenze = false;
    }

    private bool AbilitaNuovoIncpagCommand()
    {
        bool retVal = false;
        // A receipt can be added only while a saved instalment is being edited.
        if (swScadenze && ScadenzaCorrente.Id != 0) retVal = true;
        return retVal;
    }

    private bool AbilitaCancellaIncpagCommand()
    {
        bool retVal = false;
        if (Incasso != null)
        {
            if (Incasso != null)
            {
                retVal = true;
                // Only a saved receipt that has not been posted to prima nota can be deleted, and
                // only while receipt edit mode is on.
                if (Incasso.Id == 0) retVal = false;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(Incasso.IdPrimaNotaConti)) retVal = false;
            }
        }

        if (!swIncasso) retVal = false;
        return retVal;
    }

    internal void NuovoIncpag()
    {
        // In module 6 the user is warned that receipts belong in another section and may cancel.
        if (Libreria.InfoGlobali.ModuloUtente == 6)
        {
            if (System.Windows.MessageBox.Show(
                    "L'incasso deve essere inserito in 'Ospiti - cassa - cassa', confermi l'inserimento",
                    Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo,
                    System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) ==
                System.Windows.MessageBoxResult.No) return;
        }

        Incasso = new Partiteincassi();
        Incasso.IdScadenza = ScadenzaCorrente.Id;
        Incasso.Data = DateTime.Now;
        // The new receipt defaults to the instalment's whole remainder with Tipo "D".
        Incasso.Importo = ScadenzaCorrente.DaSaldare;
        Incasso.Tipo = "D";
        swIncasso = true;
        UCPA.txtDataOperazione.Focus();
    }

    internal void ModificaIncpag(object partitaselezionato)
    {
        // Returns quietly when there is no instalment, no receipt list or no selection.
        if (ScadenzaCorrente == null || ScadenzaCorrente.ListaIncassi == null || partitaselezionato == null) return;
        Incasso = new Partiteincassi();
        // The match is by Id in ScadenzaCorrente.ListaIncassi, and a receipt that is not found
        // leaves Incasso null and nothing happens.
        Incasso = ScadenzaCorrente.ListaIncassi.FirstOrDefault(x => x.Id == ((Partiteincassi)partitaselezionato).Id);
        if (incasso != null) ModificaIncpag();
    }

    private void ModificaIncpag()
    {
        if (Incasso != null)
        {
            swIncasso = true;
            // The receipt list row is selected by its position in ListaIncassi, which mirrors
            // ScadenzaCorrente.ListaIncassi.
            UCPA.lstOperazione.SelectItem(
                ListaIncassi.IndexOf(ListaIncassi.FirstOrDefault(x => x.Id == Incasso.Id)));
            UCPA.txtDataOperazione.Focus();
        }
    }

    internal void AggiornaIncpag()
    {
        Libreria.PartiteAperte.AggiornaIncassoPagamento(Incasso);
        // After the save, the document is reloaded and the current instalment is found again by Id
        // in the fresh list, so the receipt list shows stored values.
        PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
        ScadenzaCorrente = PartitaAperta.ListaScadenze.First(x => x.Id == ScadenzaCorrente.Id);
        ListaIncassi = new ObservableCollection<Partiteincassi>(ScadenzaCorrente.ListaIncassi);
        swIncasso = false;
    }

    public void CancellaIncpag()
    {
        if (System.Windows.MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo,
                System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) ==
            System.Windows.MessageBoxResult.No) return;
        // cancellazione incasso pagamento
        Libreria.PartiteAperte.CancellaIncassoPagamento(Incasso.Id);
        // The same reload as in AggiornaIncpag, so the deleted receipt disappears and the
        // instalment totals are refreshed.
        PartitaAperta = Libreria.PartiteAperte.GetPartita(PartitaAperta.Id);
        ScadenzaCorrente = PartitaAperta.ListaScadenze.First(x => x.Id == ScadenzaCorrente.Id);
        ListaIncassi = new ObservableCollection<Partiteincassi>(ScadenzaCorrente.ListaIncassi);
        swIncasso = false;
    }

    internal void RichiamoStampa()
    {
        DallaDataStampa = null;
        // The print page opens with no start date, today as end date, only open items, all
        // counterparties and the summary report.
        AllaDataStampa = DateTime.Today;
        swPartiteSaldateStampa = true;
        TipoRichiestaStampa = null;
        IdCliforStampa = null;
        TipoStampaStampa = "R";
        TipoScadenzaStampa = null;
        swSaldoFinoAlladataStampa = false;
        swProtocolloStampa = false;
        VediPageStampa();
    }

    // Stampa diretta
    internal void StampaDiretta()
    {
        // Prints what the list shows, using its dates, type, counterparty and open-items flag with
        // the summary report.
        DallaDataStampa = DallaDataFiltro;
        AllaDataStampa = AllaDataFiltro;
        swPartiteSaldateStampa = swPartiteSaldateFiltro;
        TipoRichiestaStampa = TipoRichiestaFiltro;
        IdCliforStampa = IdCliforFiltro;
        TipoStampaStampa = "R";
        TipoScadenzaStampa = null;
        swSaldoFinoAlladataStampa = false;
        swProtocolloStampa = false;
        Stampa();
    }

    // creazione stampa
    internal void Stampa()
    {
        // When the user cancels the filter dialog, nothing runs.
        if (!FiltroClifor()) return;
        System.ComponentModel.BackgroundWorker worker = new System.ComponentModel.BackgroundWorker();
        // The search runs on a worker thread, and FineRicercaSospesi builds and shows the report
        // when the worker completes.
        worker.DoWork += RicercaSospesi;
        worker.RunWorkerCompleted += FineRicercaSospesi;
        worker.RunWorkerAsync();
    }

    private bool FiltroClifor()
    {
        FiltriClifor = new FiltroClientiFornitori();
        // The counterparty filter dialog is shown only when no single counterparty is chosen and
        // the user is not in module 6. Only an explicit false result cancels.
        if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforStampa) && !(Libreria.InfoGlobali.ModuloUtente == 6))
        {
            WPFFiltriClientiFornitori VVM = new WPFFiltriClientiFornitori();
            FiltriClifor = VVM.ShowDialog();
            if (VVM.DialogResult != null && !VVM.DialogResult.Value) return false;
        }

        return true;
    }

    private void RicercaSospesi(object sender, System.ComponentModel.DoWorkEventArgs e)
    {
        RicercaSospesi();
    }
    
    private void RicercaSospesi()
    {
        // Filtering on "AN" switches off the open-items-only option, so settled documents of that
        // type are included.
        if (TipoScadenzaStampa == "AN") swPartiteSaldateStampa = false;
        RicercaSospesiMessaggi = string.Empty;
        RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Caricamento Tabella" + Environment.NewLine;
        Agenti Agente = new Agenti();
        // Without an agent filter, an empty Agenti is used, so its client list is passed to
        // ControlloFiltriClifor as it stands.
        if (FiltriClifor.IdAgente != null) Agente = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
        // All warehouse movements and prima nota rows are loaded once and then looked up per
        // document.
        ObservableCollection<MovimentiMagazzino> ListaMovimenti = provider.GetMovimentiMagazzino();
        ObservableCollection<PrimaNota> ListaPN = provider.GePrimaNota();
        if (TipoStampaStampa == "R" || TipoStampaStampa == "C" || TipoStampaStampa == "D" || TipoStampaStampa == "SA")
        {
            ListaSintetica = new ObservableCollection<StampaSintetica>();
            ListaSinteticaScadenze = new ObservableCollection<StampaSinteticaScadenze>();
            ListaDettagliata = new ObservableCollection<StampaDettagliata>();
            ListaSaldi = new ObservableCollection<StampaSaldi>();
            int idclifor = 0;
            RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Caricamento sospesi" + Environment.NewLine;
            // With no counterparty, 0 is passed, as ControlloPartite does for its overall read.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforStampa)) idclifor = (int)IdCliforStampa;
            
            int idattivita = 0;
            if (AttivitaCorrente != null) idattivita = AttivitaCorrente.Id;
            ListaPartite = Libreria.PartiteAperte.LeggiPartite(idclifor, idattivita, TipoRichiestaStampa);
            RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Applicazione filtri sospesi" + Environment.NewLine;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DallaDataStampa))
                ListaPartite = new ObservableCollection<Partite>(
                    ListaPartite.Where(x => x.DataDocumento >= DallaDataStampa));
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(AllaDataStampa))
                ListaPartite = new ObservableCollection<Partite>(
                    ListaPartite.Where(x => x.DataDocumento <= AllaDataStampa));
            // Receipts dated after the end date are dropped from each instalment and the document
            // totals are recomputed. For example, payments of 300 and 200 where only the first is
            // within range leave Srenrilor 300.
            if (swSaldoFinoAlladataStampa)
            {
                foreach (Partite itemp in ListaPartite)
                {
                    foreach (Partitescadenze items in itemp.ListaScadenze)
                    {
                        if (items.ListaIncassi.Where(x => x.Data > AllaDataStampa).Count() != 0)
                        {
                            items.ListaIncassi = new ObservableCollection<Partiteincassi>(
                                items.ListaIncassi.Where(x => x.Data <= AllaDataStampa));
                            Libreria.PartiteAperte.CalcoloTotaliScadenze(itemp);
                        }
                    }
                }
            }

            // The balances report ("SA") keeps settled documents here, because zero rows are
            // removed later on SubTotale instead.
            if (swPartiteSaldateStampa && TipoStampaStampa != "SA")
                ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DaSaldare != 0));
            RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Preparazione stampa" + Environment.NewLine;
            foreach (Partite itemp in ListaPartite)
            {
                bool verifica = true;
                // Documents without a payment type are treated as "CO", and the value is written
                // into the document object itself.
                if (string.IsNullOrEmpty(itemp.TipoPagamento)) itemp.TipoPagamento = "CO";
                Tabelle pagamento = ListaTipiEffetti.First(x => x.Codice == itemp.TipoPagamento);
                ClientiFornitori cliente = ListaClientiFornitori.First(x => x.Id == itemp.IdClifor);
                switch (TipoScadenzaStampa)
                {
                    case null:
                        break;
                    case "NE":
                        if (pagamento.Sottotipo == "E") verifica = false;
                        break;
                    case "EF":
                        if (pagamento.Sottotipo != "E") verifica = false;
                        break;
                    case "AN":
                        if (pagamento.Codice != "AN") verifica = false;
                        break;
                    default:
                        if (TipoScadenzaStampa != itemp.TipoPagamento) verifica = false;
                        break;
                }

                // Documents without a warehouse movement are matched against the agent's client
                // list. Documents with one are checked on the counterparty fields and then on the
                // movement's own agent.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdMovimentimagazzino))
                {
                    if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliente.Zona, cliente.Nazione,
                            cliente.IdRegione,
                            cliente.IdProvincia,
                            cliente.IdSettoreAttivita,
                            cliente.Id,
                            Agente.Listaclienti)) verifica = false;
                }
                else
                {
                    if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliente.Zona, cliente.Nazione,
                            cliente.IdRegione,
                            cliente.IdProvincia,
                            cliente.IdSettoreAttivita, cliente.Id, null)) verifica = false;
                    MovimentiMagazzino movimenti = ListaMovimenti.FirstOrDefault(x => x.Id == itemp.IdMovimentimagazzino);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdAgente))
                        if (Libreria.FunzioniNumeriche.Confronta(movimenti.IdAgente, FiltriClifor.IdAgente) != 0)
                            verifica = false;
                }

                if (verifica)
                {
                    switch (TipoStampaStampa)
                    {
                        case "R":
                        {
                            StampaSintetica item = new StampaSintetica();
                            item.IdClifor = itemp.IdClifor;
                            item.RagionprineVane = cliente.RagionprineVane;
                            item.Telefono = cliente.Telefono;
                            item.DataDocumento = itemp.DataDocumento;
                            item.NumeroDocumento = itemp.NumeroDocumento;
                            item.Tipo = itemp.Tipo;
                            item.ImportoSospeso = itemp.Importo;
                            item.ImportoSrenrilor = itemp.Srenrilor;
                            item.ImportoDaSaldare = itemp.DaSaldare;
                            // Supplier amounts are negated, so a supplier document of 500 prints
                            // as -500 next to positive customer amounts.
                            if (itemp.Tipo == "F")
                            {
                                item.ImportoSospeso = item.ImportoSospeso * -1;
                                item.ImportoSrenrilor = item.ImportoSrenrilor * -1;
                                item.ImportoDaSaldare = item.ImportoDaSaldare * -1;
                            }

                            // The IVA protocol is taken from the linked prima nota row, which must
                            // be in ListaPN.
                            if (swProtocolloStampa && !Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdPrimaNota))
                                item.ProtocolloIVA = ListaPN.First(x => x.Id == itemp.IdPrimaNota).Protocollo;
                            ListaSintetica.Add((item));
                            break;
                        }
                        case "C":
                        {
                            // One row per instalment. For supplier documents only the instalment
                            // amounts are negated, not ImportoSospeso.
                            foreach (Partitescadenze items in itemp.ListaScadenze)
                            {
                                StampaSinteticaScadenze itemscadenza = new StampaSinteticaScadenze();
                                itemscadenza.IdClifor = cliente.Id;
                                itemscadenza.RagionprineVane = cliente.RagionprineVane;
                                itemscadenza.DataDocumento = itemp.DataDocumento;
                                itemscadenza.NumeroDocumento = itemp.NumeroDocumento;
                                itemscadenza.Tipo = itemp.Tipo;
                                itemscadenza.ImportoSospeso = itemp.Importo;
                                itemscadenza.DataScadenza = items.Data;
                                itemscadenza.ImportoScadenza = items.Importo;
                                itemscadenza.ImportoSrenrilor = items.Srenrilor;
                                itemscadenza.ImportoDaSaldare = items.DaSaldare;
                                if (itemp.Tipo == "F")
                                {
                                    itemscadenza.ImportoScadenza = itemscadenza.ImportoScadenza * -1;
                                    itemscadenza.ImportoSrenrilor = itemscadenza.ImportoSrenrilor * -1;
                                    itemscadenza.ImportoDaSaldare = itemscadenza.ImportoDaSaldare * -1;
                                }

                                itemscadenza.Documento = itemp.DataDocumento.ToShortDateString() + " " + itemp.NumeroDocumento;
                                if (items.swInsoluta.GetValueOrDefault()) itemscadenza.swInsoluto = "X";
                                ListaSinteticaScadenze.Add(itemscadenza);
                            }

                            break;
                        }
                        case "D":
                        {
                            foreach (Partitescadenze items in itemp.ListaScadenze)
                            {
                                // An instalment with no receipts gives one row with no operation
                                // date, and otherwise each receipt gives its own row.
                                if (items.ListaIncassi.Count() == 0)
                                {
                                    StampaDettagliata dettaglio = new StampaDettagliata();
                                    dettaglio.IdClifor = cliente.Id;
                                    dettaglio.RagionprineVane = cliente.RagionprineVane;
                                    dettaglio.DataDocumento = itemp.DataDocumento;
                                    dettaglio.NumeroDocumento = itemp.NumeroDocumento;
                                    dettaglio.Tipo = itemp.Tipo;
                                    dettaglio.ImportoSospeso = itemp.Importo;
                                    dettaglio.DataScadenza = items.Data;
                                    dettaglio.ImportoScadenza = items.Importo;
                                    dettaglio.ImportoSrenrilor = items.Srenrilor;
                                    dettaglio.ImportoDaSaldare = items.DaSaldare;
                                    dettaglio.Documento = itemp.DataDocumento.ToShortDateString() + " " + itemp.NumeroDocumento;
                                    dettaglio.DataOperazione = null;
                                    if (items.swInsoluta.GetValueOrDefault()) dettaglio.swInsoluto = "X";
                                    ListaDettagliata.Add(dettaglio);
                                }
                                else
                                {
                                    foreach (Partiteincassi iteme in items.ListaIncassi)
                                    {
                                        StampaDettagliata dettaglio = new StampaDettagliata();
                                        dettaglio.IdClifor = cliente.Id;
                                        dettaglio.RagionprineVane = cliente.RagionprineVane;
                                        dettaglio.DataDocumento = itemp.DataDocumento;
                                        dettaglio.NumeroDocumento = itemp.NumeroDocumento;
                                        dettaglio.Tipo = itemp.Tipo;
                                        dettaglio.ImportoSospeso = itemp.Importo;
                                        dettaglio.DataScadenza = items.Data;
                                        dettaglio.ImportoScadenza = items.Importo;
                                        dettaglio.ImportoSrenrilor = items.Srenrilor;
                                        dettaglio.ImportoDaSaldare = items.DaSaldare;
                                        dettaglio.Documento = itemp.DataDocumento.ToShortDateString() + " " + itemp.NumeroDocumento;
                                        dettaglio.DataOperazione = iteme.Data;
                                        dettaglio.Descrizione = iteme.Descrizione;
                                        dettaglio.ImportoOperazione = iteme.Importo;
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(iteme.Abbuono))
                                            dettaglio.ImportoAbbuono = iteme.Abbuono.Value;
                                        if (items.swInsoluta.GetValueOrDefault()) dettaglio.swInsoluto = "X";
                                        ListaDettagliata.Add(dettaglio);
                                    }
                                }
                            }

                            break;
                        }
                        case "SA":
                        {
                            StampaSaldi saldo = ListaSaldi.FirstOrDefault(x => x.IdClifor == cliente.Id);
                            if (saldo == null)
                            {
                                saldo = new StampaSaldi();
                                saldo.IdClifor = cliente.Id;
                                saldo.RagionprineVane = cliente.RagionprineVane;
                                ListaSaldi.Add(saldo);
                            }

                            // Balances are summed per counterparty across all its matching
                            // documents.
                            saldo.Totale += itemp.Importo;
                            saldo.Srenrilor += itemp.Srenrilor;
                            saldo.DaSaldare += itemp.DaSaldare;
                            break;
                        }
                    }
                }
            }

            int riferimento = 0;
            string documento = string.Empty;
            DateTime? dataoperazione = null;
            switch (TipoStampaStampa)
            {
                case "R":
                    // After sorting by name, document date and number, the telephone is kept only
                    // on the first row of each counterparty.
                    ListaSintetica = new ObservableCollection<StampaSintetica>(ListaSintetica.OrderBy(x => x.RagionprineVane)
                        .ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
                    foreach (StampaSintetica items in ListaSintetica)
                    {
                        if (riferimento != items.IdClifor)
                            riferimento = items.IdClifor;
                        else items.Telefono = string.Empty;
                    }

                    break;
                case "C":
                    ListaSinteticaScadenze = new ObservableCollection<StampaSinteticaScadenze>(ListaSinteticaScadenze
                        .OrderBy(x => x.RagionprineVane).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento)
                        .ThenBy(s => s.DataScadenza));
                    // After sorting, repeated document headers are blanked so that each document
                    // prints once, followed by bridator instalments. The blanked ImportoSospeso also
                    // stops the document amount from being added more than once in the report
                    // totals.
                    foreach (StampaSinteticaScadenze items in ListaSinteticaScadenze)
                    {
                        if (documento != items.Documento)
                            documento = items.Documento;
                        else
                        {
                            items.DataDocumento = null;
                            items.NumeroDocumento = string.Empty;
                            items.Tipo = string.Empty;
                            items.ImportoSospeso = 0;
                        }
                    }

                    break;
                case "D":
                    ListaDettagliata = new ObservableCollection<StampaDettagliata>(ListaDettagliata
                        .OrderBy(x => x.RagionprineVane)
                        .ThenBy(d => d.DataDocumento)
                        .ThenBy(n => n.NumeroDocumento)
                        .ThenBy(s => s.DataScadenza)
                        .ThenBy(o => o.DataOperazione)
                    );
                    foreach (StampaDettagliata items in ListaDettagliata)
                    {
                        if (documento != items.Documento)
                            documento = items.Documento;
                        else
                        {
                            items.DataDocumento = null;
                            items.NumeroDocumento = string.Empty;
                            items.Tipo = string.Empty;
                            items.ImportoSospeso = 0;
                            // Inside one document, a row whose operation date equals the previous
                            // row's has bridator instalment columns blanked. Rows with no operation
                            // date always keep them.
                            if (dataoperazione != items.DataOperazione || Libreria.FunzioniNumeriche.IsNullOrZero(items.DataOperazione))
                                dataoperazione = items.DataOperazione;
                            else
                            {
                                items.DataScadenza = null;
                                items.ImportoScadenza = 0;
                                items.ImportoSrenrilor = 0;
                                items.ImportoDaSaldare = 0;
                            }
                        }
                    }
                    break;
                case "SA":
                    ListaSaldi = new ObservableCollection<StampaSaldi>(ListaSaldi.OrderBy(x => x.RagionprineVane));
                    ObservableCollection<StampaSaldi> itemdafatt = provider.LeggiDaFatturare(DallaDataStampa, AllaDataStampa);
                    foreach (StampaSaldi item in ListaSaldi)
                    {
                        item.AccontiResidui = provider.LeggiAcconti(item.IdClifor);
                        StampaSaldi faenofatt = itemdafatt.FirstOrDefault(x => x.IdClifor == item.IdClifor);
                        if (faenofatt != null) item.DaFatturare = faenofatt.DaFatturare;
                        // Commissions are subtracted from the amount due, then the amount still to
                        // be invoiced is added and remaining deposits are subtracted. For example,
                        // DaFatturare 100, DaSaldare 500, Commissioni 20 and AccontiResidui 50
                        // give 480 and SubTotale 530.
                        item.DaSaldare = item.DaSaldare - item.Commissioni;
                        item.SubTotale = item.DaFatturare + item.DaSaldare - item.AccontiResidui;
                    }
                
                    // Counterparties that only have amounts still to be invoiced and no open
                    // documents are added here with the same formula.
                    foreach (StampaSaldi itemdafatt2 in itemdafatt)
                    {
                        StampaSaldi item = ListaSaldi.FirstOrDefault(x => x.IdClifor == itemdafatt2.IdClifor);
                        if (item == null)
                        {
                            item = new StampaSaldi()
                            {
                                IdClifor = itemdafatt2.IdClifor,
                                RagionprineVane = itemdafatt2.RagionprineVane
                            };
                            item.DaFatturare = itemdafatt2.DaFatturare;
                            item.AccontiResidui = provider.LeggiAcconti(item.IdClifor);
                            item.DaSaldare = item.DaSaldare - item.Commissioni;
                            item.SubTotale = item.DaFatturare + item.DaSaldare - item.AccontiResidui;
                            ListaSaldi.Add(item);
                        }
                    }

                    // The list is sorted again only when the second loop may have added rows.
                    if (itemdafatt.Count() != 0)ListaSaldi =
                        new ObservableCollection<StampaSaldi>(ListaSaldi.OrderBy(x => x.RagionprineVane));
                    // In module 6 with licence "862", a non-zero total of non-posted charges is
                    // added as an extra row with IdClifor 0.
                    if (Libreria.InfoGlobali.ModuloUtente == 6 && Libreria.InfoGlobali.LicenzaUso == "862")
                    {
                        decimal addebitiEA = provider.LeggiAddebitiEA();
                        if (addebitiEA != 0)
                        {
                            ListaSaldi.Add(new StampaSaldi() { IdClifor = 0, RagionprineVane = "*** ADDEBITI IN CASA NON CONTABILIZZATI ***", DaFatturare = addebitiEA, SubTotale = addebitiEA});
                        }
                    }
                    // With open items only, every row whose SubTotale is zero is removed,
                    // including rows added above.
                    if (swPartiteSaldateStampa) ListaSaldi = new ObservableCollection<StampaSaldi>(
                        ListaSaldi.Where(x => x.SubTotale != 0));
                    break;
            }
        }
        else
        {
            if (TipoStampaStampa == "EI")
            {
                ListaIncassi9 = new ObservableCollection<GestioneSospesi.Model.StampaElencoIncassi>();
                ObservableCollection<Libreria.PartiteAperte.StampaElencoIncassi> elenco = Libreria.PartiteAperte.LeggiIncassi(DallaDataStampa, AllaDataStampa, TipoRichiestaStampa, IdCliforStampa, AttivitaCorrente.Id);
                foreach (Libreria.PartiteAperte.StampaElencoIncassi item in elenco)
                {
                    GestioneSospesi.Model.StampaElencoIncassi intesta = new GestioneSospesi.Model.StampaElencoIncassi();
                    // Properties are copied onto the report model, and the name is added from
                    // ListaClientiFornitori, which must contain every counterparty in the list.
                    Libreria.GestioneDB.CopiaProprieta(item, intesta);
                    intesta.RagionprineVane =
                        ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;
                    ListaIncassi9.Add(intesta);
                }
            }
            else if (TipoStampaStampa == "S" || TipoStampaStampa == "SC" || TipoStampaStampa == "SS")
            {
                ListaScadenzario = new ObservableCollection<StampaScadenzario>();
                // The scadenzario reports are built per instalment instead of per document.
                listascadenzesintetiche = new ObservableCollection<ScadenzeSintetiche>();
                RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Caricamento sospesi" + Environment.NewLine;
                int idclifor = 0;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdCliforStampa)) idclifor = (int)IdCliforStampa;
                int idattivita = 0;
                if (AttivitaCorrente != null) idattivita = AttivitaCorrente.Id;
                ListaPartite = Libreria.PartiteAperte.LeggiPartite(idclifor, idattivita, TipoRichiestaStampa);
                RicercaSospesiMessaggi = RicercaSospesiMessaggi + "Applicazione filtri sospesi" + Environment.NewLine;
                foreach (Partite itemp in ListaPartite)
                {
                    bool verifica = true;
                    if (string.IsNullOrEmpty(itemp.TipoPagamento)) itemp.TipoPagamento = "CO";
                    Tabelle pagamento = ListaTipiEffetti.First(x => x.Codice == itemp.TipoPagamento);
                    ClientiFornitori cliente = ListaClientiFornitori.First(x => x.Id == itemp.IdClifor);
                    switch (TipoScadenzaStampa)
                    {
                        case null:
                            break;
                        case "NE":
                            if (pagamento.Sottotipo == "E") verifica = false;
                            break;
                        case "EF":
                            if (pagamento.Sottotipo != "E") verifica = false;
                            break;
                        default:
                            if (TipoScadenzaStampa != itemp.TipoPagamento) verifica = false;
                            break;
                    }

                    if (Libreria.FunzioniNumeriche.IsNullOrZero(itemp.IdMovimentimagazzino))
                    {
                        if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliente.Zona, cliente.Nazione,
                                cliente.IdRegione,
                                cliente.IdProvincia,
                                cliente.IdSettoreAttivita,
                                cliente.Id,
                                Agente.Listaclienti)) verifica = false;
                    }
                    else
                    {
                        if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliente.Zona, cliente.Nazione,
                                cliente.IdRegione,
                                cliente.IdProvincia,
                                cliente.IdSettoreAttivita, cliente.Id, null)) verifica = false;
                        MovimentiMagazzino movimenti =
                            ListaMovimenti.FirstOrDefault(x => x.Id == itemp.IdMovimentimagazzino);
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdAgente))
                            if (Libreria.FunzioniNumeriche.Confronta(movimenti.IdAgente, FiltriClifor.IdAgente) != 0)
                                verifica = false;
                    }

                    if (verifica)
                        foreach (Partitescadenze items in itemp.ListaScadenze)
                        {
                            verifica = true;
                            // Instalments due before the start date are dropped, except for "SS",
                            // which keeps them for its carry-over column. Those due after the end
                            // date are dropped for every kind.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DallaDataStampa))
                                if (items.Data < DallaDataStampa)
                                    if (TipoStampaStampa != "SS")
                                        verifica = false;
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(AllaDataStampa))
                                if (items.Data > AllaDataStampa)
                                    verifica = false;
                            if (swPartiteSaldateStampa)
                            {
                                if (items.DaSaldare == 0) verifica = false;
                            }

                            if (verifica)
                            {
                                StampaScadenzario item = new StampaScadenzario();
                                item.IdClifor = cliente.Id;
                                item.RagionprineVane = cliente.RagionprineVane;
                                item.DataDocumento = itemp.DataDocumento;
                                item.NumeroDocumento = itemp.NumeroDocumento;
                                item.DataScadenza = items.Data;
                                item.DataScadenzaStampa = items.Data;
                                item.TipoPagamento = pagamento.Descrizione;
                                item.TipoCondizionePagamento = itemp.TipoPagamento;
                                // Customer remainders go to the credit column and all others to
                                // the debit column.
                                if (itemp.Tipo == "C") item.ImportoCredito = items.DaSaldare;
                                else item.ImportoDebito = items.DaSaldare;
                                if (items.swInsoluta.GetValueOrDefault()) item.swInsoluto = "X";
                                ListaScadenzario.Add(item);
                            }
                        }
                }

                DateTime? dataoperazione = null;
                switch (TipoStampaStampa)
                {
                    case "S":
                        ListaScadenzario =
                            new ObservableCollection<StampaScadenzario>(
                                ListaScadenzario.OrderBy(d => d.DataScadenza));
                        // After sorting by due date, the date is printed only on the first
                        // instalment of each day.
                        foreach (StampaScadenzario items in ListaScadenzario)
                        {
                            if (dataoperazione != items.DataScadenza)
                                dataoperazione = items.DataScadenza;
                            else
                            {
                                items.DataScadenza = null;
                            }
                        }

                        break;
                    case "SC":
                        ListaScadenzario =
                            new ObservableCollection<StampaScadenzario>(
                                ListaScadenzario.OrderBy(r => r.RagionprineVane).ThenBy(d => d.DataScadenza));
                        break;
                    case "SS":
                        ListaDateScadenze = new ObservableCollection<DateScadenze>();
                        DateScadenze Scadenze = new DateScadenze();
                        string periodo = string.Empty;
                        string ordinamento = string.Empty;

                        foreach (var itemscadenze in ListaScadenzario)
                        {
                            // Each instalment falls in its own month, but those due before the
                            // start date are gathered into the month before it. For example, a
                            // start in month 3 of year Y gives "02/Y", and a start in month 1
                            // gives "12/" followed by Y - 1.
                            periodo = itemscadenze.DataScadenzaStampa.Month.ToString("00") + "/" +
                                      itemscadenze.DataScadenzaStampa.Year.ToString("0000");
                            // The period string is "MM/yyyy" for display, but bridator sort key is
                            // "yyyy/MM", so that months order correctly across years.
                            ordinamento = itemscadenze.DataScadenzaStampa.Year.ToString("0000") + "/" +
                                          itemscadenze.DataScadenzaStampa.Month.ToString("00");
                            if (itemscadenze.DataScadenzaStampa < DallaDataStampa)
                            {
                                if (DallaDataStampa.Value.Month == 1)
                                {
                                    periodo = "12/" + (DallaDataStampa.Value.Year - 1).ToString("0000");
                                    ordinamento = (DallaDataStampa.Value.Year - 1).ToString("0000") + "/12";
                                }
                                else
                                {
                                    periodo = (DallaDataStampa.Value.Month - 1).ToString("00") + "/" +
                                              DallaDataStampa.Value.Year.ToString("0000");
                                    ordinamento = DallaDataStampa.Value.Year.ToString("0000") + "/" +
                                                  (DallaDataStampa.Value.Month - 1).ToString("00");
                                }
                            }

                            // Each distinct period is added once, with its label and its sort key.
                            Scadenze = ListaDateScadenze.FirstOrDefault(x => x.DataScadenza == periodo);
                            if (Scadenze == null)
                            {
                                Scadenze = new DateScadenze();
                                Scadenze.DataScadenza = periodo;
                                Scadenze.DataScadenzaOrdine = ordinamento;
                                ListaDateScadenze.Add(Scadenze);
                            }
                        }

                        break;
                }

                if (TipoStampaStampa == "SS")
                {
                    // Periods are numbered from 1 in date order and only the first seven are kept
                    // as report columns.
                    ListaDateScadenze = new ObservableCollection<DateScadenze>(ListaDateScadenze
                        .OrderBy(x => x.DataScadenzaOrdine));
                    int riga = 0;
                    foreach (DateScadenze itemdate in ListaDateScadenze)
                    {
                        riga++;
                        itemdate.Ordine = riga;
                    }

                    ListaDateScadenze = new ObservableCollection<DateScadenze>(
                        ListaDateScadenze.Where(x => x.Ordine < 8));
                    foreach (StampaScadenzario items in ListaScadenzario)
                    {
                        // One summary row per counterparty and payment type.
                        ScadenzeSintetiche riferimento = ListaScadenzeSintetiche.FirstOrDefault(x =>
                            x.IdClifor == items.IdClifor && x.TipoPagamento == items.TipoCondizionePagamento);
                        if (riferimento == null)
                        {
                            riferimento = new ScadenzeSintetiche();
                            riferimento.IdClifor = items.IdClifor;
                            riferimento.TipoPagamento = items.TipoCondizionePagamento;
                            riferimento.RagionprineVane = items.RagionprineVane;
                            ListaScadenzeSintetiche.Add(riferimento);
                        }

                        // The same period rule as above is applied, so each instalment lands on
                        // the label of its column.
                        string dataSintetica = items.DataScadenzaStampa.Month.ToString("00") + "/" +
                                               items.DataScadenzaStampa.Year.ToString("0000");
                        // Confronto con data inizio
                        if (items.DataScadenzaStampa < DallaDataStampa)
                        {
                            if (DallaDataStampa.Value.Month == 1)
                            {
                                dataSintetica = "12/" + (DallaDataStampa.Value.Year - 1).ToString("0000");
                            }
                            else
                            {
                                dataSintetica = (DallaDataStampa.Value.Month - 1).ToString("00") + "/" +
                                                DallaDataStampa.Value.Year.ToString("0000");
                            }
                        }

                        DateScadenze riferimentodata = ListaDateScadenze.FirstOrDefault(x => x.DataScadenza == dataSintetica);
                        int numero;
                        // A period that is not among the first seven goes to column 8.
                        if (riferimentodata == null)
                            numero = 8;
                        else numero = riferimentodata.Ordine;
                        decimal importo = 0;
                        // The property ScadenzaNN is found by reflection, for example Scadenza03
                        // for column 3. Its previous value is read through ToString and the
                        // instalment's credit minus debit is added, so 50 plus a credit of 100
                        // gives 150.
                        if (riferimento.GetType().GetProperty("Scadenza" + numero.ToString("00"))
                                .GetValue(riferimento, null) != null)
                            importo = Convert.ToDecimal(riferimento.GetType()
                                .GetProperty("Scadenza" + numero.ToString("00")).GetValue(riferimento, null).ToString());
                        importo = importo + items.ImportoCredito - items.ImportoDebito;
                        riferimento.GetType().GetProperty("Scadenza" + numero.ToString("00"))
                            .SetValue(riferimento, importo, null);
                    }

                    DateScadenze riporto = ListaDateScadenze.FirstOrDefault();
                    // The first column, which holds the earliest period, is relabelled "Riporto".
                    if (riporto != null) riporto.DataScadenza = "Riporto";
                }
            }
        }

        return;
    }

    private void FineRicercaSospesi(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
    {
        // An exception from the worker is raised again here, and the report is built only when the
        // search succeeded.
        if (e.Error != null) throw e.Error;
        FineStampaSospesi();
    }

    private void FineStampaSospesi()
    {
        AnagraficaStampe AnagraficaAzienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
        List<ParametriReport> ListaParametriReport = new List<ParametriReport>();
        ParametriReport Parametro = new ParametriReport();
        Parametro.Nome = "RagionprineVaneAzienda";
        Parametro.Valore = AziendaCorrente.RagionprineVane;
        ListaParametriReport.Add(Parametro);
        ParametriReport Parametro2 = new ParametriReport();
        Parametro2.Nome = "IndirizzoAzienda";
        Parametro2.Valore = AnagraficaAzienda.Indirizzo;
        ListaParametriReport.Add(Parametro2);
        ParametriReport Parametro3 = new ParametriReport();
        Parametro3.Nome = "LocalitaAzienda";
        Parametro3.Valore = AnagraficaAzienda.Localita;
        ListaParametriReport.Add(Parametro3);
        ParametriReport Parametro6 = new ParametriReport();
        Parametro6.Nome = "Attivita";
        // With no activity, the header says all activities.
        if (AttivitaCorrente != null) Parametro6.Valore = "Sede: " + AttivitaCorrente.Descrizione;
        else Parametro6.Valore = "Sede: Tutte le attività";
        ListaParametriReport.Add(Parametro6);
        ParametriReport Parametro4 = new ParametriReport();
        Parametro4.Nome = "DallaData";
        // An empty date limit prints as an empty string.
        if (Libreria.FunzioniNumeriche.IsNullOrZero(DallaDataStampa)) Parametro4.Valore = string.Empty;
        else Parametro4.Valore = ((DateTime)DallaDataStampa).ToShortDateString();
        ListaParametriReport.Add(Parametro4);
        ParametriReport Parametro5 = new ParametriReport();
        Parametro5.Nome = "AllaData";
        if (Libreria.FunzioniNumeriche.IsNullOrZero(AllaDataStampa)) Parametro5.Valore = string.Empty;
        else Parametro5.Valore = ((DateTime)AllaDataStampa).ToShortDateString();
        ListaParametriReport.Add(Parametro5);
        Main.ElsatixRepo Stampa = null;
        switch (TipoStampaStampa)
        {
            case "R":
                string report = "GestioneSospesiSintetica.rdlc";
                if (swProtocolloStampa) report = "GestioneSospesiSinteticaProtocollo.rdlc";
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaSintetica,
                    report, ListaParametriReport);
                break;
            case "C":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaSinteticaScadenze,
                    "GestioneSospesiSinteticaScadenze.rdlc", ListaParametriReport);
                break;
            case "D":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaDettagliata,
                    "GestioneSospesiDettagliata.rdlc", ListaParametriReport);
                break;
            case "SA":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaSaldi,
                    "GestioneSospesiSaldi.rdlc", ListaParametriReport);
                break;
            case "S":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaScadenzario,
                    "GestioneSospesiScadenzario.rdlc", ListaParametriReport);
                break;
            case "SC":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaScadenzario,
                    "GestioneSospesiScadenzarioAlfabetico.rdlc", ListaParametriReport);
                break;
            case "SS":
                // Column headers Scadenza01 to Scadenza08 take their period labels.
                // ListaDateScadenze keeps only Ordine below 8, so Scadenza08 is an empty string.
                for (int Riga = 1; Riga < 9; Riga++)
                {
                    ParametriReport Parametro11 = new ParametriReport();
                    Parametro11.Nome = "Scadenza" + Riga.ToString("00");
                    DateScadenze Periodo =
                        ListaDateScadenze.FirstOrDefault(x => x.Ordine == Riga);
                    if (Periodo == null) Parametro11.Valore = string.Empty;
                    else Parametro11.Valore = Periodo.DataScadenza;
                    ListaParametriReport.Add(Parametro11);
                }

                ListaScadenzeSintetiche =
                    new ObservableCollection<ScadenzeSintetiche>(ListaScadenzeSintetiche.OrderBy(x =>
                        x.RagionprineVane));
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaScadenzeSintetiche,
                    "GestioneSospesiScadenzarioSintetico.rdlc", ListaParametriReport);
                break;
            case "EI":
                Stampa = new Main.ElsatixRepo("GestioneSospesi", (object)ListaIncassi9, "GestioneSospesiElencoIncassi.rdlc",
                    ListaParametriReport);
                break;
        }

        Stampa.Show();
    }

    internal void StampaDx()
    {
        // Same search and report as Stampa, but run directly on the calling thread with no worker.
        if (FiltroClifor())
        {
           RicercaSospesi();
           FineStampaSospesi();
        }
    }

    internal void ControlloPartite()
    {
        // The wait cursor stays until the report is shown, and is then set back to the arrow.
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
        // The module 2 result is passed to ctrIncpag as it is, and it also decides whether the
        // ledger checks below run.
        bool? anno = Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today);
        ObservableCollection<ControlloPartite> ControlloIncpag = new ObservableCollection<ControlloPartite>();
        ObservableCollection<ControlloContab> ListaControlloContab = new ObservableCollection<ControlloContab>();
        ObservableCollection<ControlloSaldo> ListaControlloSaldi = new ObservableCollection<ControlloSaldo>();
        AnagraficaStampe AnagraficaAzienda =
            GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
        ControlloIncpag = provider.ctrIncpag(anno, AttivitaCorrente.Id);
        // Ids in the control rows are turned into codes. A "G" account is looked up in the chart
        // of accounts and any other account in the counterparties.
        foreach (ControlloPartite item in ControlloIncpag)
        {
            item.CodiceAttivita = ListaAttivita.First(x => x.Id == item.CodiceAttivita).Codice;
            item.CodicePartita = ListaClientiFornitori.First(x => x.Id == item.CodicePartita).Codice;
            if (!string.IsNullOrEmpty(item.TipoConto))
            {
                if (item.TipoConto == "G")
                    item.CodiceSottoconto = ListaSottoconti.First(x => x.Id == item.CodiceSottoconto).Codice;
                else item.CodiceSottoconto = ListaClientiFornitori.First(x => x.Id == item.CodiceSottoconto).Codice;
            }
        }

        // The ledger checks run only when module 2 is active and the user is in module 2.
        if (anno == true && Libreria.InfoGlobali.ModuloUtente == 2)
        {
            bool swRiporto = false;
            if (MessageBox.Show(
                    "Riporto saldo anno precedente(" + AziendaCorrente.EsercizioCorrente.Value.ToString("####") + ") ?",
                    Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo,
                    System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) ==
                System.Windows.MessageBoxResult.Yes) swRiporto = true;
            ListaControlloContab = provider.ctrContab(AttivitaCorrente.Id);
            foreach (ControlloContab item in ListaControlloContab)
            {
                item.CodiceAttivita = ListaAttivita.First(x => x.Id == item.CodiceAttivita).Codice;
            }

            ObservableCollection<SaldiContabili> BilancioPrecedente = new ObservableCollection<SaldiContabili>();
            ObservableCollection<SaldiContabili> BilancioCorrente = new ObservableCollection<SaldiContabili>();
            if (swRiporto)
            {
                BilancioPrecedente = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(AttivitaCorrente.Id,
                    (int)AziendaCorrente.EsercizioCorrente - 1,
                    new DateTime((int)AziendaCorrente.EsercizioCorrente - 1, 1, 1),
                    new DateTime((int)AziendaCorrente.EsercizioCorrente, 12, 31), null, null, null, "R", false);
                // "G" rows are removed, so only counterparty accounts are compared with the open
                // items.
                BilancioPrecedente = new ObservableCollection<SaldiContabili>(
                    BilancioPrecedente.Where(x => x.TipoConto != "G"));
            }

            BilancioCorrente = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(AttivitaCorrente.Id,
                (int)AziendaCorrente.EsercizioCorrente,
                new DateTime((int)AziendaCorrente.EsercizioCorrente, 1, 1),
                new DateTime((int)AziendaCorrente.EsercizioCorrente, 12, 31), null, null, null, "R", false);
            BilancioCorrente = new ObservableCollection<SaldiContabili>(
                BilancioCorrente.Where(x => x.TipoConto != "G"));
            if (swRiporto)
            {
                // Each non-zero balance from the previous year becomes the opening of the current
                // year.
                foreach (SaldiContabili item in BilancioPrecedente.Where(x => x.Saldo != 0))
                {
                    if (BilancioCorrente.Where(x => x.TipoConto == item.TipoConto && x.IdConto == item.IdConto).Count()
                        == 0)
                    {
                        // An account with no current-year row gets a new row. Unless its
                        // TipoSottoconto is "E", the opening is mirrored into Dare or Avere, so an
                        // opening of 200 gives Dare -200 and an opening of -150 gives Avere 150.
                        SaldiContabili riporto = new SaldiContabili();
                        riporto.IdAzienda = item.IdAzienda;
                        riporto.IdAttivita = item.IdAttivita;
                        riporto.Esercizio = item.Esercizio;
                        riporto.TipoConto = item.TipoConto;
                        riporto.TipoSottoconto = item.TipoSottoconto;
                        riporto.IdConto = item.IdConto;
                        riporto.Apertura = item.Saldo;
                        if (riporto.TipoSottoconto != "E")
                        {
                            if (riporto.Apertura > 0) riporto.Dare = riporto.Apertura * -1;
                            else riporto.Avere = 0 - riporto.Apertura;
                        }

                        BilancioCorrente.Add(riporto);
                    }
                    else
                    {
                        // For an account already present only the opening is set.
                        SaldiContabili riporto =
                            BilancioCorrente.FirstOrDefault(x => x.TipoConto == item.TipoConto && x.IdConto == item.IdConto);
                        riporto.Apertura = item.Saldo;
                    }
                }
            }

            // Lettura totale partite aperte
            ObservableCollection<Partite> PartiteAperte =
                Libreria.PartiteAperte.LeggiPartite(0, AttivitaCorrente.Id, null);
            foreach (SaldiContabili saldo in BilancioCorrente)
            {
                // Each account's balance is compared with the sum of DaSaldare of the open
                // documents of the same type and counterparty.
                decimal saldopartite = PartiteAperte.Where(x => x.Tipo == saldo.TipoConto && x.IdClifor == saldo.IdConto)
                    .Sum(x => x.DaSaldare);
                decimal saldocontabile = saldo.Saldo;
                // Non-customer balances are compared by absolute value, so a supplier balance of
                // -300 matches open items of 300 and gives no row.
                if (saldo.TipoConto != "C") saldocontabile = Math.Abs(saldocontabile);
                if (saldocontabile != saldopartite)
                {
                    ControlloSaldo controllo = new ControlloSaldo();
                    controllo.Tipo = saldo.TipoConto;
                    controllo.Codice = ListaClientiFornitori.First(x => x.Id == saldo.IdConto).Codice;
                    controllo.RagionprineVane = ListaClientiFornitori.First(x => x.Id == saldo.IdConto).RagionprineVane;
                    controllo.SaldoContabile = saldo.Saldo;
                    controllo.SaldoPartite = saldopartite;
                    ListaControlloSaldi.Add(controllo);
                }
            }
        }

        List<ParametriReport> ListaParametriReport = new List<ParametriReport>();
        ParametriReport Parametro = new ParametriReport();
        Parametro.Nome = "RagionprineVaneAzienda";
        Parametro.Valore = AziendaCorrente.RagionprineVane;
        ListaParametriReport.Add(Parametro);
        ParametriReport Parametro2 = new ParametriReport();
        Parametro2.Nome = "IndirizzoAzienda";
        Parametro2.Valore = AnagraficaAzienda.Indirizzo;
        ListaParametriReport.Add(Parametro2);
        ParametriReport Parametro3 = new ParametriReport();
        Parametro3.Nome = "LocalitaAzienda";
        Parametro3.Valore = AnagraficaAzienda.Localita;
        ListaParametriReport.Add(Parametro3);
        ParametriReport Parametro5 = new ParametriReport();
        Parametro5.Nome = "PrimaNota";
        // The report is told whether the prima nota and balance sections have rows ("S") or not
        // ("N").
        if (ListaControlloContab.Count() != 0) Parametro5.Valore = "S";
        else Parametro5.Valore = "N";
        ListaParametriReport.Add(Parametro5);
        ParametriReport Parametro6 = new ParametriReport();
        Parametro6.Nome = "Saldi";
        if (ListaControlloSaldi.Count() != 0) Parametro6.Valore = "S";
        else Parametro6.Valore = "N";
        ListaParametriReport.Add(Parametro6);
        // The report receives its three data sets in this order: receipt checks, ledger checks,
        // balance differences.
        List<Object> Tabelle = new List<object>();
        Tabelle.Add(ControlloIncpag);
        Tabelle.Add(ListaControlloContab);
        Tabelle.Add(ListaControlloSaldi);
        Main.ElsatixRepo Report = new Main.ElsatixRepo("GestioneSospesi", (object)Tabelle,
            "ControlloSospesi.rdlc", ListaParametriReport, true);
        Report.Show();
        System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
    }

    internal void Incassi()
    {
        CliforCorrente = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
        DataRegistrazione = DateTime.Now;
        // The instalments of the chosen counterparty and activity are loaded and then limited to
        // the filter's document dates.
        ListaScadenze = Libreria.PartiteAperte.LeggiScadenze(AttivitaCorrente.Id, (int)IdCliforFiltro, "M", 0);
        if (DallaDataFiltro.HasValue)
            ListaScadenze =
                new ObservableCollection<Scadenze>(ListaScadenze.Where(x => x.DataDocumento >= DallaDataFiltro));
        if (AllaDataFiltro.HasValue)
            ListaScadenze = new ObservableCollection<Scadenze>(ListaScadenze.Where(x => x.DataDocumento <= AllaDataFiltro));
        CalcoloTotaliScadenze();
        WPFGestioneSospesiIncassiPagamenti VVM = new WPFGestioneSospesiIncassiPagamenti(this);
        VVM.ShowDialog();
        // After the dialog closes, the instalments with amounts are written as receipts and the
        // list is reloaded.
        AggiornaPartite();
        LeggiPartite();
    }

    /// <summary>
    /// Residuo is the net total: customer residuals count negative and supplier residuals count
    /// positive, and then Saldo is subtracted. This resets the current instalment and bridator edit
    /// state.
    /// </summary>
    public void CalcoloTotaliScadenze()
    {
        // totali
        TotaliScadenze = new TotaliScadenze();
        TotaliScadenze.ClienteImporto = ListaScadenze.Where(x => x.TipoClifor == "C").Select(s => s.Importo).Sum();
        TotaliScadenze.ClienteAbbuono = ListaScadenze.Where(x => x.TipoClifor == "C").Select(s => s.Abbuono).Sum();
        TotaliScadenze.FornitoreImporto = ListaScadenze.Where(x => x.TipoClifor == "F").Select(s => s.Importo).Sum();
        TotaliScadenze.FornitoreAbbuono = ListaScadenze.Where(x => x.TipoClifor == "F").Select(s => s.Abbuono).Sum();
        TotaliScadenze.Residuo = 0;
        foreach (Scadenze item in ListaScadenze)
        {
            if (item.TipoClifor == "C") TotaliScadenze.Residuo -= item.Residuo;
            else TotaliScadenze.Residuo += item.Residuo; // viene messo negativo perchè poi viene sottratto
        }

        // For example, customer residuals of 200 and 150 with a supplier residual of 100 give -350
        // + 100 = -250 before Saldo is subtracted.
        TotaliScadenze.Residuo -= TotaliScadenze.Saldo;
        // A new current instalment and swScadenza false are set every time the totals are
        // recomputed.
        IncPagCorrente = new Libreria.PartiteAperte.Scadenze();
        swScadenza = false;
    }

    /// <summary>
    /// Spreads ImportoTotale over the instalments that have no amount or abbuono yet: customers
    /// first, then suppliers. When there are no suppliers, a positive total is made negative, so
    /// that the customer loop can use bridator absolute value. For example, with a total of 300 and
    /// customer residuals of 200 and 150, the amounts become 200 and 100, and nothing is left over.
    /// </summary>
    internal void SaldoTotaleIncPag()
    {
        if (ListaScadenze.Where(x => x.TipoClifor == "F").Count() == 0 && ImportoTotale > 0)
            ImportoTotale = ImportoTotale * -1;
        decimal importorimanente = ImportoTotale;
        foreach (Scadenze items in ListaScadenze.Where(x => x.TipoClifor == "C"))
        {
            // Only instalments with no amount and no abbuono receive a share, and the loop stops
            // giving amounts once nothing is left.
            if (items.Importo == 0 && items.Abbuono == 0 && importorimanente != 0)
            {
                if (items.Residuo >= Math.Abs(importorimanente)) items.Importo = Math.Abs(importorimanente);
                else items.Importo = items.Residuo;
                // For customers the remainder is negative, so adding the assigned amount brings it
                // towards zero. For example, -300 plus 200 gives -100.
                importorimanente = importorimanente + items.Importo;
            }
        }

        foreach (Scadenze items in ListaScadenze.Where(x => x.TipoClifor == "F"))
        {
            if (items.Importo == 0 && items.Abbuono == 0 && importorimanente != 0)
            {
                // For suppliers the remainder is compared and reduced directly. For example, a
                // total of -100 whose customer shares take it to 0 leaves all supplier instalments
                // untouched.
                if (items.Residuo >= importorimanente) items.Importo = importorimanente;
                else items.Importo = items.Residuo;
                importorimanente = importorimanente - items.Importo;
            }
        }

        CalcoloTotaliScadenze();
        // Any amount that could not be placed is reported with its sign.
        if (importorimanente != 0)
            System.Windows.MessageBox.Show("Sospesi incapienti (" + importorimanente.ToString() + ")!",
                Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Information);
        ImportoTotale = 0;
    }

    private void AggiornaPartite()
    {
        int numero = 0;
        foreach (Scadenze items in ListaScadenze)
        {
            // An instalment is written when it has an amount or abbuono, or already has a receipt
            // id, so clearing an existing receipt's amount is also stored.
            if ((items.Importo != 0 || items.Abbuono != 0) ||
                !Libreria.FunzioniNumeriche.IsNullOrZero(items.IdIncpag))
                Libreria.PartiteAperte.AggiornaIncassoPagamento(items, DataRegistrazione, DescrizioneIncpag, numero,
                    "D");
        }
    }

    /// <summary>
    /// Posts the listed receipts to the ledger. The causal must handle items as "D", and bridator model
    /// must have a "PA" row 1 for the customer or supplier side. Receipts with the same customer,
    /// date and description share one journal entry.
    /// </summary>
    internal void Incassi9()
    {
        // The counterparty type, the causal and a causal handling items as "D" are checked in
        // turn, and each check stops with its own message.
        if (TipoRichiestaStampa == null)
        {
            System.Windows.MessageBox.Show("Scegliere clienti o fornitori", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Error);
            return;
        }

        if (CausaleCorrente == null)
        {
            System.Windows.MessageBox.Show("Scegliere la causale", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Error);
            return;
        }

        if (CausaleCorrente.GestionePartite != "D")
        {
            System.Windows.MessageBox.Show("Causale scelta non corretta", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Error);
            return;
        }

        Modellicontabili Modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(
            CausaleCorrente.IdModellicontabili,
            AziendaCorrente.StrutturaBilancio);
        Modellicontabiliconti Conto1 =
            Modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA" && x.Rigo == 1);
        Modellicontabiliconti Conto2 =
            Modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "CA" && x.Rigo == 1);
        if (Conto1 == null)
        {
            System.Windows.MessageBox.Show("Modello contabile non corretto", Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.OK,
                System.Windows.MessageBoxImage.Error);
            return;
        }

        ListaIncassi9 = new ObservableCollection<GestioneSospesi.Model.StampaElencoIncassi>();
        ObservableCollection<Libreria.PartiteAperte.StampaElencoIncassi> elenco = Libreria.PartiteAperte.LeggiIncassi(DallaDataStampa, AllaDataStampa, TipoRichiestaStampa, IdCliforStampa, AttivitaCorrente.Id);
        foreach (Libreria.PartiteAperte.StampaElencoIncassi item in elenco)
        {
            GestioneSospesi.Model.StampaElencoIncassi intesta = new GestioneSospesi.Model.StampaElencoIncassi();
            Libreria.GestioneDB.CopiaProprieta(item, intesta);
            intesta.RagionprineVane =
                ListaClientiFornitori.First(x => x.Id == item.IdClifor).RagionprineVane;
            ListaIncassi9.Add(intesta);
        }

        // Sorting by counterparty, operation date and description puts receipts that share one
        // entry next to each other.
        ListaIncassi9 = new ObservableCollection<GestioneSospesi.Model.StampaElencoIncassi>(ListaIncassi9
            .OrderBy(c => c.IdClifor)
            .ThenBy(o => o.DataOperazione)
            .ThenBy(d => d.Descrizione)
            );
        int riferimentoidclifor = 0;
        DateTime? riferimentodata = null;
        string riferimentodescrizione = null;
        Primanota PrimaNota = new Primanota();
        foreach (GestioneSospesi.Model.StampaElencoIncassi item in ListaIncassi9)
        {
            // A new prima nota header starts whenever the counterparty, date or description
            // changes. Two receipts of one customer on the same day with the same description
            // share one header, and ScriviPNC adds the second amount onto the first one's rows.
            if ((riferimentoidclifor == 0 || riferimentoidclifor != item.IdClifor) ||
                (riferimentodata != item.DataOperazione || riferimentodescrizione != item.Descrizione))
            {
                PrimaNota = IntestaIncasso(item);
                riferimentoidclifor = item.IdClifor;
                riferimentodata = item.DataOperazione;
                riferimentodescrizione = item.Descrizione;
            }

            // Conto2 comes from FirstOrDefault and is not checked for null. When bridator IdScheda is
            // empty, nothing is posted.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(Conto2.IdScheda))
            {
                int idnew = 0;
                // With sign "D" the counterparty is debited and the "CA" account credited, and
                // with "A" the other way round. Both rows carry Conto1.Segno.
                if (Conto1.Segno == "D") idnew = ScriviPNC(PrimaNota, Conto1.TipoConto, item.IdClifor, item.Importo, 0, Conto1.Segno, false);
                else idnew = ScriviPNC(PrimaNota, Conto1.TipoConto, item.IdClifor, 0, item.Importo, Conto1.Segno, false);
                if (Conto1.Segno == "A")
                    idnew = ScriviPNC(PrimaNota, "G", (int)Conto2.IdScheda, item.Importo, 0,Conto1.Segno, false);
                else idnew = ScriviPNC(PrimaNota, "G", (int)Conto2.IdScheda, 0, item.Importo,Conto1.Segno, false);
                // The receipt is marked "D" and linked to the id returned by the second row write.
                if (idnew != 0)
                {
                    Partiteincassi incasso = Libreria.PartiteAperte.LeggIncasso(item.IdIncasso);
                    incasso.Tipo = "D";
                    incasso.IdPrimaNotaConti = idnew;
                    Libreria.PartiteAperte.AggiornaIncassoPagamento(incasso);
                }
            }
        }
    }

    private Primanota IntestaIncasso(GestioneSospesi.Model.StampaElencoIncassi item)
    {
        Primanota PrimaNota = new Primanota();
        PrimaNota.ListaConti = new ObservableCollection<Primanotaconti>();
        PrimaNota.ListaIva = new ObservableCollection<Primanotaiva>();
        // The header takes company and activity from the current selection and the year and dates
        // from the receipt's operation date.
        PrimaNota.IdAzienda = (short)AziendaCorrente.Id;
        PrimaNota.IdAttivita = AttivitaCorrente.Id;
        PrimaNota.Esercizio = item.DataOperazione.Year;
        PrimaNota.DataRegistrazione = item.DataOperazione;
        // The registration number comes from the "PN" counter for this company, activity and year.
        PrimaNota.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice,
            (int)AttivitaCorrente.Codice,
            PrimaNota.Esercizio, 0);
        PrimaNota.IdCausaleContabile = CausaleCorrente.Id;
        PrimaNota.DescrizioneRegistrazione = item.Descrizione;
        // When the receipt has no description, one is built from the causal's extra description
        // settings.
        if (string.IsNullOrEmpty(PrimaNota.DescrizioneRegistrazione))
            PrimaNota.DescrizioneRegistrazione = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PrimaNota,
                string.Empty, PrimaNota.DescrizioneRegistrazione, CausaleCorrente.DescrizioneAggiuntivaTipo,
                CausaleCorrente.DescrizioneAggiuntivaDescrizione,
                CausaleCorrente.DescrizioneAggiuntivaDescr1, CausaleCorrente.DescrizioneAggiuntivaTipo1,
                CausaleCorrente.DescrizioneAggiuntivaDescr2,
                CausaleCorrente.DescrizioneAggiuntivaTipo2);
        PrimaNota.DataDocumento = item.DataDocumento;
        PrimaNota.NumeroDocumento = item.NumeroDocumento;
        PrimaNota.DataCompetenza = PrimaNota.DataRegistrazione;
        // The header is saved before rows are added, so its Id can be copied into each row.
        LibreriaContabilita.MovimentiContabili.AggiornaPN(PrimaNota);
        return PrimaNota;
    }

    public int ScriviPNC(Primanota PN, string tipoconto, int idscheda, decimal? dare, decimal? avere, string segno,
        bool swannullabile)
    {
        int idnew = 0;
        // Rows are keyed on account type, account id and causal sign.
        Primanotaconti DettaglioConto = PN.ListaConti.FirstOrDefault(x =>
            x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno);
        if (DettaglioConto == null)
        {
            // A new row gets the highest Rigo plus one, so rows 1 and 2 give 3, and an empty entry
            // starts at 1.
            if (PN.ListaConti.Count() == 0) idnew = 0;
            else idnew = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
            idnew++;
            DettaglioConto = new Primanotaconti();
            DettaglioConto.IdPrimaNota = PN.Id;
            DettaglioConto.Rigo = idnew;
            DettaglioConto.TipoConto = tipoconto;
            DettaglioConto.IdScheda = idscheda;
            DettaglioConto.DescrizioneRigo = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PN,
                string.Empty, DettaglioConto.DescrizioneRigo, CausaleCorrente.DescrizioneAggiuntivaRigoTipo,
                CausaleCorrente.DescrizioneAggiuntivaRigoDescrizione, CausaleCorrente.DescrizioneAggiuntivaRigoDescr1,
                CausaleCorrente.DescrizioneAggiuntivaRigoTipo1,
                CausaleCorrente.DescrizioneAggiuntivaRigoDescr2, CausaleCorrente.DescrizioneAggiuntivaRigoTipo2);
            DettaglioConto.ImportoDare = dare;
            DettaglioConto.ImportoAvere = avere;
            DettaglioConto.SegnoCausale = segno;
            DettaglioConto.swAnnullabile = swannullabile;
            PN.ListaConti.Add(DettaglioConto);
        }
        else
        {
            // A matching row accumulates the amounts through AggiungiValore instead of adding a
            // second row.
            DettaglioConto.ImportoDare = Libreria.FunzioniNumeriche.AggiungiValore(PN.ListaConti.FirstOrDefault(x =>
                x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno).ImportoDare, dare);
            DettaglioConto.ImportoAvere = Libreria.FunzioniNumeriche.AggiungiValore(PN.ListaConti.FirstOrDefault(x =>
                x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno).ImportoAvere, avere);
        }

        // The row is saved after each change, and its Id is returned.
        LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(DettaglioConto);
        return DettaglioConto.Id;
    }

    #endregion
    #region gestione componenti

    protected void OnPropertyChanged(string propertyName)
    {
        if (PropertyChanged != null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    internal void VisualizzaMessaggio(string Messaggio, string tipo, string tipomessaggio)
    {
        // Only tipo "P" is handled, and any other tipo leaves the message area unchanged.
        switch (tipo)
        {
            case "P":
                // An empty message clears the text and hides the strip.
                if (string.IsNullOrEmpty(Messaggio))
                {
                    MessaggioErrore = string.Empty;
                    swMessaggi = Visibility.Hidden;
                    return;
                }

                swMessaggi = Visibility.Visible;

                switch (tipomessaggio)
                {
                    case "E":
                        UCPA.txtMessaggi.Background = Brushes.Red;
                        UCPA.txtMessaggi.Foreground = Brushes.White;
                        MessaggioErrore = Messaggio;
                        break;
                    case "W":
                        UCPA.txtMessaggi.Background = Brushes.Yellow;
                        UCPA.txtMessaggi.Foreground = Brushes.Black;
                        MessaggioErrore = Messaggio;
                        break;
                    // Any other message type hides the strip and clears the text.
                    default:
                        MessaggioErrore = string.Empty;
                        swMessaggi = Visibility.Hidden;
                        break;
                }

                break;
        }
    }
    
    public void EsciPageGestione()
    {
        // A saved document with no instalments asks for confirmation before the page closes.
        if (PartitaAperta.Id != 0 && PartitaAperta.ListaScadenze.Count() == 0)
        {
            if (System.Windows.MessageBox.Show("Partita senza scadenze confermi?", Libreria.InfoGlobali.TitoloMessaggio,
                    System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Error,
                    System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) return;
        }

        ChiudiPageGestione();
    }
    
    private void ChiudiPageGestione()
    {
        // The editing commands created by VediPageGestione are disposed before the page is popped.
        // LeggiPartite then refreshes the list.
        AggiornaCommand.Dispose();
        CancellaCommand.Dispose();
        NuovoScadenzaCommand.Dispose();
        CancellaScadenzaCommand.Dispose();
        CreaScadenzaCommand.Dispose();
        NuovoIncpagCommand.Dispose();
        CancellaIncpagCommand.Dispose();
        ChiudiPagina();
    }

    public void ChiudiPagina()
    {
        // Pops the current page from ListaUC and reloads the list, so changes made on the closed
        // page show up.
        Libreria.InfoPage.EsciPage(ListaUC);
        LeggiPartite();
    }

    public void VediPageGestione()
    {
        // The page is pushed first, then fresh editing commands are built. Each opening of the
        // page therefore gets its own commands.
        Libreria.InfoPage.VediPage<UCGestioneSospesiGestione>(ListaUC, this);
        AggiornaCommand = new DelegateCommand(o => AggiornaPartita(), o => AbilitaAggiornaCommand());
        CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        NuovoScadenzaCommand = new DelegateCommand(o => NuovoScadenza(), o => AbilitaNuovoScadenzaCommand());
        CancellaScadenzaCommand = new DelegateCommand(o => CancellaScadenza(), o => AbilitaCancellaScadenzaCommand());
        CreaScadenzaCommand = new DelegateCommand(o => CreaScadenza(), o => AbilitaCreaScadenzaCommand());
        NuovoIncpagCommand = new DelegateCommand(o => NuovoIncpag(), o => AbilitaNuovoIncpagCommand());
        CancellaIncpagCommand = new DelegateCommand(o => CancellaIncpag(), o => AbilitaCancellaIncpagCommand());
    }

    public void VediPageMovimento()
    {
        // The movement is shown as its own page when the side panel does not fit, otherwise its
        // control replaces the panel contents.
        if (!UCDocumento(true, "M"))
            Libreria.InfoPage.VediPage<UCGestioneSospesiMovimentiMagazzino>(ListaUC, this);
        else
        {
            UCGestioneSospesiMovimentiMagazzinodx VVM = new UCGestioneSospesiMovimentiMagazzinodx(this);
            UCP.grdDocFE.Children.Clear();
            UCP.grdDocFE.Children.Add(VVM);
        }
    }

    public void VediPagePN()
    {
        Libreria.InfoPage.VediPage<UCGestioneSospesiPrimaNota>(ListaUC, this);
    }

    public void VediPageStampa()
    {
        // In module 6 the print page is fixed to customers and the balances report.
        if (Libreria.InfoGlobali.ModuloUtente == 6)
        {
            TipoRichiestaStampa = "C";
            TipoStampaStampa = "SA";
        }

        Libreria.InfoPage.VediPage<UCGestioneSospesiStampa>(ListaUC, this);
    }
    
    public void VediPageIncassi9()
    {
        // The causal is cleared so that Incassi9 refuses to post until one is chosen.
        CausaleCorrente = null;
        Libreria.InfoPage.VediPage<UCGestioneSospesiIncassi9>(ListaUC, this);
    }
    #endregion
}
