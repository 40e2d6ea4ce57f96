/*
 * Builds a monthly sales and purchase statistics report for one warehouse deposit and one
 * financial year, with optional comparison against the previous year. The constructor loads the
 * reference lists and fills the option lists and defaults. Stampa validates the deposit, asks for
 * article and customer/supplier filters when no single selection was made, then starts a
 * BackgroundWorker. InizioStampa filters movements and adds their quantities and values into
 * per-month properties of ListaStampa rows, found or created by RicercaRigo and summed through
 * reflection by SommaValore. When InizioStampa finishes, FineStampa sorts ListaStampa, builds the
 * report parameters, chooses the rdlc layout name and shows the report, so the two must run in
 * that order on the same instance.
 */
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Statistichemensili.DataAccess;
using Statistichemensili.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;

namespace Statistichemensili.VVModel
{
    /// <summary>
    /// Each property with a backing field raises PropertyChanged under its own name. The list
    /// properties declared as auto-properties do not notify: they are assigned once in the
    /// constructor, except ListaDocumentiMagazzino, which FineStampa can reload.
    /// </summary>
    public class StatistichemensiliVVM : INotifyPropertyChanged
    {
        public Stack<System.Windows.Controls.UserControl>? ListaUC;
        /// <summary>
        /// Source for commesse, cantieri, centri di costo, the movements read by InizioStampa and
        /// the destination names appended to report rows.
        /// </summary>
        private StatistichemensiliProvider provider;
        public event PropertyChangedEventHandler? PropertyChanged;

        /// <summary>
        /// Loads every reference list synchronously, so building the view model waits for all of
        /// these reads. It then fills the fixed code lists and sets the defaults. The defaults
        /// depend on DGMagazzino and ListaDepositi, which is why they are loaded first.
        /// </summary>
        public StatistichemensiliVVM(StatistichemensiliProvider provider)
        {
            this.provider = provider;
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ListaUnitaMisure = ArchiviProvider.GetUnitaMisure();


            // The cast to int requires the global current company id to hold a value. The company
            // read here supplies the name and anagraphic record that FineStampa puts in the report
            // header.
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente!);
            ListaDepositi = ArchiviProvider.GetDepositi();
            ElencoArticoli = ArchiviProvider.GetArticoli();
            ListaClientiFornitori = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();

            // ---- tipo richiese -----
            ListaTipoRichieste = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // These codes become StampaTipoRichiesta and are passed unchanged to
            // provider.GetMovimenti. "E" is the default, set further down.
            ListaTipoRichieste.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Clienti" });
            ListaTipoRichieste.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Fornitori" });
            ListaTipoRichieste.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Entrambi" });

