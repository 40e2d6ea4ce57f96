/*
 * Builds a stock movement card for one article in one deposit over a date range, then prints it as
 * a report. The constructor loads the lookup lists through the provider and warehouse settings,
 * and defaults the range to the year after the last closing. Stampa checks that a deposit and an
 * article are chosen, then runs RicercaMovimenti on a BackgroundWorker. That method adds an
 * opening stock row, sorts each movement into load or unload by its document's EsistenzaQuantita,
 * and accumulates totals; it can also build index rows with running stock and day counts.
 * FineRicercaMovimenti turns those totals and lists into report parameters and shows the report.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;
using Main;
using SchedaArticolo.DataAccess;
using SchedaArticolo.Model;
using System;
using Deposito = SchedaArticolo.Model.Deposito;
using Documentimagazzino = SchedaArticolo.Model.Documentimagazzino;
using ListaArticoli = SchedaArticolo.Model.ListaArticoli;

namespace SchedaArticolo.VVModel
{
    public class SchedaArticoloVVM : INotifyPropertyChanged
    {
        #region Proprietà
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Supplies every lookup list and the movement search; it is set once in the constructor.
        /// </summary>
        private readonly SchedaArticoloProvider provider;
        private DateTime stampadatainizio;
        private DateTime stampadatafine;
        private bool swstampaindici;
        private int stampaiddeposito;
        private int stampaidarticolo;
        private int? iddocumentomagazzinostampa;
        private short stampasezionale;
        /// <summary>
        /// Progress text that is cleared at the start of each search and extended with one line per
        /// phase.
        /// </summary>
        private string? ricercamovimentipassaggi;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Its Year selects which year's opening stock is calculated, and the opening row is dated
        /// 31 December of the year before it.
        /// </summary>
        public DateTime StampaDataInizio { get => stampadatainizio; set { stampadatainizio = value; OnPropertyChanged("StampaDataInizio"); } }

        /// <summary>
        /// Passed as both date arguments of the stock calculation; it also ends the day count of
        /// the last index row.
        /// </summary>
        public DateTime StampaDataFine { get => stampadatafine; set { stampadatafine = value; OnPropertyChanged("StampaDataFine"); } }

        /// <summary>
        /// When true, the search also builds the index rows with running stock, and the index
        /// report layout is printed instead of the plain list.
        /// </summary>
        public bool swStampaIndici { get => swstampaindici; set { swstampaindici = value; OnPropertyChanged("swStampaIndici"); } }

        /// <summary>
        /// Zero means no deposit is chosen, and Stampa refuses to run in that case; the same holds
        /// for StampaIdArticolo.
        /// </summary>
        public int StampaIdDeposito { get => stampaiddeposito; set { stampaiddeposito = value; OnPropertyChanged("StampaIdDeposito"); } }

        public int StampaIdArticolo { get => stampaidarticolo; set { stampaidarticolo = value; OnPropertyChanged("StampaIdArticolo"); } }

        /// <summary>
        /// Optional document filter, handed straight to GetMovimenti together with the three
        /// filters below.
        /// </summary>
        public int? IdDocumentoMagazzinoStampa { get => iddocumentomagazzinostampa; set { iddocumentomagazzinostampa = value; OnPropertyChanged("IdDocumentoMagazzinoStampa"); } }

        /// <summary>
        /// The same section is passed to both the movement search and the stock calculation, so the
        /// opening stock and the movements stay consistent.
        /// </summary>
        public short StampaSezionale { get => stampasezionale; set { stampasezionale = value; OnPropertyChanged("StampaSezionale"); } }

        public string? RicercaMovimentiPassaggi { get => ricercamovimentipassaggi; set { ricercamovimentipassaggi = value; OnPropertyChanged("RicercaMovimentiPassaggi"); } }

        /// <summary>
        /// These three filters go to GetMovimenti unchanged; ctrCantiere is what checks that a
        /// chosen site belongs to the chosen contract.
        /// </summary>
        public int? IdAppaltoCommessaFiltro { get => idappaltocommessafiltro; set { idappaltocommessafiltro = value; OnPropertyChanged("IdAppaltoCommessaFiltro"); } }

        public int? IdCantiereFiltro { get => idcantierefiltro; set { idcantierefiltro = value; OnPropertyChanged("IdCantiereFiltro"); } }

        public int? IdCentroCostoFiltro { get => idcentrocostofiltro; set { idcentrocostofiltro = value; OnPropertyChanged("IdCentroCostoFiltro"); } }

        /// <summary>
        /// Supplies the company name and the IdAnagrafica used to fetch the address and VAT number
        /// for the report header.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }

        private Dgmagazzino dgmagazzino;
        /// <summary>
        /// Warehouse settings: AnnoUltimaChiusura sets the default dates, UtilizzoSezionali
        /// controls whether the section selector is shown, and the whole object is passed to the
        /// stock calculation.
        /// </summary>
        public Dgmagazzino DGMagazzino { get => dgmagazzino; set { dgmagazzino = value; OnPropertyChanged("DGMagazzino"); } }

        public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }

        /// <summary>
        /// The deposit is looked up here by StampaIdDeposito for the report header; First throws if
        /// the id is missing.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        /// <summary>
        /// ctrCantiere looks up the chosen contract in this list.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }

        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        private ObservableCollection<ListaArticoli>? elencoArticoli;
        /// <summary>
        /// Both the search and the report header find the chosen article here by Id; First throws
        /// if it is absent.
        /// </summary>
        public ObservableCollection<ListaArticoli>? ElencoArticoli { get => elencoArticoli; set { elencoArticoli = value; OnPropertyChanged("ElencoArticoli"); } }

        /// <summary>
        /// Each movement's IdDocumentoMagazzino is resolved here to get its code, description and
        /// EsistenzaQuantita sign.
        /// </summary>
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        private ObservableCollection<ListaStampa>? listastampa;
        /// <summary>
        /// A new collection is created on each search; it holds the opening row plus every movement
        /// counted in the totals.
        /// </summary>
        public ObservableCollection<ListaStampa>? ListaStampa { get => listastampa; set { listastampa = value; OnPropertyChanged("ListaStampa"); } }

        private ObservableCollection<ListaStampaIndici>? listastampaindici;
        /// <summary>
        /// A new collection is created on each search, then replaced again by a copy sorted by
        /// date.
        /// </summary>
        public ObservableCollection<ListaStampaIndici>? ListaStampaIndici { get => listastampaindici; set { listastampaindici = value; OnPropertyChanged("ListaStampaIndici"); } }

        private decimal? quantitacarico;
        /// <summary>
        /// These load and unload totals are reset to 0 on each search and summed with
        /// AggiungiValore. For example, an opening of 10, a load of 5 and an unload of 3 give a
        /// load total of 15, an unload total of 3 and a balance of 12.
        /// </summary>
        public decimal? QuantitaCarico { get => quantitacarico; set { quantitacarico = value; OnPropertyChanged("QuantitaCarico"); } }

        private decimal? quantitascarico;
        public decimal? QuantitaScarico { get => quantitascarico; set { quantitascarico = value; OnPropertyChanged("QuantitaScarico"); } }
        private decimal? quantitasaldo;
        public decimal? QuantitaSaldo { get => quantitasaldo; set { quantitasaldo = value; OnPropertyChanged("QuantitaSaldo"); } }

        private decimal? valorecarico;
        public decimal? ValoreCarico { get => valorecarico; set { valorecarico = value; OnPropertyChanged("ValoreCarico"); } }

        private decimal? valorescarico;
        public decimal? ValoreScarico { get => valorescarico; set { valorescarico = value; OnPropertyChanged("ValoreScarico"); } }

        private decimal? valoresaldo;
        public decimal? ValoreSaldo { get => valoresaldo; set { valoresaldo = value; OnPropertyChanged("ValoreSaldo"); } }

        private Visibility swsezionale;
        /// <summary>
        /// Visibility of the section selector, decided once in the constructor.
        /// </summary>
        public Visibility swSezionale { get => swsezionale; set { swsezionale = value; OnPropertyChanged("swSezionale"); } }

        /// <summary>
        /// The order matters here: DGMagazzino must be loaded before the default dates and the
        /// section visibility read from it.
        /// </summary>
        public SchedaArticoloVVM(SchedaArticoloProvider provider)
        {
            this.provider = provider;
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ListaTipoDocumenti = GestoreTabelle.GetTabelle(74, ValoreNullo.None);
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaDepositi = provider.GetDepositi();
            ElencoArticoli = this.provider.GetListaArticoli();
            ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
            // When the last closing is year Y, the default range runs from 1 January to 31
            // December of Y+1.
            StampaDataInizio = new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 1, 1);
            StampaDataFine = new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 12, 31);
            swStampaIndici = false;
            // Zero is the "nothing chosen" value that Stampa checks for.
            StampaIdDeposito = 0;
            StampaIdArticolo = 0;
            StampaSezionale = 1;
            // The section selector is shown only when sections are enabled and the user has
            // visibility level 9; otherwise StampaSezionale keeps bridator default of 1.
            if(DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;
        }

        /// <summary>
        /// Returns true unless both ids are non-null and non-zero and the site differs from the
        /// contract's Cantiere. In that case it shows an error and returns false. For example, a
        /// contract with Cantiere 4 and a chosen site 7 fails, and so does a contract whose
        /// Cantiere is null. First throws if the contract id is not in ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa b = new Aziendeappaltocommessa();
            if(!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                b = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if(idcantiere != b.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }

        #endregion

        #region Metodi
        private int? idappaltocommessafiltro;
        private int? idcantierefiltro;
        private int? idcentrocostofiltro;

        /// <summary>
        /// Property names are passed as literal strings, so each must match its property's name
        /// exactly or bindings will not refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Returns at once after starting the worker; the report appears only when
        /// FineRicercaMovimenti runs after the search ends.
        /// </summary>
        internal void Stampa()
        {
            if (StampaIdDeposito == 0) { MessageBox.Show("Scegliere un deposito"); return; }
            if (StampaIdArticolo == 0) { MessageBox.Show("Scegliere un articolo"); return; }
            BackgroundWorker bw = new BackgroundWorker();
            // DoWork runs on a pool thread, and RunWorkerCompleted is raised afterwards, on the UI
            // thread when the worker is started from it; so the search must finish before
            // printing.
            bw.DoWork += RicercaMovimenti;
            bw.RunWorkerCompleted += FineRicercaMovimenti;
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the worker thread. It fills ListaStampa and, if requested, ListaStampaIndici,
        /// and sets all six totals that FineRicercaMovimenti prints. Any exception ends up in
        /// e.Error.
        /// </summary>
        private void RicercaMovimenti(object? sender, DoWorkEventArgs e)
        {
            // Fresh lists and progress text are set on each run, so an earlier search leaves
            // nothing behind.
            ListaStampa = new ObservableCollection<ListaStampa>();
            ListaStampaIndici = new ObservableCollection<ListaStampaIndici>();
            RicercaMovimentiPassaggi = string.Empty;
            RicercaMovimentiPassaggi += "Caricamento movimenti" + Environment.NewLine;
            ObservableCollection<Model.ListaStampa> docli = new ObservableCollection<ListaStampa>();
            docli = provider.GetMovimenti(StampaDataInizio, StampaDataFine, (int)StampaIdDeposito, (int)StampaIdArticolo, IdDocumentoMagazzinoStampa, (short)StampaSezionale, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);
            RicercaMovimentiPassaggi += "Preparazione stampa" + Environment.NewLine;
            ListaArticoli art;
            ObservableCollection<ArticoliGiacenze> artl;
            ArticoliGiacenze artig;
            ObservableCollection<DepositiGiacenze> depg;
            DepositiGiacenze depg2;
            ObservableCollection<GiacenzeCalcolo>? giace;
            GiacenzeCalcolo gg;
            // The balances are not reset here because they are recomputed from these four totals
            // at the end.
            QuantitaCarico = 0; QuantitaScarico = 0; ValoreCarico = 0; ValoreScarico = 0;
            art = new ListaArticoli();
            // First throws if the chosen article is not in ElencoArticoli; the error reaches
            // FineRicercaMovimenti through e.Error.
            art = ElencoArticoli.First(x => x.Id == StampaIdArticolo);
            artl = new ObservableCollection<ArticoliGiacenze>();
            artig = new ArticoliGiacenze();
            artig.Id = art.Id;
            // Only non-null values are copied, so missing capacity or prices keep the
            // ArticoliGiacenze defaults.
            if (art.Capacita != null) artig.Capacita = art.Capacita;
            if (art.PrezzoVendita != null) artig.PrezzoVendita = (decimal)art.PrezzoVendita;
            if (art.PrezzoAcquisto != null) artig.PrezzoAcquisto = (decimal)art.PrezzoAcquisto;
            artl.Add(artig);
            depg = new ObservableCollection<DepositiGiacenze>();
            depg2 = new DepositiGiacenze();
            // Only the deposit Id is set; the stock calculation needs nothing else from it here.
            depg2.Id = (int)StampaIdDeposito;
            depg.Add(depg2);
            // Only one item and one deposit are passed, so at most one result is expected and only
            // the first is used; bridator opening values give the starting stock for
            // StampaDataInizio.Year.
            giace = Giacenze.CalcoloGiacenze(artl, depg, StampaDataInizio.Year, (short)StampaSezionale, StampaDataFine, StampaDataFine, DGMagazzino);
            gg = giace.FirstOrDefault();
            // An opening row is added only when the opening quantity is non-null and non-zero, so
            // an article with no stock at the start gets no "I" row.
            if (gg != null && !FunzioniNumeriche.IsNullOrZero(gg.InizialeQuantita))
            {
                // record relativo al giacenza iniziale
                ListaStampa i = new ListaStampa();
                // Dating the row on the last day of the previous year puts it ahead of every
                // movement in the period when the index is sorted.
                i.DataDocumento = new DateTime(StampaDataInizio.Year - 1, 12, 31);
                i.DocumentoMagazzino = "I";
                i.Descrizione = "Esistenza iniziale";
                i.QuantitaCarico = gg.InizialeQuantita;
                i.ValoreCarico = gg.InizialeValore;
                // The opening stock counts as a load, so it is included in QuantitaCarico,
                // ValoreCarico and the balances.
                QuantitaCarico = FunzioniNumeriche.AggiungiValore(QuantitaCarico, i.QuantitaCarico);
                ValoreCarico = FunzioniNumeriche.AggiungiValore(ValoreCarico, i.ValoreCarico);
                ListaStampa.Add(i);
                if(swStampaIndici)
                {
                    ListaStampaIndici b = new ListaStampaIndici();
                    b.DataDocumento = i.DataDocumento;
                    // Marked "A" like ordinary loads, which makes the first index row's stock
                    // equal to the opening quantity.
                    b.TipoMovimento = "A";
                    b.DescrizioneMovimento = i.Descrizione;
                    b.QuantitaCarico = i.QuantitaCarico;
                    ListaStampaIndici.Add(b);
                }
            }
            // record dei movimenti dal periodo richiesto
            foreach (var itema in docli)
            {
                Documentimagazzino docim;
                docim = new Documentimagazzino();
                // First throws if a movement refers to a document id that is missing from
                // ListaDocumentiMagazzino.
                docim = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino);
                itema.DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino).Codice;
                itema.Descrizione = docim.Descrizione;
                // A null or zero quantity forces both the quantity and the taxable total to 0, so
                // such a row adds nothing to the totals.
                if (FunzioniNumeriche.IsNullOrZero(itema.Quantita)) { itema.Quantita = 0; itema.TotaleImponibile = 0; }
                bool swElenco = true;
                // "+" and "S" count as loads and "-" as unloads. "Z" stays in the list with its
                // load zeroed. Any other sign sets swElenco to false, which keeps the row out of
                // both the list and the totals.
                switch (docim.EsistenzaQuantita)
                {
                    case "+":
                    case "S":
                        itema.QuantitaCarico = itema.Quantita;
                        itema.ValoreCarico = itema.TotaleImponibile;
                        break;
                    case "-":
                        itema.QuantitaScarico = itema.Quantita;
                        itema.ValoreScarico = itema.TotaleImponibile;
                        break;
                    case "Z":
                        itema.QuantitaCarico = 0; itema.ValoreCarico = 0;
                        break;
                    default:
                        swElenco = false;
                        break;
                }
                if (swElenco)
                {
                    QuantitaCarico = FunzioniNumeriche.AggiungiValore(QuantitaCarico, itema.QuantitaCarico);
                    QuantitaScarico = FunzioniNumeriche.AggiungiValore(QuantitaScarico, itema.QuantitaScarico);
                    ValoreCarico = FunzioniNumeriche.AggiungiValore(ValoreCarico, itema.ValoreCarico);
                    ValoreScarico = FunzioniNumeriche.AggiungiValore(ValoreScarico, itema.ValoreScarico);
                    ListaStampa.Add(itema);
                }
                // An index row is added only when the movement has a non-zero load or unload; this
                // check does not read swElenco.
                if (swStampaIndici && (!FunzioniNumeriche.IsNullOrZero(itema.QuantitaCarico) || !FunzioniNumeriche.IsNullOrZero(itema.QuantitaScarico)))
                {
                    ListaStampaIndici b = new ListaStampaIndici();
                    b.DataDocumento = itema.DataDocumento;
                    // "A" marks loads and "V" marks unloads; a "Z" document leaves TipoMovimento
                    // null.
                    switch (docim.EsistenzaQuantita)
                    {
                        case "+":
                        case "S":
                            b.TipoMovimento = "A";
                            break;
                        case "-":
                            b.TipoMovimento = "V";
                            break;
                    }
                    b.DescrizioneMovimento = docim.Descrizione;
                    b.QuantitaCarico = itema.QuantitaCarico;
                    b.QuantitaScarico = itema.QuantitaScarico;
                    ListaStampaIndici.Add(b);
                }
            }
            // The balance is loads minus unloads, and the opening stock is already included in the
            // loads.
            QuantitaSaldo = QuantitaCarico - QuantitaScarico;
            ValoreSaldo = ValoreCarico - ValoreScarico;
            // ordino i record
            if (swStampaIndici)
            {
                // Sorting by date, then type, puts loads ("A") ahead of unloads ("V") on the same
                // day, so the running stock is built in that order.
                ListaStampaIndici = new ObservableCollection<ListaStampaIndici>(ListaStampaIndici.OrderBy(x => x.DataDocumento).ThenBy(t => t.TipoMovimento));
                // adesso calcolo le scorte
                foreach (var docd in ListaStampaIndici)
                {
                    ListaStampaIndici docdp = new ListaStampaIndici();
                    // The row's position is used to find the rows before and after it.
                    int idx = ListaStampaIndici.IndexOf(docd);
                    // The last row has no following movement, so its day count runs to
                    // StampaDataFine.
                    if (idx + 1 == ListaStampaIndici.Count())
                    {
                        docdp.DataDocumento = StampaDataFine;
                    }
                    else
                    {
                        docdp = ListaStampaIndici[idx + 1];
                    }
                    if (idx == 0)
                    {
                        // The first row starts the running stock from bridator own load minus unload,
                        // with no earlier stock.
                        docd.Scorta = FunzioniNumeriche.SottraiValore(docd.QuantitaCarico, docd.QuantitaScarico);
                    }
                    else
                    {
                        ListaStampaIndici docdDprima = ListaStampaIndici[idx - 1];
                        // Running stock is the previous row's Scorta plus this load minus this
                        // unload, with null treated as zero. For example, 10 + 5 − 0 gives 15.
                        docd.Scorta = FunzioniNumeriche.ToDecimal(docdDprima.Scorta) + FunzioniNumeriche.ToDecimal(docd.QuantitaCarico) - FunzioniNumeriche.ToDecimal(docd.QuantitaScarico);
                    }
                    // numero di giorni trascorsi dalla scorta
                    docd.Giorni = ((TimeSpan)(docdp.DataDocumento - docd.DataDocumento)).Days;
                    // calcolo della scorta per i giorni trascorsi
                    docd.ScortaGiorni = docd.Scorta * (decimal)docd.Giorni;
                }
            }
        }

        /// <summary>
        /// Runs after the search finishes. If the search failed, it rethrows that error; otherwise
        /// it sends the totals and header data to the report.
        /// </summary>
        private void FineRicercaMovimenti(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            // adesso posso stampare
            AnagraficaStampe staz = GestioneAnagrafica.Varie.GetAnagrafica((int)AziendaCorrente.IdAnagrafica);
            // Each entry pairs a Nome key with a string value; renaming a key changes what the
            // report receives under that name.
            List<ParametriReport> paramsr = new List<ParametriReport>();
            ParametriReport prr = new ParametriReport();
            prr.Nome = "RagionprineVaneAzienda";
            prr.Valore = AziendaCorrente.RagionprineVane;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "IndirizzoAzienda";
            prr.Valore = staz.Indirizzo;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "LocalitaAzienda";
            prr.Valore = staz.Localita;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "PartitaIvaAzienda";
            prr.Valore = "Partita IVA " + staz.PartitaIva;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "DallaData";
            prr.Valore = StampaDataInizio.ToShortDateString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "AllaData";
            prr.Valore = StampaDataFine.ToShortDateString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "DescrizioneDeposito";
            // First throws if StampaIdDeposito is not in ListaDepositi.
            prr.Valore = "Deposito " + ListaDepositi.First(x => x.Id == StampaIdDeposito).Descrizione;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "DescrizioneArticolo";
            prr.Valore = ElencoArticoli.First(x => x.Id == StampaIdArticolo).Codice + " " + ElencoArticoli.First(x => x.Id == StampaIdArticolo).Descrizione;
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "QuantitaCarichi";
            // The totals are passed as plain decimal ToString text, without any explicit format.
            prr.Valore = QuantitaCarico.ToString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "QuantitaScarichi";
            prr.Valore = QuantitaScarico.ToString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "QuantitaSaldo";
            prr.Valore = QuantitaSaldo.ToString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "ValoreCarichi";
            prr.Valore = ValoreCarico.ToString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "ValoreScarichi";
            prr.Valore = ValoreScarico.ToString();
            paramsr.Add(prr);
            prr = new ParametriReport();
            prr.Nome = "ValoreSaldo";
            prr.Valore = ValoreSaldo.ToString();
            paramsr.Add(prr);
            ElsatixRepo repo;
            // The index report uses the sorted index rows and bridator own layout; otherwise the plain
            // movement list is printed.
            if (swStampaIndici)
                repo = new ElsatixRepo("SchedaArticolo", ListaStampaIndici, "SchedaArticoloIndice.rdlc", paramsr);
            else
                repo = new ElsatixRepo("SchedaArticolo", ListaStampa, "SchedaArticolo.rdlc", paramsr);
            repo.Show();
        }
        #endregion

    }
}
