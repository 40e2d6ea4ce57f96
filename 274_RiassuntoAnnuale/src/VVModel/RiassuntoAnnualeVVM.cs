/*
 * Builds an annual per-department summary of hotel charges for one structure and year, compares it
 * with the previous year and the budget, and shows it as a report; it also prepares the rows for a
 * budget page. The constructor reads the hotel data, defaults the period to the month before the
 * work date, and loads structures, departments, services and channels from the provider.
 * StampaRiassunto runs PreparaDati twice, first for the previous year and then for the current
 * one. Each run totals the charges per department, adds them up the department tree, optionally
 * moves package quotas, and flattens the tree into StampaReparti rows through PreparaCanali,
 * PreparaArrangiamenti and treelenco. The two row lists are then merged, percentages and occupancy
 * figures become report parameters, and the report is shown as a modal dialog.
 */
using LibreriaHotel;
using Main;
using RiassuntoAnnuale.DataAccess;
using RiassuntoAnnuale.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using Libreria;

namespace RiassuntoAnnuale.VVModel
{
    public class RiassuntoAnnualeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack handed to InfoPage when the budget page is opened and closed; this
        /// class never assigns it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public event PropertyChangedEventHandler PropertyChanged;

        private RiassuntoAnnualeProvider provider;
        /// <summary>
        /// Hotel-wide data: DataLavoro caps every period, and the IdRepartoQuota1..4 properties are
        /// read by reflection in PreparaDati.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }
        private int mesecorrente;
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                // The change notification is raised even when the value is unchanged, but rows are
                // rebuilt only on a real change. Rows are also rebuilt only once ListaReparti is
                // loaded, so the constructor, which sets the month before loading departments,
                // builds nothing. PreparaReparti reuses whatever ListaBudget already holds; it
                // does not reload the budget.
                var oldvalore = mesecorrente;
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
                if (mesecorrente != oldvalore && ListaReparti != null)
                    ElencoReparti = PreparaReparti();
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                // Same rule as MeseCorrente: rebuild only on a real change and only after
                // departments exist. ListaBudget is not reloaded for the new year here;
                // VediPageBudget and StampaRiassunto reload it.
                var oldvalore = annocorrente;
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
                if (annocorrente != oldvalore && ListaReparti != null)
                    ElencoReparti = PreparaReparti();
            }
        }
        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Its Id is passed to every provider load; Id 0 is the "TUTTE" entry appended in the
        /// constructor.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }
        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return listastrutture;
            }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        private ObservableCollection<Servizi> listaservizi;
        public ObservableCollection<Servizi> ListaServizi
        {
            get
            {
                return listaservizi;
            }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }
        private Servizi serviziofiltro;
        public Servizi ServizioFiltro
        {
            get { return serviziofiltro; }
            set
            {
                serviziofiltro = value;
                OnPropertyChanged("ServizioFiltro");
            }
        }
        private ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return listareparti;
            }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }
        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get
            {
                return listacanali;
            }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }
        private ObservableCollection<StampaReparti> elencoreparti;
        /// <summary>
        /// Rows for the budget page, built by PreparaReparti; the printed report uses its own local
        /// list instead.
        /// </summary>
        public ObservableCollection<StampaReparti> ElencoReparti
        {
            get
            {
                return elencoreparti;
            }
            set
            {
                elencoreparti = value;
                OnPropertyChanged("ElencoReparti");
            }
        }
        private ObservableCollection<Budgethotel> listabudget;
        public ObservableCollection<Budgethotel> ListaBudget
        {
            get
            {
                return listabudget;
            }
            set
            {
                listabudget = value;
                OnPropertyChanged("ListaBudget");
            }
        }
        private bool swscorporoquote;
        /// <summary>
        /// When true, PreparaDati moves package quotas out of the stay department into the quota
        /// departments before rows are built.
        /// </summary>
        public bool swScorporoQuote
        {
            get
            {
                return swscorporoquote;
            }
            set
            {
                swscorporoquote = value;
                OnPropertyChanged("swScorporoQuote");
           }
        }

        #region INIT

        /// <summary>
        /// The order of the steps matters: month and year are set while ListaReparti is still null,
        /// so their setters skip the row rebuild.
        /// </summary>
        public RiassuntoAnnualeVVM(RiassuntoAnnualeProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // The previous month of the work date is used, so a work date in January yields month
            // 12 of the year before.
            MeseCorrente = DatiGeneraliHotel.DataLavoro.AddMonths(-1).Month;
            AnnoCorrente = DatiGeneraliHotel.DataLavoro.AddMonths(-1).Year;
            ListaStrutture = this.provider.CaricaStrutture();
            // The "TUTTE" entry with Id 0 is appended after the real structures, and only when
            // there are at least two. The default filter at index 0 is therefore always a real
            // structure, and an empty list makes the indexer throw.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive()
                {
                    Id = 0,
                    Descrizione = "TUTTE",
                });
            StrutturaFiltro = ListaStrutture[0];
            ListaReparti = this.provider.CaricaReparti();
            ListaServizi = this.provider.CaricaServizi();
            ListaCanali = this.provider.CaricaCanali();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Stampa
        internal void StampaRiassunto()
        {
            // When one side of a comparison is zero, these values stand in for the percentage: 100
            // if only the current value exists, -100 if only the reference exists.
            var ls = 100;
            var lt = -100;
            // The whole calendar year, cut to the day before the work date when that date falls
            // inside it.
            DateTime tInizio = new DateTime(AnnoCorrente, 1, 1);
            DateTime tFine = new DateTime(AnnoCorrente, 12, 31);
            if (tFine >= DatiGeneraliHotel.DataLavoro)
                tFine = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            ListaBudget = null;
            // PreparaDati assigns fresh collections to all three ref arguments, so these first
            // instances only satisfy the ref parameters.
            ObservableCollection<Addebiti> listaaddebitiap = new ObservableCollection<Addebiti>();
            ObservableCollection<AddebitiReparto> listaaddebitirepartoap = new ObservableCollection<AddebitiReparto>();
            ObservableCollection<StampaReparti> elencorepartiap = new ObservableCollection<StampaReparti>();
            // The previous year runs first, while ListaBudget is null, so bridator rows carry no
            // budget; the budget is loaded only before the current year runs.
            PreparaDati(StrutturaFiltro.Id, MeseCorrente, AnnoCorrente - 1, ref listaaddebitiap, ref listaaddebitirepartoap, ref elencorepartiap, "AP");
            ListaBudget = provider.CaricaBudget(StrutturaFiltro.Id, AnnoCorrente);
            // Occupancy for the current period, then for the same span moved back one year.
            DatiOccupazione occupazione = provider.CaricaOccupazione(StrutturaFiltro.Id, tInizio, tFine);
            DatiOccupazione occupazionesi = provider.CaricaOccupazione(StrutturaFiltro.Id, tInizio.AddYears(-1), tFine.AddYears(-1));
            ObservableCollection<Addebiti> listaaddebiti = new ObservableCollection<Addebiti>();
            ObservableCollection<AddebitiReparto> listaaddebitireparto = new ObservableCollection<AddebitiReparto>();
            ObservableCollection<StampaReparti> elencoreparti = new ObservableCollection<StampaReparti>();
            // The current-year run happens after CaricaBudget, so its top-level and tree rows
            // carry Budget.
            PreparaDati(StrutturaFiltro.Id, MeseCorrente, AnnoCorrente, ref listaaddebiti, ref listaaddebitireparto, ref elencoreparti, "AC");

            // Only Valore is summed. PreparaDati fills Valore only on top-level rows and puts
            // deeper rows in Valore1..5, so this is the previous-year grand total with no child
            // counted twice.
            decimal annoprecedente = 0;
            // Only previous-year rows are visited. A current-year row with no match in the
            // previous year keeps empty percentages and residual.
            foreach (StampaReparti itemap in elencorepartiap)
            {
                // Rows are matched on department, service and channel together. A previous-year
                // row with no current counterpart is appended at the end of the list with no
                // budget and no current value.
                var riga = elencoreparti.FirstOrDefault(x => x.IdReparto == itemap.IdReparto && x.IdServizio == itemap.IdServizio && x.IdCanale == itemap.IdCanale);
                if (riga == null)
                {
                    riga = new StampaReparti();
                    riga.IdReparto = itemap.IdReparto;
                    riga.IdCanale = itemap.IdCanale;
                    riga.IdServizio = itemap.IdServizio;
                    riga.DescrizioneReparto = itemap.DescrizioneReparto;
                    riga.Livello = itemap.Livello;
                    elencoreparti.Add(riga);
                }

                annoprecedente += itemap.Valore.ToDecimal();
                // A row has a value in only one of the level columns, so summing all six gives bridator
                // amount whatever bridator depth.
                var valoreap = itemap.Valore.AggiungiValore(itemap.Valore1).AggiungiValore(itemap.Valore2).AggiungiValore(itemap.Valore3).AggiungiValore(itemap.Valore4).AggiungiValore(itemap.Valore5); ;
                // Collapses the six level columns of the previous-year row into one amount, since
                // only one of them is filled.
                riga.AnnoPrecedente = valoreap;
                var valore = riga.Valore.AggiungiValore(riga.Valore1).AggiungiValore(riga.Valore2).AggiungiValore(riga.Valore3).AggiungiValore(riga.Valore4).AggiungiValore(riga.Valore5); ;
                // Percent change from the previous year, for example 120 against 100 gives
                // 120*100/100 - 100 = 20.00. When both values are zero the percentage keeps its
                // default.
                if (valore.ToDecimal() != 0 && riga.AnnoPrecedente.ToDecimal() == 0)
                    riga.PercentualeAnnoPrecedente = ls;
                else if (valore.ToDecimal() == 0 && riga.AnnoPrecedente.ToDecimal() != 0)
                    riga.PercentualeAnnoPrecedente = lt;
                else if (valore.ToDecimal() != 0 && riga.AnnoPrecedente.ToDecimal() != 0)
                {
                    riga.PercentualeAnnoPrecedente = Math.Round(valore.ToDecimal() * 100 / riga.AnnoPrecedente.ToDecimal(),2) - 100;
                }
                // Budget attainment, not a change: 80 against a budget of 100 gives 80.00, with no
                // 100 subtracted.
                if (valore.ToDecimal() != 0 && riga.Budget.ToDecimal() == 0)
                    riga.PercentualeBudget = ls;
                else if (valore.ToDecimal() == 0 && riga.Budget.ToDecimal() != 0)
                    riga.PercentualeBudget = lt;
                else if (valore.ToDecimal() != 0 && riga.Budget.ToDecimal() != 0)
                {
                    riga.PercentualeBudget = Math.Round(valore.ToDecimal() * 100 / riga.Budget.ToDecimal(), 2);
                }
                // The residual is the budget minus the current amount, set only where a budget
                // exists.
                if (!riga.Budget.IsNullOrZero())
                    riga.ResiduoBudget = riga.Budget.SottraiValore(valore);
            }
            // The merged rows and the current period go to the provider before filtering, so rows
            // it touches are still subject to the filter below.
            provider.CaricaPresenzeArrangiamento(StrutturaFiltro.Id, tInizio, tFine, elencoreparti);
            // A row is kept if it has any current or previous-year amount, or a budget. A
            // department with nothing in both years and no budget is dropped.
            elencoreparti = new ObservableCollection<StampaReparti>(elencoreparti.Where(x => !(x.Valore.IsNullOrZero() && x.Valore1.IsNullOrZero() && x.Valore2.IsNullOrZero() && x.Valore3.IsNullOrZero() && x.Valore4.IsNullOrZero() && x.Valore5.IsNullOrZero() && x.AnnoPrecedente.IsNullOrZero()) || !x.Budget.IsNullOrZero()));

            // Every report value is passed as a formatted string keyed by Nome.
            List<ParametriReport> pr = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione1";
            p.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "Intestazione2";
            p.Valore = "Riassunto annuale dell'anno " + AnnoCorrente.ToString();
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "TotaleCamere";
            p.Valore = occupazione.TotaleCamere.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereChiuse";
            p.Valore = occupazione.CamereChiuse.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereDisponibili";
            // Free rooms are total minus closed minus occupied; for example 100, 10 and 60 give
            // 30.
            p.Valore = (occupazione.TotaleCamere - occupazione.CamereChiuse - occupazione.CamereOccupate).ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereOccupate";
            p.Valore = occupazione.CamereOccupate.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PercentualeOccupazione";
            decimal percentuale = 0;
            // Occupancy is taken over open rooms, so 60 occupied out of 100 with 10 closed gives
            // 66.67. When LicenzaUso is "1023" the total is used instead, which gives 60.00. A
            // zero divisor leaves 0.
            int camereocc = occupazione.TotaleCamere - occupazione.CamereChiuse;
            if (InfoGlobali.LicenzaUso == "1023")
                camereocc = occupazione.TotaleCamere;
            if (camereocc > 0)
                percentuale = (decimal)(occupazione.CamereOccupate *100) / (decimal)camereocc;
            p.Valore = percentuale.ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "Presenze";
            p.Valore = occupazione.Presenze.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "Arrivi";
            p.Valore = occupazione.Arrivi.ToString("####0");
            pr.Add(p);
            decimal permanenzaMedia = 0;
            // Average stay is presences divided by arrivals, rounded to 2 places; zero arrivals
            // leaves 0.
            if (occupazione.Arrivi != 0)
                permanenzaMedia = ((decimal)occupazione.Presenze / (decimal)occupazione.Arrivi).Arrotonda(2);
            p = new ParametriReport();
            p.Nome = "PermanenzaMedia";
            p.Valore = permanenzaMedia.ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "AnnoPrecedente";
            p.Valore = annoprecedente.ToString("######0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PercentualeAnnoPrecedente";
            decimal percentualeap = 0;
            // Like annoprecedente, only Valore is summed, so this is the current-year total of the
            // top-level departments.
            var vtotale = elencoreparti.Select(x => x.Valore).Sum().ToDecimal();
            // Same rule as RestituisciDifferenza, applied to the two grand totals.
            if (vtotale != 0 && annoprecedente == 0)
                percentualeap = 100;
            else if (vtotale == 0 && annoprecedente != 0)
                percentualeap = -100;
            else if (vtotale != 0 && annoprecedente != 0)
                percentualeap = Math.Round(vtotale * 100 / annoprecedente, 2) - 100;
            p.Valore = percentualeap.ToString("##0.00");
            pr.Add(p);
            // The stay department is the first department with TipoProduzione 1; First throws if
            // there is none.
            int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
            decimal ricavomedio=0;
            decimal revpar=0;
            // The row matched by department alone is always the channel-less aggregate.
            // RegistraValore and the quota code create that row before RegistraValoreCanale can
            // add a channel row for the same department.
            var ad = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
            decimal ricoggi = 0;
            if (ad != null)
                ricoggi = ad.Valore;
            // Adds the channel-less totals of every department flagged swRicavoMedioSoggiorno to
            // the stay revenue.
            var listaric = from ar in listaaddebitireparto
                           join rep in ListaReparti on ar.IdReparto equals rep.Id
                           where ar.IdCanale.IsNullOrZero() && rep.swRicavoMedioSoggiorno == true
                           select ar;
            foreach (AddebitiReparto a in listaric)
                ricoggi += a.Valore;
            // Average revenue per occupied room and RevPAR per open room. For example, 6000
            // revenue with 60 occupied and 100 total rooms, 10 of them closed, gives 100.00 and
            // 66.67.
            if (ricoggi!=0 && occupazione.CamereOccupate!=0)
            {
                ricavomedio = (ricoggi / occupazione.CamereOccupate).Arrotonda(2);
                revpar = (ricoggi / (occupazione.TotaleCamere - occupazione.CamereChiuse)).Arrotonda(2);
            }
            p = new ParametriReport();
            p.Nome = "RicavoMedio";
            p.Valore = ricavomedio.ToString("####0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "RevPAR";
            p.Valore = revpar.ToString("####0.00");
            pr.Add(p);

            p = new ParametriReport();
            p.Nome = "TotaleCamereAP";
            p.Valore = occupazionesi.TotaleCamere.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereChiuseAP";
            p.Valore = occupazionesi.CamereChiuse.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereDisponibiliAP";
            p.Valore = (occupazionesi.TotaleCamere - occupazionesi.CamereChiuse - occupazionesi.CamereOccupate).ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereOccupateAP";
            p.Valore = occupazionesi.CamereOccupate.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PercentualeOccupazioneAP";
            percentuale = 0;
            camereocc = occupazionesi.TotaleCamere - occupazionesi.CamereChiuse;
            if (InfoGlobali.LicenzaUso == "1023")
                camereocc = occupazionesi.TotaleCamere;
            if (camereocc > 0)
                percentuale = (decimal)(occupazionesi.CamereOccupate * 100) / (decimal)camereocc;
            p.Valore = percentuale.ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PresenzeAP";
            p.Valore = occupazionesi.Presenze.ToString("####0");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "ArriviAP";
            p.Valore = occupazionesi.Arrivi.ToString("####0");
            pr.Add(p);
            decimal permanenzaMediaAP = 0;
            if (occupazionesi.Arrivi != 0)
                permanenzaMediaAP = ((decimal)occupazionesi.Presenze / (decimal)occupazionesi.Arrivi).Arrotonda(2);
            p = new ParametriReport();
            p.Nome = "PermanenzaMediaAP";
            p.Valore = permanenzaMediaAP.ToString("##0.00");
            pr.Add(p);
            decimal ricavomedioap = 0;
            decimal revparap = 0;
            decimal ricoggiap = 0;
            // The previous-year revenue is computed only when the stay department has a row.
            // Otherwise the flagged departments are not summed either and both figures stay 0.
            if (listaaddebitirepartoap.Count() > 0)
            {
                var adap = listaaddebitirepartoap.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                if (adap != null)
                {
                    ricoggiap = adap.Valore;
                    var listaricap = from ar in listaaddebitirepartoap
                                     join rep in ListaReparti on ar.IdReparto equals rep.Id
                                     where ar.IdCanale.IsNullOrZero() && rep.swRicavoMedioSoggiorno == true
                                     select ar;
                    foreach (AddebitiReparto a in listaricap)
                        ricoggiap += a.Valore;
                    if (ricoggiap != 0 && occupazionesi.CamereOccupate != 0)
                    {
                        ricavomedioap = (ricoggiap / occupazionesi.CamereOccupate).Arrotonda(2);
                        revparap = (ricoggiap / (occupazionesi.TotaleCamere - occupazionesi.CamereChiuse)).Arrotonda(2);
                    }
                }
            }
            p = new ParametriReport();
            p.Nome = "RicavoMedioAP";
            p.Valore = ricavomedioap.ToString("####0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "RevPARAP";
            p.Valore = revparap.ToString("####0.00");
            pr.Add(p);

            p = new ParametriReport();
            p.Nome = "TotaleCamereDP";
            // Each DP value is the percent change from the previous year, worked out by
            // RestituisciDifferenza.
            p.Valore = RestituisciDifferenza(occupazione.TotaleCamere, occupazionesi.TotaleCamere).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereChiuseDP";
            p.Valore = RestituisciDifferenza(occupazione.CamereChiuse, occupazionesi.CamereChiuse).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereDisponibiliDP";
            p.Valore = RestituisciDifferenza(occupazione.TotaleCamere - occupazione.CamereChiuse - occupazione.CamereOccupate, occupazionesi.TotaleCamere - occupazionesi.CamereChiuse - occupazionesi.CamereOccupate).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "CamereOccupateDP";
            p.Valore = RestituisciDifferenza(occupazione.CamereOccupate, occupazionesi.CamereOccupate).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PercentualeOccupazioneDP";
            // This change is always computed over open rooms for both years, without the
            // LicenzaUso switch applied to the displayed percentages.
            var oc = (decimal)0.00;
            if (occupazione.TotaleCamere - occupazione.CamereChiuse>0)
                oc = (decimal)(occupazione.CamereOccupate * 100) / (decimal)(occupazione.TotaleCamere - occupazione.CamereChiuse);
            var ocap = (decimal)0.00;
            if (occupazionesi.TotaleCamere - occupazionesi.CamereChiuse>0)
                ocap = (decimal)(occupazionesi.CamereOccupate * 100) / (decimal)(occupazionesi.TotaleCamere - occupazionesi.CamereChiuse);
            p.Valore = RestituisciDifferenza(oc, ocap).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PresenzeDP";
            p.Valore = RestituisciDifferenza(occupazione.Presenze, occupazionesi.Presenze).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "ArriviDP";
            p.Valore = RestituisciDifferenza(occupazione.Arrivi, occupazionesi.Arrivi).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "PermanenzaMediaDP";
            p.Valore = RestituisciDifferenza(permanenzaMedia, permanenzaMediaAP).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "RicavoMedioDP";
            p.Valore = RestituisciDifferenza(ricavomedio, ricavomedioap).ToString("##0.00");
            pr.Add(p);
            p = new ParametriReport();
            p.Nome = "RevPARDP";
            p.Valore = RestituisciDifferenza(revpar, revparap).ToString("##0.00");
            pr.Add(p);

            // The report receives a single data source, the filtered row list, and is shown
            // modally.
            List<object> listadati = new List<object>();
            listadati.Add(elencoreparti);
            ElsatixRepo frm = new ElsatixRepo("RiassuntoAnnuale", listadati, "RiassuntoAnnualeDettaglio.rdlc", pr, true);
            frm.ShowDialog();
        }

        /// <summary>
        /// Integer overload, widened to decimal so both go through the same rule.
        /// </summary>
        private decimal RestituisciDifferenza(int valore, int valoreap)
        {
            return RestituisciDifferenza((decimal)valore, (decimal)valoreap);
        }
        /// <summary>
        /// Percent change of valore against valoreap. It is 100 when only the current value exists,
        /// -100 when only the reference exists, and 0 when both are zero. Otherwise it is the ratio
        /// minus 100, so 45 against 40 gives 112.50 - 100 = 12.50.
        /// </summary>
        private decimal RestituisciDifferenza(decimal valore, decimal valoreap)
        {
            decimal differenza = 0;
            if (valore != 0 && valoreap == 0)
                differenza = 100;
            else if (valore == 0 && valoreap != 0)
                differenza = -100;
            else if (valore != 0 && valoreap != 0)
                differenza = Math.Round(valore * 100 / valoreap, 2) - 100;
            return differenza;
        }

        /// <summary>
        /// Builds the budget page rows: top-level departments sorted by description, excluding
        /// production types 4, 5 and 6, each followed by bridator subtree, with no charge values.
        /// </summary>
        private ObservableCollection<StampaReparti> PreparaReparti()
        {
            // Structure and budget only: treelenco is called with swvalori false and a null charge
            // list.
            ObservableCollection<StampaReparti> tmpreparti = new ObservableCollection<StampaReparti>();
            var lista = from o in ListaReparti where o.IdParent == null orderby o.Descrizione select o;
            foreach (Reparti item in lista.Where(x => x.TipoProduzione != 4 && x.TipoProduzione != 5 && x.TipoProduzione != 6))
            {
                // Departments with Id 0 are skipped along with their subtrees.
                if (item.Id != 0)
                {
                    StampaReparti tmpr = new StampaReparti();
                    tmpr.IdReparto = item.Id;
                    tmpr.DescrizioneReparto = item.Descrizione;
                    if (ListaBudget != null)
                        tmpr.Budget = ListaBudget.Where(x => x.IdReparto == item.Id).Select(y => y.Valore).Sum();
                    tmpreparti.Add(tmpr);
                    treelenco(item.Id, 1, false, null, tmpreparti);
                }
            }
            return tmpreparti;
        }

        /// <summary>
        /// Fills the three ref collections for one year. Charges are totalled per department and
        /// per channel, optionally adjusted for package quotas, then flattened into ordered rows.
        /// The budget is attached only if ListaBudget is loaded. The mouse cursor shows wait for
        /// the duration of the work.
        /// </summary>
        private void PreparaDati(int idstruttura, int mese, int anno, ref ObservableCollection<Addebiti> listaaddebiti, ref ObservableCollection<AddebitiReparto> listaaddebitireparto, ref ObservableCollection<StampaReparti> elencoreparti, string tipo)
        {
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            DateTime tInizio = new DateTime(anno, 1, 1);
            DateTime tFine = new DateTime(anno, 12, 31);
            if (tFine >= DatiGeneraliHotel.DataLavoro)
                tFine = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // For the previous-year run, when that year is the one before the work date's year,
            // the end is cut to the day before the work date moved back one year. This way both
            // years cover the same span.
            if (tipo == "AP" && anno == DatiGeneraliHotel.DataLavoro.Year - 1 && new DateTime(anno+1,12,31) >= DatiGeneraliHotel.DataLavoro)
                tFine = DatiGeneraliHotel.DataLavoro.AddDays(-1).AddYears(-1);
            // The provider returns the period's charges; each one is registered below as a net
            // amount.
            listaaddebiti = provider.CaricaAddebiti(idstruttura, tInizio, tFine);
            listaaddebitireparto = new ObservableCollection<AddebitiReparto>();
            foreach (Addebiti item in listaaddebiti)
            {
                // Each charge is added to bridator own department with no channel; RegistraValoreCanale
                // adds a second, channel-specific row that is never rolled up to parents.
                RegistraValore(item.IdReparto, item, listaaddebitireparto);
                if (item.CanaleAddebito != null)
                    RegistraValoreCanale(item.IdReparto, item, listaaddebitireparto);//Registro il valore al canale senza aggregazione
                // First throws if a charge refers to a department not in ListaReparti.
                var reparto = ListaReparti.First(x => x.Id == item.IdReparto);
                // Walks up to the root adding the charge to each ancestor, so every parent row
                // holds the total of bridator subtree; a parent id absent from ListaReparti makes First
                // throw.
                while (!reparto.IdParent.IsNullOrZero())
                {
                    RegistraValore(reparto.IdParent.Value, item, listaaddebitireparto);//Registro il valore al reparto risalendo tutti i livelli della tree
                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                }
            }
            if (swScorporoQuote)
            {
                int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
                // The provider returns one entry per date and package, carrying the guest count
                // used to scale the quotas.
                var lista = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, tInizio, tFine);
                foreach (ScorporoArrangiamenti item in lista)
                {
                    var serv = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
                    if (serv != null && serv.ListaQuote.Count() > 0)
                    {
                        // Uses the latest quota whose start date is on or before the entry's date;
                        // entries dated before every quota are skipped.
                        var quote = serv.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                        if (quote != null)
                        {
                            // Slots 1..4 hold each quota times the guests and slot 0 holds their
                            // sum. For example, quotas 10 and 5 with 2 guests give 20, 10 and a
                            // total of 30.
                            decimal[] quotearrangiamento = new decimal[5];
                            quotearrangiamento[1] = quote.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
                            quotearrangiamento[2] = quote.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
                            quotearrangiamento[3] = quote.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
                            quotearrangiamento[4] = quote.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
                            quotearrangiamento[0] = quotearrangiamento[1] + quotearrangiamento[2] + quotearrangiamento[3] + quotearrangiamento[4];
                            if (quotearrangiamento[0]!=0)
                            {
                                //Storno il valore dalla testata
                                var ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                                // The whole quota total is taken off the stay department's
                                // aggregate; as in StampaRiassunto, the first match by department
                                // is the channel-less row.
                                ar.Valore -= quotearrangiamento[0];
                                bool sw = false;
                                // The same amount comes off the package's entry in the stay
                                // department. If there is no entry, a negative "A" entry is added,
                                // so PreparaArrangiamenti will print it as a package row.
                                foreach (AddebitiServizio ads in ar.ListaServizi)
                                {
                                    if (ads.IdServizi == item.IdArrangiamento)
                                    {
                                        ads.Valore -= quotearrangiamento[0];
                                        sw = true;
                                    }
                                }
                                if (!sw)
                                {
                                    AddebitiServizio ads = new AddebitiServizio();
                                    ads.IdServizi = item.IdArrangiamento;
                                    ads.TipoServizio = "A";
                                    ads.Valore -= quotearrangiamento[0];
                                    ar.ListaServizi.Add(ads);
                                }
                                //Storno Canali
                                if (InfoGlobali.LicenzaUso == "862")
                                {
                                    // When LicenzaUso is "862", the stay department's row for this
                                    // channel id is reduced too.
                                    int? idcanale = 13;
                                    ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno && x.IdCanale == idcanale);
                                    ar.Valore -= quotearrangiamento[0];
                                }
                                //Storno Risalendo le Tree
                                Reparti reparto = ListaReparti.First(x => x.Id == idsoggiorno);
                                // Every ancestor of the stay department loses the same total, so
                                // the parent totals stay consistent with the child.
                                while (!reparto.IdParent.IsNullOrZero())
                                {
                                    ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
                                    ar.Valore -= quotearrangiamento[0];
                                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                                }
                                //Riaggiungo Righe nei reparti quote
                                for (int i = 1; i <= 4; i++)
                                {
                                    // Reads the property named IdRepartoQuota1..4 by reflection,
                                    // so a missing property makes GetProperty return null and the
                                    // GetValue call throws; a zero id means that quota has no
                                    // target department and bridator share is dropped.
                                    int idreparto = Convert.ToInt16(DatiGeneraliHotel.GetType().GetProperty("IdRepartoQuota" + i.ToString()).GetValue(DatiGeneraliHotel, null));
                                    if (quotearrangiamento[i] != 0 && idreparto != 0)
                                    {
                                        ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto);
                                        // Creates a channel-less aggregate when the target
                                        // department had no charges of its own, so the row builder
                                        // can find it.
                                        if (ar == null)
                                        {
                                            ar = new AddebitiReparto();
                                            ar.IdReparto = idreparto;
                                            ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                                            listaaddebitireparto.Add(ar);
                                        }
                                        ar.Valore += quotearrangiamento[i];
                                        //Riaggiungo Righe nei reparti superiori nelle quote
                                        reparto = ListaReparti.First(x => x.Id == idreparto);
                                        while (!reparto.IdParent.IsNullOrZero())
                                        {
                                            ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
                                            if (ar == null)
                                            {
                                                ar = new AddebitiReparto();
                                                ar.IdReparto = reparto.IdParent.Value;
                                                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                                                listaaddebitireparto.Add(ar);
                                            }
                                            ar.Valore += quotearrangiamento[i];
                                            reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Top-level departments are flattened in order of description; types 4, 5 and 6 and Id
            // 0 are left out, as in PreparaReparti.
            elencoreparti = new ObservableCollection<StampaReparti>();
            var lista2 = from o in ListaReparti where o.IdParent == null orderby o.Descrizione select o;
            foreach (Reparti item in lista2.Where(x => x.TipoProduzione != 4 && x.TipoProduzione != 5 && x.TipoProduzione != 6))
            {
                if (item.Id != 0)
                {
                    StampaReparti tmpr = new StampaReparti();
                    tmpr.IdReparto = item.Id;
                    tmpr.DescrizioneReparto = item.Descrizione;
                    if (ListaBudget != null)
                        tmpr.Budget = ListaBudget.Where(x => x.IdReparto == item.Id).Select(y => y.Valore).Sum();
                    // Top-level rows keep their total in Valore, unlike deeper rows, which store
                    // it in the column for their level.
                    var res = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                    if (res!=null)
                        tmpr.Valore = res.Valore;
                    elencoreparti.Add(tmpr);
                    // Under each top-level department come bridator channel rows, then package rows,
                    // then bridator child departments.
                    PreparaCanali(item.Id, 1, listaaddebitireparto, elencoreparti);
                    // Service entries are recorded only on the department the charge belongs to,
                    // and negative entries come from the quota code. Package rows therefore appear
                    // only under departments holding such entries directly.
                    if (res!=null && res.ListaServizi.FirstOrDefault(x=>x.TipoServizio== "A")!=null)
                        PreparaArrangiamenti(item.Id, 1, listaaddebitireparto, elencoreparti);
                    treelenco(item.Id, 1, true, listaaddebitireparto, elencoreparti);
                }
            }
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }

        private void PreparaArrangiamenti(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
        {
            // Indentation grows by three characters per level: level 1 gives " - ", and level 2
            // gives the same marker with three more spaces in front.
            string prefisso = " - ".PadLeft(3 + ((livello - 1) * 3));
            // When LicenzaUso is "862", package rows are indented three more characters and placed
            // one level deeper, which also moves their value one column to the right.
            if (InfoGlobali.LicenzaUso == "862")
                prefisso = "   " + prefisso;
            // First throws when there is no channel-less aggregate; both callers check for it
            // before calling.
            AddebitiReparto ar = listaaddebitireparto.First(x => x.IdReparto == idreparto && x.IdCanale == null);
            foreach (AddebitiServizio ads in ar.ListaServizi.Where(x => x.TipoServizio == "A"))
            {
                // Services missing from ListaServizi are skipped, so their amounts never get a
                // row.
                Servizi serv = ListaServizi.FirstOrDefault(x => x.Id == ads.IdServizi);
                if (serv != null)
                {
                    StampaReparti riga = new StampaReparti();
                    riga.IdServizio  = serv.Id;
                    riga.IdReparto = idreparto;
                    riga.DescrizioneReparto = prefisso + serv.Codice + " " + serv.Descrizione;
                    riga.Livello = livello;
                    if (InfoGlobali.LicenzaUso == "862")
                        riga.Livello += 1;
                    // The amount goes into the column for the row's level, capped at Valore5.
                    var campo = "Valore" + (riga.Livello > 5 ? 5 : riga.Livello);
                    riga.GetType().GetProperty(campo).SetValue(riga, ads.Valore);
                    elencoreparti.Add(riga);
                }
            }
        }

        /// <summary>
        /// Adds one row per channel recorded for the department, then a row for any remainder not
        /// covered by channels. It does nothing when the department has no aggregate.
        /// </summary>
        private void PreparaCanali(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
        {
            AddebitiReparto ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == null);
            if (ar == null)
                return;
            string prefisso = " - ".PadLeft(3 + ((livello - 1) * 3));
            decimal vctotale = 0;
            foreach (AddebitiReparto rc in listaaddebitireparto.Where(x => x.IdReparto == idreparto && x.IdCanale != null))
            {
                Canali cnl = ListaCanali.FirstOrDefault(x => x.Id == rc.IdCanale);
                if (cnl != null)
                {
                    StampaReparti riga = new StampaReparti();
                    riga.IdReparto = idreparto;
                    riga.IdCanale = cnl.Id;
                    riga.DescrizioneReparto = prefisso + cnl.Descrizione;
                    riga.Livello = livello;
                    var campo = "Valore" + (riga.Livello > 5 ? 5 : riga.Livello);
                    riga.GetType().GetProperty(campo).SetValue(riga, rc.Valore);
                    elencoreparti.Add(riga);
                    vctotale += rc.Valore;
                }
            }
            // The remainder row appears only when some channel amounts exist and they do not add
            // up to the total. For example, a total of 500 with channels of 300 and 150 gives a
            // row of 50; with no channel rows, no remainder is shown.
            if (vctotale != ar.Valore && vctotale != 0)
            {
                vctotale = ar.Valore - vctotale;
                StampaReparti riga = new StampaReparti();
                riga.IdReparto = idreparto;
                // Channel id 0 marks the remainder row, keeping it apart from real channels when
                // StampaRiassunto matches rows.
                riga.IdCanale = 0;
                riga.DescrizioneReparto = prefisso + "NON DEFINITO";
                // When LicenzaUso is "723", the remainder row gets a different label.
                if (InfoGlobali.LicenzaUso == "723")
                    riga.DescrizioneReparto = prefisso + "CLIENTI IN HOUSE";
                riga.Livello = livello;
                var campo = "Valore" + (riga.Livello > 5 ? 5 : riga.Livello);
                riga.GetType().GetProperty(campo).SetValue(riga, vctotale);
                elencoreparti.Add(riga);
            }
        }

        /// <summary>
        /// Recursively adds the children of idparent sorted by description, each directly followed
        /// by bridator own subtree; when swvalori is false only structure and budget are filled and the
        /// charge list can be null.
        /// </summary>
        private void treelenco(int? idparent, int livello, bool swvalori, ObservableCollection<AddebitiReparto> listaaddebitireparto, ObservableCollection<StampaReparti> elencoreparti)
        {
            // Children get the prefix for their own level and are sorted by description; the
            // recursion stops at departments with no children.
            string prefisso = " - ".PadLeft(3 + ((livello - 1) * 3));
            var lista = from o in ListaReparti where o.IdParent == idparent orderby o.Descrizione select o;
            foreach (Reparti item in lista)
            {
                StampaReparti tmpr = new StampaReparti();
                tmpr.IdReparto = item.Id;
                tmpr.DescrizioneReparto = prefisso + item.Descrizione;
                if (ListaBudget != null)
                    tmpr.Budget = ListaBudget.Where(x => x.IdReparto == item.Id).Select(y => y.Valore).Sum();
                tmpr.Livello = livello;
                elencoreparti.Add(tmpr);
                if (swvalori)
                {
                    var res = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                    if (res != null)
                    {
                        // Level 7, for example, still lands in Valore5, the last column.
                        var campo = "Valore" + (tmpr.Livello > 5 ? 5 : tmpr.Livello);
                        tmpr.GetType().GetProperty(campo).SetValue(tmpr, res.Valore);
                    }
                    // Channel and package rows sit one level below their department and appear
                    // before its child departments.
                    PreparaCanali(item.Id, livello+1, listaaddebitireparto, elencoreparti);
                    if (res != null && res.ListaServizi.FirstOrDefault(x => x.TipoServizio == "A") != null)
                        PreparaArrangiamenti(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
                }
                treelenco(item.Id, livello + 1, swvalori, listaaddebitireparto, elencoreparti);
            }
        }

        /// <summary>
        /// Adds a charge to one department's aggregate and, on the charge's own department, to its
        /// service entry. Ancestors receive only the total.
        /// </summary>
        private void RegistraValore(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
        {
            // The lookup is by department alone; it finds the channel-less row because that row is
            // always created before any channel row.
            AddebitiReparto ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto);
            if (ar == null)
            {
                ar = new AddebitiReparto() { IdReparto = idreparto };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                listaaddebitireparto.Add(ar);
            }
            // Net value is price minus discount, times quantity: a price of 50, a discount of 5
            // and a quantity of 2 give 90.
            var val = (item.Valore - item.Sconto) * item.Quantita;
            ar.Valore += val;
            if (idreparto == item.IdReparto)
            {
                AddebitiServizio ads = ar.ListaServizi.FirstOrDefault(x => x.IdServizi == item.IdServizi);
                if (ads == null)
                {
                    ads = new AddebitiServizio() { IdServizi = item.IdServizi, TipoServizio = item.Servizio.htlTipoServizio };
                    ar.ListaServizi.Add(ads);
                }
                ads.Valore += val;
            }
        }

        /// <summary>
        /// Keeps a separate total per department and channel pair. These totals are never
        /// propagated to parents and only feed PreparaCanali.
        /// </summary>
        private void RegistraValoreCanale(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
        {
            AddebitiReparto ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == item.CanaleAddebito);
            if (ar == null)
            {
                ar = new AddebitiReparto() { IdReparto = idreparto, IdCanale = item.CanaleAddebito };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                listaaddebitireparto.Add(ar);
            }
            var val = (item.Valore - item.Sconto) * item.Quantita;
            ar.Valore += val;
        }
        #endregion

        #region BUDGET
        /// <summary>
        /// Loads the budget for the selected structure and year, rebuilds the budget rows with it,
        /// and then opens the budget page with this object as its context.
        /// </summary>
        internal void VediPageBudget()
        {
            ListaBudget = provider.CaricaBudget(StrutturaFiltro.Id, AnnoCorrente);
            ElencoReparti = PreparaReparti();
            InfoPage.VediPage<UCRiassuntoAnnualeBudget>(ListaUC, this);
        }

        /// <summary>
        /// Hands the same navigation stack back to InfoPage to leave the budget page.
        /// </summary>
        internal void EsciPageBudget()
        {
            InfoPage.EsciPage(ListaUC);
        }


        #endregion

    }
}
