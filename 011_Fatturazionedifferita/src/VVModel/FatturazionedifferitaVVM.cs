/*
 * Turns delivery notes (DDT) into deferred invoices for a WPF screen. LetturaDDT reads the DDTs of
 * the chosen document type and date range, filters them into ListaDDT, and aborts if any of them
 * is locked. GenerazioneFatture groups them into invoice headers and rows and, on a final run
 * (TipoStampa "D"), saves invoices, electronic-invoice references and accounting through
 * CollegaModuli. FineGeneraFatture then shows a report for a trial run ("P"). GeneraCommand runs
 * these steps on a BackgroundWorker, while SelezioneCommand lets the user tick DDTs on a page
 * before GeneraSelezione runs them. Progress and timing text builds up in GeneraFattura.
 */
using Controlli.Command;
using Fatturazionedifferita.DataAccess;
using Fatturazionedifferita.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Articoli = LibreriaMagazzino.Model.Articoli;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows;

namespace Fatturazionedifferita.VVModel
{
    public class FatturazionedifferitaVVM :INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack handed to InfoPage when the management page is shown or closed; it must be
        /// set before SelezioneFatture, EsciPageGestione or GeneraSelezione runs.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private readonly FatturazionedifferitaProvider provider;
        /// <summary>
        /// Sezionale of the DDTs to bill: in LetturaDDT a DDT passes only when its Sezionale equals
        /// this value. It starts at 1 in the constructor.
        /// </summary>
        private short calcolosezionale;
        /// <summary>
        /// Document type whose movements are read as the source DDTs. Its Id also selects which
        /// rows of each DDT are copied, and its swPrezzoIvato drives the VAT conversion of prices.
        /// </summary>
        private Documentimagazzino documentomagazzinoddt;
        /// <summary>
        /// Document type of the invoices produced. Its Id is stamped on every invoice and row, and
        /// it supplies numbering, the accounting causal and the price-with-VAT setting.
        /// </summary>
        private Documentimagazzino documentomagazzinofd;
        /// <summary>
        /// When null, LetturaDDT filters customers through the criteria chosen in the filter
        /// dialog; when set, only DDTs of this customer are kept.
        /// </summary>
        private ClientiFornitori clientecorrente;
        private DateTime datafattura;
        private DateTime dalladata;
        private DateTime alladata;
        private bool swraggruppaarticoli;
        private bool swraggruppaprezzi;
        private bool swestremicorpo;
        private bool sweliminaestremi;
        private bool swdocumentosospeso;
        private bool swsplitpayment;
        private bool swcalcoloprezzi;
        private string tipostampa;
        private FiltroClientiFornitori filtriclifor;
        /// <summary>
        /// Progress log shown to the user. LetturaDDT clears it at the start of each run, and every
        /// later step appends one line ending with Environment.NewLine.
        /// </summary>
        private string generafattura;
        /// <summary>
        /// False while a run is active and true when the screen may be left. It is reset to true
        /// when the filter dialog is cancelled and at the end of FineGeneraFatture.
        /// </summary>
        private bool swesci;
        private bool swgestione;
        private int? idappaltocommessafiltro;
        private int? idcantierefiltro;
        private int? idcentrocostofiltro;
        /// <summary>
        /// Invoices built by the last run. Null means no generation has completed yet, which
        /// FineGeneraFatture treats as nothing to print.
        /// </summary>
        private ObservableCollection<Movimentimagazzino> listafatture;
        /// <summary>
        /// DDTs that passed the filters in LetturaDDT. GenerazioneFatture reads them, and
        /// GeneraSelezione narrows them to the ticked ones.
        /// </summary>
        private ObservableCollection<Movimentimagazzino> listaddt;
        /// <summary>
        /// First and last invoice numbers assigned on a final, non-suspended run, used for the
        /// closing log line.
        /// </summary>
        private string numeroiniziale;
        private string numerofinale;
        private Dgmagazzino dgmagazzino;
        /// <summary>
        /// Visibility of the sezionale input on the screen, decided once in the constructor.
        /// </summary>
        private System.Windows.Visibility swsezionale;
        private ObservableCollection<Documentimagazzino> listadocumenti;
        /// <summary>
        /// Activity Id and code for the accounting of the invoice being linked; clcAttivita
        /// recomputes both for each invoice before CollegaModuli uses them.
        /// </summary>
        private int idattivita;
        private int codiceattivita;
        /// <summary>
        /// Causal and IVA sezionali for the accounting step. GenerazioneFatture sets them only on a
        /// final, non-suspended run, before CollegaModuli reads them.
        /// </summary>
        private Causalicontabili causalecorrente;
        private Sezionaliiva sezionalecorrente;
        private Sezionaliiva sezionalecorrentecee;

        public event PropertyChangedEventHandler PropertyChanged;

        public DelegateCommand GeneraCommand { get; private set; }

        public DelegateCommand SelezioneCommand { get; private set; }

        public short CalcoloSezionale
        {
            get { return calcolosezionale; }
            set { calcolosezionale = value; OnPropertyChanged("CalcoloSezionale"); }
        }

        public Documentimagazzino DocumentoMagazzinoDDT
        {
            get { return documentomagazzinoddt; }
            set { documentomagazzinoddt = value; OnPropertyChanged("DocumentoMagazzinoDDT"); }
        }

        public Documentimagazzino DocumentoMagazzinoFD
        {
            get { return documentomagazzinofd; }
            set { documentomagazzinofd = value; OnPropertyChanged("DocumentoMagazzinoFD"); }
        }

        public ClientiFornitori ClienteCorrente
        {
            get { return clientecorrente; }
            set { clientecorrente = value; OnPropertyChanged("ClienteCorrente"); }
        }

        /// <summary>
        /// Date given to every generated invoice. GeneraFatture refuses to run when it is earlier
        /// than AllaData.
        /// </summary>
        public DateTime DataFattura
        {
            get { return datafattura; }
            set { datafattura = value; OnPropertyChanged("DataFattura"); }
        }

        public DateTime DallaData
        {
            get { return dalladata; }
            set { dalladata = value; OnPropertyChanged("DallaData"); }
        }

        public DateTime AllaData
        {
            get { return alladata; }
            set { alladata = value; OnPropertyChanged("AllaData"); }
        }

        public bool swRaggruppaArticoli
        {
            get { return swraggruppaarticoli; }
            set { swraggruppaarticoli = value; OnPropertyChanged("swRaggruppaArticoli"); }
        }

        public bool swRaggruppaPrezzi
        {
            get { return swraggruppaprezzi; }
            set { swraggruppaprezzi = value; OnPropertyChanged("swRaggruppaPrezzi"); }
        }

        public bool swEstremiCorpo
        {
            get { return swestremicorpo; }
            set { swestremicorpo = value; OnPropertyChanged("swEstremiCorpo"); }
        }

        public bool swEliminaEstremi
        {
            get { return sweliminaestremi; }
            set { sweliminaestremi = value; OnPropertyChanged("swEliminaEstremi"); }
        }

        public bool swDocumentoSospeso
        {
            get { return swdocumentosospeso; }
            set { swdocumentosospeso = value; OnPropertyChanged("swDocumentoSospeso"); }
        }

        public bool swSplitPayment
        {
            get { return swsplitpayment; }
            set { swsplitpayment = value; OnPropertyChanged("swSplitPayment"); }
        }

        public bool swCalcoloPrezzi
        {
            get { return swcalcoloprezzi; }
            set { swcalcoloprezzi = value; OnPropertyChanged("swCalcoloPrezzi"); }
        }