            // ---- tipologia stampa ------
            ListaTipologiaStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // StampaTipologia decides how RicercaRigo groups movements and which report layout
            // FineStampa picks: "C" per customer/supplier, "G" per merchandise group, "A" per
            // article.
            ListaTipologiaStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Cliente/Fornitore" });
            ListaTipologiaStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "Gruppo merceologico" });
            ListaTipologiaStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Articolo" });

            // --- Tipo Stampa ----
            ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // With "D", RicercaRigo keys each row on article and customer/supplier together,
            // unless the grouping is "G", which always takes precedence.
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Dettagliata" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Sintetica" });


            // --- Tipo Dati ---
            ListaTipoValori = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Read by FineStampa to set the Quantita and Valore report flags. Any code other than
            // "Q" or "V" shows both.
            ListaTipoValori.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "Q", Descrizione = "Quantità" });
            ListaTipoValori.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Valori" });
            ListaTipoValori.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Entrambi" });

            // --- Ordinamento ---
            ListaOrdinamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // With "D", InizioStampa swaps Articolo01 and Articolo02, so the report sorts by
            // description before code.
            ListaOrdinamento.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Codice" });
            ListaOrdinamento.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Descrizione" });

            // --- Mesi ---
            ListaMesi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Id 0 means no single month. Ids 1 to 12 match DateTime.Month and are formatted as
            // two digits to reach properties such as Quantita04 or Valore12.
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Descrizione = "Tutti i mesi" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Gennaio" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Febbraio" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Descrizione = "Marzo" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 4, Descrizione = "Aprile" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 5, Descrizione = "Maggio" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 6, Descrizione = "Giugno" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 7, Descrizione = "Luglio" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 8, Descrizione = "Agosto" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 9, Descrizione = "Settembre" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 10, Descrizione = "Ottobre" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 11, Descrizione = "Novembre" });
            ListaMesi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 12, Descrizione = "Dicembre" });

            // ----- parametri --------
            StampaTipoRichiesta = "E";
            // Defaults to the year after the last closed one. If the last closing is N, the report
            // year is N+1 and the previous year is N. If AnnoUltimaChiusura is null, the sum is
            // null and the previous year stays null as well.
            StampaEsercizio = DGMagazzino.AnnoUltimaChiusura + 1;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(StampaEsercizio)) StampaEsercizioPrecedente = StampaEsercizio - 1; else StampaEsercizioPrecedente = null;
            StampaTipologia = "A";
            StampaOrdinamento = "C";
            StampaIdDeposito = null;
            // A single deposit is chosen automatically. The next line then overrides that choice
            // with the deposit flagged as main, if there is one, so the main deposit wins when
            // both apply.
            if (ListaDepositi.Count() == 1) StampaIdDeposito = ListaDepositi.First().Id;
            if (ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true) != null) StampaIdDeposito = ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true).Id;
            StampaTipo = "D";
            StampaTipoValori = "E";
            // The default section is 1. The section selector is only shown when the warehouse uses
            // sections and the user's visibility level is 9.
            StampaSezionale = 1;
            if (DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9) swSezionale = Visibility.Visible; else swSezionale = Visibility.Hidden;
            StampaIdClifor = null;
            StampaIdCliforEscluso = null;
            swPrezziIvati = false;
            swFatturato = false;
            StampaDestinazioni = false;
            TotaliCliente = false;
            swStampaProduttore = false;
            swCtrGruppoMerceologico = false;
            swConfrontoAnnoPrecedente = false;
            // With merging on, a customer/supplier with IdCliforAccorpaStames set has its
            // movements credited to that target account in InizioStampa.
            swAccorpaClifor = true;
            // Both at 0 means all twelve months are printed with no cut-off and no single-month
            // layout.
            SingoloMese = 0;
            FinoMese = 0;

            Cra = new ControlloRicercaArticoli();
            // Takes the primary screen width, subtracts a margin of 50, then subtracts the gap
            // between the screen bounds and the working area on the right, which is the space an
            // edge-docked taskbar takes there.
            Cra.WidthScreen = SystemParameters.PrimaryScreenWidth - 50 - (Screen.PrimaryScreen!.Bounds.Right - Screen.PrimaryScreen.WorkingArea.Right);
            Cra.VisibilitaMultipla = Visibility.Visible;
            // The deposit, today's date and the section are passed to the search control only when
            // a default deposit was found. Otherwise the control keeps its own values.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(StampaIdDeposito))
            {
                Cra.IdDeposito = StampaIdDeposito;
                Cra.DataOdierna = DateTime.Now.Date;
                Cra.Sezionale = StampaSezionale;
            }
        }

        // --------------- proprieta ---------------------
        public string StampaTipoRichiesta
        {
            // The null-forgiving getter returns null until a value is set. The constructor assigns
            // all these string options, so after construction they hold one of the codes above.
            get { return stampatiporichiesta!; }
            set
            {
                stampatiporichiesta = value;
                OnPropertyChanged(nameof(StampaTipoRichiesta));
            }
        }
        string? stampatiporichiesta;
        /// <summary>
        /// The report year. It goes to GetMovimenti, becomes the "Esercizio" report parameter, and
        /// its string form selects current-year rows in the single-month layout.
        /// </summary>
        public int? StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged(nameof(StampaEsercizio));
            }
        }
        int? stampaesercizio;
        /// <summary>
        /// Derived in the constructor as StampaEsercizio minus one. InizioStampa compares movement
        /// years against it to subtract previous-year amounts in the DIFF rows.
        /// </summary>
        public int? StampaEsercizioPrecedente
        {
            get { return stampaesercizioprecedente; }
            set
            {
                stampaesercizioprecedente = value;
                OnPropertyChanged(nameof(StampaEsercizioPrecedente));
            }
        }
        int? stampaesercizioprecedente;
        /// <summary>
        /// A month number from 1 to 12 picks the single-month layout, but only while FinoMese is 0.
        /// 0 means no single month.
        /// </summary>
        public int SingoloMese
        {
            get { return singolomese; }
            set
            {
                singolomese = value;
                OnPropertyChanged(nameof(SingoloMese));
            }
        }
        int singolomese;
        /// <summary>
        /// Applies only when SingoloMese is 0. Movements in later months are then dropped: FinoMese
        /// 3 keeps months 1 to 3, so a movement in month 5 adds nothing.
        /// </summary>
        public int FinoMese
        {
            get { return finomese; }
            set
            {
                finomese = value;
                OnPropertyChanged(nameof(FinoMese));
            }
        }
        int finomese;

        /// <summary>
        /// Stampa refuses to run while this is null or zero. FineStampa reads the deposit
        /// description from ListaDepositi with First, so the id must match a listed deposit.
        /// </summary>
        public int? StampaIdDeposito
        {
            get { return stampaiddeposito; }
            set
            {
                stampaiddeposito = value;
                OnPropertyChanged(nameof(StampaIdDeposito));
            }
        }
        int? stampaiddeposito;
        public string StampaTipologia
        {
            get { return stampatipologia!; }
            set
            {
                stampatipologia = value;
                OnPropertyChanged(nameof(StampaTipologia));
            }
        }
        string? stampatipologia;
        public string StampaOrdinamento
        {
            get { return stampaordinamento!; }
            set
            {
                stampaordinamento = value;
                OnPropertyChanged(nameof(StampaOrdinamento));
            }
        }
        string? stampaordinamento;
        public string StampaTipo
        {
            get { return stampatipo!; }
            set
            {
                stampatipo = value;
                OnPropertyChanged(nameof(StampaTipo));
            }
        }
        string? stampatipo;
        /// <summary>
        /// When set, Stampa skips the customer/supplier filter dialog, and FineStampa prints this
        /// account's anagraphic data in the header.
        /// </summary>
        public int? StampaIdClifor
        {
            get { return stampaidclifor; }
            set
            {
                stampaidclifor = value;
                OnPropertyChanged(nameof(StampaIdClifor));
            }
        }
        int? stampaidclifor;
        /// <summary>
        /// Compared with the account after merging, so excluding a merge target also drops every
        /// account merged into it.
        /// </summary>
        public int? StampaIdCliforEscluso
        {
            get { return stampaidcliforescluso; }
            set
            {
                stampaidcliforescluso = value;
                OnPropertyChanged(nameof(StampaIdCliforEscluso));
            }
        }
        int? stampaidcliforescluso;
        public bool swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged(nameof(swPrezziIvati));
            }
        }
        bool swprezziivati;

        /// <summary>
        /// When true, InizioStampa rewrites the StatisticheMensili flag on the shared document-type
        /// objects, and FineStampa reloads them from the archive afterwards.
        /// </summary>
        public bool swFatturato
        {
            get { return swfatturato; }
            set
            {
                swfatturato = value;
                OnPropertyChanged(nameof(swFatturato));
            }
        }
        bool swfatturato;
        public string StampaTipoValori
        {
            get { return stampatipovalori!; }
            set
            {
                stampatipovalori = value;
                OnPropertyChanged(nameof(StampaTipoValori));
            }
        }
        string? stampatipovalori;
        public short StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged(nameof(StampaSezionale));
            }
        }
        short stampasezionale;
        /// <summary>
        /// Replaced by a new instance on every Stampa call. It stays empty when a single article or
        /// an article list was picked in Cra, so in that case only the selection restricts the
        /// articles.
        /// </summary>
        public FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli!; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged(nameof(FiltriArticoli));
            }
        }
        FiltriArticoli? filtriarticoli;

        /// <summary>
        /// A progress log that InizioStampa appends to from the worker thread, ending with the
        /// elapsed time and the number of movements read.
        /// </summary>
        public string RicercaMovimentiPassaggi
        {
            get { return ricercamovimentipassaggi!; }
            set
            {
                ricercamovimentipassaggi = value;
                OnPropertyChanged(nameof(RicercaMovimentiPassaggi));
            }
        }
        string? ricercamovimentipassaggi;
        /// <summary>
        /// Filled by the dialog in Stampa. InizioStampa uses its IdAgente and passes it to
        /// ControlloFiltriClifor for each movement's account.
        /// </summary>
        public GestioneAnagrafica.Model.FiltroClientiFornitori FiltriClifor
        {
            get { return filtriclifor!; }
            set
            {
                filtriclifor = value;
                OnPropertyChanged(nameof(FiltriClifor));
            }
        }
        FiltroClientiFornitori? filtriclifor;
        /// <summary>
        /// The commessa, cantiere and centro di costo filters are passed straight to GetMovimenti.
        /// ctrCantiere checks that a chosen cantiere belongs to the chosen commessa.
        /// </summary>
        public int? IdAppaltoCommessaFiltro
        {
            get { return idappaltocommessafiltro; }
            set
            {
                idappaltocommessafiltro = value;
                OnPropertyChanged(nameof(IdAppaltoCommessaFiltro));
            }
        }
        int? idappaltocommessafiltro;
        public int? IdCantiereFiltro
        {
            get { return idcantierefiltro; }
            set
            {
                idcantierefiltro = value;
                OnPropertyChanged(nameof(IdCantiereFiltro));
            }
        }
        int? idcantierefiltro;
        public int? IdCentroCostoFiltro
        {
            get { return idcentrocostofiltro; }
            set
            {
                idcentrocostofiltro = value;
                OnPropertyChanged(nameof(IdCentroCostoFiltro));
            }
        }
        int? idcentrocostofiltro;
        /// <summary>
        /// Passed to GetMovimenti. Destination ids also split rows in the customer and detailed
        /// groupings, and they get the destination name appended after the sums are built.
        /// </summary>
        public bool StampaDestinazioni
        {
            get { return stampadestinazioni; }
            set
            {
                stampadestinazioni = value;
                OnPropertyChanged(nameof(StampaDestinazioni));
            }
        }
        bool stampadestinazioni;
        /// <summary>
        /// Honoured only in the customer-detailed layout. It is sent as "S" only when there is no
        /// year comparison and values are printed, that is when StampaTipoValori is not "Q".
        /// </summary>
        public bool TotaliCliente
        {
            get { return totalicliente; }
            set
            {
                totalicliente = value;
                OnPropertyChanged(nameof(TotaliCliente));
            }
        }
        bool totalicliente;
        /// <summary>
        /// FineStampa sends "N" to the VisualizzaProduttore report parameter when this is true and
        /// "S" when it is false.
        /// </summary>
        public bool swStampaProduttore
        {
            get { return swstampaproduttore; }
            set
            {
                swstampaproduttore = value;
                OnPropertyChanged(nameof(swStampaProduttore));
            }
        }
        bool swstampaproduttore;
        /// <summary>
        /// When grouping by merchandise group, a message box is shown for each found row whose
        /// article has no group.
        /// </summary>
        public bool swCtrGruppoMerceologico
        {
            get { return swctrgruppomerceologico; }
            set
            {
                swctrgruppomerceologico = value;
                OnPropertyChanged(nameof(swCtrGruppoMerceologico));
            }
        }
        bool swctrgruppomerceologico;
        /// <summary>
        /// Adds a "DIFF" row next to each current-year row, holding current minus previous-year
        /// amounts. Stampa forces it off when no year is set.
        /// </summary>
        public bool swConfrontoAnnoPrecedente
        {
            get { return swconfrontoannoprecedente; }
            set
            {
                swconfrontoannoprecedente = value;
                OnPropertyChanged(nameof(swConfrontoAnnoPrecedente));
            }
        }
        bool swconfrontoannoprecedente;
        public bool swAccorpaClifor
        {
            get { return swaccorpaclifor; }
            set
            {
                swaccorpaclifor = value;
                OnPropertyChanged(nameof(swAccorpaClifor));
            }
        }
        bool swaccorpaclifor;
        /// <summary>
        /// The article search control. IdArticolo restricts the report to one article, and a
        /// non-empty ListaArticoli restricts it to the listed articles. Either one skips the
        /// article filter dialog.
        /// </summary>
        public ControlloRicercaArticoli Cra
        {
            get { return cra!; }
            set
            {
                cra = value;
                OnPropertyChanged(nameof(Cra));
            }
        }
        ControlloRicercaArticoli? cra;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// The warehouse settings: AnnoUltimaChiusura sets the default year and UtilizzoSezionali
        /// controls whether the section selector is shown.
        /// </summary>
        public Dgmagazzino DGMagazzino
        {
            get { return dgmagazzino!; }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged(nameof(DGMagazzino));
            }
        }
        Dgmagazzino? dgmagazzino;
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoRichieste { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipologiaStampa { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdinamento { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoValori { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Deposito> ListaDepositi { get; set; } = null!;
        /// <summary>
        /// ctrCantiere looks commesse up here with First, so the id it receives must be in this
        /// list.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Aziendecantieri> ListaCantieri { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<Centricosto> ListaCentriCosto { get; set; } = null!;
        public System.Collections.ObjectModel.ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get { return elencoArticoli!; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged(nameof(ElencoArticoli));
            }
        }
        System.Collections.ObjectModel.ObservableCollection<ArticoliRicerca>? elencoArticoli;
        /// <summary>
        /// InizioStampa, RicercaRigo and FineStampa look accounts up here by id and read their
        /// fields directly. Every account referenced by movements, or set as a merge target, is
        /// therefore needed here.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; } = null!;
        /// <summary>
        /// Document types whose StatisticheMensili flag decides whether a movement counts. An empty
        /// flag, "S" or "0" skips the movement, and "+" or any other value sets its sign.
        /// InizioStampa looks each movement's document type up with First.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; } = null!;
        /// <summary>
        /// The report rows, rebuilt by InizioStampa and replaced by sorted or filtered copies in
        /// FineStampa. Rows are told apart by Esercizio, which is a four-digit year or "DIFF".
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa!; }
            set
            {
                listastampa = value;
                OnPropertyChanged(nameof(ListaStampa));
            }
        }
        System.Collections.ObjectModel.ObservableCollection<ListaStampa>? listastampa;
        public System.Collections.ObjectModel.ObservableCollection<Unitamisure> ListaUnitaMisure { get; set; } = null!;
        /// <summary>
        /// Visible only when sections are used and the visibility level is 9. Otherwise the
        /// selector is Hidden and still takes its layout space.
        /// </summary>
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged(nameof(swSezionale));
            }
        }
        Visibility swsezionale;
        /// <summary>
        /// Used to print the chosen month's name in the single-month layout.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaMesi { get; set; } = null!;

        /// <summary>
        /// Returns false, after an error message, only when both ids are non-zero and the cantiere
        /// differs from the commessa's Cantiere. Any missing id passes. First throws if the
        /// commessa id is not in ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa commessa = new Aziendeappaltocommessa();
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !Libreria.FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                commessa = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != commessa.Cantiere)
                {
                    System.Windows.MessageBox.Show("Cantiere non appartenente all'appalto", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }

        //--- GENERALI -------------
        protected void OnPropertyChanged(string propertyName)
        {
            // Handlers run on the calling thread. While InizioStampa runs, that is the
            // BackgroundWorker's thread.
            if (this.PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        //---- EVENTI
        internal void Stampa()
        {
            // With no year the comparison is switched off. StampaEsercizioPrecedente would be
            // meaningless, and FineStampa would read bridator Value.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(StampaEsercizio)) swConfrontoAnnoPrecedente = false;
            // Without a deposit, only the message is shown and no filters or worker are started.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(StampaIdDeposito))
            {
                System.Windows.MessageBox.Show("Scegliere un deposito", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
            }
            else
            {
                FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();
                // The article filter dialog appears only when neither a single article nor an
                // article list was chosen. A false result cancels the print, and a null result
                // goes on with the returned filters.
                if (Cra.IdArticolo == null && (Cra.ListaArticoli == null || Cra.ListaArticoli.Count() == 0))
                {
                    LibreriaMagazzino.WPFFiltriArticoli wpfFiltriArticoli = new LibreriaMagazzino.WPFFiltriArticoli();
                    FiltriArticoli = wpfFiltriArticoli.ShowDialog();
                    if (wpfFiltriArticoli.DialogResult != null)
                        if (!(bool)wpfFiltriArticoli.DialogResult!) return;
                }

                FiltriClifor = new FiltroClientiFornitori();

                // The same cancel rule applies to the customer/supplier dialog, which appears only
                // when no single account is selected.
                if (StampaIdClifor == null)
                {
                    GestioneAnagrafica.WPFFiltriClientiFornitori wpfFiltriClifor = new GestioneAnagrafica.WPFFiltriClientiFornitori();
                    FiltriClifor = wpfFiltriClifor.ShowDialog();
                    if (wpfFiltriClifor.DialogResult != null)
                        if (!(bool)wpfFiltriClifor.DialogResult!) return;
                }

                // InizioStampa runs on a thread-pool thread. FineStampa is raised on the
                // synchronization context captured when RunWorkerAsync is called, which is the UI
                // thread when Stampa is called from it, so the report is opened from there.
                System.ComponentModel.BackgroundWorker worker = new BackgroundWorker();
                worker.DoWork += new System.ComponentModel.DoWorkEventHandler(InizioStampa);
                worker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineStampa);
                worker.RunWorkerAsync();
            }
        }

        private void InizioStampa(object? sender, DoWorkEventArgs e)
        {
            System.Diagnostics.Stopwatch stopWatch = new System.Diagnostics.Stopwatch();
            stopWatch.Start();

            // This remaps the sign flag so that invoices add and credit notes subtract. CO or FT
            // gets "-" for customers and "+" for suppliers, NC gets the reverse, and every other
            // type is emptied and so skipped. CO/FT and NC types with another TipoRichiesta keep
            // their flag.
            if (swFatturato)
            {
                foreach (Documentimagazzino di in ListaDocumentiMagazzino)
                {
                    if (di.TipoDocumento == "CO" || di.TipoDocumento == "FT")
                    {
                        if (di.TipoRichiesta == "C") di.StatisticheMensili = "-";
                        if (di.TipoRichiesta == "F") di.StatisticheMensili = "+";
                    }
                    else if (di.TipoDocumento == "NC")
                    {
                        if (di.TipoRichiesta == "C") di.StatisticheMensili = "+";
                        if (di.TipoRichiesta == "F") di.StatisticheMensili = "-";
                    }
                    else
                    {
                        di.StatisticheMensili = string.Empty;
                    }
                }
            }
            // A fresh list for each run. RicercaRigo adds rows to it as new keys appear.
            ListaStampa = new System.Collections.ObjectModel.ObservableCollection<ListaStampa>();
            RicercaMovimentiPassaggi = string.Empty;
            RicercaMovimentiPassaggi += "Scelta articoli" + System.Environment.NewLine;
            ObservableCollection<GruppiMerceologici> leggigruppimerciologici = ArchiviProvider.GetGruppiMerceologici();

            ObservableCollection<ArticoliRicerca> listaarticoli = new ObservableCollection<ArticoliRicerca>();
            bool ctrarticolo;
            int? idarticoloarchivio; ;
            // An article passes only if it matches the article filters, equals Cra.IdArticolo when
            // one is set, and appears in Cra.ListaArticoli when that list is not empty.
            foreach (ArticoliRicerca ar in ElencoArticoli)
            {
                ctrarticolo = true;
                ctrarticolo = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, leggigruppimerciologici, ar.IdProduttore, ar.IdCategoriaScontoAcquisti, ar.IdCategoriaScontoVendita, ar.IdGruppoMerce, ar.IdFornitoreAbituale,
                                                                                   ar.AreaGeografica, ar.AnnoProduzione, ar.DataFineUtilizzo, ar.TipoArticolo, ar.htlTipoServizio);
                idarticoloarchivio = Cra.IdArticolo;
                if (idarticoloarchivio != null)
                    if (ar.Id != (int)Cra.IdArticolo) ctrarticolo = false;
                if (Cra.ListaArticoli != null && Cra.ListaArticoli.Count != 0)
                    if (Cra.ListaArticoli.FirstOrDefault(x => x.Id == ar.Id) == null) ctrarticolo = false;
                if (ctrarticolo) listaarticoli.Add(ar);
            }

            RicercaMovimentiPassaggi += "Caricamento movimenti" + System.Environment.NewLine;
            ObservableCollection<ListaMovimenti> listamovimenti = new ObservableCollection<ListaMovimenti>();
            // The provider receives every print option. The comparison flag is passed so that
            // previous-year movements can be returned together with the current ones.
            listamovimenti = provider.GetMovimenti(StampaEsercizio, StampaEsercizioPrecedente, StampaTipoRichiesta, StampaIdDeposito, Cra.IdArticolo, StampaSezionale, StampaIdClifor, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, StampaDestinazioni, swConfrontoAnnoPrecedente, swPrezziIvati);

            RicercaMovimentiPassaggi += "Preparazione stampa" + System.Environment.NewLine;
            int mese = 0;
            int segno = 0;
            Documentimagazzino? di_macero;

            foreach (ListaMovimenti item in listamovimenti)
            {
                // Only document types with a flag other than empty or "S" are processed, and "0"
                // is then skipped explicitly. A non-zero agent filter drops movements of other
                // agents.
                di_macero = ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumentoMagazzino);
                if (!string.IsNullOrEmpty(di_macero.StatisticheMensili) && di_macero.StatisticheMensili != "S")
                {
                    if (di_macero.StatisticheMensili == "0") continue;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdAgente))
                    {
                        if (item.IdAgente != FiltriClifor.IdAgente) continue;
                    }
                    mese = 0; segno = 0;

                    //--------- PASSAGGIO ACCORPAMENTO CLIFOR DI/STAMES--------

                    ClientiFornitori clifor = new ClientiFornitori();
                    // Finds the movement's account and, with merging on, replaces it with its
                    // merge target. The filters, the exclusion and the row key all use the merged
                    // account from here on.
                    clifor = ListaClientiFornitori.FirstOrDefault(x => x.Id == item.IdClifor)!;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(clifor.IdCliforAccorpaStames) && swAccorpaClifor)
                        clifor = ListaClientiFornitori.FirstOrDefault(x => x.Id == clifor.IdCliforAccorpaStames)!;

                    int _idclifor = clifor.Id;
                    if (GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, clifor.Zona, clifor.Nazione, clifor.IdRegione, clifor.IdProvincia, clifor.IdSettoreAttivita, _idclifor, null))
                    {
                        if (clifor.Id == StampaIdCliforEscluso) continue;

                        // Movements of articles that did not pass the article selection are
                        // skipped here.
                        ArticoliRicerca? ar = listaarticoli.FirstOrDefault(x => x.Id == item.IdArticolo);

                        if (ar != null)
                        {
                            ListaStampa rigostampa = new ListaStampa();
                            // The year string is formatted with four digits. FineStampa matches it
                            // against StampaEsercizio.ToString(), which gives the same text for
                            // four-digit years.
                            rigostampa = RicercaRigo(ar, item, _idclifor, item.DataDocumento!.Year.ToString("0000"));
                            mese = item.DataDocumento.Month;

                            bool ctrmese = true;
                            // The FinoMese cut-off only applies when no single month is chosen.
                            if (SingoloMese == 0 && FinoMese != 0)
                                if (mese > FinoMese) ctrmese = false;

                            if (ctrmese)
                            {
                                // Customer movements count positive unless the flag is "+", and
                                // supplier movements count positive only when it is "+". A
                                // TipoRichiesta other than "C" or "F" leaves segno at 0, so its
                                // amounts add nothing.
                                switch (item.TipoRichiesta)
                                {
                                    case "C":
                                        if (di_macero.StatisticheMensili == "+") segno = -1; else segno = 1;
                                        break;
                                    case "F":
                                        if (di_macero.StatisticheMensili == "+") segno = 1; else segno = -1;
                                        break;
                                }
                                // Rows of type "R" reverse the sign. A customer movement with a
                                // "-" flag gives 1, which becomes -1 here.
                                if (item.TipoRigo == "R") segno = segno * -1;

                                // The amount goes to the month's column: a movement in month 3
                                // adds to Quantita03. Rows of type "O" and "M" add quantity only,
                                // never value.
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Quantita)) SommaValore(rigostampa, "Quantita" + mese.ToString("00"), item.Quantita, segno);
                                if (item.TipoRigo != "O" && item.TipoRigo != "M")
                                {
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.TotaleImponibile)) SommaValore(rigostampa, "Valore" + mese.ToString("00"), item.TotaleImponibile, segno);
                                }

                                // The same key with Esercizio "DIFF" collects current-year amounts
                                // as they are and previous-year amounts with the sign reversed. A
                                // quantity of 10 this year and 4 last year leaves 6.
                                if (swConfrontoAnnoPrecedente)
                                {
                                    rigostampa = RicercaRigo(ar, item, _idclifor, "DIFF");
                                    if (item.DataDocumento.Year == StampaEsercizioPrecedente) segno = segno * -1;
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Quantita)) SommaValore(rigostampa, "Quantita" + mese.ToString("00"), item.Quantita, segno);
                                    if (item.TipoRigo != "O" && item.TipoRigo != "M")
                                    {
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.TotaleImponibile)) SommaValore(rigostampa, "Valore" + mese.ToString("00"), item.TotaleImponibile, segno);
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // Only rows built by the customer or detailed groupings carry IdDestinazione, and
            // those also set IdClifor, so the cast has a value. The destination name is appended
            // after the account label.
            foreach (ListaStampa item in ListaStampa.Where(x => x.IdDestinazione.HasValue))
            {
                item.RagionprineVane = item.RagionprineVane!.Trim() + " - " + provider.LeggiDestinazione((int)item.IdClifor!, item.IdDestinazione).Trim();
            }

            // Articolo01 and Articolo02 are the sort keys FineStampa uses. They follow
            // StampaOrdinamento, so "D" sorts by description, then by code.
            foreach (ListaStampa item in ListaStampa)
            {
                if (StampaOrdinamento == "D")
                {
                    item.Articolo01 = item.Descrizione;
                    item.Articolo02 = item.CodiceArticolo;
                }
                else
                {
                    item.Articolo01 = item.CodiceArticolo;
                    item.Articolo02 = item.Descrizione;
                }
            }

            stopWatch.Stop();
            RicercaMovimentiPassaggi += "Tempo impiegato " + stopWatch.Elapsed.ToString() + System.Environment.NewLine;
            RicercaMovimentiPassaggi += "Movimenti caricati " + listamovimenti.Count().ToString() + System.Environment.NewLine;
        }

        /// <summary>
        /// Returns the row in ListaStampa that matches the movement's key for the current grouping,
        /// adding one if absent. The returned object stays in the list, so SommaValore updates it
        /// in place. Grouping "G" takes precedence, then the detailed type "D", then the article or
        /// account grouping.
        /// </summary>
        private ListaStampa RicercaRigo(ArticoliRicerca articolo, ListaMovimenti item, int idclifor, string anno)
        {
            ListaStampa rigostampa = new ListaStampa();

            if (StampaTipologia == "G")
            {
                if (Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce) && swCtrGruppoMerceologico) System.Windows.MessageBox.Show("Articolo senza gruppo merceologico " + articolo.Codice + " " + articolo.Descrizione, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, MessageBoxImage.Information);
                // A group row is keyed on merchandise group, request type and year only, so
                // articles and accounts in the same group are summed together.
                rigostampa = ListaStampa.FirstOrDefault(x => x.IdGruppoMerceologico == articolo.IdGruppoMerce && x.TipoRichiesta == item.TipoRichiesta && x.Esercizio == anno)!;
                if (rigostampa == null)
                {
                    rigostampa = new ListaStampa();
                    rigostampa.TipoRichiesta = item.TipoRichiesta;
                    rigostampa.IdGruppoMerceologico = articolo.IdGruppoMerce;
                    rigostampa.GruppoMerceologico = articolo.GruppoMerceologico;
                    rigostampa.Esercizio = anno;
                    ListaStampa.Add(rigostampa);
                }
            }
            else if (StampaTipo == "D")
            {
                // The detailed key adds account and destination to the article, so each article
                // gets one row per account, destination and year.
                rigostampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == item.IdArticolo && x.TipoRichiesta == item.TipoRichiesta && x.IdClifor == idclifor && x.IdDestinazione == item.IdDestinazione && x.Esercizio == anno)!;
                if (rigostampa == null)
                {
                    rigostampa = new ListaStampa();
                    rigostampa.IdArticolo = item.IdArticolo;
                    rigostampa.CodiceArticolo = articolo.Codice;
                    rigostampa.Produttore = articolo.Produttore;
                    rigostampa.UnitaMisura = articolo.UnitaMisura;
                    rigostampa.Descrizione = articolo.Descrizione!.Trim();
                    rigostampa.IdGruppoMerceologico = articolo.IdGruppoMerce;
                    rigostampa.GruppoMerceologico = articolo.GruppoMerceologico;
                    rigostampa.TipoRichiesta = item.TipoRichiesta;
                    rigostampa.IdClifor = idclifor;
                    rigostampa.IdDestinazione = item.IdDestinazione;
                    // The label is the account code padded to six digits followed by the name:
                    // code 42 gives "000042 " and then the name.
                    rigostampa.RagionprineVane = ListaClientiFornitori.First(x => x.Id == idclifor).Codice.ToString("000000") + " " + ListaClientiFornitori.First(x => x.Id == idclifor).RagionprineVane;
                    rigostampa.Esercizio = anno;
                    ListaStampa.Add(rigostampa);
                }
            }
            else
            {
                switch (StampaTipologia)
                {
                    case "A":
                        // The article grouping keys on article, request type and year, summing
                        // across all accounts.
                        rigostampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == item.IdArticolo && x.TipoRichiesta == item.TipoRichiesta && x.Esercizio == anno)!;
                        if (rigostampa == null)
                        {
                            rigostampa = new ListaStampa();
                            rigostampa.IdArticolo = item.IdArticolo;
                            rigostampa.CodiceArticolo = articolo.Codice;
                            rigostampa.Produttore = articolo.Produttore;
                            rigostampa.UnitaMisura = articolo.UnitaMisura;
                            rigostampa.Descrizione = articolo.Descrizione!.Trim();
                            rigostampa.TipoRichiesta = item.TipoRichiesta;
                            rigostampa.Esercizio = anno;
                            ListaStampa.Add(rigostampa);
                        }
                        break;
                    case "C":
                        // The account grouping keys on account, destination, request type and
                        // year, summing across all articles.
                        rigostampa = ListaStampa.FirstOrDefault(x => x.TipoRichiesta == item.TipoRichiesta && x.IdClifor == idclifor && x.IdDestinazione == item.IdDestinazione && x.Esercizio == anno)!;
                        if (rigostampa == null)
                        {
                            rigostampa = new ListaStampa();
                            rigostampa.TipoRichiesta = item.TipoRichiesta;
                            rigostampa.IdClifor = idclifor;
                            rigostampa.IdDestinazione = item.IdDestinazione;
                            rigostampa.RagionprineVane = ListaClientiFornitori.First(x => x.Id == idclifor).Codice.ToString("000000") + " " + ListaClientiFornitori.First(x => x.Id == idclifor).RagionprineVane;
                            rigostampa.Esercizio = anno;
                            ListaStampa.Add(rigostampa);
                        }
                        break;
                }
            }
            return rigostampa;
        }

        /// <summary>
        /// A lookup-only form using the same keys and precedence as the overload above. It never
        /// adds a row, and it returns null when no row matches, which FineStampa checks.
        /// </summary>
        private ListaStampa RicercaRigo(int? idgruppomerce, string tiporichiesta, int? idarticolo, int? idclifor, int? iddestinazione, string anno)
        {
            ListaStampa rigostampa = new ListaStampa();
            if (StampaTipologia == "G")
            {
                rigostampa = ListaStampa.FirstOrDefault(x => x.IdGruppoMerceologico == idgruppomerce && x.TipoRichiesta == tiporichiesta && x.Esercizio == anno)!;
            }
            else if (StampaTipo == "D")
            {
                rigostampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == idarticolo && x.TipoRichiesta == tiporichiesta && x.IdClifor == idclifor && x.IdDestinazione == iddestinazione && x.Esercizio == anno)!;
            }
            else
            {
                switch (StampaTipologia)
                {
                    case "A":
                        rigostampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == idarticolo && x.TipoRichiesta == tiporichiesta && x.Esercizio == anno)!;
                        break;
                    case "C":
                        rigostampa = ListaStampa.FirstOrDefault(x => x.TipoRichiesta == tiporichiesta && x.IdClifor == idclifor && x.IdDestinazione == iddestinazione && x.Esercizio == anno)!;
                        break;
                }
            }
            return rigostampa;
        }

        /// <summary>
        /// Adds valoreoriginale times segno to the property named nomeproprieta, found by
        /// reflection. Callers pass only non-zero amounts. The property must exist on ListaStampa.
        /// </summary>
        private void SommaValore(ListaStampa rigostampa, string nomeproprieta, decimal? valoreoriginale, int segno)
        {
            decimal? valorenuovo;
            var propertyname = rigostampa.GetType().GetProperty(nomeproprieta);
            decimal? valorelettodatabella = default(decimal);
            var propertyvalue = rigostampa.GetType().GetProperty(nomeproprieta)!.GetValue(rigostampa, null);
            // A null property counts as 0. The stored value is read back by round-tripping through
            // bridator string form.
            if (propertyvalue != null) valorelettodatabella = decimal.Parse(propertyvalue.ToString()!);

            // Values held as 5 plus an amount of 2 with segno -1 give 3.
            valorenuovo = valorelettodatabella + (valoreoriginale * segno);
            // GetUnderlyingType only returns a type for Nullable properties, so the target column
            // must be declared as a nullable type.
            var unttype = Nullable.GetUnderlyingType(propertyname!.PropertyType);
            // ToString and ChangeType both use the current culture, so the text converts back to
            // the column's type without a separator mismatch.
            dynamic valuetoset = Convert.ChangeType(valorenuovo!.ToString(), unttype!);
            rigostampa.GetType().GetProperty(nomeproprieta)!.SetValue(rigostampa, valuetoset, null);
        }

        private void FineStampa(object? sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrowing here moves an exception from the worker onto the thread that raises the
            // completion event, so it is not silently lost.
            if (e.Error != null)
            {
                throw e.Error;
            }
            // Company name, address, locality and VAT number make up the fixed header parameters.
            GestioneAnagrafica.Model.AnagraficaStampe anagraficaazienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> parametri = new List<Main.ParametriReport>();
            Main.ParametriReport rs = new Main.ParametriReport();
            rs.Nome = "RagionprineVaneAzienda"; rs.Valore = AziendaCorrente.RagionprineVane;
            parametri.Add(rs);
            Main.ParametriReport ind = new Main.ParametriReport();
            ind.Nome = "IndirizzoAzienda"; ind.Valore = anagraficaazienda.Indirizzo;
            parametri.Add(ind);
            Main.ParametriReport loc = new Main.ParametriReport();
            loc.Nome = "LocalitaAzienda"; loc.Valore = anagraficaazienda.Localita;
            parametri.Add(loc);
            Main.ParametriReport piva = new Main.ParametriReport();
            piva.Nome = "PartitaIvaAzienda"; piva.Valore = "Partita IVA " + anagraficaazienda.PartitaIva;
            parametri.Add(piva);

            string desdeposito = "";
            desdeposito = "Deposito " + ListaDepositi.First(x => x.Id == StampaIdDeposito).Descrizione;
            Main.ParametriReport desdep = new Main.ParametriReport();
            desdep.Nome = "DescrizioneDeposito"; desdep.Valore = desdeposito;
            parametri.Add(desdep);

            Main.ParametriReport esercizio = new Main.ParametriReport(); esercizio.Nome = "Esercizio"; esercizio.Valore = StampaEsercizio.ToString(); parametri.Add(esercizio);
            Main.ParametriReport eserciziopre = new Main.ParametriReport();
            eserciziopre.Nome = "EsercizioPrecedente";
            // Without a comparison, "0" is sent instead of a year. The comparison can only be on
            // when a year exists, because Stampa switches it off otherwise.
            if (swConfrontoAnnoPrecedente)
                eserciziopre.Valore = StampaEsercizioPrecedente.Value.ToString("0000");
            else
                eserciziopre.Valore = "0";
            parametri.Add(eserciziopre);

            string dtrs = string.Empty; string dind = string.Empty; string dlocal = string.Empty; string dpivaf = string.Empty;
            // The header fields of the account stay empty strings unless a single account was
            // selected. The VAT number and the fiscal code are joined into one field.
            if (StampaIdClifor != null)
            {
                AnagraficaStampe inslistino = GestioneAnagrafica.Varie.GetAnagrafica(ListaClientiFornitori.First(x => x.Id == StampaIdClifor).IdAnagrafica);
                dtrs = inslistino.RagionprineVane;
                dind = inslistino.Indirizzo; dlocal = inslistino.Localita;
                if (!string.IsNullOrEmpty(inslistino.PartitaIva) || !string.IsNullOrEmpty(inslistino.CodiceFiscale))
                {
                    if (!string.IsNullOrEmpty(inslistino.PartitaIva)) dpivaf = "P.IVA " + inslistino.PartitaIva;
                    if (!string.IsNullOrEmpty(inslistino.CodiceFiscale)) dpivaf += "Cod. fiscale " + inslistino.CodiceFiscale;
                }
            }

            Main.ParametriReport rsclifor = new Main.ParametriReport(); rsclifor.Nome = "RagionprinevaneClifor"; rsclifor.Valore = dtrs; parametri.Add(rsclifor);
            Main.ParametriReport indclifor = new Main.ParametriReport(); indclifor.Nome = "IndirizzoClifor"; indclifor.Valore = dind; parametri.Add(indclifor);
            Main.ParametriReport localclifor = new Main.ParametriReport(); localclifor.Nome = "LocalitaClifor"; localclifor.Valore = dlocal; parametri.Add(localclifor);
            Main.ParametriReport pivaclifor = new Main.ParametriReport(); pivaclifor.Nome = "PartitaIvaClifor"; pivaclifor.Valore = dpivaf; parametri.Add(pivaclifor);

            Main.ParametriReport confrontoesercizioprec = new Main.ParametriReport();
            confrontoesercizioprec.Nome = "swConfronto"; confrontoesercizioprec.Valore = "N";
            if (swConfrontoAnnoPrecedente) confrontoesercizioprec.Valore = "S";
            parametri.Add(confrontoesercizioprec);

            Main.ParametriReport ord = new Main.ParametriReport(); ord.Nome = "Ordinamento"; ord.Valore = StampaOrdinamento; parametri.Add(ord);

            Main.ParametriReport swprod = new Main.ParametriReport();
            swprod.Nome = "VisualizzaProduttore";
            if (swStampaProduttore) swprod.Valore = "N"; else swprod.Valore = "S";
            parametri.Add(swprod);
            Main.ParametriReport quan = new Main.ParametriReport();
            Main.ParametriReport valo = new Main.ParametriReport();

            // The layout name is built from parts. Article grouping with detail gives
            // "Statistichemensiliarticoliclienti", account grouping with detail gives
            // "Statistichemensiliclientiarticoli", and the single-month case appends "mese" before
            // ".rdlc".
            string modelloreport = "Statistichemensili";
            switch (StampaTipologia)
            {
                case "A":
                    modelloreport += "articoli";
                    if (StampaTipo == "D")
                    {
                        modelloreport += "clienti";
                        // Rows are sorted by producer, then by the two article keys, request type,
                        // account and year, so each year and its DIFF row print together.
                        ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(o => o.Produttore).ThenBy(x => x.Articolo01).ThenBy(y => y.Articolo02).ThenBy(t => t.TipoRichiesta).ThenBy(z => z.RagionprineVane).ThenBy(a => a.Esercizio));
                    }
                    else
                    {
                        ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(o => o.Produttore).ThenBy(x => x.Articolo01).ThenBy(y => y.Articolo02).ThenBy(t => t.TipoRichiesta).ThenBy(a => a.Esercizio));
                    }
                    switch (StampaTipoValori)
                    {
                        case "Q":
                            quan.Nome = "Quantita"; quan.Valore = "S"; parametri.Add(quan);
                            valo.Nome = "Valore"; valo.Valore = "N"; parametri.Add(valo);
                            break;
                        case "V":
                            quan.Nome = "Quantita"; quan.Valore = "N"; parametri.Add(quan);
                            valo.Nome = "Valore"; valo.Valore = "S"; parametri.Add(valo);
                            break;
                        default:
                            quan.Nome = "Quantita"; quan.Valore = "S"; parametri.Add(quan);
                            valo.Nome = "Valore"; valo.Valore = "S"; parametri.Add(valo);
                            break;
                    }
                    break;
                case "C":
                    modelloreport += "clienti";
                    if (StampaTipo == "D")
                    {
                        // The account-detail layout is the only one that gets the TotaliCliente
                        // parameter.
                        Main.ParametriReport ptotali = new Main.ParametriReport();
                        ptotali.Nome = "TotaliCliente";
                        if (!swConfrontoAnnoPrecedente && StampaTipoValori != "Q" && TotaliCliente)
                            ptotali.Valore = "S"; else ptotali.Valore = "N";
                        parametri.Add(ptotali);

                        modelloreport += "articoli";
                        ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(t => t.TipoRichiesta).ThenBy(z => z.RagionprineVane).ThenBy(o => o.Produttore).ThenBy(x => x.Articolo01).ThenBy(y => y.Articolo02).ThenBy(a => a.Esercizio));
                        switch (StampaTipoValori)
                        {
                            case "Q":
                                quan.Nome = "Quantita"; quan.Valore = "S"; parametri.Add(quan);
                                valo.Nome = "Valore"; valo.Valore = "N"; parametri.Add(valo);
                                break;
                            case "V":
                                quan.Nome = "Quantita"; quan.Valore = "N"; parametri.Add(quan);
                                valo.Nome = "Valore"; valo.Valore = "S"; parametri.Add(valo);
                                break;
                            default:
                                quan.Nome = "Quantita"; quan.Valore = "S"; parametri.Add(quan);
                                valo.Nome = "Valore"; valo.Valore = "S"; parametri.Add(valo);
                                break;
                        }
                    }
                    else
                    {
                        // The account summary always shows both quantity and value, whatever
                        // StampaTipoValori says.
                        ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(t => t.TipoRichiesta).ThenBy(z => z.RagionprineVane).ThenBy(a => a.Esercizio));
                        quan.Nome = "Quantita"; quan.Valore = "S";
                        parametri.Add(quan);
                        valo.Nome = "Valore"; valo.Valore = "S";
                        parametri.Add(valo);
                    }
                    break;
                case "G":
                    modelloreport += "gruppomerceologico";
                    // The group layout adds neither the Quantita nor the Valore parameter.
                    ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(o => o.GruppoMerceologico).ThenBy(t => t.TipoRichiesta).ThenBy(a => a.Esercizio));
                    break;
            }

            // The single-month layout copies the chosen month's values into columns 01 (this
            // year), 02 (previous year) and 03 (DIFF), then keeps only the current-year rows.
            if (SingoloMese != 0 && FinoMese == 0)
            {
                modelloreport += "mese";
                Main.ParametriReport mese = new Main.ParametriReport(); mese.Nome = "Mese";
                mese.Valore = ListaMesi.First(x => x.Id == SingoloMese).Descrizione;
                parametri.Add(mese);
                string esercizioanno = StampaEsercizio.Value.ToString();
                ListaStampa la = new ListaStampa();

                foreach (ListaStampa item in ListaStampa.Where(x => x.Esercizio == esercizioanno))
                {
                    // Month column 01 is read before columns 02 and 03 are overwritten. With month
                    // 3, Quantita03 is copied into Quantita01 before the DIFF value replaces
                    // Quantita03. Convert.ToDecimal turns a null column into 0.
                    item.Quantita01 = Convert.ToDecimal(item.GetType().GetProperty("Quantita" + SingoloMese.ToString("00"))!.GetValue(item, null));
                    item.Valore01 = Convert.ToDecimal(item.GetType().GetProperty("Valore" + SingoloMese.ToString("00"))!.GetValue(item, null));

                    // The previous-year row is searched under StampaEsercizio minus one. When no
                    // such row was built, for example because no previous-year movement arrived,
                    // columns 02 are left null.
                    la = RicercaRigo(item.IdGruppoMerceologico, item.TipoRichiesta!, item.IdArticolo, item.IdClifor, item.IdDestinazione, (StampaEsercizio.Value - 1).ToString());
                    if (la != null)
                    {
                        item.Quantita02 = Convert.ToDecimal(la.GetType().GetProperty("Quantita" + SingoloMese.ToString("00"))!.GetValue(la, null));
                        item.Valore02 = Convert.ToDecimal(la.GetType().GetProperty("Valore" + SingoloMese.ToString("00"))!.GetValue(la, null));
                    }
                    else
                    {
                        item.Quantita02 = null;
                        item.Valore02 = null;
                    }

                    la = RicercaRigo(item.IdGruppoMerceologico, item.TipoRichiesta!, item.IdArticolo, item.IdClifor, item.IdDestinazione, "DIFF");
                    if (la != null)
                    {
                        item.Quantita03 = Convert.ToDecimal(la.GetType().GetProperty("Quantita" + SingoloMese.ToString("00"))!.GetValue(la, null));
                        item.Valore03 = Convert.ToDecimal(la.GetType().GetProperty("Valore" + SingoloMese.ToString("00"))!.GetValue(la, null));
                    }
                    else
                    {
                        item.Quantita03 = null;
                        item.Valore03 = null;
                    }
                }
                // Previous-year and DIFF rows have already been read into columns 02 and 03, so
                // they are dropped from the printed list.
                ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.Where(x => x.Esercizio == esercizioanno));
            }



            modelloreport += ".rdlc";
            // The report window takes the final rows, the layout name and the parameters, and Show
            // opens it without blocking.
            Main.ElsatixRepo wp = new Main.ElsatixRepo("Statistichemensili", ListaStampa, modelloreport, parametri);
            wp.Show();
            // InizioStampa rewrote the StatisticheMensili flags on these shared objects. Reloading
            // them restores the archive flags before the next print.
            if (swFatturato)
                ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
        }
    }
}
