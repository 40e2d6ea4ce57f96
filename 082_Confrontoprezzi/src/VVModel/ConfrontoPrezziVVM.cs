/*
 * Drives a WPF price comparison of an article across suppliers. The constructor loads warehouse
 * settings, the company, articles, suppliers and the eligible document types, and sets default
 * filters for the year after the last closing. Stampa may ask for article filters, then runs
 * CalcoloConfronto on a BackgroundWorker. CalcoloConfronto reads the period's movements, groups
 * them into ListaStampa rows per article and supplier, and appends progress lines to
 * CalcoloArticoli. FineCalcoloConfronto then builds the report parameters and shows the report
 * over ListaStampa. swCalcolo is false from the start of Stampa until the report has been shown or
 * the filter dialog is cancelled.
 */
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica;
using Main;
using Confrontoprezzi.DataAccess;

namespace Confrontoprezzi.VVModel
{
    public class ConfrontoprezziVVM : INotifyPropertyChanged
    {
        #region Dichiarazioni

        /// <summary>
        /// Injected source of saved supplier selections, movements and document articles.
        /// </summary>
        private ConfrontoprezziProvider provider;
        /// <summary>
        /// Navigation stack whose top is the control currently shown in the hosting Grid; nothing
        /// here assigns it, so it must be set and non-empty before SelezioniAnagraficheCommand
        /// runs, since Peek on an empty Stack throws InvalidOperationException.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public event PropertyChangedEventHandler PropertyChanged;
        public DelegateCommand SelezioniAnagraficheCommand { get; private set; }

        private int stampaesercizio;
        private DateTime stampadatainizio;
        private DateTime stampadatafine;
        private int? stampaidarticolo;
        private string stampaordinamento;
        private short stampasezionale;
        /// <summary>
        /// When true, CalcoloConfronto drops every article that ends with a single supplier row, so
        /// only articles bought from two or more suppliers remain.
        /// </summary>
        private bool swfornitori;
        private FiltriArticoli filtriarticoli;
        /// <summary>
        /// Progress text, emptied at the start of each run and extended with one line per stage.
        /// </summary>
        private string calcoloarticoli;
        /// <summary>
        /// True while a new print may be started; cleared by Stampa and restored on cancel or after
        /// the report is shown.
        /// </summary>
        private bool swcalcolo;
        private ObservableCollection<SelezioniAnagrafiche> listaselezionifornitori;
        /// <summary>
        /// Saved supplier selection; when null, every supplier in ListaFornitori takes part in the
        /// comparison.
        /// </summary>
        private SelezioniAnagrafiche selezionianagraficafornitore;
        /// <summary>
        /// Warehouse settings: the last closing year sets the default period, UtilizzoSezionali
        /// affects swSezionale, and CifreDecimaliPrezzo sets the rounding of CostoMedio.
        /// </summary>
        private Dgmagazzino dgmagazzino;
        /// <summary>
        /// Loaded once at start; each run replaces it with a copy sorted by the chosen ordering.
        /// </summary>
        private ObservableCollection<ArticoliRicerca> elencoArticoli;
        private ObservableCollection<ClientiFornitori> listaselezionefornitori;
        private ObservableCollection<Confrontoprezzi.Model.ListaStampa> listastampa;
        private Visibility swsezionale;
        private ObservableCollection<Documentimagazzino> listadocumenti;
        private Documentimagazzino documentomagazzino;
        /// <summary>
        /// Document date; together with DocumentoMagazzino and NumeroDocumento it limits the
        /// articles, and all three must be set for that limit to apply.
        /// </summary>
        private DateTime? stampadocumento;
        private string numerodocumento;