        /// <summary>
        /// "P" for a trial run that only builds and prints invoices in memory, "D" for a final run
        /// that numbers and saves them; the two codes come from ListaTipoStampa.
        /// </summary>
        public string TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged("TipoStampa"); }
        }

        public FiltroClientiFornitori FiltriClifor
        {
            get { return filtriclifor; }
            set { filtriclifor = value; OnPropertyChanged("FiltriClifor"); }
        }

        /// <summary>
        /// Append-only progress text; see the field above for when it is cleared.
        /// </summary>
        public string GeneraFattura
        {
            get { return generafattura; }
            set { generafattura = value; OnPropertyChanged("GeneraFattura"); }
        }

        public bool swEsci
        {
            get { return swesci; }
            set { swesci = value; OnPropertyChanged("swEsci"); }
        }

        public bool swGestione
        {
            get { return swgestione; }
            set { swgestione = value; OnPropertyChanged("swGestione"); }
        }
        public int? IdAppaltoCommessaFiltro
        {
            get { return idappaltocommessafiltro; }
            set { idappaltocommessafiltro = value; OnPropertyChanged("IdAppaltoCommessaFiltro"); }
        }

        public int? IdCantiereFiltro
        {
            get { return idcantierefiltro; }
            set { idcantierefiltro = value; OnPropertyChanged("IdCantiereFiltro"); }
        }

        public int? IdCentroCostoFiltro
        {
            get { return idcentrocostofiltro; }
            set { idcentrocostofiltro = value; OnPropertyChanged("IdCentroCostoFiltro"); }
        }

        public ObservableCollection<Movimentimagazzino> ListaFatture
        {
            get { return listafatture; }
            set { listafatture = value; OnPropertyChanged("ListaFatture"); }
        }

        public ObservableCollection<Movimentimagazzino> ListaDDT
        {
            get { return listaddt; }
            set { listaddt = value; OnPropertyChanged("ListaDDT"); }
        }

        /// <summary>
        /// Filled only on a final run with swDocumentoSospeso false. NumeroIniziale keeps the first
        /// assigned number and NumeroFinale the latest one.
        /// </summary>
        public string NumeroIniziale
        {
            get { return numeroiniziale; }
            set { numeroiniziale = value; OnPropertyChanged("NumeroIniziale"); }
        }

        public string NumeroFinale
        {
            get { return numerofinale; }
            set { numerofinale = value; OnPropertyChanged("NumeroFinale"); }
        }

        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }

        public Dgmagazzino DGMagazzino
        {
            get { return dgmagazzino; }
            set { dgmagazzino = value; OnPropertyChanged("DGMagazzino"); }
        }

        public System.Windows.Visibility swSezionale
        {
            get { return swsezionale; }
            set { swsezionale = value; OnPropertyChanged("swSezionale"); }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumenti
        {
            get { return listadocumenti; }
            set { listadocumenti = value; OnPropertyChanged("ListaDocumenti"); }
        }

        public ObservableCollection<ClientiFornitori> ListaClienti { get; set; }

        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }

        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }

        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        public ObservableCollection<Clifordestinazioni> ListaDestinazioni { get; set; }

        public ObservableCollection<LibreriaMagazzino.Model.Agenti> ListaAgenti { get; set; }

        /// <summary>
        /// Overwritten by clcAttivita for each invoice, so the values are valid only during
        /// CollegaModuli for that invoice.
        /// </summary>
        public int IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }

        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); }
        }

        public Causalicontabili CausaleCorrente
        {
            get { return causalecorrente; }
            set { causalecorrente = value; OnPropertyChanged("CausaleCorrente"); }
        }

        public Sezionaliiva SezionaleCorrente
        {
            get { return sezionalecorrente; }
            set { sezionalecorrente = value; OnPropertyChanged("SezionaleCorrente"); }
        }

        public Sezionaliiva SezionaleCorrenteCEE
        {
            get { return sezionalecorrentecee; }
            set { sezionalecorrentecee = value; OnPropertyChanged("SezionaleCorrenteCEE"); }
        }

        /// <summary>
        /// Electronic-invoice data of the invoice currently being built. It is reset to null for
        /// each invoice and created only on a final run with module 57 active.
        /// </summary>
        public Datife DatiFe { get; set; }

        public FatturazionedifferitaVVM(FatturazionedifferitaProvider provider)
        {
            this.provider = provider;
            // The two print choices: "P" trial and "D" final. TipoStampa starts at "P", so a new
            // screen does not write to the database until the user switches it.
            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle { Codice = "P", Descrizione = "Prova" });
            ListaTipoStampa.Add(new Tabelle { Codice = "D", Descrizione = "Definitiva" });
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            // Only document types with request type "C" are offered. The DDT and invoice choices
            // below are both drawn from this list.
            ListaDocumenti = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoRichiesta == "C"));
            ListaClienti = provider.GetClientiFornitori();
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);

            ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
            // Table 7 of the general tables holds payment effect types; CollegaModuli looks up the
            // code and subtype of a payment type here.
            ListaTipiEffetti = GestoreTabelle.GetTabelle(7, ValoreNullo.SI);
            ListaAgenti = provider.GetAgenti();
            ListaDestinazioni = provider.GetDestinazioni();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
            CalcoloSezionale = 1;
            DocumentoMagazzinoDDT = null;
            // A DDT document type is preselected only when exactly one exists. With none or
            // several the user must choose, and the commands stay disabled until then.
            if (ListaDocumenti.Where(x => x.TipoDocumento == "DDT" && x.TipoRichiesta == "C").Count() == 1) DocumentoMagazzinoDDT = ListaDocumenti.First(x => x.TipoDocumento == "DDT" && x.TipoRichiesta == "C");
            DocumentoMagazzinoFD = null;
            // The invoice type ("FT") is preselected under the same exactly-one rule.
            if (ListaDocumenti.Where(x => x.TipoDocumento == "FT" && x.TipoRichiesta == "C").Count() == 1) DocumentoMagazzinoFD = ListaDocumenti.First(x => x.TipoDocumento == "FT" && x.TipoRichiesta == "C");
            ClienteCorrente = null;
            DataFattura = DateTime.Today;
            DallaData = DateTime.Today;
            AllaData = DateTime.Today;
            swRaggruppaArticoli = false;
            swRaggruppaPrezzi = false;
            swEstremiCorpo = false;
            swEliminaEstremi = false;
            // New invoices are created as suspended by default, so they get no number and no
            // accounting until the user clears this flag.
            swDocumentoSospeso = true;
            swSplitPayment = false;
            swCalcoloPrezzi = false;
            TipoStampa = "P";
            // The sezionale field is shown only when the warehouse uses sezionali and the user has
            // visibility level 9; otherwise CalcoloSezionale keeps bridator default of 1.
            if (DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9) swSezionale = System.Windows.Visibility.Visible; else swSezionale = System.Windows.Visibility.Hidden;
            swGestione = false;
            swEsci = true;
            // Both commands are enabled only when a DDT type and an invoice type are set. Their
            // actions rely on that, because they read the Id of each.
            GeneraCommand = new DelegateCommand(o => GeneraFatture(), o => AbilitaGeneraFatture());
            SelezioneCommand = new DelegateCommand(o => SelezioneFatture(), o => AbilitaSelezioneFatture());
        }

        /// <summary>
        /// Returns false, after an error message, when both an appalto and a cantiere are given and
        /// the cantiere is not the one recorded on that appalto. If either is null or zero, the
        /// pair is accepted. The appalto Id must exist in ListaCommesse, or First throws.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa commessacorrente = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero<int?>(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero<int?>(idcantiere))
            {
                commessacorrente = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != commessacorrente.Cantiere) { MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return false; }
            }
            return true;
        }

        /// <summary>
        /// Backs CanExecute of GeneraCommand. The check that the two types differ is left to
        /// GeneraFatture.
        /// </summary>
        private bool AbilitaGeneraFatture()
        {
            bool si = true;
            if (DocumentoMagazzinoDDT == null || DocumentoMagazzinoFD == null) si = false;
            return si;
        }

        private bool AbilitaSelezioneFatture()
        {
            bool si = true;
            if (DocumentoMagazzinoDDT == null || DocumentoMagazzinoFD == null) si = false;
            return si;
        }

        internal void GeneraFatture()
        {
            // Using the same document type for source and invoice would make the row filter in
            // GenerazioneFatture read invoice rows as DDT rows, so the run is refused.
            if (DocumentoMagazzinoDDT.Id == DocumentoMagazzinoFD.Id)
            {
                MessageBox.Show("Impostare documenti diversi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // Example: DDTs up to 31 March with an invoice date of 30 March are rejected, because
            // the invoice would predate its notes.
            if (AllaData > DataFattura)
            {
                MessageBox.Show("Impostare correttamente la data fattura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // On a final run dated 2019 or later with module 57 active, article grouping is
            // switched off. Each DDT's rows then stay separate, so the per-DDT electronic-invoice
            // references below can point at them.
            if (TipoStampa == "D" && DataFattura.Year >= 2019 &&
                Libreria.Varie.controlloattivazionemodulo(57, DateTime.Today) == true) swRaggruppaArticoli = false;
            // Marks the screen as busy. Every exit path below, and FineGeneraFatture, sets it back
            // to true.
            swEsci = false;

            FiltriClifor = new FiltroClientiFornitori();
            // Without a single customer, the filter dialog supplies zone, nation, region,
            // province, sector and agent criteria. Cancelling it ends the run before any DDT is
            // read.
            if (ClienteCorrente == null)
            {
                GestioneAnagrafica.WPFFiltriClientiFornitori wfc = new GestioneAnagrafica.WPFFiltriClientiFornitori();
                FiltriClifor = wfc.ShowDialog();
                if (wfc.DialogResult == false) { swEsci = true; return; }
            }

            // The work runs off the UI thread. FineGeneraFatture runs on completion, where any
            // exception from the work is rethrown.
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += InizioGeneraFatture;
            bw.RunWorkerCompleted += FineGeneraFatture;
            bw.RunWorkerAsync();
        }

        private void InizioGeneraFatture(object sender, DoWorkEventArgs e)
        {
            InizioGeneraFatture();
        }

        /// <summary>
        /// Generation runs only when LetturaDDT reports no locked DDT. Otherwise ListaFatture keeps
        /// bridator previous value, which is null on a first run, and no timing line is written.
        /// </summary>
        private void InizioGeneraFatture()
        {
            // Times the whole read-and-generate sequence so its duration and the invoice count can
            // be appended to the log.
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();
            if (LetturaDDT() == true) GenerazioneFatture();
            stopWatch.Stop();
            // Example of the line written: "Tempo impiegato 00:00:03.2100000 12", where the number
            // after the time is the count of invoices built.
            if (this.ListaFatture != null) GeneraFattura = GeneraFattura + "Tempo impiegato " + stopWatch.Elapsed.ToString() + " " + ListaFatture.Count().ToString() + " " + Environment.NewLine;
        }

        private bool LetturaDDT()
        {
            // Starts as true and turns false when any selected DDT is found locked; the caller
            // then skips generation.
            bool si = true;
            GestioneAnagrafica.Model.Agenti agente = new GestioneAnagrafica.Model.Agenti();
            // Without an agent filter, agente stays an empty instance, and bridator client list is
            // passed to the filter check as it is.
            if (FiltriClifor.IdAgente != null) agente = GestioneAnagrafica.DataAccess.RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
            // With a single customer chosen, the read itself is narrowed to that customer;
            // otherwise all customers' DDTs in the range are read and filtered in memory.
            int? idclifor = null;
            if (ClienteCorrente != null) idclifor = ClienteCorrente.Id;
            // Resets the run's numbering range and progress log, so every path that generates
            // invoices starts from here or from a log left by an earlier call.
            NumeroIniziale = string.Empty;
            NumeroFinale = string.Empty;
            GeneraFattura = string.Empty;
            GeneraFattura = GeneraFattura + "Lettura DDT" + Environment.NewLine;
            ObservableCollection<Movimentimagazzino> elencoddt = new ObservableCollection<Movimentimagazzino>();
            elencoddt = LibreriaMagazzino.MovimentiMagazzino.LeggiDDTDaFatturare(DocumentoMagazzinoDDT.Id, DallaData, AllaData, idclifor);
            GeneraFattura = GeneraFattura + "Applicazione filtri" + Environment.NewLine;
            ListaDDT = new ObservableCollection<Movimentimagazzino>();
            bool favorevole = true;
            foreach (Movimentimagazzino item in elencoddt)
            {
                favorevole = true;
                // Each DDT's customer must be present in ListaClienti, or First throws and the run
                // stops.
                ClientiFornitori clifordocumento = ListaClienti.First(x => x.Id == item.IdClifor);
                if (ClienteCorrente == null)
                {
                    if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, clifordocumento.Zona, clifordocumento.Nazione,
                        clifordocumento.IdRegione, clifordocumento.IdProvincia, clifordocumento.IdSettoreAttivita,
                        clifordocumento.Id, agente.Listaclienti)) favorevole = false;
                }
                else
                {
                    if (item.IdClifor != ClienteCorrente.Id) favorevole = false;
                }
                // Each rule below can only clear favorevole, so a DDT is kept only if it passes
                // every rule. Null or zero job, site and cost-centre filters are ignored.
                if (item.Sezionale != CalcoloSezionale) favorevole = false;
                if (item.swDDTNonFatturare == true) favorevole = false;
                if (FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessaFiltro) == false &&
                IdAppaltoCommessaFiltro != item.IdAppaltoCommessa) favorevole = false;
                if (FunzioniNumeriche.IsNullOrZero(IdCantiereFiltro) == false &&
                IdCantiereFiltro != item.IdCantiere) favorevole = false;
                if (FunzioniNumeriche.IsNullOrZero(IdCentroCostoFiltro) == false &&
                IdCentroCostoFiltro != item.IdCentroCosto) favorevole = false;
                // With split payment requested, only customers flagged for split payment are
                // billed. Customers with a null flag are treated as not flagged.
                if (this.swSplitPayment == true && (clifordocumento.swSplitPayment == null || clifordocumento.swSplitPayment == false)) favorevole = false;
                // Suspended DDTs are excluded and listed in the log with date and customer name so
                // the user can see why they were skipped.
                if (item.swSospeso == true)
                {
                    GeneraFattura = GeneraFattura + "DDT sospeso " + item.DataDocumento.ToShortDateString() + " - " + clifordocumento.RagionprineVane.Trim() + Environment.NewLine;
                    favorevole = false;
                }

                if (favorevole == true)
                {
                    // The customer name is copied onto the DDT for display on the selection page.
                    item.DescrizioneCliente = clifordocumento.RagionprineVane;
                    ListaDDT.Add(item);
                }
            }
            // Every selected DDT is checked and each locked one gets bridator own message. The run is
            // then abandoned as a whole rather than skipping those notes.
            foreach (Movimentimagazzino item in ListaDDT)
            {
                // The lock is checked on the "Movmag" record of each DDT. Both an ordinary and a
                // forced lock block the run.
                Libreria.StatoLock stato = Libreria.Lock.IsLocked("Movmag", item.Id);
                if (stato == StatoLock.Locked || stato == StatoLock.ForceLocked) { MessageBox.Show("Documento " + item.DataDocumento.ToShortDateString() + " nr. " + item.NumeroDocumento + " " + Libreria.Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK); si = false; }
            }
            return si;
        }

        /// <summary>
        /// Groups ListaDDT into invoice headers, builds one invoice per header, and on a final run
        /// saves it with bridator rows, links and accounting. The order is: grouping, invoice headers
        /// and rows, causal and sezionale lookup, totals and accounting, and finally sorting by
        /// customer code.
        /// </summary>
        private void GenerazioneFatture()
        {
            int? idclifor;
            // idclifor is reassigned for each DDT below, so this starting value only matters when
            // ListaDDT is empty.
            idclifor = null;
            if (ClienteCorrente != null) idclifor = ClienteCorrente.Id;
            GeneraFattura = GeneraFattura + "Raggruppamento DDT" + Environment.NewLine;
            int iddestinazione = 0;
            ObservableCollection<TestataMovimenti> movimentiraggruppati = new ObservableCollection<TestataMovimenti>();
            foreach (Movimentimagazzino item in ListaDDT)
            {
                ClientiFornitori cliforddt = ListaClienti.First(x => x.Id == item.IdClifor);
                idclifor = cliforddt.Id;
                iddestinazione = 0;
                // When the customer names another customer in IdClienteFatturaGiroTre, the invoice
                // is issued to that one. DDTs of several customers can then merge into one
                // invoice.
                if (!FunzioniNumeriche.IsNullOrZero(cliforddt.IdClienteFatturaGiroTre)) idclifor = cliforddt.IdClienteFatturaGiroTre;

                // Destination splits invoices only for DDTs that ask for destination grouping. All
                // others use destination 0, so different destinations can share an invoice.
                if (item.swRaggruppamentoDestinazioni == true && !FunzioniNumeriche.IsNullOrZero(item.IdDestinazione)) iddestinazione = item.IdDestinazione.Value;

                TestataMovimenti movtestata = new TestataMovimenti();
                Datife datifeddt = new Datife();
                // Each DDT's own electronic-invoice data, if any, supply the administrative, SAL
                // and main-invoice references that form part of the grouping key.
                if (!FunzioniNumeriche.IsNullOrZero(item.IdDatiFe)) datifeddt = provider.LeggiDatiFe(item.IdDatiFe.Value);
                if (item.swRaggruppamentoDDT == true)
                {
                    // A DDT that allows grouping joins the first header with the same bill-to
                    // customer, agent, payment code, expense flag, destination and
                    // electronic-invoice references. Example: three grouping DDTs for one
                    // customer, two with payment "R30" and one with "R60", give two invoices.
                    movtestata = movimentiraggruppati.FirstOrDefault(x => x.IdCliente == idclifor && x.swRaggruppamentoDDT == item.swRaggruppamentoDDT
                    && x.IdAgente == item.IdAgente && x.CodicePagamento == item.CodicePagamento
                  && x.swCalcoloSpeseFattura == item.swCalcoloSpeseFattura && x.IdDestinazione == iddestinazione
                  && x.RiferimentoAmministrativo == datifeddt.RiferimentoAmministrativo && x.RiferimentoSal == datifeddt.RiferimentoSal 
                  && x.DataFatturaPrincipale == datifeddt.DataFatturaPrincipale && x.NumeroFatturaPrincipale == datifeddt.NumeroFatturaPrincipale);
                    if (movtestata == null)
                    {
                        movtestata = new TestataMovimenti();
                        movtestata.ListaDDT = new ObservableCollection<CorpoMovimenti>();
                        movtestata.IdCliente = idclifor.Value;
                        movtestata.swRaggruppamentoDDT = item.swRaggruppamentoDDT;
                        movtestata.IdAgente = item.IdAgente;
                        movtestata.CodicePagamento = item.CodicePagamento;
                        movtestata.swCalcoloSpeseFattura = item.swCalcoloSpeseFattura;
                        movtestata.IdDestinazione = iddestinazione;
                        movtestata.RiferimentoAmministrativo = datifeddt.RiferimentoAmministrativo;
                        movtestata.RiferimentoSal = datifeddt.RiferimentoSal;
                        movtestata.DataFatturaPrincipale = datifeddt.DataFatturaPrincipale;
                        movtestata.NumeroFatturaPrincipale = datifeddt.NumeroFatturaPrincipale;
                        movimentiraggruppati.Add(movtestata);
                    }
                }
                else
                {
                    // A DDT that does not allow grouping always gets its own header, and so its
                    // own invoice, even if an identical header exists.
                    movtestata = new TestataMovimenti();
                    movtestata.ListaDDT = new ObservableCollection<CorpoMovimenti>();
                    movtestata.IdCliente = idclifor.Value;
                    movtestata.swRaggruppamentoDDT = item.swRaggruppamentoDDT;
                    movtestata.IdAgente = item.IdAgente;
                    movtestata.CodicePagamento = item.CodicePagamento;
                    movtestata.swCalcoloSpeseFattura = item.swCalcoloSpeseFattura;
                    movtestata.IdDestinazione = iddestinazione;
                    movtestata.RiferimentoAmministrativo = datifeddt.RiferimentoAmministrativo;
                    movtestata.RiferimentoSal = datifeddt.RiferimentoSal;
                    movtestata.DataFatturaPrincipale = datifeddt.DataFatturaPrincipale;
                    movtestata.NumeroFatturaPrincipale = datifeddt.NumeroFatturaPrincipale;
                    movimentiraggruppati.Add(movtestata);
                }
                // The header keeps only the DDT Id. The DDT itself is fetched again from ListaDDT
                // when the invoice is built.
                CorpoMovimenti movcorpo = new CorpoMovimenti();
                movcorpo.IdMovimento = item.Id;
                movtestata.ListaDDT.Add(movcorpo);
            }
            GeneraFattura = GeneraFattura + "Creazione fatture" + Environment.NewLine;
            ListaFatture = new ObservableCollection<Movimentimagazzino>();
            foreach (TestataMovimenti itemtestata in movimentiraggruppati)
            {
                // The reset keeps a previous invoice's electronic-invoice data from being reused
                // when this invoice creates none.
                DatiFe = null;
                Movimentimagazzino movdocumento = new Movimentimagazzino();
                // The invoice header is cloned from the first DDT of the group, so fields not
                // reset below, such as payment, agent and destination, come from that DDT.
                Movimentimagazzino primoddt = ListaDDT.First(x => x.Id == itemtestata.ListaDDT.First().IdMovimento);
                Deposito depositocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi().FirstOrDefault(x => x.Id == primoddt.IdDeposito);
                // If the DDT's deposit is not found, the main deposit is used. Numbering and
                // excise lookups below read its activity and site.
                if (depositocorrente == null) depositocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi().FirstOrDefault(x => x.swDepositoPrincipale == true);
                ClientiFornitori clifordocumento = ListaClienti.First(x => x.Id == itemtestata.IdCliente);
                // Running row number within this invoice. It is incremented before each row is
                // added, so rows are numbered 1, 2, 3 in insertion order.
                int docdocumento = 0;
                Libreria.GestioneDB.CopiaProprieta(primoddt, movdocumento);
                // Payment entries of the DDT must not carry over to the invoice, so all four slots
                // are cleared.
                movdocumento.IdTipoIncasso01 = null;
                movdocumento.IdTipoIncasso02 = null;
                movdocumento.IdTipoIncasso03 = null;
                movdocumento.IdTipoIncasso04 = null;
                movdocumento.ImportoIncasso01 = null;
                movdocumento.ImportoIncasso02 = null;
                movdocumento.ImportoIncasso03 = null;
                movdocumento.ImportoIncasso04 = null;
                // Id 0 marks a new record, so saving creates a new invoice instead of overwriting
                // the DDT it was cloned from.
                movdocumento.Id = 0;
                movdocumento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                movdocumento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                movdocumento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                movdocumento.OraTrasporto = null;
                movdocumento.DataDocumento = DataFattura;
                movdocumento.IdDocumentiMagazzino = DocumentoMagazzinoFD.Id;
                movdocumento.IdClifor = itemtestata.IdCliente;
                movdocumento.CodiceCliente = clifordocumento.Codice;
                // Number and numerator stay empty on a trial run and on a suspended final run;
                // only a final, non-suspended run assigns them below.
                movdocumento.NumeroDocumento = string.Empty;
                movdocumento.IdNumeratoreDocumenti = 0;
                // Only a final run writes to the database. The header is saved here, before bridator
                // rows, so that the rows and references below can use bridator Id.
                if (TipoStampa == "D")
                {
                    if (swDocumentoSospeso == false)
                    {
                        AggiornaNumeroDocumento(movdocumento, DocumentoMagazzinoFD, depositocorrente);
                        if (DocumentoMagazzinoFD.NumeratoreAlternativo != null) movdocumento.IdNumeratoreDocumenti = DocumentoMagazzinoFD.NumeratoreAlternativo.Value;
                        else movdocumento.IdNumeratoreDocumenti = DocumentoMagazzinoFD.Id;
                        // The first number assigned in the run is kept as the start of the range
                        // reported at the end.
                        if (string.IsNullOrEmpty(NumeroIniziale)) NumeroIniziale = movdocumento.NumeroDocumento;
                    }
                    // A suspended invoice is saved without a number, and CollegaModuli later skips
                    // all accounting for it.
                    if (swDocumentoSospeso == true) movdocumento.swSospeso = true;
                    // With module 57 active, a fresh set of electronic invoice data is saved for
                    // each invoice, carrying the key values of bridator group. DatiFe is reset to null
                    // per invoice, so on a trial run no references are written.
                    if (Libreria.Varie.controlloattivazionemodulo(57, DateTime.Today) == true)
                    {
                        DatiFe = new Datife();
                        DatiFe.RiferimentoAmministrativo = itemtestata.RiferimentoAmministrativo;
                        DatiFe.RiferimentoSal = itemtestata.RiferimentoSal;
                        DatiFe.DataFatturaPrincipale = itemtestata.DataFatturaPrincipale;
                        DatiFe.NumeroFatturaPrincipale = itemtestata.NumeroFatturaPrincipale;
                        DatiFe.ListaDocumenti = new ObservableCollection<Datifedocumenti>();
                        provider.AggiornaDatiFe(DatiFe);
                        movdocumento.IdDatiFe = DatiFe.Id;
                    }
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movdocumento, true);
                }
                // Excise header data are read on every run, so trial invoices carry the same
                // excise values as final ones. The deposit's site Id is converted with ToInt.
                LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(movdocumento, DocumentoMagazzinoFD, Libreria.FunzioniNumeriche.ToInt(depositocorrente.IdSede));
                // With article grouping on, all "D.D.T. n. ... del ..." comment rows are written
                // first, at the top of the invoice. Without it, each comment row precedes the rows
                // of bridator own DDT.
                if (itemtestata.swRaggruppamentoDDT == true && swRaggruppaArticoli == true)
                {
                    // With both DDT grouping and article grouping, one comment row per DDT is
                    // written before any article row.
                    foreach (CorpoMovimenti itemc in itemtestata.ListaDDT)
                    {
                        Movimentimagazzino movtes = ListaDDT.First(x => x.Id == itemc.IdMovimento);
                        Movimentimagazzinoarticoli movrigo = new Movimentimagazzinoarticoli();
                        movrigo.IdMovimentoMagazzino = movdocumento.Id;
                        docdocumento = docdocumento + 1;
                        movrigo.IdDocumentoMagazzino = DocumentoMagazzinoFD.Id;
                        movrigo.TipoRigo = "C";
                        movrigo.Rigo = docdocumento;
                        // Under licence code "220" a DDT document coded "FIR" is labelled "FIR n."
                        // instead; all other cases use "D.D.T. n.".
                        if (InfoGlobali.LicenzaUso != "220") movrigo.DescrizioneRigo = "D.D.T. n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                        else
                        {
                            if (DocumentoMagazzinoDDT.Codice == "FIR") movrigo.DescrizioneRigo = "FIR n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                            else movrigo.DescrizioneRigo = "D.D.T. n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                        }
                        movdocumento.ListaMovimentiArticoli.Add(movrigo);
                        // On a final run each comment row is saved at once, after the invoice
                        // header, so it receives its Id.
                        if (TipoStampa == "D") LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movrigo, movdocumento, DocumentoMagazzinoFD, true, true, true, DGMagazzino);
                    }
                }

                foreach (CorpoMovimenti itemd in itemtestata.ListaDDT)
                {
                    Movimentimagazzino movtes = ListaDDT.First(x => x.Id == itemd.IdMovimento);
                    // Starts as an unsaved reference; it only becomes a saved record when
                    // electronic-invoice data exist for this invoice.
                    Datifedocumenti referenzaddt = new Datifedocumenti();
                    // Each DDT adds bridator own earlier document references, copied to the invoice,
                    // and then one "BO" reference to the DDT itself. referenzaddt is left pointing
                    // at that "BO" record, so the rows below attach to it.
                    if (DatiFe != null && DatiFe.Id != 0)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(movtes.IdDatiFe))
                        {
                            Datife datifeddt = provider.LeggiDatiFe(movtes.IdDatiFe.Value);
                            foreach (Datifedocumenti itemdocumenti in datifeddt.ListaDocumenti)
                            {
                                referenzaddt = new Datifedocumenti();
                                referenzaddt.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
                                referenzaddt.IdDatiFE = DatiFe.Id;
                                referenzaddt.Sezione = itemdocumenti.Sezione;
                                referenzaddt.NumeroDocumento = itemdocumenti.NumeroDocumento;
                                referenzaddt.DataDocumento = itemdocumenti.DataDocumento;
                                referenzaddt.CodiceCommessaConvenzione = itemdocumenti.CodiceCommessaConvenzione;
                                referenzaddt.CodiceCUP = itemdocumenti.CodiceCUP;
                                referenzaddt.CodiceCIG = itemdocumenti.CodiceCIG;                                
                                provider.AggiornaDatiFeDoc(referenzaddt);
                                DatiFe.ListaDocumenti.Add(referenzaddt);
                            }
                        }
                        referenzaddt = new Datifedocumenti();
                        referenzaddt.IdDatiFE = DatiFe.Id;
                        referenzaddt.Sezione = "BO";
                        referenzaddt.NumeroDocumento = movtes.NumeroDocumento;
                        referenzaddt.DataDocumento = movtes.DataDocumento;
                        provider.AggiornaDatiFeDoc(referenzaddt);
                        referenzaddt.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
                        DatiFe.ListaDocumenti.Add(referenzaddt);
                    }
                    // A per-DDT comment row goes just before that DDT's rows when DDTs are grouped
                    // without article grouping, or, for ungrouped DDTs, only if swEstremiCorpo is
                    // set. swEliminaEstremi suppresses both cases.
                    if ((itemtestata.swRaggruppamentoDDT == true && swRaggruppaArticoli == false && swEliminaEstremi == false) ||
                        (itemtestata.swRaggruppamentoDDT == false && swEstremiCorpo == true && swEliminaEstremi == false))
                    {
                        Movimentimagazzinoarticoli movrigoestremi = new Movimentimagazzinoarticoli();
                        docdocumento = docdocumento + 1;
                        movrigoestremi.IdMovimentoMagazzino = movdocumento.Id;
                        movrigoestremi.IdDocumentoMagazzino = DocumentoMagazzinoFD.Id;
                        movrigoestremi.TipoRigo = "C";
                        movrigoestremi.Rigo = docdocumento;
                        if (InfoGlobali.LicenzaUso != "220") movrigoestremi.DescrizioneRigo = "D.D.T. n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                        else
                        {
                            if (DocumentoMagazzinoDDT.Codice == "FIR") movrigoestremi.DescrizioneRigo = "FIR n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                            else movrigoestremi.DescrizioneRigo = "D.D.T. n. " + movtes.NumeroDocumento.Trim() + " del " + movtes.DataDocumento.ToShortDateString();
                        }
                        movdocumento.ListaMovimentiArticoli.Add(movrigoestremi);
                        if (TipoStampa == "D")
                        {
                            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movrigoestremi, movdocumento, DocumentoMagazzinoFD, true, true, true, DGMagazzino);
                            if (DatiFe != null && DatiFe.Id != 0)
                            {
                                Datiferighimovimenti movrigofe = new Datiferighimovimenti();
                                // The comment row is linked to this DDT's "BO" reference, so its
                                // Id must already be assigned by the saves above.
                                movrigofe.IdDatiFeDocumenti = referenzaddt.Id;
                                movrigofe.IdMovimentiMagazzinoArticoli = movrigoestremi.Id;
                                provider.AggiornaFeDocRigo(movrigofe);
                                referenzaddt.ListaRighi.Add(movrigofe);
                            }
                        }
                    }
                    // Only rows that belong to the DDT document type are copied. Other rows stored
                    // on the same movement are ignored.
                    foreach (Movimentimagazzinoarticoli itemr in movtes.ListaMovimentiArticoli.Where(x => x.IdDocumentoMagazzino == DocumentoMagazzinoDDT.Id))
                    {
                        Movimentimagazzinoarticoli movrigo = new Movimentimagazzinoarticoli();
                        Decimal? prezzo = itemr.PrezzoUnitarioImputato;

                        // From a DDT priced with VAT to an invoice priced without: the tax is
                        // removed only when the imputed price equals the VAT-inclusive price, so a
                        // price already entered net is left as it is.
                        if (FunzioniNumeriche.IsNullOrZero(prezzo) == false && DocumentoMagazzinoDDT.swPrezzoIvato == true && (DocumentoMagazzinoFD.swPrezzoIvato == null || DocumentoMagazzinoFD.swPrezzoIvato == false))
                        {
                            if (itemr.PrezzoUnitarioImputato == itemr.PrezzoUnitarioIvato)
                            {
                                Decimal imposta = Libreria.Varie.CalcoloImposta(prezzo.Value, itemr.CodiceIva, false);
                                prezzo = prezzo - imposta;
                            }
                        }
                        // From a DDT priced without VAT to an invoice priced with VAT: the tax
                        // computed by CalcoloImposta for the row's VAT code is added to the price.
                        if (FunzioniNumeriche.IsNullOrZero(prezzo) == false && DocumentoMagazzinoFD.swPrezzoIvato == true && (DocumentoMagazzinoDDT.swPrezzoIvato == null || DocumentoMagazzinoDDT.swPrezzoIvato == false))
                        {
                            Decimal imposta = Libreria.Varie.CalcoloImposta(prezzo.Value, itemr.CodiceIva, false);
                            prezzo = prezzo + imposta;
                        }
                        // With price grouping on, every row is billed at zero, whatever the
                        // conversions above produced.
                        if (swRaggruppaPrezzi == true) { Decimal prezzo2x = 0; prezzo = prezzo2x; }
                        Articoli articolo = new Articoli();
                        if (!FunzioniNumeriche.IsNullOrZero(itemr.IdArticolo))
                        {
                            articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(itemr.IdArticolo.Value);
                            // An article can name a substitute article to bill in deferred
                            // invoices. Bridator data then replace the DDT article on the invoice row.
                            if (!FunzioniNumeriche.IsNullOrZero(articolo.IdArticoloFatturaDifferita))
                                articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articolo.IdArticoloFatturaDifferita.Value);

                            // On a trial run only, with price calculation on, DDT rows that have
                            // no price get a customer price. The DDT row in memory is updated, and
                            // prezzo takes the new value.
                            if (TipoStampa == "P" && swCalcoloPrezzi == true && FunzioniNumeriche.IsNullOrZero(itemr.PrezzoUnitarioImputato) == true)
                            {
                                // Stock costs are computed for the DDT's year up to 31 December,
                                // as of the DDT date, and are passed to the price calculation as
                                // last and highest cost.
                                LibreriaMagazzino.Model.GiacenzeCalcolo datagiacenze = LibreriaMagazzino.Giacenze.CalcoloGiacenze(itemr.IdArticolo.Value, itemr.IdDeposito.Value, movtes.DataDocumento.Year, (short)movtes.Sezionale,
                                    new DateTime(movtes.DataDocumento.Year, 12, 31), movtes.DataDocumento, DGMagazzino);
                                LibreriaMagazzino.Model.CalcoloPrezzi elabprezzi = new LibreriaMagazzino.Model.CalcoloPrezzi();
                                elabprezzi.IdCliente = movtes.IdClifor.Value; elabprezzi.Listino = movtes.IdListinoVendita;
                                elabprezzi.IdArticolo = itemr.IdArticolo.Value; elabprezzi.DataDocumento = movtes.DataDocumento; elabprezzi.Quantita = itemr.Quantita.Value;
                                elabprezzi.IdCategoria = articolo.IdCategoriaScontoVendita; elabprezzi.IdProduttore = (int?)articolo.IdProduttore;
                                elabprezzi.IdUnitaMisura = itemr.IdUnitaMisura.Value;
                                elabprezzi.CostoUltimo = datagiacenze.CostoUltimo; elabprezzi.CostoAlto = datagiacenze.CostoAlto; elabprezzi.TipoCalcolo = string.Empty; elabprezzi.Prezzo = 0;
                                elabprezzi.Sconto01 = null; elabprezzi.Sconto02 = null; elabprezzi.Sconto03 = null; elabprezzi.ScontoImporto = null;
                                elabprezzi.QuantitaPromozione = 0; elabprezzi.QuantitaSconto = 0; elabprezzi.TipoSconto = null;
                                elabprezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoCLiente(elabprezzi, DGMagazzino);

                                // swPrezzoIvato of the result is a nullable flag. true: adjust to
                                // the DDT's VAT basis or to the row's VAT code. false: add the
                                // article's tax when the DDT prices include VAT. null: remove the
                                // row's tax when the DDT prices include VAT.
                                switch (elabprezzi.swPrezzoIvato)
                                {
                                    case true:
                                        if (DocumentoMagazzinoDDT.swPrezzoIvato == true)
                                        {
                                            if (articolo.CodiceIva != itemr.CodiceIva)
                                            {
                                                elabprezzi.Prezzo = elabprezzi.Prezzo - Libreria.Varie.CalcoloImposta(elabprezzi.Prezzo, articolo.CodiceIva, false);
                                                elabprezzi.Prezzo = elabprezzi.Prezzo + Libreria.Varie.CalcoloImposta(elabprezzi.Prezzo, itemr.CodiceIva, false);
                                            }
                                        }
                                        else elabprezzi.Prezzo = elabprezzi.Prezzo - Libreria.Varie.CalcoloImposta(elabprezzi.Prezzo, articolo.CodiceIva, true);
                                        break;
                                    case false:
                                        if (DocumentoMagazzinoDDT.swPrezzoIvato == true) elabprezzi.Prezzo = elabprezzi.Prezzo + Libreria.Varie.CalcoloImposta(elabprezzi.Prezzo, articolo.CodiceIva, false);
                                        break;
                                    default:
                                        if (DocumentoMagazzinoDDT.swPrezzoIvato == true) elabprezzi.Prezzo = elabprezzi.Prezzo - Libreria.Varie.CalcoloImposta(elabprezzi.Prezzo, itemr.CodiceIva, false);
                                        break;
                                }
                                // Rounds the cents of a VAT-inclusive price up to the next 5 or
                                // 10. Example: 12.37 gives l=37, units 7 round to 10, so 12.40;
                                // 12.32 gives 12.35. A units digit of 0 also becomes 5, so 12.30
                                // gives 12.35.
                                if (DocumentoMagazzinoDDT.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                                {
                                    Decimal itmpprezzo = elabprezzi.Prezzo;
                                    Int32 l;
                                    l = (int)(elabprezzi.Prezzo * 100 % 100);
                                    itmpprezzo = itmpprezzo - ((Decimal)l / 100);
                                    int quotient = l % 10;
                                    l = l - quotient;
                                    if (quotient >= 0 && quotient <= 5) quotient = 5;
                                    if (quotient >= 6 && quotient <= 9) quotient = 10;
                                    l = l + quotient;
                                    elabprezzi.Prezzo = (Decimal)itmpprezzo + ((Decimal)l / 100);
                                }
                                itemr.PrezzoUnitarioImputato = elabprezzi.Prezzo;
                                // When the row's unit differs from the article's, the price is
                                // scaled by the load/unload coefficient. Example: a price of 2.00
                                // with coefficient 6 gives 12.00.
                                if (itemr.IdUnitaMisura != articolo.IdUnitaMisura)
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero(itemr.CoefficienteCaricoScarico)) itemr.PrezzoUnitarioImputato = itemr.PrezzoUnitarioImputato * itemr.CoefficienteCaricoScarico;
                                }
                                itemr.Sconto01 = elabprezzi.Sconto01;
                                itemr.Sconto02 = elabprezzi.Sconto02;
                                itemr.Sconto03 = elabprezzi.Sconto03;
                                itemr.ScontoImporto = elabprezzi.ScontoImporto;
                                prezzo = itemr.PrezzoUnitarioImputato;
                            }

                        }
                        // With article grouping, a row is merged only if one with the same row
                        // type and unit exists and also matches article, VAT code, price and every
                        // discount. Otherwise a new row is created.
                        if (itemtestata.swRaggruppamentoDDT == true && swRaggruppaArticoli == true)
                        {
                            movrigo = movdocumento.ListaMovimentiArticoli.FirstOrDefault(x => x.TipoRigo == itemr.TipoRigo && x.IdUnitaMisura == itemr.IdUnitaMisura);
                            if (movrigo != null)
                            {
                                movrigo = movdocumento.ListaMovimentiArticoli.FirstOrDefault(x => x.TipoRigo == itemr.TipoRigo && x.IdUnitaMisura == itemr.IdUnitaMisura
                                    && x.IdArticolo == articolo.Id && x.CodiceIva == itemr.CodiceIva && x.PrezzoUnitario == prezzo
                                    && x.ScontoImporto == itemr.ScontoImporto
                                 && x.Sconto01 == itemr.Sconto01 && x.Sconto02 == itemr.Sconto02 && x.Sconto03 == itemr.Sconto03);
                            }
                            if (movrigo == null)
                            {
                                docdocumento = docdocumento + 1;
                                movrigo = new Movimentimagazzinoarticoli();
                                Libreria.GestioneDB.CopiaProprieta(itemr, movrigo);
                                movrigo.Id = 0;
                                movrigo.IdMovimentoMagazzino = movdocumento.Id;
                                movrigo.IdDocumentoMagazzino = DocumentoMagazzinoFD.Id;
                                movrigo.Rigo = docdocumento;
                                // The quantity copied from the DDT is reset, because it is added
                                // back below. Merged rows then total the quantities of all their
                                // DDT rows.
                                movrigo.QuantitaImputata = 0;
                                movrigo.IdEvasione = null;
                                movdocumento.ListaMovimentiArticoli.Add(movrigo);
                            }
                        }
                        else
                        {
                            docdocumento = docdocumento + 1;
                            movrigo = new Movimentimagazzinoarticoli();
                            Libreria.GestioneDB.CopiaProprieta(itemr, movrigo);
                            movrigo.Id = 0;
                            movrigo.IdMovimentoMagazzino = movdocumento.Id;
                            movrigo.IdDocumentoMagazzino = DocumentoMagazzinoFD.Id;
                            movrigo.Rigo = docdocumento;
                            movrigo.QuantitaImputata = 0;
                            movrigo.IdEvasione = null;
                            movdocumento.ListaMovimentiArticoli.Add(movrigo);
                        }
                        // When a substitute article was used, bridator description replaces the one
                        // copied from the DDT row.
                        if (itemr.IdArticolo != movrigo.IdArticolo)
                            movrigo.DescrizioneRigo = articolo.Descrizione;
                        // Example: two DDT rows of 3 and 4 units of the same article, price and
                        // discounts merge into one invoice row of 7.
                        movrigo.QuantitaImputata = Libreria.FunzioniNumeriche.AggiungiValore(movrigo.QuantitaImputata, itemr.QuantitaImputata);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movrigo.QuantitaImputata, movrigo, DGMagazzino);
                        // Excise values are calculated for each row against the invoice date and
                        // the excise register of the invoice.
                        LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movdocumento.DataDocumento, movdocumento.utifRegistro, movrigo, articolo, DocumentoMagazzinoFD, DGMagazzino);
                        // The price worked out above overrides whatever price the copied row
                        // carried.
                        movrigo.PrezzoUnitarioImputato = prezzo;

                        // Unit price and amounts are recalculated only for rows with an article.
                        // Comment and free rows keep their copied values.
                        if (FunzioniNumeriche.IsNullOrZero(movrigo.IdArticolo) == false)
                        {
                            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movrigo, articolo, DocumentoMagazzinoFD, DGMagazzino);
                            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movrigo, articolo, DocumentoMagazzinoFD.TipoRichiesta, DGMagazzino);
                        }
                        if (TipoStampa == "D")
                        {
                            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movrigo, movdocumento, DocumentoMagazzinoFD, true, true, true, DGMagazzino);
                            // Rows of types "O" and "V" are saved but get no electronic-invoice
                            // link to the DDT reference.
                            if (DatiFe != null && DatiFe.Id != 0 && movrigo.TipoRigo != "O" && movrigo.TipoRigo != "V")
                            {
                                Datiferighimovimenti movrigofe = new Datiferighimovimenti();
                                movrigofe.IdDatiFeDocumenti = referenzaddt.Id;
                                movrigofe.IdMovimentiMagazzinoArticoli = movrigo.Id;
                                provider.AggiornaFeDocRigo(movrigofe);
                                referenzaddt.ListaRighi.Add(movrigofe);
                            }
                        }
                    }
                    if (TipoStampa == "D")
                    {
                        // On a final run each DDT is stamped with the invoice Id and saved once
                        // all its rows have been processed.
                        movtes.IdFatturaDifferita = movdocumento.Id;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movtes, false);
                        // Overwritten for each DDT, so after the loop it holds the number of the
                        // last invoice built. Example: invoices 125, 126 and 127 are reported as
                        // 125 to 127.
                        if (swDocumentoSospeso == false) NumeroFinale = movdocumento.NumeroDocumento;
                    }
                }
                ListaFatture.Add(movdocumento);
            }
            if (TipoStampa == "D" && swDocumentoSospeso == false)
            {
                // The causal and sezionali are looked up once, after all invoices exist, because
                // CollegaModuli reads them for each invoice in the loop below.
                CausaleCorrente = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoFD.CausaleRegistrazioneDocumento);
                if (CausaleCorrente != null)
                {
                    SezionaleCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva(CausaleCorrente.RegistroIVA, CausaleCorrente.SezionaleIVA.Value);
                    SezionaleCorrenteCEE = new Sezionaliiva();
                    // The CEE sezionale stays an empty instance unless the causal names one; it is
                    // always read from the "V" register.
                    if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE)) SezionaleCorrenteCEE = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva("V", CausaleCorrente.SezionaleIVACEE.Value);
                }
            }
            // Totals are computed for trial runs too, so the printed report shows amounts. Only a
            // final run saves the totals and links accounting.
            foreach (Movimentimagazzino itemf in ListaFatture)
            {
                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoFD, itemf, true, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(itemf);
                if (TipoStampa == "D")
                {
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(itemf, false);
                    CollegaModuli(itemf);
                }
            }
            // Sorting by customer code happens after numbering, so on the report the invoice order
            // can differ from the order of their numbers.
            ListaFatture = new ObservableCollection<Movimentimagazzino>(ListaFatture.OrderBy(x => x.CodiceCliente));
            if (TipoStampa == "D")
            {
                if (swDocumentoSospeso == false) GeneraFattura = GeneraFattura + "Generate fatture dal numero " + NumeroIniziale.Trim() + " al numero " + NumeroFinale.Trim() + Environment.NewLine;
                else GeneraFattura = GeneraFattura + "Generate numero " + ListaFatture.Count().ToString().Trim() + " Fatture" + Environment.NewLine;
            }
        }

        private void CollegaModuli(Movimentimagazzino movimento)
        {
            // Suspended invoices get no activity, open items, commissions or ledger entry.
            if (swDocumentoSospeso == false)
            {
                clcAttivita(movimento);
                Tipipagamenti tipipagamenticorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetCondizioniPagamento().FirstOrDefault(x => x.Codice == movimento.CodicePagamento);
                ClientiFornitori clifordocumento = ListaClienti.First(x => x.Id == movimento.IdClifor);
                Libreria.PartiteAperte.Partite partitecorrente = new Partite();
                // "+" is the default IVA update sign; when the invoice type has a registration
                // causal, the accounting model of CausaleCorrente supplies it instead.
                string aggcontab = "+";
                if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoFD.CausaleRegistrazioneDocumento))
                {
                    LibreriaContabilita.Model.Modellicontabili modelloc = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                    aggcontab = modelloc.AggiornamentoIva;
                }
                // Open items are built only when the causal manages items as "C" and the invoice
                // has a payment code. That payment code must exist among the payment conditions,
                // and its type among ListaTipiEffetti.
                if (CausaleCorrente != null && CausaleCorrente.GestionePartite == "C" && !string.IsNullOrEmpty(movimento.CodicePagamento)) partitecorrente = LibreriaMagazzino.MovimentiMagazzino.clcPartite(movimento, movimento, SezionaleCorrente.swIntraAcquisti,
                          CausaleCorrente.swReverseCharge, IdAttivita, DocumentoMagazzinoFD.TipoRichiesta, ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Codice,
                          ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Sottotipo, clifordocumento.swRaggruppamentoEffetti, movimento.DataDocumento, true, aggcontab, DocumentoMagazzinoFD);
                // Commissions are computed only for customer invoices that have an agent, and only
                // if the invoice type enables commissions.
                if (!FunzioniNumeriche.IsNullOrZero(movimento.IdAgente) && DocumentoMagazzinoFD.TipoRichiesta == "C" && DocumentoMagazzinoFD.swCalcoloProvvigioni == true)
                    LibreriaMagazzino.Provvigioni.clcProvvigioni(movimento, ListaAgenti, movimento.IdAgente, false);
                // The ledger entry is written only when module 2 is active on the invoice date and
                // the invoice has a number. Sezionale 99 is excluded, and the request type must
                // contain C, F or S.
                if (Libreria.Varie.controlloattivazionemodulo(2, movimento.DataDocumento) == true)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoFD.CausaleRegistrazioneDocumento) && CausaleCorrente != null && movimento.Sezionale != 99 &&
                        Regex.IsMatch(DocumentoMagazzinoFD.TipoRichiesta, "[CFS]") && !string.IsNullOrEmpty(movimento.NumeroDocumento))
                    {
                        Causalicontabili causaleincasso = ListaCausali.FirstOrDefault(x => x.Id == DocumentoMagazzinoFD.CausaleRegistrazioneIncassoPagamento);
                        LibreriaMagazzino.Contabilita.RegistraPN(movimento, DocumentoMagazzinoFD, CausaleCorrente, SezionaleCorrente, SezionaleCorrenteCEE, AziendaCorrente, IdAttivita, CodiceAttivita, clifordocumento.IdClienteContabilizzazioneFatture, partitecorrente, causaleincasso);
                    }
                }
            }
        }

        /// <summary>
        /// Picks the activity for accounting. The invoice deposit is used when it has one;
        /// otherwise the first row with a deposit, then the main deposit when the invoice has no
        /// rows, and finally the first deposit in ListaDepositi.
        /// </summary>
        private void clcAttivita(Movimentimagazzino movimento)
        {
            IdAttivita = 0;
            CodiceAttivita = 0;
            Deposito depositodocumento = ListaDepositi.FirstOrDefault(x => x.Id == movimento.IdDeposito);
            if (depositodocumento != null && depositodocumento.IdAziendeAttivita != null)
            {
                IdAttivita = depositodocumento.IdAziendeAttivita.Value;
                CodiceAttivita = depositodocumento.CodiceAttivita.Value;
            }
            else
            {
                Deposito depositoattivita = new Deposito();
                if (movimento.ListaMovimentiArticoli.Count() == 0)
                {
                    depositoattivita = ListaDepositi.FirstOrDefault(x => x.swDepositoPrincipale == true);
                }
                else
                {
                    int? iddepositoattivita = movimento.ListaMovimentiArticoli.FirstOrDefault(x => !FunzioniNumeriche.IsNullOrZero(x.IdDeposito)).IdDeposito;
                    if (!FunzioniNumeriche.IsNullOrZero(iddepositoattivita)) depositoattivita = ListaDepositi.FirstOrDefault(x => x.Id == iddepositoattivita);
                }
                if (depositoattivita == null) depositoattivita = ListaDepositi.First();
                IdAttivita = depositoattivita.IdAziendeAttivita.Value;
                CodiceAttivita = depositoattivita.CodiceAttivita.Value;
            }
        }

        /// <summary>
        /// Assigns the next number from the counter of the document type, or from bridator alternative
        /// numerator when one is set. The counter runs per company, activity and year of the
        /// invoice date. Type "M" is numbered by hand, so the number is left empty. A suffix gives,
        /// for example, "125/B".
        /// </summary>
        private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzino, Deposito depositocorrente)
        {
            // Type "M" and a missing document type leave the number as it is, which is empty for
            // invoices built here.
            if (documentomagazzino != null && documentomagazzino.TipoNumerazione != "M")
            {
                string codicedocumento = documentomagazzino.NumeratoreAlternativo == null ? documentomagazzino.Codice : documentomagazzino.CodiceNumeratoreAlternativo;
                int codiceattivita = 0;
                // The activity code is 0 when the deposit has no activity, so those invoices share
                // one counter per company and year.
                if (depositocorrente != null && depositocorrente.IdAziendeAttivita != null) codiceattivita = depositocorrente.CodiceAttivita.Value;
                // The counter is read by company code, activity, year of the invoice date and
                // counter code. Each call hands out the next number, so trial runs never call it.
                int ultimologico = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, codiceattivita, movimento.DataDocumento.Year, 0, codicedocumento, true);
                string numerodocumentocalc = ultimologico.ToString();
                if (!string.IsNullOrEmpty(documentomagazzino.Suffisso)) numerodocumentocalc = numerodocumentocalc + "/" + documentomagazzino.Suffisso;
                movimento.NumeroDocumento = numerodocumentocalc;
            }
        }

        private void FineGeneraFatture(object sender, RunWorkerCompletedEventArgs e)
        {
            // A failure in the background work is rethrown here, and the completion step is not
            // run.
            if (e.Error != null)
            {
                throw e.Error;
            }

            FineGeneraFatture();
        }

        private void FineGeneraFatture()
        {
            // Null means generation did not run, for instance because a DDT was locked, so there
            // is nothing to print.
            if (ListaFatture == null)
            {
                swEsci = true;
                return;
            }
            // Only a trial run prints. A final run has already saved everything and just
            // re-enables exit.
            if (TipoStampa == "P")
            {
                GeneraFattura = GeneraFattura + "Preparazione stampa" + Environment.NewLine;
                ObservableCollection<StampaFatture> stampa = new ObservableCollection<StampaFatture>();
                int ordine = 0;
                // Builds one flat report line per invoice row. Ordine numbers the invoices 1, 2, 3
                // in list order, and the invoice totals are repeated on each of their lines.
                foreach (Movimentimagazzino itemfd in ListaFatture)
                {
                    ClientiFornitori cf1 = ListaClienti.First(x => x.Id == itemfd.IdClifor);
                    Clifordestinazioni destcorrente = ListaDestinazioni.FirstOrDefault(x => x.Id == itemfd.IdDestinazione);
                    ordine = ordine + 1;
                    foreach (Movimentimagazzinoarticoli itemr in itemfd.ListaMovimentiArticoli)
                    {
                        Articoli articolocorrente = new Articoli();
                        if (!FunzioniNumeriche.IsNullOrZero(itemr.IdArticolo)) articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(itemr.IdArticolo.Value);
                        StampaFatture oStampaFatture = new StampaFatture();
                        oStampaFatture.Ordine = ordine;
                        oStampaFatture.CodiceCliente = cf1.Codice;
                        oStampaFatture.RagionprineVane = cf1.RagionprineVane;
                        oStampaFatture.TipoPagamento = itemfd.CodicePagamento;
                        // The payment code must exist among the payment conditions, or First
                        // throws while preparing the report.
                        if (itemfd.CodicePagamento != null) oStampaFatture.DescrizionePagamento = LibreriaMagazzino.DataAccess.ArchiviProvider.GetCondizioniPagamento().First(x => x.Codice == itemfd.CodicePagamento).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemr.IdArticolo))
                        {
                            oStampaFatture.CodiceArticolo = articolocorrente.Codice;
                            oStampaFatture.Produttore = articolocorrente.Produttore;
                        }
                        if (destcorrente != null) oStampaFatture.Destinazione = destcorrente.RagionprineVane;
                        oStampaFatture.DescrizioneRigo = itemr.DescrizioneRigo;
                        // An article row with no row description falls back to the movement
                        // description on the report.
                        if (!FunzioniNumeriche.IsNullOrZero(itemr.IdArticolo) && string.IsNullOrEmpty(itemr.DescrizioneRigo)) oStampaFatture.DescrizioneRigo = itemr.DescrizioneMovimento;
                        oStampaFatture.UnitaMisura = itemr.CodiceUM;
                        oStampaFatture.Quantita = itemr.Quantita;
                        oStampaFatture.PrezzoUnitario = itemr.PrezzoUnitario;
                        oStampaFatture.Sconto01 = itemr.Sconto01;
                        oStampaFatture.Sconto02 = itemr.Sconto02;
                        oStampaFatture.Sconto03 = itemr.Sconto03;
                        oStampaFatture.ScontoImporto = itemr.ScontoImporto;
                        oStampaFatture.Totale = itemr.TotaleImponibile;
                        oStampaFatture.CodiceIva = itemr.CodiceIva;
                        oStampaFatture.TotaleDocumento = itemfd.TotaleDocumento;
                        oStampaFatture.TotaleImponibile = itemfd.TotaleImponibile;
                        oStampaFatture.TotaleImposta = itemfd.TotaleImposta;
                        oStampaFatture.ScontoFisso = itemfd.Sconto01;
                        stampa.Add(oStampaFatture);
                    }
                }
                // The lines are passed to the "Fatturazionedifferita.rdlc" report and shown in a
                // window.
                Main.ElsatixRepo itemrepo = new Main.ElsatixRepo("Fatturazionedifferita", stampa, "Fatturazionedifferita.rdlc");
                itemrepo.Show();
            }
            swEsci = true;
        }

        /// <summary>
        /// Runs the same filter dialog, read, generation and print as GeneraFatture, but
        /// synchronously and without the checks on document types, dates and article grouping.
        /// </summary>
        internal void CaricaDatidx()
        {
            swEsci = false;
            FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                GestioneAnagrafica.WPFFiltriClientiFornitori wfc = new GestioneAnagrafica.WPFFiltriClientiFornitori();
                FiltriClifor = wfc.ShowDialog();
                if (wfc.DialogResult == false) { swEsci = true; return; }
            }

            InizioGeneraFatture();
            FineGeneraFatture();
        }

        /// <summary>
        /// Reads and filters the DDTs like a normal run, then opens the management page so the user
        /// can tick which DDTs to bill instead of generating at once.
        /// </summary>
        internal void SelezioneFatture()
        {
            FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                GestioneAnagrafica.WPFFiltriClientiFornitori wfc = new GestioneAnagrafica.WPFFiltriClientiFornitori();
                FiltriClifor = wfc.ShowDialog();
                if (wfc.DialogResult == false) return;
            }
            // The page opens only when no DDT is locked; it receives this object as its data.
            if (LetturaDDT() == true) VediPageGestione();
        }

        /// <summary>
        /// Called from the management page. It narrows ListaDDT to the ticked DDTs, then generates
        /// and prints them synchronously and closes the page.
        /// </summary>
        public void GeneraSelezione()
        {
            // ListaDDT is replaced by a new collection, so the unticked DDTs are dropped and a
            // second call sees only what was ticked before.
            ListaDDT = new ObservableCollection<Movimentimagazzino>(ListaDDT.Where(x => x.swSelezione == true));
            // With nothing ticked the run stops here, and the page stays open.
            if (ListaDDT.Count() == 0)
            {
                MessageBox.Show("Nessun DDT selezionato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();
            // Unlike GeneraFatture, this path does not clear the log or re-check locks, because
            // LetturaDDT already did both when the page was opened.
            GenerazioneFatture();
            FineGeneraFatture();
            stopWatch.Stop();
            GeneraFattura = GeneraFattura + "Tempo impiegato " + stopWatch.Elapsed.ToString() + " " + ListaFatture.Count().ToString() + " " + Environment.NewLine;
            ChiudiPageGestione();


        }

        protected void OnPropertyChanged(string propertyName)
        {
            // Raised with the property name as a string, so each setter must pass its exact
            // property name for bindings to refresh.
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void EsciPageGestione()
        {
            ChiudiPageGestione();
        }

        private void ChiudiPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCFatturazionedifferitaGestione>(ListaUC, this);
        }
    }
}
