/*
 * Produces a monthly revenue summary for a hotel structure and maintains the per-department
 * monthly budget that the summary compares against. PreparaDati loads a month's charges through
 * the provider and aggregates them into AddebitiReparto lines per department, channel and service,
 * adding each amount to every ancestor department. It can optionally move board-plan shares out of
 * accommodation, then flattens the hierarchy into indented StampaReparti rows via PreparaCanali,
 * PreparaArrangiamenti and the recursive treelenco. StampaRiassunto runs that pipeline for the
 * selected month and for the same month a year earlier, merges the two row lists, adds occupancy
 * figures and percentage changes as named parameters and opens the report. The budget methods
 * reload ListaBudget and rebuild ElencoReparti through PreparaReparti, and the MeseCorrente and
 * AnnoCorrente setters rebuild it once the departments are loaded.
 */
using Controlli;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using RiassuntoMensile.DataAccess;
using RiassuntoMensile.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Addebiti = RiassuntoMensile.Model.Addebiti;
using Reparti = RiassuntoMensile.Model.Reparti;
using Servizi = RiassuntoMensile.Model.Servizi;

namespace RiassuntoMensile.VVModel
{
    /// <summary>
    /// View model behind the monthly summary and its budget page. Each property with a backing
    /// field raises PropertyChanged, so bindings refresh. The department, service and channel lists
    /// are loaded once in the constructor, and every later build reads them.
    /// </summary>
    public class RiassuntoMensileVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack that InfoPage.VediPage and InfoPage.EsciPage receive when the budget page is
        /// shown or left; nothing in this class assigns it, so the owner sets it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        #region proprietà
        /// <summary>
        /// Data access used for every load and save; assigned only in the constructor.
        /// </summary>
        private RiassuntoMensileProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Hotel-wide data. DataLavoro fixes the default period and clips date ranges. The
        /// IdRepartoQuota1 to IdRepartoQuota4 properties are read by reflection to find the target
        /// departments for board-plan shares.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        private int mesecorrente;
        /// <summary>
        /// Selected month, 1 to 12. Setting a different value rebuilds ElencoReparti, but only once
        /// both ListaReparti and ListaBudget are loaded. The constructor sets it before the
        /// departments exist, so no rebuild happens during construction.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                // prec lets the setter skip the rebuild when the same month is assigned again.
                int prec = mesecorrente;
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
                if (mesecorrente != prec && this.ListaReparti!=null && this.ListaBudget!=null)
                    this.ElencoReparti = this.PreparaReparti();
            }
        }
        private int annocorrente;
        /// <summary>
        /// Selected year. A change rebuilds ElencoReparti as soon as ListaReparti is loaded,
        /// without waiting for ListaBudget. PreparaReparti copes with a null ListaBudget by leaving
        /// Budget empty.
        /// </summary>
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                int prec = annocorrente;
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
                if (annocorrente != prec && this.ListaReparti != null)
                    this.ElencoReparti = this.PreparaReparti();
            }
        }
        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Structure whose Id goes to every provider query here; Id 0 is the "TUTTE" entry appended
        /// in the constructor.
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
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        private ObservableCollection<Servizi> listaservizi;
        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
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
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }
        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }
        /// <summary>
        /// Rows bound to the budget page. StampaRiassunto builds its rows in a local variable of
        /// the same name and leaves this property as it is.
        /// </summary>
        private ObservableCollection<StampaReparti> elencoreparti;
        public ObservableCollection<StampaReparti> ElencoReparti
        {
            get { return elencoreparti; }
            set
            {
                elencoreparti = value;
                OnPropertyChanged("ElencoReparti");
            }
        }

        /// <summary>
        /// Budget rows for one structure and one year, loaded by CaricaBudget for AnnoCorrente. It
        /// is null until StampaRiassunto, VediPageBudget or a budget change loads it.
        /// PreparaReparti, PreparaDati and treelenco read it while building rows.
        /// </summary>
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
        /// When true, PreparaDati moves board-plan shares out of the accommodation department into
        /// the departments configured on DatiGeneraliHotel.
        /// </summary>
        public bool swScorporoQuote
        {
            get { return swscorporoquote; }
            set
            {
                swscorporoquote = value;
                OnPropertyChanged("swScorporoQuote");
            }
        }
        #endregion

        /// <summary>
        /// Loads hotel data and the lookup lists once. The default period is the month before the
        /// working date. With DataLavoro in January, AddMonths(-1) yields December of the previous
        /// year, so month and year are both taken from the same shifted date.
        /// </summary>
        public RiassuntoMensileVVM(RiassuntoMensileProvider provider)
        {
            this.provider = provider;
            this.DatiGeneraliHotel = VarieHotel.GetObviTix();
            this.MeseCorrente = this.DatiGeneraliHotel.DataLavoro.AddMonths(-1).Month;
            this.AnnoCorrente = this.DatiGeneraliHotel.DataLavoro.AddMonths(-1).Year;
            this.ListaStrutture = this.provider.CaricaStrutture();
            // With more than one structure, a "TUTTE" entry with Id 0 is appended at the end, so
            // index 0 on the next line is still the first loaded structure.
            if (this.ListaStrutture.Count() > 1)
                this.ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
            this.StrutturaFiltro = this.ListaStrutture[0];
            // MeseCorrente and AnnoCorrente are assigned above while ListaReparti is still null,
            // so their setters do not build ElencoReparti during construction.
            this.ListaReparti = this.provider.CaricaReparti();
            this.ListaServizi = this.provider.CaricaServizi();
            this.ListaCanali = this.provider.CaricaCanali();
        }


        /// <summary>
        /// Raises PropertyChanged with the given name; the null check covers the case with no
        /// subscribers, when the event field is null.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region metodi Stampe
        /// <summary>
        /// Builds current and previous-year department rows and compares them row by row. It then
        /// computes occupancy, average rate and RevPAR for both periods with their percentage
        /// changes, passes all of them as text parameters, and opens the RiassuntoMensileDettaglio
        /// report on the merged rows.
        /// </summary>
        internal void StampaRiassunto()
        {
            // Fixed percentages used when one side of a comparison is zero: 100 when only the
            // current amount exists, -100 when only last year's does.
            int[] MarginProcentuale = new int[2] { 100, -100 };
            DateTime d1 = new DateTime(this.AnnoCorrente, this.MeseCorrente, 1);
            // d2 is the last day of the month. When the selected month is the working month, it is
            // moved to the day before DataLavoro, e.g. working day 15 gives a range ending on the
            // 14th.
            DateTime d2 = d1.AddMonths(1).AddDays(-1);
            if (d2 >= this.DatiGeneraliHotel.DataLavoro && d2.Year == this.DatiGeneraliHotel.DataLavoro.Year && d2.Month == this.DatiGeneraliHotel.DataLavoro.Month)
                d2 = this.DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // The budget is loaded before either PreparaDati call because PreparaDati and
            // treelenco read ListaBudget while creating rows.
            this.ListaBudget = this.provider.CaricaBudget(this.StrutturaFiltro.Id, this.AnnoCorrente);
            // These three collections are replaced through the ref parameters of the next
            // PreparaDati call.
            ObservableCollection<Addebiti> ListaAddebitiAP = new ObservableCollection<Addebiti>();
            ObservableCollection<AddebitiReparto> ListaAddebitiRepartoAP = new ObservableCollection<AddebitiReparto>();
            ObservableCollection<StampaReparti> ElencoRepartiAP = new ObservableCollection<StampaReparti>();
            // Previous-year pass with swfullmese false. When last year's month is the working
            // month a year back, its range stops at the same day a year earlier, matching the
            // partial current month.
            this.PreparaDati(this.StrutturaFiltro.Id, this.MeseCorrente, this.AnnoCorrente - 1, ref ListaAddebitiAP, ref ListaAddebitiRepartoAP, ref ElencoRepartiAP, false);
            // OccAP covers d1 to d2 of the selected year and Occ the same span one year back. The
            // unsuffixed report parameters below come from OccAP, and those ending in AP come from
            // Occ.
            DatiOccupazione OccAP = this.provider.CaricaOccupazione(StrutturaFiltro.Id, d1, d2);
            DatiOccupazione Occ = this.provider.CaricaOccupazione(StrutturaFiltro.Id, d1.AddYears(-1), d2.AddYears(-1));
            ObservableCollection<Addebiti> ListaAddebiti = new ObservableCollection<Addebiti>();
            ObservableCollection<AddebitiReparto> ListaAddebitiReparto = new ObservableCollection<AddebitiReparto>();
            // This local ElencoReparti hides the property of the same name, so the report rows
            // never replace the list shown on the budget page.
            ObservableCollection<StampaReparti> ElencoReparti = new ObservableCollection<StampaReparti>();
            // The current year is built last, on the ListaBudget loaded above, so only bridator rows
            // carry Budget values.
            this.PreparaDati(this.StrutturaFiltro.Id, this.MeseCorrente, this.AnnoCorrente, ref ListaAddebiti, ref ListaAddebitiReparto, ref ElencoReparti, true);
            // The provider gets the current-year rows here, before the merge loop, so rows
            // inserted by that loop are not passed to it.
            this.provider.CaricaPresenzeArrangiamento(StrutturaFiltro.Id, AnnoCorrente, MeseCorrente, ElencoReparti);
            // RicavoTotaleAP sums only the Valore column, which only top-level rows fill. Parent
            // totals already include their children, so summing deeper columns would count amounts
            // twice.
            decimal RicavoTotaleAP = 0;
            // Every previous-year row needs a current-year row to hold the comparison. A missing
            // row is inserted after the last row of the same department, or appended if the
            // department has none, so that it stays inside bridator department block.
            foreach (StampaReparti itemap in ElencoRepartiAP)
            {
                // Rows match on department, channel and service together, so a channel row or
                // board-plan row is compared only with the same kind of row from the other year.
                StampaReparti item = ElencoReparti.FirstOrDefault(x => x.IdReparto == itemap.IdReparto
                       && x.IdCanale == itemap.IdCanale && x.IdServizio == itemap.IdServizio);
                if (item == null)
                {
                    item = new StampaReparti();
                    item.IdReparto = itemap.IdReparto;
                    item.IdCanale = itemap.IdCanale;
                    item.IdServizio = itemap.IdServizio;
                    item.DescrizioneReparto = itemap.DescrizioneReparto;
                    // The inserted row copies last year's level and description so it indents the
                    // same way. Its value columns stay empty, so dv is 0 and the comparison below
                    // gives -100 when last year had an amount.
                    item.Livello = itemap.Livello;
                    StampaReparti lastrep = ElencoReparti.LastOrDefault(x => x.IdReparto == itemap.IdReparto);
                    if (lastrep != null)
                    {
                        int indice = ElencoReparti.IndexOf(lastrep);
                        ElencoReparti.Insert(indice + 1, item);
                    }
                    else
                        ElencoReparti.Add(item);
                }
                RicavoTotaleAP += FunzioniNumeriche.ToDecimal(itemap.Valore);
                // Valore..Valore5 are summed because each row keeps bridator amount in only the column
                // for bridator level; the sum is the row's own amount whatever bridator depth.
                decimal? dv = FunzioniNumeriche.AggiungiValore(itemap.Valore, itemap.Valore1);
                dv = FunzioniNumeriche.AggiungiValore(dv, itemap.Valore2);
                dv = FunzioniNumeriche.AggiungiValore(dv, itemap.Valore3);
                dv = FunzioniNumeriche.AggiungiValore(dv, itemap.Valore4);
                dv = FunzioniNumeriche.AggiungiValore(dv, itemap.Valore5);
                item.AnnoPrecedente = dv;
                // dv is now the current-year row amount, summed over the same six columns.
                dv = FunzioniNumeriche.AggiungiValore(item.Valore, item.Valore1);
                dv = FunzioniNumeriche.AggiungiValore(dv, item.Valore2);
                dv = FunzioniNumeriche.AggiungiValore(dv, item.Valore3);
                dv = FunzioniNumeriche.AggiungiValore(dv, item.Valore4);
                dv = FunzioniNumeriche.AggiungiValore(dv, item.Valore5);
                // Change against last year in percent: 1200 now against 1000 gives 1200 * 100 /
                // 1000 = 120, minus 100 = 20. Both zero leaves the percentage unset.
                if (FunzioniNumeriche.ToDecimal(dv) != 0 && FunzioniNumeriche.ToDecimal(item.AnnoPrecedente) == 0)
                    item.PercentualeAnnoPrecedente = MarginProcentuale[0];
                else if (FunzioniNumeriche.ToDecimal(dv) == 0 && FunzioniNumeriche.ToDecimal(item.AnnoPrecedente) != 0)
                    item.PercentualeAnnoPrecedente = MarginProcentuale[1];
                else if (FunzioniNumeriche.ToDecimal(dv) != 0 && FunzioniNumeriche.ToDecimal(item.AnnoPrecedente) != 0)
                    item.PercentualeAnnoPrecedente = Math.Round(((FunzioniNumeriche.ToDecimal(dv) * 100) / FunzioniNumeriche.ToDecimal(item.AnnoPrecedente)), 2) - 100;
                // Budget percentage is attainment, not change: 900 against a budget of 1000 gives
                // 90, with nothing subtracted. Like the other comparison fields, it is set only
                // inside this loop over last year's rows. A current-year row with no previous-year
                // counterpart keeps no percentages or residual.
                if (FunzioniNumeriche.ToDecimal(dv) != 0 && FunzioniNumeriche.ToDecimal(item.Budget) == 0)
                    item.PercentualeBudget = MarginProcentuale[0];
                else if (FunzioniNumeriche.ToDecimal(dv) == 0 && FunzioniNumeriche.ToDecimal(item.Budget) != 0)
                    item.PercentualeBudget = MarginProcentuale[1];
                else if (FunzioniNumeriche.ToDecimal(dv) != 0 && FunzioniNumeriche.ToDecimal(item.Budget) != 0)
                    item.PercentualeBudget = Math.Round(FunzioniNumeriche.ToDecimal(dv) * 100 / FunzioniNumeriche.ToDecimal(item.Budget), 2);
                // Residual is budget minus actual, e.g. 1000 - 900 = 100; rows without a budget
                // keep it empty.
                if (!FunzioniNumeriche.IsNullOrZero(item.Budget))
                    item.ResiduoBudget = FunzioniNumeriche.SottraiValore(item.Budget, dv);
            }
            // Keeps only rows with some amount, a previous-year amount or a budget, so departments
            // and channels that are empty in both years drop out of the report.
            ElencoReparti = new ObservableCollection<StampaReparti>(ElencoReparti.Where(x => (!FunzioniNumeriche.IsNullOrZero(x.Valore) || !FunzioniNumeriche.IsNullOrZero(x.Valore1)
                       || !FunzioniNumeriche.IsNullOrZero(x.Valore2) || !FunzioniNumeriche.IsNullOrZero(x.Valore3)
                       || !FunzioniNumeriche.IsNullOrZero(x.Valore4) || !FunzioniNumeriche.IsNullOrZero(x.Valore5)
                       || !FunzioniNumeriche.IsNullOrZero(x.AnnoPrecedente)) || !FunzioniNumeriche.IsNullOrZero(x.Budget)));
            // Report parameters are name and value pairs, with each value already formatted as
            // text.
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + this.StrutturaFiltro.Descrizione;
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Riassunto mensile del mese di " + InfoGlobali.DescrizioneMese(this.MeseCorrente, this.AnnoCorrente);
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleCamere";
            par.Valore = OccAP.TotaleCamere.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereChiuse";
            par.Valore = OccAP.CamereChiuse.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereDisponibili";
            // Free rooms are total minus closed minus occupied, e.g. 50 - 5 - 30 = 15.
            int dispo = OccAP.TotaleCamere - OccAP.CamereChiuse - OccAP.CamereOccupate;
            par.Valore = dispo.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereOccupate";
            par.Valore = OccAP.CamereOccupate.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PercentualeOccupazione";
            decimal perc = 0;
            // Occupancy is occupied over rooms not closed: 30 * 100 / (50 - 5) = 66.67. For one
            // LicenzaUso code closed rooms are not subtracted, giving 30 * 100 / 50 = 60.00. The
            // guard leaves 0 when no room is counted.
            int dispoall = OccAP.TotaleCamere - OccAP.CamereChiuse;
            if (InfoGlobali.LicenzaUso == "917")
                dispoall = OccAP.TotaleCamere;
            if (dispoall > 0)
                perc = (decimal)(OccAP.CamereOccupate * 100) / dispoall;
            // "##0.00" prints at least one integer digit and two decimals, so 66.666... becomes
            // 66.67.
            par.Valore = perc.ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Presenze";
            par.Valore = OccAP.Presenze.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "Arrivi";
            par.Valore = OccAP.Arrivi.ToString("####0");
            ListaParametri.Add(par);
            decimal permnz = 0;
            // Average stay is presences per arrival, e.g. 300 / 100 = 3.00; zero arrivals leaves 0
            // instead of dividing.
            if (OccAP.Arrivi != 0)
                permnz = FunzioniNumeriche.Arrotonda((decimal)OccAP.Presenze / OccAP.Arrivi, 2);
            par = new ParametriReport();
            par.Nome = "PermanenzaMedia";
            par.Valore = permnz.ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "AnnoPrecedente";
            par.Valore = RicavoTotaleAP.ToString("######0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PercentualeAnnoPrecedente";
            decimal percap = 0;
            // The current total also sums only Valore on top-level rows, after the filter above,
            // matching how RicavoTotaleAP was built. The percentage follows the same zero rules as
            // RestituisciDifferenza.
            decimal RicavoTotale = FunzioniNumeriche.ToDecimal(ElencoReparti.Select(x => x.Valore).Sum());
            if (FunzioniNumeriche.ToDecimal(RicavoTotale) != 0 && FunzioniNumeriche.ToDecimal(RicavoTotaleAP) == 0)
                percap = 100;
            else if (FunzioniNumeriche.ToDecimal(RicavoTotale) == 0 && FunzioniNumeriche.ToDecimal(RicavoTotaleAP) != 0)
                percap = -100;
            else if (FunzioniNumeriche.ToDecimal(RicavoTotale) != 0 && FunzioniNumeriche.ToDecimal(RicavoTotaleAP) != 0)
                percap = Math.Round(FunzioniNumeriche.ToDecimal(RicavoTotale) * 100 / FunzioniNumeriche.ToDecimal(RicavoTotaleAP), 2) - 100;
            par.Valore = percap.ToString("##0.00");
            ListaParametri.Add(par);
            // The accommodation department is the first with TipoProduzione 1. First throws when
            // ListaReparti has none, so the report needs such a department.
            int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
            decimal RicavoMedio = 0;
            decimal RevPAR = 0;
            // A lookup on IdReparto alone returns the line without channel. RegistraValore always
            // creates that line before RegistraValoreCanale adds a channel line for the same
            // department.
            AddebitiReparto arsoggiorno = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
            decimal RicavoSoggiorno = 0;
            if (arsoggiorno != null)
                RicavoSoggiorno = FunzioniNumeriche.ToDecimal(arsoggiorno.Valore);
            // Accommodation revenue also counts every department flagged swRicavoMedioSoggiorno,
            // using only bridator line without a channel (IdCanale null or zero), so channel lines are
            // not counted twice.
            var RicaviDetrazioni = from ar in ListaAddebitiReparto
                                   join rep in this.ListaReparti on ar.IdReparto equals rep.Id
                                   where FunzioniNumeriche.IsNullOrZero(ar.IdCanale) && rep.swRicavoMedioSoggiorno == true
                                   select ar;
            foreach (AddebitiReparto e in RicaviDetrazioni)
                RicavoSoggiorno += FunzioniNumeriche.ToDecimal(e.Valore);
            // Average rate divides accommodation revenue by occupied rooms, and RevPAR divides it
            // by rooms not closed, e.g. 9000 / 30 = 300.00 and 9000 / 45 = 200.00. Both stay 0
            // with no revenue or no occupied rooms.
            if (RicavoSoggiorno != 0 && OccAP.CamereOccupate != 0)
            {
                RicavoMedio = FunzioniNumeriche.Arrotonda(RicavoSoggiorno / OccAP.CamereOccupate, 2);
                RevPAR = FunzioniNumeriche.Arrotonda(RicavoSoggiorno / (OccAP.TotaleCamere - OccAP.CamereChiuse), 2);
            }
            par = new ParametriReport();
            par.Nome = "RicavoMedio";
            par.Valore = RicavoMedio.ToString("####0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RevPAR";
            par.Valore = RevPAR.ToString("####0.00");
            ListaParametri.Add(par);

            // The AP block repeats the same figures from Occ. Its occupancy checks a different
            // LicenzaUso code for counting closed rooms as available.
            par = new ParametriReport();
            par.Nome = "TotaleCamereAP";
            par.Valore = Occ.TotaleCamere.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereChiuseAP";
            par.Valore = Occ.CamereChiuse.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereDisponibiliAP";
            dispo = Occ.TotaleCamere - Occ.CamereChiuse - Occ.CamereOccupate;
            par.Valore = dispo.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereOccupateAP";
            par.Valore = Occ.CamereOccupate.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PercentualeOccupazioneAP";
            perc = 0;
            int dispoallap = Occ.TotaleCamere - Occ.CamereChiuse;
            if (InfoGlobali.LicenzaUso == "1023")
                dispoallap = Occ.TotaleCamere;
            if (dispoallap > 0)
                perc = (decimal)(Occ.CamereOccupate * 100) / dispoallap;
            par.Valore = perc.ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PresenzeAP";
            par.Valore = Occ.Presenze.ToString("####0");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "ArriviAP";
            par.Valore = Occ.Arrivi.ToString("####0");
            ListaParametri.Add(par);
            decimal tmnzap = 0;
            if (Occ.Arrivi != 0)
                tmnzap = FunzioniNumeriche.Arrotonda((decimal)Occ.Presenze / Occ.Arrivi, 2);
            par = new ParametriReport();
            par.Nome = "PermanenzaMediaAP";
            par.Valore = tmnzap.ToString("##0.00");
            ListaParametri.Add(par);
            decimal RicavoMedioAP = 0;
            decimal RevPARAP = 0;
            // Last year's average rate and RevPAR are computed only when last year has charge
            // lines with an accommodation line. Otherwise both stay 0, and the changes below
            // become 100 or 0.
            if (ListaAddebitiRepartoAP.Count() > 0)
            {
                AddebitiReparto arsoggiornoAP = ListaAddebitiRepartoAP.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                if (arsoggiornoAP!=null)
                {
                    decimal RicavoSoggiornoAP = FunzioniNumeriche.ToDecimal(arsoggiornoAP.Valore);
                    var RicaviDetrazioniAP = from ar in ListaAddebitiRepartoAP
                                          join rep in this.ListaReparti on ar.IdReparto equals rep.Id
                                          where FunzioniNumeriche.IsNullOrZero(ar.IdCanale) && rep.swRicavoMedioSoggiorno == true
                                          select ar;
                    foreach (AddebitiReparto e in RicaviDetrazioniAP)
                        RicavoSoggiornoAP += FunzioniNumeriche.ToDecimal(e.Valore);
                    if (RicavoSoggiornoAP != 0 && Occ.CamereOccupate != 0)
                    {
                        RicavoMedioAP = FunzioniNumeriche.Arrotonda(RicavoSoggiornoAP / Occ.CamereOccupate, 2);
                        RevPARAP = FunzioniNumeriche.Arrotonda(RicavoSoggiornoAP / (Occ.TotaleCamere - Occ.CamereChiuse), 2);
                    }
                }
            }
            par = new ParametriReport();
            par.Nome = "RicavoMedioAP";
            par.Valore = RicavoMedioAP.ToString("####0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RevPARAP";
            par.Valore = RevPARAP.ToString("####0.00");
            ListaParametri.Add(par);


            // Each DP parameter is the percentage change of the current figure against last year's
            // through RestituisciDifferenza, formatted with two decimals.
            par = new ParametriReport();
            par.Nome = "TotaleCamereDP";
            par.Valore = RestituisciDifferenza(OccAP.TotaleCamere, Occ.TotaleCamere).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereChiuseDP";
            par.Valore = RestituisciDifferenza(OccAP.CamereChiuse, Occ.CamereChiuse).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereDisponibiliDP";
            dispo = Occ.TotaleCamere - Occ.CamereChiuse - Occ.CamereOccupate;
            par.Valore = RestituisciDifferenza((OccAP.TotaleCamere - OccAP.CamereChiuse - OccAP.CamereOccupate), dispo).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "CamereOccupateDP";
            par.Valore = RestituisciDifferenza(OccAP.CamereOccupate, Occ.CamereOccupate).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PercentualeOccupazioneDP";
            // The occupancy change uses rooms not closed as the base for both years, without the
            // LicenzaUso exceptions applied to the separate rates above.
            perc = 0;
            if (OccAP.TotaleCamere - OccAP.CamereChiuse > 0)
                perc = (decimal)(OccAP.CamereOccupate * 100) / (OccAP.TotaleCamere - OccAP.CamereChiuse);
            decimal percap1 = 0;
            if (Occ.TotaleCamere - Occ.CamereChiuse > 0)
                percap1 = (decimal)(Occ.CamereOccupate * 100) / (Occ.TotaleCamere - Occ.CamereChiuse);
            // Compares rates, not counts: 66.67 against 60.00 gives 66.67 * 100 / 60 = 111.11,
            // minus 100 = 11.11.
            par.Valore = RestituisciDifferenza(perc, percap1).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PresenzeDP";
            par.Valore = RestituisciDifferenza(OccAP.Presenze, Occ.Presenze).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "ArriviDP";
            par.Valore = RestituisciDifferenza(OccAP.Arrivi, Occ.Arrivi).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "PermanenzaMediaDP";
            par.Valore = RestituisciDifferenza(permnz, tmnzap).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RicavoMedioDP";
            par.Valore = RestituisciDifferenza(RicavoMedio, RicavoMedioAP).ToString("##0.00");
            ListaParametri.Add(par);
            par = new ParametriReport();
            par.Nome = "RevPARDP";
            par.Valore = RestituisciDifferenza(RevPAR, RevPARAP).ToString("##0.00");
            ListaParametri.Add(par);
            List<object> listaog = new List<object>();
            // The report receives a list of data sources, and the filtered current-year rows are
            // its only entry.
            listaog.Add(ElencoReparti);
            ElsatixRepo dreport = new ElsatixRepo("RiassuntoMensile", listaog, "RiassuntoMensileDettaglio.rdlc", ListaParametri, true);
            dreport.ShowDialog();
        }

        /// <summary>
        /// Widens both counts to decimal so occupancy counts and money follow one comparison rule.
        /// </summary>
        private decimal RestituisciDifferenza(int valore, int valoreap)
        {
            return RestituisciDifferenza((decimal)valore, (decimal)valoreap);
        }
        /// <summary>
        /// Percentage change of valore against valoreap: 120 against 100 gives 20, 80 against 100
        /// gives -20. Any nonzero value against 0 gives 100, 0 against a nonzero value gives -100,
        /// and 0 against 0 gives 0. The ratio is rounded to two decimals before 100 is subtracted.
        /// </summary>
        private decimal RestituisciDifferenza(decimal valore, decimal valoreap)
        {
            decimal perc = 0;
            if (FunzioniNumeriche.ToDecimal(valore) != 0 && FunzioniNumeriche.ToDecimal(valoreap) == 0)
                perc = 100;
            else if (FunzioniNumeriche.ToDecimal(valore) == 0 && FunzioniNumeriche.ToDecimal(valoreap) != 0)
                perc = -100;
            else if (FunzioniNumeriche.ToDecimal(valore) != 0 && FunzioniNumeriche.ToDecimal(valoreap) != 0)
                perc = Math.Round((FunzioniNumeriche.ToDecimal(valore) * 100) / FunzioniNumeriche.ToDecimal(valoreap), 2) - 100;
            return perc;
        }


        /// <summary>
        /// Builds the department tree for the budget page with no revenue: top-level departments by
        /// description, leaving out types 4, 5 and 6 and Id 0, each followed by bridator
        /// sub-departments. The budget is matched on the month only, since ListaBudget is already
        /// loaded for one year.
        /// </summary>
        private ObservableCollection<StampaReparti> PreparaReparti()
        {
            ObservableCollection<StampaReparti> elencoreparti = new ObservableCollection<StampaReparti>();
            var ListaPadri = from o in this.ListaReparti where o.IdParent == null orderby o.Descrizione select o;
            foreach (Reparti item in ListaPadri.Where(x => x.TipoProduzione != 4 && x.TipoProduzione != 5 && x.TipoProduzione != 6))
            {
                if (item.Id == 0)
                    continue;
                StampaReparti itemrep = new StampaReparti();
                itemrep.IdReparto = item.Id;
                itemrep.DescrizioneReparto = item.Descrizione;
                if (this.ListaBudget != null)
                {
                    // No charges are read here, so the rows carry a budget but no amounts.
                    Budgethotel b = this.ListaBudget.FirstOrDefault(x => x.IdReparto == item.Id && x.Mese == this.MeseCorrente);
                    if (b != null)
                        itemrep.Budget = b.Valore;
                }
                elencoreparti.Add(itemrep);
                // Each parent's children follow it directly, so the flat list keeps the tree order
                // the budget page displays.
                this.treelenco(item.Id, 1, false, null, elencoreparti);
            }
            return (elencoreparti);
        }
        /// <summary>
        /// Builds charge totals and printable rows for one structure and month. Each ref parameter
        /// is assigned a new collection here and returned to the caller. The caller must have
        /// loaded ListaReparti, ListaServizi and ListaCanali, which the constructor does.
        /// </summary>
        private void PreparaDati(int idstruttura, int mese, int anno, ref ObservableCollection<Addebiti> listaaddebiti, 
               ref ObservableCollection<AddebitiReparto> listaaddebitireparto,ref ObservableCollection<StampaReparti> elencoreparti,bool swfullmese)
        {
            // Wait cursor for the build, restored to the arrow at the end of the method.
            Mouse.OverrideCursor = Cursors.Wait;
            // The range runs from the first to the last day of the month. When the month is the
            // working month, it is cut to the day before DataLavoro, the same rule StampaRiassunto
            // applies to d2.
            DateTime datainizio = new DateTime(anno, mese, 1);
            DateTime datafine = new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1);
            if (datafine >= this.DatiGeneraliHotel.DataLavoro && datafine.Year == this.DatiGeneraliHotel.DataLavoro.Year 
                && datafine.Month == this.DatiGeneraliHotel.DataLavoro.Month)
                datafine = this.DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // swfullmese false asks for last year's range to stop where this year's does. If anno
            // is the year before DataLavoro and the month is the working month, the end becomes
            // the day before DataLavoro shifted back one year.
            if (!swfullmese)
                if (anno == (this.DatiGeneraliHotel.DataLavoro.Year - 1) 
                    && mese == this.DatiGeneraliHotel.DataLavoro.Month 
                    && datafine.AddYears(1) >= this.DatiGeneraliHotel.DataLavoro)
                {
                    datafine = this.DatiGeneraliHotel.DataLavoro.AddDays(-1);
                    datafine = datafine.AddYears(-1);
                }
            listaaddebiti = this.provider.CaricaAddebiti(idstruttura, datainizio, datafine);
            // Lines are gathered fresh for each call, so totals from an earlier month or year
            // never carry over.
            listaaddebitireparto = new ObservableCollection<AddebitiReparto>();
            // Each charge goes to bridator own department, to that department's channel line if it has
            // one, and to every ancestor up the IdParent chain, so parent totals include their
            // children. Channel lines are kept only for the charge's own department.
            foreach (Addebiti item in listaaddebiti)
            {
                this.RegistraValore(item.IdReparto,item, listaaddebitireparto);
                // Channel lines are created only for charges with a channel, and only on their own
                // department; ancestors never get channel lines.
                if (item.CanaleAddebito.HasValue)
                    RegistraValoreCanale(item.IdReparto, item, listaaddebitireparto);
                // Walks IdParent upward so every ancestor receives the charge. First requires each
                // department and parent id to be present in ListaReparti; the walk stops at a null
                // or zero parent.
                Reparti rep = this.ListaReparti.First(x => x.Id == item.IdReparto);
                while (!FunzioniNumeriche.IsNullOrZero(rep.IdParent))
                {
                    this.RegistraValore(rep.IdParent.Value, item, listaaddebitireparto);
                    rep = this.ListaReparti.First(x => x.Id == rep.IdParent);
                }
            }
            //scorporo quote
            if(this.swScorporoQuote)
            {
                // Each ScorporoArrangiamenti record gives a board plan, a date and a guest count.
                // Its shares come off the accommodation department and go to the share
                // departments, so top-level totals move from accommodation to the targets.
                int idsoggiorno = this.ListaReparti.First(x=>x.TipoProduzione==1).Id;
                ObservableCollection<ScorporoArrangiamenti> listaaranz = this.provider.ScorporoArrangiamenti(StrutturaFiltro.Id, datainizio, datafine);
                foreach (ScorporoArrangiamenti item in listaaranz)
                {
                    Servizi servizio = this.ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
                    // Board plans missing from ListaServizi or without any share rows are left
                    // untouched.
                    if (servizio != null && servizio.ListaQuote.Count() > 0)
                    {
                        // The share set in force is the one with the latest DataDecorrenza not
                        // after the record date. A record dated before the first DataDecorrenza is
                        // skipped.
                        Serviziquote qarr = servizio.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                        if (qarr != null)
                        {
                            //RIMOZIONE QUOTE SOGGIORNO
                            decimal[] quote = new decimal[5];
                            // Shares are per guest: shares of 10 and 5 with 2 guests give quote[1]
                            // = 20 and quote[2] = 10, so quote[0] = 30. Index 0 holds the sum and
                            // indexes 1 to 4 the individual shares.
                            quote[1] = FunzioniNumeriche.ToDecimal(qarr.QuotaReparto01) * item.NumeroOspiti;
                            quote[2] = FunzioniNumeriche.ToDecimal(qarr.QuotaReparto02) * item.NumeroOspiti;
                            quote[3] = FunzioniNumeriche.ToDecimal(qarr.QuotaReparto03) * item.NumeroOspiti;
                            quote[4] = FunzioniNumeriche.ToDecimal(qarr.QuotaReparto04) * item.NumeroOspiti;
                            quote[0] = quote[1] + quote[2] + quote[3] + quote[4];
                            // A zero total skips the record, so nothing is removed or added.
                            if (quote[0] != 0)
                            {
                                bool swtrovato = false;
                                // The total comes off the accommodation line found by department
                                // alone, which is the line without channel, and off each of its
                                // service lines for this board plan.
                                AddebitiReparto s = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                                s.Valore -= quote[0];
                                foreach (AddebitiServizio sv in s.ListaServizi)
                                {
                                    if (sv.IdServizi == item.IdArrangiamento)
                                    {
                                        sv.Valore -= quote[0];
                                        // swtrovato records whether the accommodation line already
                                        // had a service line for this board plan.
                                        swtrovato = true;
                                    }
                                }
                                // A board plan with no charges of bridator own gets a line of type "A"
                                // holding only the negative share, so it still shows up under
                                // accommodation.
                                if (!swtrovato)
                                {
                                    AddebitiServizio addeb = new AddebitiServizio();
                                    addeb.IdServizi = item.IdArrangiamento;
                                    addeb.TipoServizio = "A";
                                    addeb.Valore -= quote[0];
                                    s.ListaServizi.Add(addeb);
                                }
                                // For one LicenzaUso code, the total also comes off the
                                // accommodation line of a fixed channel id.
                                if (InfoGlobali.LicenzaUso == "862")
                                {
                                    int? idcanale = 13;
                                    s = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idsoggiorno && x.IdCanale==idcanale);
                                    s.Valore -= quote[0];
                                }
                                // The same total comes off every ancestor of the accommodation
                                // department, so the parents stay equal to the sum of their
                                // children.
                                Reparti rep=this.ListaReparti.First(x=>x.Id==idsoggiorno);
                                while (!FunzioniNumeriche.IsNullOrZero(rep.IdParent))
                                {
                                    s = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == rep.IdParent);
                                    s.Valore-= quote[0];
                                    rep = this.ListaReparti.First(x => x.Id == rep.IdParent);
                                }
                                //AGGIUNTA QUOTE GS
                                for (int i = 1; i <= 4; i++)
                                {
                                    // The target department for share i is read by reflection from
                                    // the DatiGeneraliHotel property IdRepartoQuota1 to
                                    // IdRepartoQuota4. When the target is 0, the share is removed
                                    // from accommodation and not added anywhere.
                                    int idreparto = System.Convert.ToInt16(this.DatiGeneraliHotel.GetType().GetProperty("IdRepartoQuota" + i.ToString()).GetValue(this.DatiGeneraliHotel, null));
                                    if (quote[i] != 0 && idreparto != 0)
                                    {
                                        // A missing target line is created without channel, so
                                        // later lookups on IdReparto alone still find a line
                                        // without channel.
                                        s = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto);
                                        if (s == null)
                                        {
                                            s = new AddebitiReparto();
                                            s.IdReparto = idreparto;
                                            s.ListaServizi = new ObservableCollection<AddebitiServizio>();
                                            listaaddebitireparto.Add(s);
                                        }
                                        // Each share is added to bridator target department and to all
                                        // of that department's ancestors, creating missing lines
                                        // so the tree totals still add up.
                                        s.Valore += quote[i];
                                        rep = this.ListaReparti.First(x => x.Id == idreparto);
                                        while (!FunzioniNumeriche.IsNullOrZero(rep.IdParent))
                                        {
                                            s = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == rep.IdParent);
                                            if (s == null)
                                            {
                                                s = new AddebitiReparto();
                                                s.IdReparto = rep.IdParent.Value;
                                                s.ListaServizi = new ObservableCollection<AddebitiServizio>();
                                                listaaddebitireparto.Add(s);
                                            }
                                            // Each ancestor of the target gets the share as well,
                                            // the same way charges roll up.
                                            s.Valore += quote[i];
                                            rep = this.ListaReparti.First(x => x.Id == rep.IdParent);
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Builds the printable rows. Top-level departments come sorted by description,
            // skipping TipoProduzione 4, 5 and 6 and Id 0, and each is followed by its channel
            // rows, its board-plan rows and then its subtree.
            elencoreparti = new ObservableCollection<StampaReparti>();
            var ListaPadri = from o in this.ListaReparti where o.IdParent == null orderby o.Descrizione select o;
            foreach (Reparti item in ListaPadri.Where(x => x.TipoProduzione != 4 && x.TipoProduzione != 5 && x.TipoProduzione != 6))
            {
                if (item.Id == 0)
                    continue;
                StampaReparti itemrep = new StampaReparti();
                itemrep.IdReparto = item.Id;
                itemrep.DescrizioneReparto = item.Descrizione;
                if (this.ListaBudget != null)
                {
                    // Top-level budgets match both month and year. treelenco matches child budgets
                    // on MeseCorrente alone, whatever month and year this call builds.
                    Budgethotel b = this.ListaBudget.FirstOrDefault(x => x.IdReparto == item.Id && x.Mese == mese && x.Anno == anno);
                    if (b != null)
                        itemrep.Budget = b.Valore;
                }
                // Top-level amounts go into Valore, while deeper rows use Valore1 to Valore5 by
                // level; StampaRiassunto relies on this when totalling only Valore.
                AddebitiReparto addrep = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && !x.IdCanale.HasValue);
                if (addrep != null)
                    itemrep.Valore = addrep.Valore;
                elencoreparti.Add(itemrep);
                this.PreparaCanali(item.Id, 1, listaaddebitireparto, elencoreparti);
                // Board-plan rows are added only when the department line has at least one service
                // of type "A". This check also satisfies the First inside PreparaArrangiamenti.
                if (addrep != null && addrep.ListaServizi.FirstOrDefault(x => x.TipoServizio == "A") != null)
                    this.PreparaArrangiamenti(item.Id, 1, listaaddebitireparto, elencoreparti);
                this.treelenco(item.Id, 1, true, listaaddebitireparto, elencoreparti);
            }
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Appends one row per type "A" service line of the department, labelled with the service
        /// code and description and indented for livello. Services not found in ListaServizi are
        /// skipped.
        /// </summary>
        private void PreparaArrangiamenti(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, 
                  ObservableCollection<StampaReparti> elencoreparti)
        {
            // The indent grows by three spaces per level: level 1 gives " - ", and level 2 the
            // same with three more leading spaces.
            string indstr = " - ".PadLeft(3 + (livello - 1) * 3);
            // For one LicenzaUso code, these rows are indented one step further and placed one
            // level deeper, which moves their amount to the next Valore column.
            if (InfoGlobali.LicenzaUso == "862") indstr = "   " + indstr;
            AddebitiReparto rep = listaaddebitireparto.First(x => x.IdReparto == idreparto && !x.IdCanale.HasValue);
            foreach (AddebitiServizio ads in rep.ListaServizi.Where(x => x.TipoServizio == "A"))
            {
                Servizi serv = this.ListaServizi.FirstOrDefault(x => x.Id == ads.IdServizi);
                if (serv != null)
                {
                    StampaReparti repstampa = new StampaReparti();
                    repstampa.IdServizio = serv.Id;
                    repstampa.IdReparto = idreparto;
                    repstampa.DescrizioneReparto = indstr + serv.Codice + " " + serv.Descrizione;
                    repstampa.Livello = livello;
                    if (InfoGlobali.LicenzaUso == "862")
                        repstampa.Livello += 1;
                    // A row's value goes in the column named after bridator level, Valore1 to Valore5;
                    // levels above 5 share Valore5.
                    string property = "Valore" + (repstampa.Livello > 5 ? 5 : repstampa.Livello).ToString();
                    // The column is chosen by name through reflection, so StampaReparti must keep
                    // properties named Valore1 to Valore5.
                    repstampa.GetType().GetProperty(property).SetValue(repstampa, ads.Valore, null);
                    elencoreparti.Add(repstampa);
                }
            }
        }
        /// <summary>
        /// Appends one row per channel line of the department, then an undefined row for revenue
        /// not assigned to a listed channel. Nothing is added when the department has no line
        /// without channel.
        /// </summary>
        private void PreparaCanali(int idreparto, int livello, ObservableCollection<AddebitiReparto> listaaddebitireparto, 
                   ObservableCollection<StampaReparti> elencoreparti)
        {
            AddebitiReparto ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && !x.IdCanale.HasValue);
            if (ar == null)
                return;
            string indstr = " - ".PadLeft(3 + (livello - 1) * 3);
            decimal valorecanalisenzadef = 0;
            // Channel lines of the department, in the order they were first created.
            foreach (AddebitiReparto item in listaaddebitireparto.Where(x => x.IdReparto == idreparto && x.IdCanale.HasValue))
            {
                // Channel lines whose id is not in ListaCanali are skipped and left out of the
                // named-channel sum, so their amount ends up in the undefined row.
                Canali can = this.ListaCanali.FirstOrDefault(x => x.Id == item.IdCanale);
                if (can != null)
                {
                    StampaReparti repstampa = new StampaReparti();
                    repstampa.IdReparto = idreparto;
                    repstampa.IdCanale = can.Id;
                    repstampa.DescrizioneReparto = indstr + can.Descrizione;
                    repstampa.Livello = livello;
                    string property = "Valore" + (repstampa.Livello > 5 ? 5 : repstampa.Livello).ToString();
                    repstampa.GetType().GetProperty(property).SetValue(repstampa, item.Valore, null);
                    elencoreparti.Add(repstampa);
                    valorecanalisenzadef = valorecanalisenzadef + item.Valore;
                }

            }
            // The gap between the department total and the sum of bridator named channels goes into a
            // "NON DEFINITO" row. There is no such row when the channels add up exactly, or when
            // no channel has a value at all, e.g. total 1000 with channels 600 + 300 gives an
            // undefined row of 100.
            if (valorecanalisenzadef != ar.Valore && valorecanalisenzadef != 0)
            {
                valorecanalisenzadef = ar.Valore - valorecanalisenzadef;
                StampaReparti repstampa = new StampaReparti();
                repstampa.IdReparto = idreparto;
                // IdCanale 0 marks the undefined row. StampaRiassunto matches rows on IdCanale, so
                // last year's undefined row pairs with this year's.
                repstampa.IdCanale = 0;
                repstampa.DescrizioneReparto = indstr + "NON DEFINITO";
                // One LicenzaUso code uses a different label for the same row.
                if (InfoGlobali.LicenzaUso == "723")
                    repstampa.DescrizioneReparto = indstr + "CLIENTI IN HOUSE";
                repstampa.Livello = livello;
                string property = "Valore" + (repstampa.Livello > 5 ? 5 : repstampa.Livello).ToString();
                repstampa.GetType().GetProperty(property).SetValue(repstampa, valorecanalisenzadef, null);
                elencoreparti.Add(repstampa);
            }
        }

        /// <summary>
        /// Recursively adds the children of idparent, ordered by description, each followed by bridator
        /// own subtree, so the list comes out depth-first. Unlike the top level, child departments
        /// are not filtered by type. With swvalori false, listaaddebitireparto may be null.
        /// </summary>
        private void treelenco(int? idparent, int livello, bool swvalori, ObservableCollection<AddebitiReparto> listaaddebitireparto,
     ObservableCollection<StampaReparti> elencoreparti)
        {
            string indstr = " - ".PadLeft(3 + (livello - 1) * 3);
            var ListaPadri = from o in this.ListaReparti where o.IdParent == idparent orderby o.Descrizione select o;
            foreach (Reparti item in ListaPadri)
            {
                StampaReparti repstampa = new StampaReparti();
                repstampa.IdReparto = item.Id;
                repstampa.DescrizioneReparto = indstr + item.Descrizione;
                if (this.ListaBudget != null)
                {
                    // Child budgets match on MeseCorrente rather than on the month PreparaDati was
                    // asked for, and without checking the year.
                    Budgethotel budget = this.ListaBudget.FirstOrDefault(x => x.IdReparto == item.Id && x.Mese == this.MeseCorrente);
                    if (budget != null)
                        repstampa.Budget = budget.Valore;
                }
                repstampa.Livello = livello;
                elencoreparti.Add(repstampa);
                // With swvalori true, each child also gets its amount in the column for its level.
                // Its channel and board-plan rows, one level deeper, come before its own children.
                if (swvalori)
                {
                    AddebitiReparto ar = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == item.Id && !x.IdCanale.HasValue);
                    if (ar != null)
                    {
                        string property = "Valore" + (repstampa.Livello > 5 ? 5 : repstampa.Livello).ToString();
                        repstampa.GetType().GetProperty(property).SetValue(repstampa, ar.Valore, null);
                    }
                    this.PreparaCanali(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
                    if (ar != null && ar.ListaServizi.FirstOrDefault(x => x.TipoServizio == "A") != null)
                        PreparaArrangiamenti(item.Id, livello + 1, listaaddebitireparto, elencoreparti);
                }
                // Recursion stops at departments with no children, where the query yields nothing.
                this.treelenco(item.Id, livello + 1, swvalori, listaaddebitireparto, elencoreparti);
            }
        }
        /// <summary>
        /// Adds the charge's net amount to the department line, creating the line with an empty
        /// service list on first use. The net amount is (Valore - Sconto) * Quantita, e.g. 100 less
        /// 10, times 2, gives 180.
        /// </summary>
        private void RegistraValore(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
        {
            // This lookup is by department alone. Only lines without channel are created here, and
            // for the charge's own department this runs before RegistraValoreCanale, so the first
            // match is the line without channel.
            AddebitiReparto rep = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto);
            if (rep==null)
            {
                rep = new AddebitiReparto() { IdReparto = idreparto };
                rep.ListaServizi = new ObservableCollection<AddebitiServizio>();
                listaaddebitireparto.Add(rep);
            }
            decimal valore = (item.Valore - item.Sconto) * item.Quantita;
            rep.Valore += valore;
            // The per-service breakdown is kept only on the charge's own department, not on bridator
            // ancestors.
            if (idreparto == item.IdReparto)
            {
                // Services are grouped by IdServizi, taking TipoServizio from the charge's
                // service; type "A" lines later produce the board-plan rows.
                AddebitiServizio ads = rep.ListaServizi.FirstOrDefault(x => x.IdServizi == item.IdServizi);
                if (ads==null)
                {
                    ads = new AddebitiServizio() {IdServizi=item.IdServizi,TipoServizio= item.Servizio.htlTipoServizio };
                    rep.ListaServizi.Add(ads);
                }
                ads.Valore += valore;
            }
        }
        /// <summary>
        /// Adds the same net amount to the department line for the charge's channel. The caller
        /// invokes it only when CanaleAddebito has a value, which .Value relies on. Channel lines
        /// keep no service breakdown.
        /// </summary>
        private void RegistraValoreCanale(int idreparto, Addebiti item, ObservableCollection<AddebitiReparto> listaaddebitireparto)
        {
            AddebitiReparto addrep = listaaddebitireparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == item.CanaleAddebito);
            if (addrep == null)
            {
                addrep = new AddebitiReparto() { IdReparto = idreparto, IdCanale = item.CanaleAddebito.Value };
                addrep.ListaServizi = new ObservableCollection<AddebitiServizio>();
                listaaddebitireparto.Add(addrep);
            }
            decimal valore = (item.Valore - item.Sconto) * item.Quantita;
            addrep.Valore += valore;
        }
        #endregion

        #region metodi comuni
        /// <summary>
        /// Reloads the year's budget and rebuilds the rows before showing the budget page, so it
        /// opens on the current StrutturaFiltro and AnnoCorrente.
        /// </summary>
        internal void VediPageBudget()
        {
            this.ListaBudget = this.provider.CaricaBudget(this.StrutturaFiltro.Id, this.AnnoCorrente);
            this.ElencoReparti = this.PreparaReparti();
            InfoPage.VediPage<UCRiassuntoMensileBudget>(ListaUC, this);
        }

        /// <summary>
        /// Leaves the budget page through the same page stack used to show it.
        /// </summary>
        internal void EsciPageBudget()
        {
            InfoPage.EsciPage(ListaUC);
        }
        #endregion

        #region metodi Budget
        /// <summary>
        /// After a Yes answer, fills all twelve months of AnnoCorrente's budget from last year's
        /// revenue, then reloads ListaBudget and the rows. The dialog defaults to No.
        /// </summary>
        internal void ImportaBudget()
        {
            MessageBoxResult result = MessageBox.Show("Confermi l'importazione dei dati dell'anno precedente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;
            for(int mese=1;mese<=12;mese++)
            {
                 // PreparaDati then assigns elencoreparticopia a new list built from last year's
                 // charges for this month. swfullmese is true and the month lies in a past year,
                 // so the whole month is read.
                 this.ElencoReparti = this.PreparaReparti();
                ObservableCollection<StampaReparti> elencoreparticopia = new ObservableCollection<StampaReparti>(this.ElencoReparti);
                ObservableCollection<Addebiti> ListaAddebiti = new ObservableCollection<Addebiti>();
                ObservableCollection<AddebitiReparto> ListaAddebitiReparto = new ObservableCollection<AddebitiReparto>();
                this.PreparaDati(this.StrutturaFiltro.Id, mese, this.AnnoCorrente-1, ref ListaAddebiti, ref ListaAddebitiReparto, ref elencoreparticopia,true);
                foreach (StampaReparti st in elencoreparticopia)
                {
                    if(st.IdReparto.HasValue)
                    {
                        // Every row with a department id, channel and board-plan rows included,
                        // takes the department's line without channel as its budget when that
                        // amount is nonzero. Other rows keep the budget set while building.
                        AddebitiReparto ar = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == st.IdReparto);
                        if (ar!=null && ar.Valore!=0)
                        {
                            st.Budget = ar.Valore;
                        }
                    }
                }
                // One RegistraBudget call per month saves that month's rows under AnnoCorrente.
                provider.RegistraBudget(this.StrutturaFiltro.Id, mese, this.AnnoCorrente, elencoreparticopia);
            }
            // Reloading makes ListaBudget match what was just saved before the rows are rebuilt.
            this.ListaBudget = this.provider.CaricaBudget(this.StrutturaFiltro.Id, this.AnnoCorrente);
            this.ElencoReparti = this.PreparaReparti();
        }
        /// <summary>
        /// Edits one department's budget for the selected month and year through a decimal input
        /// box. Cancelling or entering the stored value returns without saving. Otherwise it saves,
        /// reloads the year's budget and rebuilds the rows so the page shows the new figure.
        /// </summary>
        internal void ModificaBudget(int idreparto)
        {
            Budgethotel budget = provider.CaricaBudgetReparto(this.StrutturaFiltro.Id, this.MeseCorrente, this.AnnoCorrente, idreparto);
            InputBox ip = new InputBox("Imposta il valore",TipoTexbox.Decimale,7,2);
            ip.Valore = budget.Valore;
            if (!ip.ShowDialog()) return;
            // Comparing with the stored value avoids a save and reload when nothing changed.
            if (ip.ValoreDecimale == budget.Valore) return;
            budget.Valore = ip.ValoreDecimale;
            this.provider.RegistraBudgetReparto(budget);
            this.ListaBudget = this.provider.CaricaBudget(this.StrutturaFiltro.Id, this.AnnoCorrente);
            this.ElencoReparti = this.PreparaReparti();
        }
        #endregion
    }
}