        public DateTime StampaDataInizio
        {
            get
            {
                return stampadatainizio;
            }
            set
            {
                stampadatainizio = value;
                OnPropertyChanged("StampaDataInizio");
            }
        }
        public DateTime StampaDataFine
        {
            get
            {
                return stampadatafine;
            }
            set
            {
                stampadatafine = value;
                OnPropertyChanged("StampaDataFine");
            }
        }
        public int? StampaIdArticolo
        {
            get
            {
                return stampaidarticolo;
            }
            set
            {
                stampaidarticolo = value;
                OnPropertyChanged("StampaIdArticolo");
            }
        }
        public string StampaOrdinamento
        {
            get
            {
                return stampaordinamento;
            }
            set
            {
                stampaordinamento = value;
                OnPropertyChanged("StampaOrdinamento");
            }
        }
        public short StampaSezionale
        {
            get
            {
                return stampasezionale;
            }
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }
        public bool swFornitori
        {
            get
            {
                return swfornitori;
            }
            set
            {
                swfornitori = value;
                OnPropertyChanged("swFornitori");
            }
        }
        public FiltriArticoli FiltriArticoli
        {
            get
            {
                return filtriarticoli;
            }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }
        public string CalcoloArticoli
        {
            get
            {
                return calcoloarticoli;
            }
            set
            {
                calcoloarticoli = value;
                OnPropertyChanged("CalcoloArticoli");
            }
        }
        public bool swCalcolo
        {
            get
            {
                return swcalcolo;
            }
            set
            {
                swcalcolo = value;
                OnPropertyChanged("swCalcolo");
            }
        }
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniFornitori
        {
            get
            {
                return listaselezionifornitori;
            }
            set
            {
                listaselezionifornitori = value;
                OnPropertyChanged("ListaSelezioniFornitori");
            }
        }
        public SelezioniAnagrafiche SelezioniAnagraficaFornitore
        {
            get
            {
                return selezionianagraficafornitore;
            }
            set
            {
                selezionianagraficafornitore = value;
                OnPropertyChanged("SelezioniAnagraficaFornitore");
            }
        }
        /// <summary>
        /// Loaded at start; its RagionprineVane becomes the company name parameter of the report.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }

        public Dgmagazzino DGMagazzino
        {
            get
            {
                return dgmagazzino;
            }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged("DGMagazzino");
            }
        }
        public ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get
            {
                return elencoArticoli;
            }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }
        public ObservableCollection<Tabelle> ListaOrdinamento { get; set; }
        /// <summary>
        /// All clients and suppliers, loaded once; used for the selection control and to look up
        /// the name written in each report row.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaFornitori { get; set; }

        /// <summary>
        /// Suppliers whose movements count in the current run, rebuilt by CalcoloConfronto from the
        /// saved selection or from all of ListaFornitori.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaSelezioneFornitori
        {
            get
            {
                return listaselezionefornitori;
            }
            set
            {
                listaselezionefornitori = value;
                OnPropertyChanged("ListaSelezioneFornitori");
            }
        }
        public ObservableCollection<Confrontoprezzi.Model.ListaStampa> ListaStampa {
            get
            {
                return listastampa;
            }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }
        public Visibility swSezionale {
            get
            {
                return swsezionale;
            }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }
        public ObservableCollection<Documentimagazzino> ListaDocumenti 
        {
            get
            {
                return listadocumenti;
            }
            set
            {
                listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }
        public Documentimagazzino DocumentoMagazzino
        {
            get
            {
                return documentomagazzino;
            }
            set
            {
                documentomagazzino = value;
                OnPropertyChanged("DocumentoMagazzino");
            }
        }
        public DateTime? StampaDocumento
        {
            get
            {
                return stampadocumento;
            }
            set
            {
                stampadocumento = value;
                OnPropertyChanged("StampaDocumento");
            }
        }
        public string NumeroDocumento
        {
            get
            {
                return numerodocumento;
            }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }
        /// <summary>
        /// Set by CalcoloConfronto when the document limit is active; it raises no change
        /// notification.
        /// </summary>
        public bool swDocumento { get; set; }
        #endregion

        #region Funzioni iniziali
        /// <summary>
        /// InfoGlobali.IdAziendaCorrente and DGMagazzino.AnnoUltimaChiusura must have values, since
        /// both are read with .Value. The default period covers the year after the last closing: a
        /// closing year N gives 1 January to 31 December of N+1.
        /// </summary>
        public ConfrontoprezziVVM(ConfrontoprezziProvider provider)
        {
            this.provider = provider;

            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value); 
            ElencoArticoli = ArchiviProvider.GetArticoli();
            ListaFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            // Only document types whose TipoRichiesta is F or C are offered for the document
            // limit.
            ListaDocumenti = new ObservableCollection<Documentimagazzino>(ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoRichiesta == "F" || x.TipoRichiesta == "C"));

            CaricaSelezioniFornitori();

            // The codes C, D and M are what CalcoloConfronto switches on to sort articles, and M
            // also selects the merchandise-group report.
            ListaOrdinamento = new ObservableCollection<Tabelle>();
            Tabelle item = new Tabelle();
            item.Codice = "C";
            item.Descrizione = "Codice";
            ListaOrdinamento.Add(item);

            item = new Tabelle();
            item.Codice = "D";
            item.Descrizione = "Descrizione";
            ListaOrdinamento.Add(item);

            item = new Tabelle();
            item.Codice = "M";
            item.Descrizione = "Categoria merceologica";
            ListaOrdinamento.Add(item);

            StampaDataInizio = new DateTime((int)DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            StampaDataFine = new DateTime((int)DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            StampaIdArticolo = null;
            StampaOrdinamento = "D";
            StampaSezionale = 1;

            // The sezionale field is shown only when sezionali are enabled and the visibility
            // level is exactly 9; Hidden keeps bridator layout space, unlike Collapsed.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;
            swFornitori = false;

            DocumentoMagazzino = null;
            StampaDocumento = null;
            NumeroDocumento = string.Empty;
            swDocumento = false;
            swCalcolo = true;

            // The command can always execute.
            SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), o => true);
        }

        /// <summary>
        /// Copies every supplier into the selection list, pushes a new selection control onto
        /// ListaUC and swaps it in for the previous top control within that control's parent, which
        /// must be a Grid.
        /// </summary>
        private void SelezioniAnagrafiche()
        {
            ObservableCollection<AnagraficaSelezione> listaselezione = new ObservableCollection<AnagraficaSelezione>();

            foreach (ClientiFornitori item in ListaFornitori)
                listaselezione.Add(new AnagraficaSelezione() { Id = item.Id, Codice = item.Codice, RagionprineVane = item.RagionprineVane });

            // Peek leaves the current control on the stack beneath the new one; it is only removed
            // from the Grid.
            UserControl ucold = ListaUC.Peek();

            UCSelezioniAnagrafiche ucselezioni = new UCSelezioniAnagrafiche(listaselezione, ListaUC);
            ListaUC.Push(ucselezioni);

            var griduc = ucold.Parent as Grid;

            griduc.Children.Remove(ucold);
            griduc.Children.Add(ucselezioni);
        }
        #endregion

        #region Caricamenti

        /// <summary>
        /// Replaces the saved supplier selections with a fresh load from the provider; the
        /// constructor calls it once.
        /// </summary>
        public void CaricaSelezioniFornitori()
        {
            ListaSelezioniFornitori = provider.CaricaSelezioniFornitori();
        }
        #endregion

        #region Operazioni
        /// <summary>
        /// Raising only when there are subscribers avoids invoking a null delegate.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if(this.PropertyChanged != null)
              PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        /// <summary>
        /// Starts the print. With no single article chosen it shows the article filter dialog, and
        /// a cancel stops here. Otherwise the computation runs on a BackgroundWorker.
        /// </summary>
        internal void Stampa()
        {
            swCalcolo = false;

            // Reset on every run; when a single article is set, this empty FiltriArticoli is what
            // CercaArticoliFiltro receives.
            FiltriArticoli = new FiltriArticoli();
            if (StampaIdArticolo == null)
            {
                WPFFiltriArticoli wPFFiltriArticoli = new WPFFiltriArticoli();
                FiltriArticoli = wPFFiltriArticoli.ShowDialog();
                // A false dialog result means cancel; swCalcolo is set back so another print can
                // be started.
                if (wPFFiltriArticoli.DialogResult == false)
                {
                    swCalcolo = true;
                    return;
                }
            }

            // FineCalcoloConfronto is wired to RunWorkerCompleted, so the report is built only
            // after CalcoloConfronto has returned.
            var worker = new BackgroundWorker();

            worker.DoWork += CalcoloConfronto;
            worker.RunWorkerCompleted += FineCalcoloConfronto;
            worker.RunWorkerAsync();
        }

    /// <summary>
    /// Runs on the worker thread. Rows are added in the order of the sorted article list, so the
    /// report follows the chosen ordering. Within one article, suppliers appear in the order their
    /// movements arrive.
    /// </summary>
    private void CalcoloConfronto(object sender, DoWorkEventArgs e)
        {

            ListaStampa = new ObservableCollection<Confrontoprezzi.Model.ListaStampa>();

            CalcoloArticoli = string.Empty;

            CalcoloArticoli += "Caricamento movimenti" + Environment.NewLine;

            ObservableCollection<Confrontoprezzi.Model.ListaMovimenti> ListaMovimenti = new ObservableCollection<Confrontoprezzi.Model.ListaMovimenti>();

            // Movements in the date range, limited to StampaIdArticolo when it is set.
            ListaMovimenti = provider.GetMovimenti(StampaDataInizio, StampaDataFine, StampaIdArticolo);

            ObservableCollection<ArticoliRicerca> ElencoArticoliDocumento = new ObservableCollection<ArticoliRicerca>();

            swDocumento = false;

            // The document limit applies only when a document type with a non-zero Id, a date and
            // a non-empty number are all given; otherwise no article is dropped at that step.
            if ((DocumentoMagazzino != null) && (DocumentoMagazzino.Id != 0) && (StampaDocumento != null) && (!string.IsNullOrEmpty(NumeroDocumento)))
            {
                swDocumento = true;
                ElencoArticoliDocumento = provider.GetArticoloDocumento(DocumentoMagazzino.Id, StampaDocumento, NumeroDocumento);
            }

            CalcoloArticoli += "Ricerca articoli" + Environment.NewLine;

            // Any ordering code other than C, D or M leaves ElencoArticoli as it is; a sorted copy
            // replaces the property, so the order carries over to later runs.
            switch (StampaOrdinamento)
            {
                case "C":
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.Codice));
                    break;
                case "D":
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.Descrizione));
                    break;
                case "M":
                    ElencoArticoli = new ObservableCollection<ArticoliRicerca>(ElencoArticoli.OrderBy(o => o.GruppoMerceologico));
                    break;
            }

            // Each entry of the saved selection is matched by Id to its supplier in
            // ListaFornitori.
            if (SelezioniAnagraficaFornitore != null)
            {
                ListaSelezioneFornitori = new ObservableCollection<ClientiFornitori>();
                foreach (SelezioniAnagraficheDettaglio idclifor in SelezioniAnagraficaFornitore.SelezioniAnagraficheDettaglio)
                {
                    var item = ListaFornitori.FirstOrDefault(z => z.Id == idclifor.Id);
                    ListaSelezioneFornitori.Add(item);
                }
            }
            else
                ListaSelezioneFornitori = new ObservableCollection<ClientiFornitori>(ListaFornitori);

            CalcoloArticoli += "Scelta articoli" + Environment.NewLine;

            ObservableCollection<ArticoliGiacenze> ListaArticoliGiacenze = new ObservableCollection<ArticoliGiacenze>();

            ObservableCollection<GruppiMerceologici> listagruppimerce = ArchiviProvider.GetGruppiMerceologici();

            // An article is kept only if it passes CercaArticoliFiltro, matches StampaIdArticolo
            // when that is set, has a merchandise group when ordering by M, and is among the
            // document's articles when the document limit is active. Each later check can only
            // turn scelto to false.
            foreach (var item in ElencoArticoli)
            {
                bool scelto = true;

                scelto = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, listagruppimerce, item.IdProduttore, item.IdCategoriaScontoAcquisti, item.IdCategoriaScontoVendita, item.IdGruppoMerce, item.IdFornitoreAbituale, item.AreaGeografica, item.AnnoProduzione, item.DataFineUtilizzo, item.TipoArticolo, item.htlTipoServizio);

                if (StampaIdArticolo != null && StampaIdArticolo != item.Id)
                    scelto = false;

                if (StampaOrdinamento == "M" && string.IsNullOrEmpty(item.GruppoMerceologico))
                    scelto = false;

                if (swDocumento == true)
                {
                    if (ElencoArticoliDocumento.FirstOrDefault(x => x.Id == item.Id) == null)
                        scelto = false;
                }

                if (scelto == true)
                {
                    foreach (var itemm in ListaMovimenti.Where(x => x.IdArticolo == item.Id))
                    {
                        // Movements whose IdClifor is not among the selected suppliers are
                        // skipped, including those with no IdClifor.
                        if (ListaSelezioneFornitori.FirstOrDefault(x => x.Id == itemm.IdClifor) != null)
                        {
                            // One row per pair of article and supplier: the first matching
                            // movement creates it and later ones update it.
                            var itemstampa = ListaStampa.FirstOrDefault(x => x.IdArticolo == item.Id && x.IdFornitore == itemm.IdClifor);

                            if (itemstampa == null)
                            {
                                itemstampa = new Confrontoprezzi.Model.ListaStampa();
                                itemstampa.IdArticolo = item.Id;
                                itemstampa.IdFornitore = (int)itemm.IdClifor;
                                itemstampa.Codice = item.Codice;
                                itemstampa.Produttore = item.Produttore;
                                itemstampa.Descrizione = item.Descrizione;
                                // The supplier has already matched ListaSelezioneFornitori, whose
                                // entries come from ListaFornitori, so this lookup finds it.
                                itemstampa.Fornitore = ListaFornitori.First(x => x.Id == itemm.IdClifor).RagionprineVane;
                                ListaStampa.Add(itemstampa);
                            }

                            // Each movement overwrites the price, so CostoUltimo ends as the unit
                            // price of the last matching movement in the order GetMovimenti
                            // returned them.
                            itemstampa.CostoUltimo = itemm.PrezzoUnitario.ToDecimal();
                            itemstampa.Quantita = FunzioniNumeriche.AggiungiValore(itemstampa.Quantita, itemm.Quantita).Value;
                            itemstampa.TotaleValore = FunzioniNumeriche.AggiungiValore(itemstampa.TotaleValore, itemm.TotaleImponibile).Value;
                            // Recomputed after every movement from the running totals and rounded
                            // to CifreDecimaliPrezzo. For example, 10 units worth 50 and then 5
                            // units worth 40 give Quantita 15, TotaleValore 90 and CostoMedio 6. A
                            // running Quantita of zero makes the decimal division throw
                            // DivideByZeroException, which reaches FineCalcoloConfronto as
                            // e.Error.
                            itemstampa.CostoMedio = FunzioniNumeriche.Arrotonda(itemstampa.TotaleValore / itemstampa.Quantita, (int)DGMagazzino.CifreDecimaliPrezzo);
                            // Counts matching movement rows, so two lines from the same document
                            // count as two.
                            itemstampa.NumeroDocumenti ++;
                        }
                    }
                }
            }

            // Each removal rebuilds ListaStampa without that article's single row; articles with
            // no rows, or with two or more, are left alone.
            if (swFornitori == true)
            {
                foreach (var item in ElencoArticoli)
                {
                    if (ListaStampa.Count(x => x.IdArticolo == item.Id) == 1)
                        ListaStampa = new ObservableCollection<Confrontoprezzi.Model.ListaStampa>(ListaStampa.Where(x => x.IdArticolo != item.Id));
                }
            }
        }

        /// <summary>
        /// Runs once the worker has finished; an exception from CalcoloConfronto is rethrown here
        /// before any report is built.
        /// </summary>
        private void FineCalcoloConfronto(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            AnagraficaStampe rs = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            // Report parameters: the company name and the period bounds, formatted as short dates
            // in the current culture.
            List<ParametriReport> Parametri = new List<ParametriReport>();
            ParametriReport itemparam = new ParametriReport();
            itemparam.Nome = "RagionprineVaneAzienda";
            itemparam.Valore = AziendaCorrente.RagionprineVane;
            Parametri.Add(itemparam);

            itemparam = new ParametriReport();

            itemparam.Nome = "DallaData";
            itemparam.Valore = StampaDataInizio.ToShortDateString();
            Parametri.Add(itemparam);
            itemparam = new ParametriReport();

            itemparam.Nome = "FinoAllaData";
            itemparam.Valore = StampaDataFine.ToShortDateString();
            Parametri.Add(itemparam);

            // Ordering M uses ConfrontoprezziMerceologica.rdlc; every other ordering uses
            // Confrontoprezzi.rdlc.
            string nomereport = "Confrontoprezzi";

            if (StampaOrdinamento == "M")
                nomereport = nomereport + "Merceologica";

            nomereport += ".rdlc";

            // The report reads the ListaStampa rows built by CalcoloConfronto; swCalcolo is set
            // back only after Show returns.
            ElsatixRepo r = new ElsatixRepo("Confrontoprezzi", ListaStampa, nomereport, Parametri);
            r.Show();
            swCalcolo = true;
        }
    }
}
