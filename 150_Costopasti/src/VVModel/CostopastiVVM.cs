/*
 * Backs a meal-cost report screen: the user picks a period, storerooms and options, and the class
 * turns stock movements into per-article consumption and meals served, then shows the reports.
 * Stampa checks that a storeroom is selected, clears swAbilitazione and runs RicercaMovimenti on a
 * BackgroundWorker. FineRicercaMovimenti then builds the report parameters and opens the reports,
 * while StampaDx runs both steps directly on the calling thread. CalcoloPastiErogati fills
 * ListaPastiErogati per meal type for the period, and CalcolaPasti sums the selected lines into
 * NrPastiErogati. RicercaMovimenti uses that count instead of the stored meal records when it is
 * not null or zero. Every bound property raises PropertyChanged through OnPropertyChanged, so the
 * view follows the state the methods share.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using Costopasti.DataAccess;
using Costopasti.Model;
using Costopasti.ViewModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using LibreriaMagazzino.Model;
using Controlli;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino;
using GestioneAnagrafica;

namespace Costopasti.VVModel
{
    public class CostopastiVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for the structure id, movements, meal records, meal types, resources and
        /// covers; set once in the constructor.
        /// </summary>
        private DataAccess.CostopastiProvider provider;
        private DateTime stampadatainizio;
        private DateTime stampadatafine;
        private short stampasezionale;
        private bool swstamparesi;
        private bool swstampanomovimenti;
        private bool swstampanoscaricati;
        private String stampaannotazione;
        private String ricercamovimentipassaggi;
        private bool swabilitazione;
        private ObservableDepositiiList listadepositigestionecombo;
        private string stampaordinamento;
        private int? idgruppomercefiltro;
        private Dgmagazzino dgmagazzino;
        private ObservableCollection<ArticoliRicerca> elencoArticoli;
        private ObservableCollection<ListaStampa> listastampa;
        private ObservableCollection<ListaPasti> listapasti;
        private ObservableCollection<ListaGruppiMerceologici> listagruppimerceologici;
        private ObservableCollection<GruppiMerceologici> elencogruppimerceologici;
        private ObservableCollection<ListaResi> listaresi;
        private Visibility swsezionale;
        private decimal? pastierogati;
        private decimal totaleconsumo;
        private ObservableCollection<ListaPrenotazioni> elencoprenotazioni;
        private int? idprenotazione;
        private int? nrpastierogati;
        private decimal? pasticolazione;
        private decimal? pastipranzo;
        private decimal? pasticena;
        private ObservableCollection<PastiErogati> listapastierogati;

        public event PropertyChangedEventHandler PropertyChanged;

        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set
            {
                stampadatainizio = value;
                OnPropertyChanged("StampaDataInizio");
                // Moving the start date also moves the end date to the last day of the start
                // month: 15 Feb 2024 gives 1 Mar 2024 minus one day, which is 29 Feb 2024.
                // December is handled apart because Month + 1 would be 13, which DateTime rejects.
                if (StampaDataInizio.Month != 12)
                {
                    StampaDataFine = new DateTime(StampaDataInizio.Year, StampaDataInizio.Month + 1, 1).AddDays(-1);
                }
                else
                {
                    StampaDataFine = new DateTime(StampaDataInizio.Year, 12, 31);
                }
            }
        }

        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set
            {
                stampadatafine = value;
                OnPropertyChanged("StampaDataFine");
            }
        }

        public short StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }

        public bool swStampaResi
        {
            get { return swstamparesi; }
            set
            {
                swstamparesi = value;
                OnPropertyChanged("swStampaResi");
            }
        }

        public bool swStampaNoMovimenti
        {
            get { return swstampanomovimenti; }
            set
            {
                swstampanomovimenti = value;
                OnPropertyChanged("swStampaNoMovimenti");
            }
        }

        public bool swStampaNoScaricati
        {
            get { return swstampanoscaricati; }
            set
            {
                swstampanoscaricati = value;
                OnPropertyChanged("swStampaNoScaricati");
            }
        }

        public String StampaAnnotazione
        {
            get { return stampaannotazione; }
            set
            {
                stampaannotazione = value;
                OnPropertyChanged("StampaAnnotazione");
            }
        }

        public String RicercaMovimentiPassaggi
        {
            get { return ricercamovimentipassaggi; }
            set
            {
                ricercamovimentipassaggi = value;
                OnPropertyChanged("RicercaMovimentiPassaggi");
            }
        }
        public bool swAbilitazione
        {
            get { return swabilitazione; }
            set
            {
                swabilitazione = value;
                OnPropertyChanged("swAbilitazione");
            }
        }

        public ObservableDepositiiList ListaDepositiGestioneCombo
        {
            get { return listadepositigestionecombo; }
            set
            {
                listadepositigestionecombo = value;
                OnPropertyChanged("ListaDepositiGestioneCombo");
            }
        }

        public string StampaOrdinamento
        {
            get { return stampaordinamento; }
            set
            {
                stampaordinamento = value;
                OnPropertyChanged("StampaOrdinamento");
            }
        }
        public int? IdGruppoMerceFiltro
        {
            get { return idgruppomercefiltro; }
            set
            {
                idgruppomercefiltro = value;
                OnPropertyChanged("IdGruppoMerceFiltro");
            }
        }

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

        public ObservableCollection<Tipologiapasti> ListaTipologiePasti { get; set; }
        
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }

        public ObservableCollection<ListaPasti> ListaPasti
        {
            get { return listapasti; }
            set
            {
                listapasti = value;
                OnPropertyChanged("ListaPasti");
            }
        }

        public ObservableCollection<ListaGruppiMerceologici> ListaGruppiMerceologici
        {
            get { return listagruppimerceologici; }
            set
            {
                listagruppimerceologici = value;
                OnPropertyChanged("ListaGruppiMerceologici");
            }
        }
        public ObservableCollection<GruppiMerceologici> ElencoGruppiMerceologici
        {
            get { return elencogruppimerceologici; }
            set
            {
                elencogruppimerceologici = value;
                OnPropertyChanged("ElencoGruppiMerceologici");
            }
        }

        public ObservableCollection<ListaResi> ListaResi
        {
            get { return listaresi; }
            set
            {
                listaresi = value;
                OnPropertyChanged("ListaResi");
            }
        }

        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }

        /// <summary>
        /// Meals served as shown on the report; RicercaMovimenti resets it to 0 and fills it either
        /// from NrPastiErogati or from hotel-type meal records.
        /// </summary>
        public decimal? PastiErogati
        {
            get { return pastierogati; }
            set
            {
                pastierogati = value;
                OnPropertyChanged("PastiErogati");
            }
        }

        public decimal TotaleConsumo
        {
            get { return totaleconsumo; }
            set
            {
                totaleconsumo = value;
                OnPropertyChanged("TotaleConsumo");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdinamento { get; set; }
        public ObservableCollection<ListaRisorse> ElencoRisorse { get; set; }
        public ObservableCollection<ListaPrenotazioni> ElencoPrenotazioni
        {
            get { return elencoprenotazioni; }
            set
            {
                elencoprenotazioni = value;
                OnPropertyChanged("ElencoPrenotazioni");
            }
        }
        public int? IdPrenotazione
        {
            get { return idprenotazione; }
            set
            {
                idprenotazione = value;
                OnPropertyChanged("IdPrenotazione");
            }
        }
        /// <summary>
        /// Meals count taken from the selected ListaPastiErogati lines; when it is not null or
        /// zero, RicercaMovimenti reports it as PastiErogati and skips the per-type meal records.
        /// </summary>
        public int? NrPastiErogati
        {
            get { return nrpastierogati; }
            set
            {
                nrpastierogati = value;
                OnPropertyChanged("NrPastiErogati");
            }
        }
        public decimal? PastiColazione
        {
            get { return pasticolazione; }
            set
            {
                pasticolazione = value;
                OnPropertyChanged("PastiColazione");
            }
        }
        public decimal? PastiPranzo
        {
            get { return pastipranzo; }
            set
            {
                pastipranzo = value;
                OnPropertyChanged("PastiPranzo");
            }
        }
        public decimal? PastiCena
        {
            get { return pasticena; }
            set
            {
                pasticena = value;
                OnPropertyChanged("PastiCena");
            }
        }
        /// <summary>
        /// Per-meal-type lines built by CalcoloPastiErogati; their Selezione flags feed
        /// CalcolaPasti and RicercaMovimenti.
        /// </summary>
        public ObservableCollection<PastiErogati> ListaPastiErogati
        {
            get { return listapastierogati; }
            set
            {
                listapastierogati = value;
                OnPropertyChanged("ListaPastiErogati");
            }
        }
        public ListaPrenotazioni PrenotazioneCorrente { get; set; }
        /// <summary>
        /// Loads the lookup lists once: storerooms, articles, meal types, resources and merchandise
        /// groups. Every later calculation searches these lists by id, so they must be filled
        /// before any print or meal method runs.
        /// </summary>
        public CostopastiVVM(Costopasti.DataAccess.CostopastiProvider provider)
        {
            this.provider = provider;

            // The two ordering choices; StampaOrdinamento holds the Codice, and
            // FineRicercaMovimenti picks the group report layout for G.
            ListaOrdinamento = new ObservableCollection<Tabelle>();
            ListaOrdinamento.Add(new Tabelle() { Codice = "C", Descrizione = "Codice" });
            ListaOrdinamento.Add(new Tabelle() { Codice = "G", Descrizione = "Gruppo merceologico" });

            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaDepositi = ArchiviProvider.GetDepositi();
            ListaDepositiGestioneCombo = new ObservableDepositiiList();
            // The combo list is filled from the Clone of each storeroom. Its entries carry the
            // IsSelected flags that every method checks, while ListaDepositi is only used to look
            // up storeroom descriptions by id.
            foreach (var item in ListaDepositi)
                ListaDepositiGestioneCombo.Add((Deposito)item.Clone());

            ElencoArticoli = ArchiviProvider.GetArticoli();
            ListaTipologiePasti = provider.GetTipologiePasti();
            ElencoRisorse = provider.GetRisorse();
            ElencoGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();

            // Defaults to the whole year after the last closing, so AnnoUltimaChiusura must have a
            // value. The start setter first moves the end date to 31 January, which is why the
            // explicit end date must be set after it; for closing year 2023 the range is 1 Jan to
            // 31 Dec 2024.
            StampaDataInizio = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            StampaDataFine = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            StampaSezionale = 1;
            StampaAnnotazione = string.Empty;
            StampaOrdinamento = "C";

            // For these licence codes the default ordering is by merchandise group instead of by
            // code.
            if (InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "157" || InfoGlobali.LicenzaUso=="289" || 
                InfoGlobali.LicenzaUso=="451")
                StampaOrdinamento = "G";
            // The sezionale selector is visible only when DGMagazzino uses sezionali and the
            // user's visibility level is 9; otherwise StampaSezionale keeps its default of 1.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;

            swStampaResi = false;
            swStampaNoMovimenti = false;
            swStampaNoScaricati = false;

            // Stampa sets this false while the worker runs, and FineRicercaMovimenti sets it back
            // to true.
            swAbilitazione = true;
            IdPrenotazione = null;
            PrenotazioneCorrente = null;
            NrPastiErogati = null;
            // Meal totals start at 0; CalcoloPastiErogati resets them to 0 again before summing.
            PastiColazione = 0;
            PastiPranzo = 0;
            PastiCena = 0;
            IdGruppoMerceFiltro = null;
        }
        /// <summary>
        /// Resets the booking list, IdPrenotazione and PrenotazioneCorrente to empty. The same
        /// reset runs again when NrPastiErogati is null or zero, so the outcome does not depend on
        /// that count.
        /// </summary>
        internal void LeggiPrenotazionoi()
        {
            ElencoPrenotazioni = new ObservableCollection<ListaPrenotazioni>();
            IdPrenotazione = null;
            PrenotazioneCorrente = null;
            if (NrPastiErogati.IsNullOrZero())
            {
                ElencoPrenotazioni = new ObservableCollection<ListaPrenotazioni>();
                IdPrenotazione = null;
                PrenotazioneCorrente = null;
            }
        }

        /// <summary>
        /// Raises PropertyChanged only when a handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Needs at least one selected storeroom, or it shows an error and stops. Otherwise it
        /// clears swAbilitazione and starts RicercaMovimenti on a BackgroundWorker, with
        /// FineRicercaMovimenti on completion; RunWorkerAsync returns at once.
        /// </summary>
        internal void Stampa()
        {
            if (ListaDepositiGestioneCombo.Count(x => x.IsSelected) == 0)
            {
                MessageBox.Show("Scegliere un deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            swAbilitazione = false;
            System.ComponentModel.BackgroundWorker bw = new System.ComponentModel.BackgroundWorker();
            bw.DoWork += RicercaMovimenti;
            bw.RunWorkerCompleted += FineRicercaMovimenti;
            bw.RunWorkerAsync();
        }
        /// <summary>
        /// DoWork handler that runs the calculation off the UI thread, so the collections and
        /// properties it sets raise PropertyChanged from the worker thread.
        /// </summary>
        private void RicercaMovimenti(object sender, DoWorkEventArgs e)
        {
            RicercaMovimenti();
        }

        /// <summary>
        /// Builds the report data in three stages and logs each one to RicercaMovimentiPassaggi.
        /// First it makes one ListaStampa row per article with opening, loads, returns, closing and
        /// consumption. Then it totals consumption per merchandise group, and finally it counts
        /// meals served. It replaces ListaStampa, ListaGruppiMerceologici, ListaResi and ListaPasti
        /// with new collections and sets TotaleConsumo and PastiErogati.
        /// </summary>
        private void RicercaMovimenti()
        {
            var sw = new Stopwatch();
            sw.Start();

            ListaStampa = new ObservableCollection<ListaStampa>();
            ListaGruppiMerceologici = new ObservableCollection<ListaGruppiMerceologici>();
            ListaResi = new ObservableCollection<ListaResi>();
            var idagriturismo = 0;
            // The structure id comes from IdAziendeAttivita of the first storeroom in the combo
            // list, selected or not. The same id is used again for the meal records.
            idagriturismo = provider.GetStrutturaRicettiva(ListaDepositiGestioneCombo.First().IdAziendeAttivita);

            // The progress text is rebuilt from empty on each run and ends with the elapsed time.
            RicercaMovimentiPassaggi = String.Empty;
            RicercaMovimentiPassaggi += "Caricamento movimenti" + Environment.NewLine;

            ObservableCollection<Model.ListaMovimenti> movimenti = new ObservableCollection<ListaMovimenti>();
            // Movements are read from 1 January of the start year rather than from the start date,
            // so those dated up to dataini can be folded into the opening columns below.
            movimenti = provider.GetMovimenti(new DateTime(StampaDataInizio.Year, 1, 1), StampaDataFine, ListaDepositiGestioneCombo, StampaSezionale);

            RicercaMovimentiPassaggi += "Lettura giacenze" + Environment.NewLine;
            var nrart = 0;
            ObservableCollection<ArticoliGiacenze> articoligiacenze = new ObservableCollection<ArticoliGiacenze>();
            // Stock is requested for every article in ElencoArticoli but for the selected
            // storerooms only; each request object carries just the Id.
            foreach (var riga in ElencoArticoli)
            {
                var art = new ArticoliGiacenze();
                art.Id = riga.Id;
                articoligiacenze.Add(art);
            }

            ObservableCollection<DepositiGiacenze> depositigiacenze = new ObservableCollection<DepositiGiacenze>();
            foreach (var riga in ListaDepositiGestioneCombo.Where(x => x.IsSelected))
            {
                var dep = new DepositiGiacenze();
                dep.Id = riga.Id;
                depositigiacenze.Add(dep);
            }

            // Opening stock is taken on the day before the start date, so a start of 1 Mar gives
            // 28 or 29 Feb. A start of 1 January uses that day itself, and then no movement goes
            // to the opening columns.
            DateTime dataini = StampaDataInizio.AddDays(-1);
            if (StampaDataInizio.Month == 1 && StampaDataInizio.Day == 1)
                dataini = StampaDataInizio;

            // Both calls use the start year. The opening call passes dataini as both dates of its
            // range, and the closing call passes StampaDataFine as both.
            var giacenzeinizio = LibreriaMagazzino.Giacenze.CalcoloGiacenze(articoligiacenze, depositigiacenze, StampaDataInizio.Year,
                StampaSezionale, dataini, dataini, DGMagazzino);
            var giacenzefine = LibreriaMagazzino.Giacenze.CalcoloGiacenze(articoligiacenze, depositigiacenze, StampaDataInizio.Year,
                StampaSezionale, StampaDataFine, StampaDataFine, DGMagazzino);

            RicercaMovimentiPassaggi += "Calcolo dati stampa" + Environment.NewLine;
            foreach (var itema in movimenti)
            {
                nrart++;
                var articolo = new ArticoliRicerca();

                articolo = ElencoArticoli.FirstOrDefault(x => x.Id == itema.IdArticolo);
                // With a group filter, an article outside the chosen group is kept only if bridator
                // top-level group matches the filter.
                if (!IdGruppoMerceFiltro.IsNullOrZero())
                {
                    if (IdGruppoMerceFiltro != articolo.IdGruppoMerce)
                    {
                        //significa che anche le sottocategorie sono di questo gruppo!
                        //cerco per ogni sottogruppo la categoria madre!
                        int idgrp = articolo.IdGruppoMerce.Value;
                        // Walks the IdParent links up to a group with no parent. For group 12
                        // whose parent is 5, where 5 has no parent, trovata ends at 5 and the
                        // movement is kept only if the filter is 5. A group id missing from
                        // ElencoGruppiMerceologici makes First throw.
                        int? trovata = 0;
                        while (trovata == 0)
                        {
                            var gruppomerce = ElencoGruppiMerceologici.First(x => x.Id == idgrp);
                            if (gruppomerce.IdParent.IsNullOrZero())
                                trovata = gruppomerce.Id;
                            else
                                idgrp = gruppomerce.IdParent.Value;
                        }
                        if (trovata != IdGruppoMerceFiltro)
                            continue;
                    }
                }

                // Opening and closing stock are matched by article and storeroom. Where no row
                // exists, a new empty GiacenzeCalcolo is used, so the code below needs no null
                // checks.
                var giac = giacenzeinizio.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo && x.IdDeposito == itema.IdDeposito);
                var giacenzafine = giacenzefine.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo && x.IdDeposito == itema.IdDeposito);
                if (giac == null)
                    giac = new GiacenzeCalcolo();
                if (giacenzafine == null)
                    giacenzafine = new GiacenzeCalcolo();

                // ListaStampa has one row per article across all selected storerooms. The first
                // movement of an article creates the row and takes its opening values from that
                // movement's storeroom; later movements only update the row.
                var item = ListaStampa.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo);
                if (item == null)
                {
                    item = new ListaStampa();
                    item.IdArticolo = itema.IdArticolo;
                    item.CodiceArticolo = articolo.Codice;
                    item.Produttore = articolo.Produttore;
                    item.Descrizione = articolo.Descrizione;
                    item.IdUnitaMisura = articolo.IdUnitaMisura;
                    item.UnitaMisura = articolo.UnitaMisura;
                    item.GruppoMerceologico = articolo.GruppoMerceologico;

                    item.QuantitaPrecedente = giac.InizialeQuantita;
                    item.ValorePrecedente = giac.InizialeValore;

                    // When a count was taken exactly on the end date, the counted quantity
                    // replaces the running closing stock. Bridator value is the unit price on that date
                    // times the quantity. For example, 4 units at 2.50 gives 10.00.
                    if (giac.StatoInventario == "I" && giac.DataInventario == StampaDataFine)
                    {
                        item.QuantitaEsistenza = giac.QuantitaInventariata;
                        CalcoloPrezzoUnitario(item, giacenzafine);
                        item.ValoreEsistenza = item.ValoreEsistenza * item.QuantitaEsistenza;
                    }
                    else
                    {
                        // Without a count on the end date, closing starts from the opening values,
                        // and each movement below moves it up or down.
                        item.QuantitaEsistenza = giac.InizialeQuantita;
                        item.ValoreEsistenza = giac.InizialeValore;
                    }
                    ListaStampa.Add(item);
                }
                else
                {
                    // A later movement for the same article adds the counted quantity of bridator own
                    // storeroom. The lowercase mark set at the end of the loop stops the same
                    // storeroom being added twice.
                    if (giac.StatoInventario == "I" && giac.DataInventario == StampaDataFine)
                    {
                        item.QuantitaEsistenza = item.QuantitaEsistenza.AggiungiValore(giac.QuantitaInventariata);
                        CalcoloPrezzoUnitario(item, giacenzafine);
                        item.ValoreEsistenza = item.ValoreEsistenza * item.QuantitaEsistenza;
                    }
                }

                // When the period does not start on 1 January, movements dated on or before
                // dataini belong before the period and change the opening columns. Later movements
                // go to loads, sales or returns. A sign other than + or - changes nothing.
                if (!(StampaDataInizio.Month == 1 && StampaDataInizio.Day == 1) && itema.DataDocumento <= dataini)
                {
                    switch (itema.QuantitaEsistenza)
                    {
                        case "+":
                            item.QuantitaPrecedente = item.QuantitaPrecedente.AggiungiValore(itema.Quantita);
                            item.ValorePrecedente = item.ValorePrecedente.AggiungiValore(itema.TotaleImponibile);
                            if (giac.StatoInventario != "I" && giac.StatoInventario != "i" || (giac.StatoInventario == "I" || giac.StatoInventario == "i") &&
                                giac.DataInventario != StampaDataFine)
                            {
                                item.QuantitaEsistenza = item.QuantitaEsistenza.AggiungiValore(itema.Quantita);
                                item.ValoreEsistenza = item.ValoreEsistenza.AggiungiValore(itema.TotaleImponibile);
                            }
                            break;

                        case "-":
                            item.QuantitaPrecedente = item.QuantitaPrecedente.SottraiValore(itema.Quantita);
                            item.ValorePrecedente = item.ValorePrecedente.SottraiValore(itema.TotaleImponibile);
                            if (giac.StatoInventario != "I" && giac.StatoInventario != "i" || (giac.StatoInventario == "I" || giac.StatoInventario == "i") &&
                                giac.DataInventario != StampaDataFine)
                            {
                                item.QuantitaEsistenza = item.QuantitaEsistenza.SottraiValore(itema.Quantita);
                                item.ValoreEsistenza = item.ValoreEsistenza.SottraiValore(itema.TotaleImponibile);
                            }
                            break;
                    }
                }
                else
                {
                    switch (itema.QuantitaEsistenza)
                    {
                        case "+":
                            item.QuantitaCarichi = item.QuantitaCarichi.AggiungiValore(itema.Quantita);
                            item.ValoreCarichi = item.ValoreCarichi.AggiungiValore(itema.TotaleImponibile);
                            if (giac.StatoInventario != "I" && giac.StatoInventario != "i" ||
                                (giac.StatoInventario == "I" || giac.StatoInventario == "i") &&
                                giac.DataInventario != StampaDataFine)
                            {
                                item.QuantitaEsistenza = item.QuantitaEsistenza.AggiungiValore(itema.Quantita);
                                item.ValoreEsistenza = item.ValoreEsistenza.AggiungiValore(itema.TotaleImponibile);
                            }
                            break;

                        case "-":
                            // An out-movement with no linked storeroom is a sale. One with a
                            // linked storeroom counts as a return and also gets its own line for
                            // the returns report.
                            if (itema.IdDepositoCollegato.IsNullOrZero())
                            {
                                item.QuantitaVenduto = item.QuantitaVenduto.AggiungiValore(itema.Quantita);
                                item.ValoreVenduto = item.ValoreVenduto.AggiungiValore(itema.TotaleImponibile);
                            }
                            else
                            {
                                //itema.IdDepositoCollegato, deposito di carico!!!!
                                //avendo un deposito di carico devo trattarlo come libro giornale
                                item.QuantitaResi = item.QuantitaResi.AggiungiValore(itema.Quantita);
                                item.ValoreResi = item.ValoreResi.AggiungiValore(itema.TotaleImponibile);
                                var resi = new ListaResi();
                                resi.Deposito = ListaDepositi.First(x => x.Id == itema.IdDepositoCollegato).Descrizione;
                                resi.Articolo = articolo.Codice;
                                resi.Produttore = articolo.Produttore;
                                resi.Descrizione = articolo.Descrizione;
                                resi.UnitaMisura = articolo.UnitaMisura;
                                resi.Quantita = itema.Quantita;
                                // The unit value is the total divided by the quantity, rounded to
                                // CifreDecimaliPrezzo decimals: 12.00 over 5 gives 2.40. If either
                                // value is zero, it stays unset, so no division by zero occurs.
                                if (!itema.TotaleImponibile.IsNullOrZero() && !itema.Quantita.IsNullOrZero())
                                    resi.ValoreUnitario = (itema.TotaleImponibile.Value / itema.Quantita.Value).Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo);
                                resi.Totale = itema.TotaleImponibile;
                                ListaResi.Add(resi);
                            }
                            if (giac.StatoInventario != "I" && giac.StatoInventario != "i" ||
                                (giac.StatoInventario == "I" || giac.StatoInventario == "i") &&
                                giac.DataInventario != StampaDataFine)
                            {
                                item.QuantitaEsistenza = item.QuantitaEsistenza.SottraiValore(itema.Quantita);
                                item.ValoreEsistenza = item.ValoreEsistenza.SottraiValore(itema.TotaleImponibile);
                            }
                            break;
                    }
                }
                // After the first movement the uppercase mark turns lowercase. The movement
                // conditions still treat it as a count, but the uppercase checks above no longer
                // match it.
                if (giac.StatoInventario == "I")
                    giac.StatoInventario = "i";
            }

            // Consumption is the balance opening + loads − returns − closing, and it replaces what
            // the sale branch added per movement. For 10 opening, 20 loaded, 2 returned and 8
            // left, consumption is 20; values follow the same formula.
            TotaleConsumo = 0;
            Decimal? valoretotaleconsumo = 0;
            foreach (var item in ListaStampa)
            {
                item.QuantitaVenduto = item.QuantitaPrecedente;
                item.QuantitaVenduto = item.QuantitaVenduto.AggiungiValore(item.QuantitaCarichi);
                item.QuantitaVenduto = item.QuantitaVenduto.SottraiValore(item.QuantitaResi);
                item.QuantitaVenduto = item.QuantitaVenduto.SottraiValore(item.QuantitaEsistenza);

                item.ValoreVenduto = item.ValorePrecedente;
                item.ValoreVenduto = item.ValoreVenduto.AggiungiValore(item.ValoreCarichi);
                item.ValoreVenduto = item.ValoreVenduto.SottraiValore(item.ValoreResi);
                item.ValoreVenduto = item.ValoreVenduto.SottraiValore(item.ValoreEsistenza);
                // A quantity of zero or below forces bridator value to 0, so negative stock adds no
                // cost.
                if (item.QuantitaEsistenza <= 0)
                    item.ValoreEsistenza = 0;
                if (item.QuantitaVenduto <= 0)
                    item.ValoreVenduto = 0;
                if (item.QuantitaPrecedente <= 0)
                    item.ValorePrecedente = 0;

                // The total adds ValoreVenduto after the zeroing above, so an article with zero or
                // negative consumed quantity adds nothing.
                valoretotaleconsumo = valoretotaleconsumo.AggiungiValore(item.ValoreVenduto);
                // Group totals cover only articles with non-zero consumption. They use the
                // article's own IdGruppoMerce, not the top-level group the filter looks for.
                if (!item.QuantitaVenduto.IsNullOrZero())
                {
                    var articolo = ElencoArticoli.First(x => x.Id == item.IdArticolo);
                    var gruppo = ListaGruppiMerceologici.FirstOrDefault(x => x.Id == articolo.IdGruppoMerce);
                    if (gruppo == null)
                    {
                        gruppo = new ListaGruppiMerceologici();
                        gruppo.Id = articolo.IdGruppoMerce.ToInt();
                        gruppo.Descrizione = articolo.GruppoMerceologico;
                        ListaGruppiMerceologici.Add(gruppo);
                    }
                    gruppo.Totale = gruppo.Totale.AggiungiValore(item.ValoreVenduto);
                }
            }
            TotaleConsumo = valoretotaleconsumo.Value;
            // Unless swStampaNoMovimenti is set, rows whose five quantities are all null or zero
            // are dropped. swStampaNoScaricati then keeps only rows with consumption.
            if (!swStampaNoMovimenti)
                ListaStampa =
                new ObservableCollection<ListaStampa>(ListaStampa.Where(x => !x.QuantitaPrecedente.IsNullOrZero() ||
                                                                             !x.QuantitaCarichi.IsNullOrZero() || !x.QuantitaResi.IsNullOrZero() ||
                                                                             !x.QuantitaEsistenza.IsNullOrZero() || !x.QuantitaVenduto.IsNullOrZero()));
            if (swStampaNoScaricati)
                ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.Where(x => !x.QuantitaVenduto.IsNullOrZero()));
            // C orders by producer then code; any other value puts merchandise group first,
            // matching the group report chosen in FineRicercaMovimenti.
            if (StampaOrdinamento == "C")
                ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.Produttore).ThenBy(y => y.CodiceArticolo));
            else
                ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(g => g.GruppoMerceologico).ThenBy(x => x.Produttore).ThenBy(y => y.CodiceArticolo));

            RicercaMovimentiPassaggi += "Lettura pasti erogati" + Environment.NewLine;
            // The first selected storeroom's breakfast, lunch and dinner flags decide which meals
            // count, here and in CalcolaPasti.
            var deposito = ListaDepositiGestioneCombo.First(x => x.IsSelected);
            var elenco = new ObservableCollection<Pastierogati>();
            elenco = provider.GetPastiErogati(StampaDataInizio, StampaDataFine, idagriturismo);
            PastiErogati = 0;
            ListaPasti = new ObservableCollection<ListaPasti>();
            // When no count is set, it is summed from the selected ListaPastiErogati lines, so
            // ListaPastiErogati must already have been filled by CalcoloPastiErogati. Casting back
            // to int? drops any fraction.
            if (NrPastiErogati.IsNullOrZero())
            {
                foreach (var item in ListaPastiErogati.Where(x => x.Selezione == true))
                {
                    if (deposito.swHtlIncidenzaColazione == true)
                        NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiColazione);
                    if (deposito.swHtlIncidenzaPranzo == true)
                        NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiPranzo);
                    if (deposito.swHtlIncidenzaCena == true)
                        NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiCena);
                }
            }
            // A non-zero count becomes PastiErogati and leaves ListaPasti empty. Otherwise the
            // stored meal records are read: hotel meal types add to PastiErogati, and every other
            // type gets one ListaPasti line.
            if (!NrPastiErogati.IsNullOrZero())
                PastiErogati = NrPastiErogati;
            else
            {
                foreach (var item in elenco)
                {
                    if (!item.PastiColazione.IsNullOrZero() || !item.PastiPranzo.IsNullOrZero() || !item.PastiCena.IsNullOrZero())
                    {
                        var tipologia = ListaTipologiePasti.First(x => x.Id == item.IdTipologiaPasti);
                        if (tipologia.swTipologiaHotel == true)
                        {
                            if (deposito.swHtlIncidenzaColazione == true)
                                PastiErogati = ((decimal?)PastiErogati).AggiungiValore(item.PastiColazione);
                            if (deposito.swHtlIncidenzaPranzo == true)
                                PastiErogati = ((decimal?)PastiErogati).AggiungiValore(item.PastiPranzo);
                            if (deposito.swHtlIncidenzaCena == true)
                                PastiErogati = ((decimal?)PastiErogati).AggiungiValore(item.PastiCena);
                        }
                        else
                        {
                            var pasto = ListaPasti.FirstOrDefault(x => x.Id == tipologia.Id);
                            if (pasto == null)
                            {
                                pasto = new ListaPasti();
                                pasto.Id = tipologia.Id;
                                pasto.Descrizione = tipologia.Descrizione;
                                // For types with swPastiErogatiImporto, the record's meal figures
                                // are amounts: PastiErogati is fixed at 1 and ValoreUnitario sums
                                // them. For other types, ValoreUnitario is the type's Importo and
                                // PastiErogati sums the counts.
                                if (tipologia.swPastiErogatiImporto == true)
                                    pasto.PastiErogati = 1;
                                else
                                    pasto.ValoreUnitario = tipologia.Importo;
                                ListaPasti.Add(pasto);
                            }
                            if (deposito.swHtlIncidenzaColazione == true)
                            {
                                if (tipologia.swPastiErogatiImporto == true)
                                    pasto.ValoreUnitario = pasto.ValoreUnitario.AggiungiValore(item.PastiColazione);
                                else
                                    pasto.PastiErogati = pasto.PastiErogati.AggiungiValore(item.PastiColazione);
                            }
                            if (deposito.swHtlIncidenzaPranzo == true)
                            {
                                if (tipologia.swPastiErogatiImporto == true)
                                    pasto.ValoreUnitario = pasto.ValoreUnitario.AggiungiValore(item.PastiPranzo);
                                else
                                    pasto.PastiErogati = pasto.PastiErogati.AggiungiValore(item.PastiPranzo);
                            }
                            if (deposito.swHtlIncidenzaCena == true)
                            {
                                if (tipologia.swPastiErogatiImporto == true)
                                    pasto.ValoreUnitario = pasto.ValoreUnitario.AggiungiValore(item.PastiCena);
                                else
                                    pasto.PastiErogati = pasto.PastiErogati.AggiungiValore(item.PastiCena);
                            }
                        }
                    }
                }
                foreach (var item in ListaPasti)
                {
                    // Totale is value times count rounded to 2 decimals, so 8.50 × 30 lunches
                    // gives 255.00. A line with either factor null or zero gets no total.
                    if (!item.ValoreUnitario.IsNullOrZero() && !item.PastiErogati.IsNullOrZero())
                        item.Totale = (item.ValoreUnitario * (decimal?)item.PastiErogati).Value.Arrotonda(2);
                }
            }
            // Returns are sorted by storeroom description, then article code, then producer for
            // their report.
            ListaResi = new ObservableCollection<ListaResi>(ListaResi.OrderBy(x => x.Deposito).ThenBy(a => a.Articolo).ThenBy(p => p.Produttore));

            sw.Stop();
            RicercaMovimentiPassaggi += "Tempo impiegato " + sw.Elapsed.ToString() + Environment.NewLine;
        }
        /// <summary>
        /// Rebuilds ListaPastiErogati for the period. Records with any meal are grouped by meal
        /// type, each line summing breakfast, lunch and dinner, and PastiColazione, PastiPranzo and
        /// PastiCena sum all such records. Covers from LeggiCoperti are added as one more line, and
        /// to the totals, when any of their three figures is non-zero.
        /// </summary>
        internal void CalcoloPastiErogati()
        {
            PastiColazione = 0;
            PastiPranzo = 0;
            PastiCena = 0;
            var idagriturismo = 0;
            idagriturismo = provider.GetStrutturaRicettiva(ListaDepositiGestioneCombo.First().IdAziendeAttivita);

            ObservableCollection<Pastierogati> elenco = new ObservableCollection<Pastierogati>();
            elenco = provider.GetPastiErogati(StampaDataInizio, StampaDataFine, idagriturismo);
            ListaPastiErogati = new ObservableCollection<PastiErogati>();
            foreach (var item in elenco)
            {
                if (!item.PastiColazione.IsNullOrZero() || !item.PastiPranzo.IsNullOrZero() || !item.PastiCena.IsNullOrZero())
                {
                    var tipologia = ListaTipologiePasti.First(x => x.Id == item.IdTipologiaPasti);
                    var pasto = ListaPastiErogati.FirstOrDefault(x => x.Id == tipologia.Id);
                    // The first record of a type copies the type's properties into the line. Later
                    // records only add to bridator counts.
                    if (pasto == null)
                    {
                        pasto = new Model.PastiErogati();
                        Libreria.GestioneDB.CopiaProprieta(tipologia, pasto);
                        ListaPastiErogati.Add(pasto);
                    }
                    pasto.PastiColazione = pasto.PastiColazione.AggiungiValore(item.PastiColazione);
                    pasto.PastiPranzo = pasto.PastiPranzo.AggiungiValore(item.PastiPranzo);
                    pasto.PastiCena = pasto.PastiCena.AggiungiValore(item.PastiCena);
                    PastiColazione= PastiColazione.AggiungiValore(item.PastiColazione);
                    PastiPranzo = PastiPranzo.AggiungiValore(item.PastiPranzo);
                    PastiCena = PastiCena.AggiungiValore(item.PastiCena);
                }
            }
            var coperti = provider.LeggiCoperti(StampaDataInizio, StampaDataFine);
            if (!coperti.PastiColazione.IsNullOrZero() || !coperti.PastiPranzo.IsNullOrZero() || !coperti.PastiCena.IsNullOrZero())
            {
                ListaPastiErogati.Add(coperti);
                PastiColazione = PastiColazione.AggiungiValore(coperti.PastiColazione);
                PastiPranzo = PastiPranzo.AggiungiValore(coperti.PastiPranzo);
                PastiCena = PastiCena.AggiungiValore(coperti.PastiCena);
            }
        }
        /// <summary>
        /// Sets NrPastiErogati from the Selezione lines of ListaPastiErogati, counting only meals
        /// the first selected storeroom's flags allow. With lunch and dinner flagged, a selected
        /// line of 10 breakfasts, 20 lunches and 5 dinners gives 25. The count starts from 0, so
        /// with nothing selected it stays 0.
        /// </summary>
        internal void CalcolaPasti()
        {
            if (ListaDepositiGestioneCombo.Count(x => x.IsSelected) == 0)
            {
                MessageBox.Show("Scegliere un deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            NrPastiErogati = 0;
            var deposito = ListaDepositiGestioneCombo.FirstOrDefault(x => x.IsSelected);
            foreach (var item in ListaPastiErogati.Where(x => x.Selezione == true))
            {
                if (deposito.swHtlIncidenzaColazione == true)
                    NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiColazione);
                if (deposito.swHtlIncidenzaPranzo == true)
                    NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiPranzo);
                if (deposito.swHtlIncidenzaCena == true)
                    NrPastiErogati = (int?)((decimal?)NrPastiErogati).AggiungiValore(item.PastiCena);
            }
        }

        /// <summary>
        /// Asks the storeroom price routine for the article's unit price on StampaDataFine at the
        /// closing quantity, feeding it the cost figures of the closing stock row; no customer,
        /// list or discount is set. The price is written to ValoreEsistenza, which the caller then
        /// multiplies by the quantity.
        /// </summary>
        private void CalcoloPrezzoUnitario(ListaStampa movimentoarticolo, GiacenzeCalcolo giacenzafine)
        {
            CalcoloPrezzi calcolo = new CalcoloPrezzi();
            calcolo.IdCliente = 0;
            calcolo.Listino = null;
            calcolo.IdArticolo = movimentoarticolo.IdArticolo.Value;
            calcolo.DataDocumento = StampaDataFine;
            calcolo.Quantita = movimentoarticolo.QuantitaEsistenza.ToDecimal();
            calcolo.IdCategoria = null;
            calcolo.IdProduttore = null;
            calcolo.IdUnitaMisura = 0;
            calcolo.CostoUltimo = giacenzafine.CostoUltimo;
            calcolo.CostoMedio = giacenzafine.CarichiMedia;
            calcolo.CostoMedioInterno = giacenzafine.CarichiPassaggiMedia;
            calcolo.CostoMedioIniziale = giacenzafine.InizialeMedia;
            calcolo.CostoMedioPonderato = giacenzafine.Cmp;
            calcolo.TipoCalcolo = string.Empty;
            calcolo.Prezzo = 0;
            calcolo.Sconto01 = null;
            calcolo.Sconto02 = null;
            calcolo.Sconto03 = null;
            calcolo.ScontoImporto = null;
            calcolo.QuantitaPromozione = 0;
            calcolo.QuantitaSconto = 0;
            calcolo.TipoSconto = null;
            calcolo.OrdineCalcoloPrezzo = "4";
            calcolo = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcolo, DGMagazzino);
            movimentoarticolo.ValoreEsistenza = calcolo.Prezzo;
        }

        /// <summary>
        /// Runs when the worker ends. An error raised in RicercaMovimenti is thrown again here, and
        /// the report step runs only when there was no error.
        /// </summary>
        private void FineRicercaMovimenti(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            FineRicercaMovimenti();
        }
        /// <summary>
        /// Collects company, period, storeroom and note parameters and opens the main report. It
        /// then opens the returns report when swStampaResi is set, and finally sets swAbilitazione
        /// back to true.
        /// </summary>
        private void FineRicercaMovimenti()
        {
            AnagraficaStampe anagsorgente = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // Groups are sorted by description for the report.
            ListaGruppiMerceologici = new ObservableCollection<ListaGruppiMerceologici>(ListaGruppiMerceologici.OrderBy(x => x.Descrizione));
            List<ParametriReport> Param = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";
            par.Valore = AziendaCorrente.RagionprineVane;
            Param.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "IndirizzoAzienda";
            par1.Valore = anagsorgente.Indirizzo;
            Param.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "LocalitaAzienda";
            par2.Valore = anagsorgente.Localita;
            Param.Add(par2);
            ParametriReport par3 = new ParametriReport();
            par3.Nome = "PartitaIvaAzienda";
            par3.Valore = "Partita IVA " + anagsorgente.PartitaIva;
            Param.Add(par3);
            ParametriReport par5 = new ParametriReport();
            par5.Nome = "DallaData";
            par5.Valore = StampaDataInizio.ToShortDateString();
            Param.Add(par5);
            ParametriReport par6 = new ParametriReport();
            par6.Nome = "AllaData";
            par6.Valore = StampaDataFine.ToShortDateString();
            Param.Add(par6);
            // A length of 9 means nothing has been appended yet, so the separator goes only
            // between names: two storerooms give "Deposito A - B".
            String Deposito = "Deposito ";
            foreach (var item in ListaDepositiGestioneCombo.Where(x => x.IsSelected))
            {
                if (Deposito.Length != 9)
                    Deposito += " - ";
                Deposito += item.Descrizione.Trim();
            }
            ParametriReport par7 = new ParametriReport();
            par7.Nome = "DescrizioneDeposito";
            par7.Valore = Deposito;
            Param.Add(par7);
            ParametriReport par8 = new ParametriReport();
            par8.Nome = "Annotazione";
            par8.Valore = StampaAnnotazione;
            Param.Add(par8);
            // Ordering G selects the merchandise-group layout; any other value keeps the default
            // one.
            var RepDaUsare = "Costopasti.rdlc";
            if (StampaOrdinamento == "G")
                RepDaUsare = "CostopastiGruppoMerceologico.rdlc";
            ParametriReport par10 = new ParametriReport();
            par10.Nome = "TotaleConsumo";
            // The format keeps at least two and at most five decimals with no group separator, so
            // 1234.5 prints as 1234.50.
            par10.Valore = TotaleConsumo.ToString("######.00###");
            Param.Add(par10);
            ParametriReport par11 = new ParametriReport();
            par11.Nome = "PastiErogati";
            // PastiErogati is cast to decimal, which works because RicercaMovimenti sets it to 0
            // before filling it; the format rounds to a whole number.
            par11.Valore = ((decimal)PastiErogati).ToString("#####0");
            Param.Add(par11);
            List<Object> datisorgente = new List<object>();
            datisorgente.Add(ListaStampa);
            datisorgente.Add(ListaPasti);
            datisorgente.Add(ListaGruppiMerceologici);
            // The main report receives three data sources in this order: article rows, meal lines
            // and group totals.
            ElsatixRepo docind = new ElsatixRepo("Costopasti", datisorgente, RepDaUsare, Param, true);
            docind.Show();
            // The two totals are removed so the returns report gets only the shared header
            // parameters.
            Param.Remove(par10);
            Param.Remove(par11);

            if (swStampaResi)
            {
                RepDaUsare = "CostopastiResi.rdlc";
                ElsatixRepo docindr = new ElsatixRepo("Costopasti", ListaResi, RepDaUsare, Param);
                docindr.Show();
            }
            swAbilitazione = true;
        }
        /// <summary>
        /// Runs the same check and calculation as Stampa, but on the calling thread, so the UI
        /// waits. swAbilitazione is not cleared first, though FineRicercaMovimenti still sets it to
        /// true.
        /// </summary>
        internal void StampaDx()
        {
            if (ListaDepositiGestioneCombo.Count(x => x.IsSelected) == 0)
            {
                MessageBox.Show("Scegliere un deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            RicercaMovimenti();
            FineRicercaMovimenti();
        }
    }
}
