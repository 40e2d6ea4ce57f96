/*
 * Holds the parameters of a warehouse year-end closing and runs three operations on them: writing
 * opening stock for the next year, removing those records again, and deleting stock records
 * directly. The constructor loads the warehouse settings, company, deposits and articles and sets
 * defaults. The two bulk operations run on a BackgroundWorker, whose DoWork handler selects
 * articles and deposits, asks LibreriaMagazzino.Giacenze.CalcoloGiacenze for per-article,
 * per-deposit figures at year end and hands a list of Giacenze to the provider. CalcoloArticoli
 * collects a text log of the steps, and swCalcolo is false while a worker runs.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using ChiusuraMagazzino.DataAccess;
using ChiusuraMagazzino.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaMagazzino.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;
using Libreria;
using System.Data.Common;

namespace ChiusuraMagazzino.VVModel
{
    /// <summary>
    /// View model for the closing page: it holds the closing parameters and runs the closing, bridator
    /// undo and the deletion of stock records.
    /// </summary>
    public class ChiusuraMagazzinoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls shown on the page; Page1 creates it with capacity 20 and pushes
        /// the closing control as its first entry.
        /// </summary>
        public  Stack<UserControl> ListaUC;
        /// <summary>
        /// Data-access object supplied by the caller; every write and delete in this class goes
        /// through it.
        /// </summary>
        private ChiusuraMagazzinoProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        // Campo di controllo
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");                
            }
        }

        /// <summary>
        /// Deposit to process; null means every deposit except the one with Id 0, which is always
        /// skipped.
        /// </summary>
        public Int32? StampaIdDeposito
        {
            get { return stampaiddeposito; }
            set 
            { 
                stampaiddeposito = value;
                OnPropertyChanged("StampaIdDeposito");
            }
        }

        /// <summary>
        /// Valuation code, one of the Codice values in ListaTipoValore; EffettuazioneChiusura
        /// refuses L, and CalcoloChiusura picks the unit cost from it.
        /// </summary>
        public string StampaTipoValore
        {
            get { return stampatipovalore; }
            set
            {
                stampatipovalore = value;
                OnPropertyChanged("StampaTipoValore");
            }
        }

        public Int16 StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }

        /// <summary>
        /// When true, rows whose unit value stays at zero are still written by the closing.
        /// </summary>
        public Boolean swSenzaValore
        {
            get { return swsenzavalore; }
            set
            {
                swsenzavalore = value; 
                OnPropertyChanged("swSenzaValore");
            }
        }

        /// <summary>
        /// When true, articles with negative stock are kept by the closing, with their opening
        /// quantity raised to zero.
        /// </summary>
        public Boolean swNegativi
        {
            get { return swnegativi; }
            set
            {
                swnegativi = value; OnPropertyChanged("swNegativi");
            }
        }

        /// <summary>
        /// When true, rows with zero stock that fail the main keep test are still written, without
        /// an opening value.
        /// </summary>
        public Boolean swQuantitaZero
        {
            get { return swquantitazero; }
            set
            {
                swquantitazero = value;
                OnPropertyChanged("swQuantitaZero");
            }
        }

        /// <summary>
        /// Progress log shown to the user; each worker step appends one line ended by
        /// Environment.NewLine.
        /// </summary>
        public string CalcoloArticoli
        {
            get { return calcoloarticoli; }
            set 
            { 
                calcoloarticoli = value;
                OnPropertyChanged("CalcoloArticoli");
            }
        }

        /// <summary>
        /// False while a background closing or reset runs, and set back to true when it finishes
        /// without error.
        /// </summary>
        public Boolean swCalcolo
        {
            get { return swcalcolo; }
            set 
            { 
                swcalcolo = value;
                OnPropertyChanged("swCalcolo");
            }
        }

        public Aziende AziendaCorrente { get; set; }

        public Dgmagazzino DGMagazzino
        {
            get { return dgmagazzino; }
            set 
            { 
                dgmagazzino = value;
                OnPropertyChanged("DGMagazzino");
            }
        }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        public ObservableCollection<ArticoliRicerca> ElencoArticoli 
        {
            get { return elencoArticoli; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }

        public ObservableCollection<Giacenze> ListaGiacenze
        {
            get { return listagiacenze; }
            set
            {
                listagiacenze = value;
                OnPropertyChanged("ListaGiacenze");
            }
        }

        public ObservableCollection<Tabelle> ListaTipoValore { get; set; }

        /// <summary>
        /// Visibility of the section field, computed once in the constructor.
        /// </summary>
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set { swsezionale = value; OnPropertyChanged("swSezionale"); }
        }

        public ChiusuraMagazzinoVVM(ChiusuraMagazzinoProvider provider)
        {
            this.provider = provider;

            // Load order matters: DGMagazzino must be set before the defaults below read
            // AnnoUltimaChiusura and UtilizzoSezionali from it.
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
                        
            // IdAziendaCorrente must have a value here, since Value on an empty nullable throws.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);

            ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();

            ElencoArticoli = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli();

            // Six valuation methods offered in the selector; their codes are the values
            // CalcoloChiusura tests in StampaTipoValore.
            ListaTipoValore = new ObservableCollection<Tabelle>();
            ListaTipoValore.Add(new Tabelle() { Codice = "M", Descrizione = "Costo medio" });
            ListaTipoValore.Add(new Tabelle() { Codice = "U", Descrizione = "Costo ultimo" });
            ListaTipoValore.Add(new Tabelle() { Codice = "P", Descrizione = "Costo medio ponderato" });
            ListaTipoValore.Add(new Tabelle() { Codice = "S", Descrizione = "Costo standard" });
            ListaTipoValore.Add(new Tabelle() { Codice = "F", Descrizione = "FIFO" });
            ListaTipoValore.Add(new Tabelle() { Codice = "L", Descrizione = "LIFO" });

            // The default year is the one after the last closed year, so a last closing in year N
            // proposes N+1.
            StampaEsercizio = (int) DGMagazzino.AnnoUltimaChiusura + 1;
            StampaIdDeposito = null;
            StampaTipoValore = "M";
            StampaSezionale = 1;            
            // The section field is shown only when sections are in use and the global visibility
            // level is exactly 9; otherwise StampaSezionale keeps its default of 1.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Collapsed;
            
            // Initial state: idle, rows without a value and zero-stock rows kept, negative stock
            // dropped.
            swCalcolo = true;            
            swSenzaValore = true;
            swNegativi = false;
            swQuantitaZero = true;
            
        }

        /// <summary>
        /// Raises PropertyChanged for the named property when any handler is attached; the names
        /// passed must match the property names for bindings to refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void EffettuazioneChiusura()
        {

            // LIFO is rejected before any work starts, so no worker runs and swCalcolo stays true.
            if (StampaTipoValore == "L")
            {
                MessageBox.Show("Tipo valorizzazione non implementata");
                return;
            }
            // Cleared before the worker starts; FineCalcoloChiusura restores it when the run ends.
            swCalcolo = false;

            // CalcoloChiusura runs off the UI thread, and RunWorkerCompleted fires only after it
            // returns, which means after the provider write.
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += CalcoloChiusura;
            worker.RunWorkerCompleted += FineCalcoloChiusura;
            worker.RunWorkerAsync();

        }

        private void CalcoloChiusura(object sender, DoWorkEventArgs e)
        {
            // A fresh list for each run, so rows from an earlier closing or reset are not written
            // again.
            ListaGiacenze = new ObservableCollection<Giacenze>();

            CalcoloArticoli = string.Empty;
            CalcoloArticoli += "Ricerca articoli" + Environment.NewLine;
            CalcoloArticoli += "Scelta articoli" + Environment.NewLine;
            
            // Elenco articoli da selezionare
            ObservableCollection<ArticoliGiacenze> ListaArticoliGiacenze = new ObservableCollection<ArticoliGiacenze>();            

            // One GetArticolo call per article copies its sale and purchase prices; a null price
            // leaves the field as ArticoliGiacenze initialises it.
            foreach (var item in ElencoArticoli)
            {
                LibreriaMagazzino.Model.Articoli rec = ArchiviProvider.GetArticolo(item.Id);

                ArticoliGiacenze item1 = new ArticoliGiacenze();
                item1.Id = item.Id;
                if (rec.PrezzoVendita != null) item1.PrezzoVendita = rec.PrezzoVendita.Value;
                if (rec.PrezzoAcquisto != null) item1.PrezzoAcquisto = rec.PrezzoAcquisto.Value;

                ListaArticoliGiacenze.Add(item1);
            }
                        

            //Scelta depositi
            CalcoloArticoli += "Scelta depositi" + Environment.NewLine;

            // Elenco depositi
            ObservableCollection<DepositiGiacenze> ListaDepositiGiac = new ObservableCollection<DepositiGiacenze>();
            foreach (var item in ListaDepositi)
            {
                // Deposit filter: with StampaIdDeposito null, every deposit but Id 0 passes; with
                // a value, only that deposit passes, and a chosen Id of 0 selects none.
                if ((StampaIdDeposito == null || ((int)item.Id == StampaIdDeposito)) && item.Id != 0)
                {
                    DepositiGiacenze item1 = new DepositiGiacenze();
                    item1.Id = item.Id;                    
                    ListaDepositiGiac.Add(item1);
                }
            }                                    

            CalcoloArticoli += "Calcolo da movimenti" + Environment.NewLine;
            ObservableCollection<GiacenzeCalcolo> ListaGiacenzeCalcolo = new ObservableCollection<GiacenzeCalcolo>();
            // Figures are computed for the chosen year and section, with both date arguments set
            // to the last day of that year.
            ListaGiacenzeCalcolo = LibreriaMagazzino.Giacenze.CalcoloGiacenze(ListaArticoliGiacenze, ListaDepositiGiac, StampaEsercizio, StampaSezionale, 
                                                            new DateTime(StampaEsercizio, 12, 31), new DateTime(StampaEsercizio, 12, 31), DGMagazzino);

            
            CalcoloArticoli += "Preparazione chiusura" + Environment.NewLine;           
            // Rows are matched to articles by scanning the whole computed list once per article,
            // so the article's purchase price is at hand for valuation.
            foreach (var itema in ListaArticoliGiacenze)
            {
                decimal valore = 0;
                foreach (var item in ListaGiacenzeCalcolo.Where(x => x.IdArticolo == itema.Id))
                {
                    valore = 0;

                    Giacenze item1 = new Giacenze();
                    item1.IdArticoloDeposito = item.IdArticoloDeposito;                    
                    // The record is stored under the following year: a computed row for year N
                    // becomes the opening of year N+1.
                    item1.Esercizio = (short)(item.Esercizio + 1);
                    item1.Sezionale = item.Sezionale;
                    item1.InizialeQuantita = item.Esistenza;
                    item1.StockQuantita = item.StockQuantita;
                    item1.CostoUltimoAnnoPrecedente = item.CostoUltimo;
                                        
                    // Unit value by method: S uses the article purchase price, U the last cost, M
                    // the load average falling back to the internal-load average, P the Cmp
                    // figure, and F the FIFO price from LibreriaMagazzino.Prezzi.
                    if (StampaTipoValore == "S")
                    {
                        valore = itema.PrezzoAcquisto;
                    }
                    else if (StampaTipoValore == "U")
                    {
                        valore = item.CostoUltimo;
                    }
                    else if (StampaTipoValore == "M") 
                    {
                        valore = item.CarichiMedia;
                        if (valore == 0)
                            valore = item.CarichiInterniMedia;
                    }
                    else if (StampaTipoValore == "P")
                    {
                        valore = item.Cmp;
                    }
                    else if (StampaTipoValore == "F")
                    {
                        valore = LibreriaMagazzino.Prezzi.CalcoloFiFo(StampaEsercizio, item.Esistenza, itema.Id, item.IdDeposito, item.InizialeMedia,
                                                                      item.CarichiMedia, item.CostoUltimo, item.CarichiInterniMedia,
                                                                      StampaSezionale, DGMagazzino);
                    }
                    else if (StampaTipoValore == "L")
                    {
                        // Valorizzazione a LIFO non disponibile
                    }

                    // Zero fallback, tried in order: last cost, then opening average, then
                    // purchase price. Example: M with both averages 0, CostoUltimo 0 and
                    // InizialeMedia 3.2 gives 3.2.
                    if (valore == 0)
                    {
                        if (item.CostoUltimo != 0) valore = item.CostoUltimo;
                        if (valore == 0 && item.InizialeMedia != 0) valore = item.InizialeMedia;
                        if (valore == 0 && itema.PrezzoAcquisto != 0) valore = itema.PrezzoAcquisto;

                    }

                    // A row is kept when stock is positive, negative and negatives are allowed, or
                    // a stock quantity is set; bridator cost must also be positive unless rows without
                    // a value are allowed.
                    if ((item.Esistenza > 0 || (item.Esistenza < 0 && swNegativi) || !item1.StockQuantita.IsNullOrZero())
                        && (valore > 0 || swSenzaValore))
                    {
                        // Example: stock -3 with swNegativi true, and a value or swSenzaValore, is
                        // kept with opening quantity 0 and no opening value, since the value is
                        // set only for positive stock.
                        if (item1.InizialeQuantita < 0) item1.InizialeQuantita = 0;

                        // Example: stock 4 at unit value 2.5 gives an opening value from
                        // Arrotonda(10.0, 2).
                        if (item.Esistenza > 0)
                            item1.InizialeValore = FunzioniNumeriche.Arrotonda(valore * item.Esistenza, 2);

                        ListaGiacenze.Add(item1);
                    }

                    // Zero-stock rows not kept above are added here when swQuantitaZero is set.
                    else if (item.Esistenza == 0 && swQuantitaZero)
                    {
                        // Reached only with stock exactly 0, either with no stock quantity set or
                        // with a stock quantity but no value while swSenzaValore is false;
                        // InizialeValore stays null here.
                        if (item1.InizialeQuantita < 0) item1.InizialeQuantita = 0;

                        if (item.Esistenza > 0)
                            item1.InizialeValore = FunzioniNumeriche.Arrotonda(valore * item.Esistenza, 2);

                        ListaGiacenze.Add(item1);
                    }                    
                }                
            }


            // The whole list goes to the provider in one call after the loop, so nothing is
            // written if any earlier step throws.
            provider.AggiornaGiacenze(ListaGiacenze);

        }

        private void FineCalcoloChiusura(object sender, RunWorkerCompletedEventArgs e)
        {
            // A worker exception arrives here in e.Error and is rethrown in the completion
            // handler, so the success message is not shown and swCalcolo stays false.
            if (e.Error != null)
            {
                throw e.Error;
            }

            CalcoloArticoli += "Chiusura terminata" + Environment.NewLine;


            MessageBox.Show("Chiusura terminata", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Information);


            // Restores the idle state only after the user closes the message box.
            swCalcolo = true;
                                                              
        }

        /// <summary>
        /// Starts the reset of a closing on a background worker, with the same idle-flag handling
        /// as EffettuazioneChiusura but no valuation-code check.
        /// </summary>
        internal void AzzeraChiusura()
        {

            swCalcolo = false;

            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += CancellaChiusura;
            worker.RunWorkerCompleted += FineCancellaChiusura;
            worker.RunWorkerAsync();

        }

        private void CancellaChiusura(object sender, DoWorkEventArgs e)
        {
            ListaGiacenze = new ObservableCollection<Giacenze>();

            CalcoloArticoli = string.Empty;
            CalcoloArticoli += "Ricerca articoli" + Environment.NewLine;
            CalcoloArticoli += "Scelta articoli" + Environment.NewLine;

            // Elenco articoli da selezionare
            ObservableCollection<ArticoliGiacenze> ListaArticoliGiacenze = new ObservableCollection<ArticoliGiacenze>();

            // No prices are fetched here: only article ids are needed to identify the records to
            // remove.
            foreach (var item in ElencoArticoli)
            {                
                ArticoliGiacenze item1 = new ArticoliGiacenze();
                item1.Id = item.Id;
                ListaArticoliGiacenze.Add(item1);
            }


            //Scelta depositi
            CalcoloArticoli += "Scelta depositi" + Environment.NewLine;

            // Elenco depositi
            ObservableCollection<DepositiGiacenze> ListaDepositiGiac = new ObservableCollection<DepositiGiacenze>();
            foreach (var item in ListaDepositi)
            {
                if ((StampaIdDeposito == null || ((int)item.Id == StampaIdDeposito)) && item.Id != 0)
                {
                    DepositiGiacenze item1 = new DepositiGiacenze();
                    item1.Id = item.Id;
                    ListaDepositiGiac.Add(item1);
                }
            }

            CalcoloArticoli += "Calcolo da movimenti" + Environment.NewLine;
            ObservableCollection<GiacenzeCalcolo> ListaGiacenzeCalcolo = new ObservableCollection<GiacenzeCalcolo>();
            // Figures are computed as in the closing, here only to obtain the article-deposit
            // pairs and sections that exist for the chosen year.
            ListaGiacenzeCalcolo = LibreriaMagazzino.Giacenze.CalcoloGiacenze(ListaArticoliGiacenze, ListaDepositiGiac, StampaEsercizio, StampaSezionale,
                                                            new DateTime(StampaEsercizio, 12, 31), new DateTime(StampaEsercizio, 12, 31), DGMagazzino);


            CalcoloArticoli += "Preparazione cancellazione" + Environment.NewLine;
            foreach (var itema in ListaArticoliGiacenze)
            {
                // Every computed row yields a key-only record whatever its stock, so the reset
                // also covers rows the closing filter would have dropped.
                foreach (var item in ListaGiacenzeCalcolo.Where(x => x.IdArticolo == itema.Id))
                {
                    Giacenze item1 = new Giacenze();
                    item1.IdArticoloDeposito = item.IdArticoloDeposito;
                    // Keyed on the following year, matching the records the closing writes.
                    item1.Esercizio = (short) (item.Esercizio + 1);
                    item1.Sezionale = item.Sezionale;
                    ListaGiacenze.Add(item1);
                    
                }
            }


            provider.CancellaChiusura(ListaGiacenze);

        }

        private void FineCancellaChiusura(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // Same rule as FineCalcoloChiusura: on error the log line is not added and
                // swCalcolo stays false.
                throw e.Error;
            }

            CalcoloArticoli += "Cancellazione chiusura terminata" + Environment.NewLine;

            swCalcolo = true;
        }

        /// <summary>
        /// Deletes stock records for the year after StampaEsercizio, for the chosen deposit and
        /// section, synchronously on the UI thread; a deposit must be selected, because Value on a
        /// null StampaIdDeposito throws.
        /// </summary>
        internal void CancellaGiacenza()
        {
            provider.CancellaGiacenze(StampaEsercizio + 1, StampaIdDeposito.Value, StampaSezionale);
            
            MessageBox.Show("Fine cancellazione giacenze", InfoGlobali.TitoloMessaggio,
                            MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Backing fields for the notifying properties above; this class writes them only through
        /// those setters.
        /// </summary>
        Int32 stampaesercizio;
        Int32? stampaiddeposito;
        string stampatipovalore;
        Int16 stampasezionale;
        Boolean swsenzavalore;
        Boolean swnegativi;
        Boolean swquantitazero;

        string calcoloarticoli;

        Boolean swcalcolo;

        Dgmagazzino dgmagazzino;

        ObservableCollection<ArticoliRicerca> elencoArticoli;

        ObservableCollection<Giacenze> listagiacenze;

        Visibility swsezionale;
    }
}
