/*
 * Builds two printable daily hotel reports and one spreadsheet from the charges, occupancy and
 * cash data of a chosen structure and day. The filter properties (structure, date and the two
 * split switches) and the lookup lists are bindable, and each setter raises PropertyChanged.
 * StampaRiassunto and StampaReparti follow the same path: aggregate charges into
 * ListaAddebitiReparto through the Registra helpers, optionally move package-rate shares out of
 * the stay department, then walk the department tree so that ElencoReparti is filled in print
 * order. FileExcelBratevex fills an embedded workbook template instead. The constructor must run
 * first, because every method reads the lookup lists and the working date it loads.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using LibreriaHotel;
using Libreria;
using RiassuntoGiornaliero.DataAccess;
using RiassuntoGiornaliero.Model;
using System.Collections.ObjectModel;
using System.Windows;
using Main;

namespace RiassuntoGiornaliero.VVModel
{
    /// <summary>
    /// Every bindable property calls OnPropertyChanged with its own name. The report methods
    /// replace whole collections instead of clearing them, so a bound view receives a notification
    /// for each rebuilt list.
    /// </summary>
    public class RiassuntoGiornalieroVVM : INotifyPropertyChanged
    {
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        /// <summary>
        /// The single data source for every query. It is set once by the constructor and read by
        /// each load and report method.
        /// </summary>
        private RiassuntoGiornalieroProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Supplies the working date DataLavoro, which sets the default DataFiltro and the upper
        /// limit for both reports. It also supplies the IdRepartoQuota1 to IdRepartoQuota4
        /// properties, which the package split reads by reflection.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// The Id of the selected structure is passed to every provider query. Id 0 is the extra
        /// "TUTTE" entry that the constructor appends when several structures exist.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                this.OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                this.OnPropertyChanged("ListaStrutture");
            }
        }

        private DateTime datafiltro;
        /// <summary>
        /// The day being reported. Both reports refuse a value later than
        /// DatiGeneraliHotel.DataLavoro. StampaReparti also derives its month and year ranges, and
        /// the matching prior-year ranges, from it.
        /// </summary>
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                this.OnPropertyChanged("DataFiltro");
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
                this.OnPropertyChanged("ServizioFiltro");
            }
        }

        private ObservableCollection<Model.Reparti> listareparti;
        public ObservableCollection<Model.Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        private ObservableCollection<Model.Addebiti> listaaddebiti;
        public ObservableCollection<Model.Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }

        private ObservableCollection<Model.AddebitiReparto> listaaddebitireparto;
        public ObservableCollection<Model.AddebitiReparto> ListaAddebitiReparto
        {
            get { return listaaddebitireparto; }
            set
            {
                listaaddebitireparto = value;
                OnPropertyChanged("ListaAddebitiReparto");
            }
        }

        private ObservableCollection<Model.StampaReparti> elencoreparti;
        public ObservableCollection<Model.StampaReparti> ElencoReparti
        {
            get { return elencoreparti; }
            set
            {
                elencoreparti = value;
                OnPropertyChanged("ElencoReparti");
            }
        }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                this.OnPropertyChanged("ListaCanali");
            }
        }

        private ObservableCollection<Tipiincassi> listaincassi;
        public ObservableCollection<Tipiincassi> ListaIncassi
        {
            get { return listaincassi; }
            set
            {
                listaincassi = value;
                this.OnPropertyChanged("ListaIncassi");
            }
        }

        /// <summary>
        /// Filled as a side effect of provider.CaricaCassa, which receives this collection as an
        /// argument. Its rows are then read back by document type.
        /// </summary>
        private ObservableCollection<StampaCassa> listacassa;
        public ObservableCollection<StampaCassa> ListaCassa
        {
            get { return listacassa; }
            set
            {
                listacassa = value;
                OnPropertyChanged("ListaCassa");
            }
        }

        private Boolean swscorporoquote = true;
        /// <summary>
        /// Defaults to true. When it is on, both reports take package-rate shares away from the
        /// stay department and its parents and add them to the configured quota departments.
        /// </summary>
        public Boolean swScorporoQuote
        {
            get { return swscorporoquote; }
            set
            {
                swscorporoquote = value;
                this.OnPropertyChanged("swScorporoQuote");
            }
        }

        private ObservableCollection<Model.Budgethotel> listabudget;
        public ObservableCollection<Model.Budgethotel> ListaBudget
        {
            get { return listabudget; }
            set
            {
                listabudget = value;
                OnPropertyChanged("ListaBudget");
            }
        }

        private Boolean swscorporoiva;
        /// <summary>
        /// Defaults to false. In StampaRiassunto it changes only the heading text. In StampaReparti
        /// it also divides charge values and package shares by a VAT factor before they are summed.
        /// </summary>
        public Boolean swScorporoIva
        {
            get { return swscorporoiva; }
            set
            {
                swscorporoiva = value;
                this.OnPropertyChanged("swScorporoIva");
            }
        }

        private ObservableCollection<Model.PresenzeReparto> listapresenzereparto;
        /// <summary>
        /// Reset to an empty collection by each StampaRiassunto run and loaded only under licence
        /// code 862. It is always handed to the report, so the dataset exists even when it is
        /// empty.
        /// </summary>
        public ObservableCollection<Model.PresenzeReparto> ListaPresenzeReparto
        {
            get { return listapresenzereparto; }
            set
            {
                listapresenzereparto = value;
                OnPropertyChanged("ListaPresenzeReparto");
            }
        }

        /// <summary>
        /// The order of the steps matters: the hotel data must be loaded before DataFiltro can
        /// default from its working date, and the lookup lists must be loaded before any report
        /// method runs.
        /// </summary>
        public RiassuntoGiornalieroVVM(RiassuntoGiornalieroProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();

            // The default is the day before the working date. For a working date on the 10th, the
            // filter starts on the 9th.
            DataFiltro = DatiGeneraliHotel.DataLavoro.AddDays(-1);

            ListaStrutture = this.provider.CaricaStrutture();

            // The "TUTTE" entry, with Id 0, is appended only when there are two or more
            // structures, and it goes at the end. Index 0 therefore still selects the first loaded
            // structure. An empty list makes the index lookup throw.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });

            StrutturaFiltro = ListaStrutture[0];

            ListaReparti = this.provider.CaricaReparti();
            ListaServizi = this.provider.CaricaServizi();
            ListaCanali = provider.CaricaCanali();

            if (InfoGlobali.ModalitaDebug && DateTime.Now.Date == new DateTime(2022, 11, 17))
                DataFiltro = new DateTime(2022, 9, 18);
        }

        /// <summary>
        /// Notifications are raised only while a handler is attached. With no subscribers the call
        /// does nothing.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// An empty printer name sends the report to the preview dialog, never to direct printing.
        /// </summary>
        public void StampaRiassunto()
        {
            StampaRiassunto("", 0, false);
        }

        /// <summary>
        /// Builds the one-day summary. It aggregates the day's charges by department and channel,
        /// optionally moves package shares, lays out the department tree, computes the occupancy
        /// and revenue parameters, loads cash, log and other datasets, then shows or prints the
        /// detail report.
        /// </summary>
        public void StampaRiassunto(string nomestampante, short numerocopie, Boolean swanteprima)
        {
            // The check runs before the wait cursor is set, so this early return leaves the cursor
            // unchanged.
            if (DataFiltro > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The wait cursor stays for the whole build and print, and it is set back to the arrow
            // only at the end of the method.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;

            // The occupancy figures are used only to build the header parameters further down.
            DatiOccupazione occupazione = provider.CaricaOccupazione(StrutturaFiltro.Id, DataFiltro);

            ListaAddebiti = provider.CaricaAddebiti(StrutturaFiltro.Id, DataFiltro);

            ListaPresenzeReparto = new ObservableCollection<PresenzeReparto>();
            if (InfoGlobali.LicenzaUso == "862")
                    ListaPresenzeReparto = provider.CaricaPresenzeReparto(StrutturaFiltro.Id, DataFiltro);

            // RegistraValore adds into existing rows, so the collection must start empty on each
            // run. Otherwise totals from an earlier print would accumulate.
            ListaAddebitiReparto = new ObservableCollection<AddebitiReparto>();

            // Each charge is added to bridator own department and, walking up IdParent, to every
            // ancestor. Parent rows are therefore cumulative totals, not just their own charges. A
            // null or zero IdParent ends the walk. A cycle in the department tree would loop
            // forever.
            foreach (Addebiti item in ListaAddebiti)
            {
                // RegistraValore runs before RegistraValoreCanale. So for any department, its
                // channel-less row is added to ListaAddebitiReparto ahead of its channel rows, and
                // the later lookups by IdReparto alone rely on FirstOrDefault meeting that row
                // first. Example: a charge of 50 in department C, whose parent is B, whose parent
                // is A with no parent, adds 50 to C, B and A. Only C gets the service detail and
                // the channel row.
                RegistraValore(item.IdReparto, item);
                
                // Charges that carry a channel are also kept in a separate row keyed by department
                // and channel. Channel rows are only recorded for the charge's own department, not
                // for bridator ancestors.
                if (item.CanaleAddebito.HasValue)
                    RegistraValoreCanale(item.IdReparto, item);

                // First throws if a charge names a department that is missing from ListaReparti.
                Model.Reparti reparto = ListaReparti.First(x => x.Id == item.IdReparto);
                while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                {
                    RegistraValore(reparto.IdParent.Value, item);
                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                }
            }

            // The stay department is the first department with TipoProduzione 1. First throws if
            // there is none, even when swScorporoQuote is off.
            int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;

            if (swScorporoQuote)
            {
                // Start and end are both DataFiltro, so each returned row describes one package on
                // the report day.
                ObservableCollection<ScorporoArrangiamenti> listascorporo = provider.ScorporoArrangiamenti(StrutturaFiltro.Id, DataFiltro, DataFiltro);
                foreach (ScorporoArrangiamenti item in listascorporo)
                {
                    // A package that is unknown, or that has no rates, is skipped entirely and
                    // keeps its full value in the stay department.
                    Servizi serv = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
                    if (serv == null || serv.ListaQuote.Count() == 0)
                        continue;

                    // Picks the rate in force on the row's date, meaning the latest DataDecorrenza
                    // not after item.Data. With rates starting on the 1st and the 20th, a row
                    // dated the 15th uses the rate from the 1st. A row dated before every rate is
                    // skipped.
                    Serviziquote quota = serv.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                    if (quota == null)
                        continue;

                    // Slots 1 to 4 hold each quota share times the guest count, and slot 0 holds
                    // their sum. Example: shares 10, 5, 0, 0 for 2 guests give 20, 10, 0, 0, and a
                    // total of 30.
                    decimal[] valorequote = new decimal[5];

                    valorequote[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
                    valorequote[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
                    valorequote[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
                    // Under licence code 862 only the fourth share is multiplied by NumeroOspiti4
                    // instead of NumeroOspiti.
                    if (InfoGlobali.LicenzaUso == "862")
                        valorequote[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti4;
                    else
                        valorequote[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
                    
                    valorequote[0] = valorequote[1] + valorequote[2] + valorequote[3] + valorequote[4];

                    // A zero total changes nothing, so the row is skipped before any lookup.
                    if (valorequote[0] == 0)
                        continue;

                    // SOTTRAGGO IL VALORE AL REPARTO SOGGIORNO
                    AddebitiReparto addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                    // Because of the ordering kept during aggregation, the lookup by IdReparto
                    // alone returns the channel-less row. The full gross total is taken off here,
                    // since this report does not remove VAT from shares.
                    addrep1.Valore -= valorequote[0];

                    Boolean trovato = false;
                    // Every service entry of the stay department that belongs to this package is
                    // reduced by the same total. The package line then shows its value net of the
                    // moved shares.
                    foreach (AddebitiServizio ads in addrep1.ListaServizi)
                    {
                        if (ads.IdServizi == item.IdArrangiamento)
                        {
                            ads.Valore -= valorequote[0];
                            trovato = true;
                        }
                    }
                    // If the package had no charge of bridator own on this day, a negative service
                    // entry of type "A" is added. This lets the package still appear among the
                    // arrangement lines with bridator reduction.
                    if (!trovato)
                    {
                        AddebitiServizio ads = new AddebitiServizio();
                        ads.IdServizi = item.IdArrangiamento;
                        ads.TipoServizio = "A";
                        ads.Valore -= valorequote[0];
                        addrep1.ListaServizi.Add(ads);
                    }

                    // Under licence code 862 the stay department's row for channel 13 is reduced
                    // as well. The lookup includes the channel, so it finds that row and not the
                    // channel-less one.
                    if (InfoGlobali.LicenzaUso == "862")
                    {
                        int? idcanale = 13;
                        addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idsoggiorno && x.IdCanale == idcanale);
                        addrep1.Valore -= valorequote[0];
                    }

                    // SOTTRAGGO AI PARENT DEL REPARTO SOGGIORNO
                    Model.Reparti reparto = ListaReparti.First(x => x.Id == idsoggiorno);
                    // Each ancestor was credited with the charges during aggregation, so it must
                    // lose the same amount. This keeps parent totals equal to the sum of their
                    // children.
                    while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                    {
                        addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
                        addrep1.Valore -= valorequote[0];

                        reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                    }

                    // SOMMO L'EVENTUALE VALORE AI REPARTI DI QUOTA
                    for (int i = 1; i <= 4; i++)
                    {
                        // The quota department Id comes from the hotel property named
                        // IdRepartoQuota followed by the slot number. It is read before the zero
                        // checks, so that property must exist for all four slots.
                        int idreparto = Convert.ToInt16(DatiGeneraliHotel.GetType().GetProperty("IdRepartoQuota" + i.ToString()).GetValue(DatiGeneraliHotel));
                        if (valorequote[i] == 0)
                            continue;

                        if (idreparto == 0)
                            continue;

                        addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto);
                        // A quota department with no charges of its own gets a new row here. The
                        // parent walk below creates missing ancestor rows the same way
                        // RegistraValore does. Example: 30 moved from the stay department into
                        // quota departments receiving 20 and 10 lowers the stay branch by 30 and
                        // raises the quota branches by 20 and 10, so a shared ancestor nets zero.
                        if (addrep1 == null)
                        {
                            addrep1 = new AddebitiReparto();
                            addrep1.IdReparto = idreparto;
                            addrep1.ListaServizi = new ObservableCollection<AddebitiServizio>();
                            ListaAddebitiReparto.Add(addrep1);
                        }
                        addrep1.Valore += valorequote[i];

                        reparto = ListaReparti.First(x => x.Id == idreparto);
                        while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                        {
                            addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
                            if (addrep1 == null)
                            {
                                addrep1 = new AddebitiReparto();
                                addrep1.IdReparto = reparto.IdParent.Value;
                                addrep1.ListaServizi = new ObservableCollection<AddebitiServizio>();
                                ListaAddebitiReparto.Add(addrep1);
                            }
                            addrep1.Valore += valorequote[i];

                            reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                        }
                    }
                }
            }

            // The roots are departments with a null IdParent, sorted by description, excluding
            // TipoProduzione 4, 5 and 6 and any department with Id 0.
            ElencoReparti = new ObservableCollection<StampaReparti>();
            var repartipadri = ListaReparti.Where(x => x.IdParent == null).OrderBy(o => o.Descrizione);
            foreach (Model.Reparti item in repartipadri.Where(x => x.TipoProduzione != 4 &&
                                                                   x.TipoProduzione != 5 &&
                                                                   x.TipoProduzione != 6))
            {
                if (item.Id == 0)
                    continue;

                // Top-level rows leave Livello at its default and put the total in Valore. Nested
                // rows instead write Valore1 to Valore5 according to their level.
                StampaReparti stampa = new StampaReparti();
                stampa.DescrizioneReparto = item.Descrizione;

                // Only the channel-less row carries the department total, so a department without
                // charges prints with no value.
                AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                if (addrep != null)
                    stampa.Valore = addrep.Valore;

                ElencoReparti.Add(stampa);

                // The order of rows added to ElencoReparti is the printed order: the department,
                // then bridator channels, then bridator packages, then bridator child departments.
                PreparaCanali(item.Id, 1);

                // Package rows are built only when the department has at least one service entry
                // of type "A". The addrep null check matters, because PreparaArrangiamenti uses
                // First and would throw when no channel-less row exists.
                if (addrep != null && addrep.ListaServizi.FirstOrDefault(x => x.TipoServizio=="A") != null)
                    PreparaArrangiamenti(item.Id, 1);

                treelenco(item.Id, 1);
            }

            ListaIncassi = provider.CaricaTipiIncassi();
            // A new ListaCassa is handed to the provider together with the payment types.
            // ListaCassa and the returned collection then become two separate report datasets.
            ListaCassa = new ObservableCollection<StampaCassa>();
            ObservableCollection<Tipiincassi> incassi = provider.CaricaCassa(StrutturaFiltro.Id, DataFiltro, ListaCassa, ListaIncassi);

            // The report reads each header value by parameter name, and every value is passed as a
            // string.
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();

            pr.Nome = "Intestazione1";
            pr.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Intestazione2";
            pr.Valore = "Riassunto giornaliero del " + DataFiltro.ToShortDateString();
            if (swScorporoIva)
                pr.Valore += " con scorporo IVA";
            else
                pr.Valore += " senza scorporo IVA";
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "TotaleCamere";
            // The format "####0" prints a whole number with no group separator and no decimals.
            pr.Valore = occupazione.TotaleCamere.ToString("####0");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "CamereChiuse";
            pr.Valore = occupazione.CamereChiuse.ToString("####0");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "CamereDisponibili";
            // Available rooms are total minus closed minus occupied. For 50 rooms, 5 closed and 30
            // occupied, the value is 15.
            int num = occupazione.TotaleCamere - occupazione.CamereChiuse - occupazione.CamereOccupate;
            pr.Valore = num.ToString("####0");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "CamereOccupate";
            pr.Valore = occupazione.CamereOccupate.ToString("####0");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "PercentualeOccupazione";
            // Occupancy is the occupied rooms as a percentage of the rooms not closed. With 30
            // occupied, 50 total and 10 closed, 30 × 100 / 40 gives 75.00. Under licence code 1023
            // the divisor is all 50 rooms, giving 60.00. A zero divisor leaves 0.
            decimal dec = 0;
            int numcam = occupazione.TotaleCamere - occupazione.CamereChiuse;
            if (InfoGlobali.LicenzaUso == "1023") numcam = occupazione.TotaleCamere;
            if (numcam > 0)
                dec = occupazione.CamereOccupate * 100M / numcam;
            pr.Valore = dec.ToString("##0.00");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Presenze";
            pr.Valore = occupazione.Presenze.ToString("####0");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Arrivi";
            pr.Valore = occupazione.Arrivi.ToString("####0");
            ListaParametri.Add(pr);

            // Both figures stay 0 unless the stay department has a row, its combined total is
            // non-zero and at least one room is occupied.
            decimal ricaviospite = 0;
            decimal revpar = 0;
            AddebitiReparto addrep2 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
            if (addrep2 != null)
            {
                decimal totale = addrep2.Valore.ToDecimal();
                // Adds the channel-less totals of departments flagged swRicavoMedioSoggiorno.
                // Filtering on IdCanale keeps channel rows out, because those amounts are already
                // inside the department totals.
                IEnumerable<AddebitiReparto> addiparalleli = ListaAddebitiReparto.Join(ListaReparti,
                                                                                        ar => ar.IdReparto,
                                                                                        rep => rep.Id,
                                                                                        (ar, rep) => new { ar, rep })
                                                                                 .Where(d => d.ar.IdCanale.IsNullOrZero() && d.rep.swRicavoMedioSoggiorno == true)
                                                                                 .Select(d => d.ar);
                foreach (AddebitiReparto item in addiparalleli)
                    totale += item.Valore.ToDecimal();

                if (totale != 0 && occupazione.CamereOccupate != 0)
                {
                    // Average revenue is the total over occupied rooms. A total of 4000 with 40
                    // occupied rooms gives 100.00.
                    ricaviospite = (totale / occupazione.CamereOccupate).Arrotonda(2);

                    // RevPAR divides the same total by the rooms not closed. With 50 rooms and
                    // none closed, 4000 gives 80.00. This divisor does not change under licence
                    // code 1023.
                    revpar = (totale / (occupazione.TotaleCamere - occupazione.CamereChiuse)).Arrotonda(2);
                }
            }

            pr = new ParametriReport();
            pr.Nome = "RicavoMedio";
            pr.Valore = ricaviospite.ToString("####0.00");
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "RevPAR";
            pr.Valore = revpar.ToString("####0.00");
            ListaParametri.Add(pr);

            // The S or N flags tell the report whether to show the log section and another
            // licence-specific section. Each flag depends only on the licence code.
            pr = new ParametriReport();
            pr.Nome = "LogVisibile";
            pr.Valore = "N";
            if (InfoGlobali.LicenzaUso == "756")
                pr.Valore = "S";
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "LogRenrilor";
            pr.Valore = "N";
            if (InfoGlobali.LicenzaUso == "862")
                pr.Valore = "S";
            ListaParametri.Add(pr);

            // The datasets are added in a fixed sequence and handed to the report as one list.
            List<Object> DS = new List<Object>();
            DS.Add(ElencoReparti);
            DS.Add(ListaCassa);
            DS.Add(incassi);

            ObservableCollection<Logoperazioni> log = provider.CaricaLog(DataFiltro);
            DS.Add(log);

            ObservableCollection<Ombrelloni> listaomb = provider.CaricaOmbrelloni(DataFiltro);
            DS.Add(listaomb);

            ObservableCollection<CarteAddebito> listacartead = provider.CaricaCarteAddebito(DataFiltro);
            DS.Add(listacartead);

            DS.Add(ListaPresenzeReparto);

            // When there is no printer name, or a preview is requested, the report opens as a
            // dialog. Otherwise it goes straight to the named printer with the requested number of
            // copies.
            ElsatixRepo fr = new ElsatixRepo("RiassuntoGiornaliero", DS, "RiassuntoGiornalieroDettaglio.rdlc", ListaParametri, true);
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                {
                    fr.ShowDialog();
                }
                else
                {
                    fr.NomeStampante = nomestampante;
                    fr.NumeroCopie = numerocopie;
                    fr.StampaDiretta(false);
                }
            }
            else
            {
                fr.ShowDialog();
            }
            // Restores the normal cursor after the report dialog closes or the print is sent.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }

        /// <summary>
        /// Adds one indented row for each package service of the department. Each row carries its
        /// value in the column for its level.
        /// </summary>
        private void PreparaArrangiamenti(int idreparto, int livello)
        {
            // The indent grows three characters per level. Level 1 gives " - ", and level 2 gives
            // the same text padded to six characters. Under licence code 862 the package rows get
            // three more leading spaces and move one level deeper.
            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            if (InfoGlobali.LicenzaUso == "862")
                indent = "   " + indent;

            // First is used without a fallback, because both callers check first that a
            // channel-less row with an "A" entry exists.
            AddebitiReparto addrep = ListaAddebitiReparto.First(x => x.IdReparto == idreparto && x.IdCanale == null);
            foreach (AddebitiServizio ads in addrep.ListaServizi.Where(x => x.TipoServizio == "A"))
            {
                // A package service that is missing from ListaServizi has no code or description
                // to print, so it is left out.
                Servizi serv = ListaServizi.FirstOrDefault(x => x.Id == ads.IdServizi);
                if (serv == null)
                    continue;

                StampaReparti sr = new StampaReparti();
                sr.IdServizio = ads.IdServizi;
                sr.DescrizioneReparto = indent + serv.Codice + " " + serv.Descrizione;
                sr.Livello = livello;
                if (InfoGlobali.LicenzaUso == "862")
                    sr.Livello += 1;

                // The value goes into the column for bridator level, Valore1 to Valore5. Levels deeper
                // than 5 share the Valore5 column.
                string prop = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
                sr.GetType().GetProperty(prop).SetValue(sr, ads.Valore);

                ElencoReparti.Add(sr);
            }
            // Runs after the package rows for this department have been added. It receives the
            // list being built and the level, so whatever it appends lands right after them.
            provider.CaricaPresenzeArrangiamento(StrutturaFiltro.Id, DataFiltro, ElencoReparti, livello);
        }

        /// <summary>
        /// Prints one row for each sales channel of a department, plus a remainder row when the
        /// channels do not account for the whole department total.
        /// </summary>
        private void PreparaCanali(int idreparto, int livello)
        {
            AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == null);
            // A department without a channel-less row had no charges, so it gets no channel lines
            // at all.
            if (addrep == null)
                return;

            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            decimal totcanali = 0;

            // Channels that are missing from ListaCanali are skipped and are not counted in
            // totcanali, so their amount ends up in the remainder row.
            foreach (AddebitiReparto arc in ListaAddebitiReparto.Where(x => x.IdReparto == idreparto && x.IdCanale != null))
            {
                Canali can = ListaCanali.FirstOrDefault(x => x.Id == arc.IdCanale);
                if (can == null)
                    continue;

                StampaReparti sr = new StampaReparti();
                sr.DescrizioneReparto = indent + can.Descrizione;
                if (InfoGlobali.LicenzaUso == "862")
                {
                    // Under licence code 862 the cover count is appended to the label only when
                    // the provider returns a non-zero value.
                    int? coperti = provider.CaricaCopertiReparto(idreparto, can.Id, DataFiltro);
                    if (coperti.HasValue && coperti != 0)
                        sr.DescrizioneReparto += " (COPERTI " + coperti.ToString() + ")";
                }
                sr.Livello = livello;
                string prop = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
                sr.GetType().GetProperty(prop).SetValue(sr, arc.Valore);

                ElencoReparti.Add(sr);

                totcanali += arc.Valore;
            }

            // Example: a department total of 1000 with channel rows of 600 and 300 gives a
            // remainder row of 100. No remainder row is printed when there are no channel rows, or
            // when the channels match the total exactly.
            if (totcanali != addrep.Valore && totcanali != 0)
            {
                totcanali = addrep.Valore - totcanali;

                StampaReparti sr = new StampaReparti();
                sr.DescrizioneReparto = indent + "NON DEFINITO";
                // Under licence code 723 the remainder row has a different label, and its value
                // does not change.
                if (InfoGlobali.LicenzaUso == "723")
                    sr.DescrizioneReparto = indent + "CLIENTI IN HOUSE";
                sr.Livello = livello;
                string prop = "Valore" + (sr.Livello > 5 ? 5 : sr.Livello).ToString();
                sr.GetType().GetProperty(prop).SetValue(sr, totcanali);

                ElencoReparti.Add(sr);
            }
        }

        /// <summary>
        /// Prints every child of idparent, sorted by description, recursing depth-first. Each child
        /// is followed by bridator channels, bridator packages and then bridator own children.
        /// </summary>
        private void treelenco(int? idparent, int livello)
        {
            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            // Children are sorted by description, and the recursion ends at departments without
            // children.
            var repsec = ListaReparti.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);

            foreach (Model.Reparti item in repsec)
            {
                StampaReparti stampa = new StampaReparti();
                stampa.DescrizioneReparto = indent + item.Descrizione;
                stampa.IdReparto = item.Id;
                // Livello drives both the indent and the value column. A child's channel, package
                // and child rows all use the next level.
                stampa.Livello = livello;

                AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                if (addrep != null)
                {
                    string prop = "Valore" + (stampa.Livello > 5 ? 5 : stampa.Livello).ToString();
                    stampa.GetType().GetProperty(prop).SetValue(stampa, addrep.Valore);
                }
                ElencoReparti.Add(stampa);

                PreparaCanali(item.Id, livello + 1);

                if (addrep != null && addrep.ListaServizi.FirstOrDefault(x => x.TipoServizio=="A") != null)
                    PreparaArrangiamenti(item.Id, livello + 1);

                int liv = livello + 1;
                treelenco(item.Id, liv);
            }
        }

        /// <summary>
        /// Adds one charge to a department's channel-less total. It creates the row if the
        /// department has none yet, and for the charge's own department it also updates the service
        /// entry.
        /// </summary>
        private void RegistraValore(int idreparto, Addebiti item)
        {
            AddebitiReparto ar = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto);
            if (ar == null)
            {
                ar = new AddebitiReparto { IdReparto = idreparto };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                ListaAddebitiReparto.Add(ar);
            }

            // The net value is (price minus discount) times quantity. A charge with price 100,
            // discount 10 and quantity 2 adds 180.
            decimal valore = (item.Valore - item.Sconto) * item.Quantita;
            ar.Valore += valore;

            // Service detail is kept only in the charge's own department, never in bridator ancestors.
            if (idreparto == item.IdReparto)
            {
                AddebitiServizio ads = ar.ListaServizi.FirstOrDefault(x => x.IdServizi == item.IdServizi);
                if (ads == null)
                {
                    // The service type is copied from item.Servizio, so every charge must carry
                    // its service. Entries whose type is "A" are the ones later printed as package
                    // rows.
                    ads = new AddebitiServizio { IdServizi = item.IdServizi, TipoServizio = item.Servizio.htlTipoServizio };
                    ar.ListaServizi.Add(ads);
                }
                ads.Valore += valore;
            }
        }

        /// <summary>
        /// Adds a charge to the row keyed by department and channel. The comparison on the nullable
        /// channel matches only rows with the same channel value. No service detail is kept on
        /// channel rows.
        /// </summary>
        private void RegistraValoreCanale(int idreparto, Addebiti item)
        {
            AddebitiReparto ar = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == item.CanaleAddebito);
            if (ar == null)
            {
                ar = new AddebitiReparto { IdReparto = idreparto, IdCanale = item.CanaleAddebito };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                ListaAddebitiReparto.Add(ar);
            }

            decimal valore = (item.Valore - item.Sconto) * item.Quantita;
            ar.Valore += valore;
        }

        /// <summary>
        /// The parameterless form opens the departments report in the preview dialog.
        /// </summary>
        public void StampaReparti()
        {
            StampaReparti("", 0, false);
        }

        /// <summary>
        /// Builds the period report. It fills guest and room statistics for the current and prior
        /// year, aggregates charges into day, month and year columns for both years, optionally
        /// moves package shares per period, lays out the department tree with budgets, computes
        /// percentage changes and revenue ratios, then shows or prints it.
        /// </summary>
        public void StampaReparti(string nomestampante, short numerocopie, Boolean swanteprima)
        {
            if (DataFiltro > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;

            int anno = DataFiltro.Year;
            // The order of these rows matters, because later code reads them by index: index 4 is
            // Presenze.
            ObservableCollection<StampaRepartiPresenze> elencoreppresenze = new ObservableCollection<StampaRepartiPresenze>();
            elencoreppresenze.Add(new StampaRepartiPresenze() { Descrizione = "Presenze a ieri" });
            elencoreppresenze.Add(new StampaRepartiPresenze() { Descrizione = "Arrivi         " });
            elencoreppresenze.Add(new StampaRepartiPresenze() { Descrizione = "Totale" });
            elencoreppresenze.Add(new StampaRepartiPresenze() { Descrizione = "Partenze" });
            elencoreppresenze.Add(new StampaRepartiPresenze() { Descrizione = "Presenze" });

            // The order of these rows matters too: index 3 is available rooms, 4 occupied rooms, 7
            // room revenue, 8 average revenue, 9 RevPAR and 10 revenue per guest night.
            ObservableCollection<StampaRepartiCamere> elencorepcamere = new ObservableCollection<StampaRepartiCamere>();
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Occupazione a ieri" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Totale camere" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Camere chiuse" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Camere disponibili" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Camere occupate" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "% occupazione" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Day use" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Room revenue" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Ricavo medio" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Revpar" });
            elencorepcamere.Add(new StampaRepartiCamere() { Descrizione = "Ricavo presenza" });

            // The same provider call runs twice: once for the 1st of January up to DataFiltro, and
            // once for the same span a year earlier. The last argument tells the two calls apart.
            // AddYears(-1) turns the 29th of February into the 28th.
            provider.CaricaRepartiOccupazione(StrutturaFiltro.Id, new DateTime(DataFiltro.Year, 1, 1), DataFiltro, ref elencoreppresenze, ref elencorepcamere, false);
            provider.CaricaRepartiOccupazione(StrutturaFiltro.Id, new DateTime(DataFiltro.Year - 1, 1, 1), DataFiltro.AddYears(-1), ref elencoreppresenze, ref elencorepcamere, true);

            // Percentage change is current × 100 / prior, rounded, minus 100. Current 150 against
            // prior 120 gives 25.00. Only a current value gives 100, only a prior value gives
            // -100, and both zero leaves the percentage untouched. The same rule is repeated for
            // every row set below.
            foreach (StampaRepartiPresenze item in elencoreppresenze)
            {
                if (item.ValoreGiorno != 0 || item.ValoreGiornoAP != 0)
                {
                    if (item.ValoreGiorno != 0 && item.ValoreGiornoAP == 0)
                        item.PercentualeGiorno = 100;
                    else if (item.ValoreGiorno == 0 && item.ValoreGiornoAP != 0)
                        item.PercentualeGiorno = -100;
                    else
                        item.PercentualeGiorno = (item.ValoreGiorno * 100 / item.ValoreGiornoAP).Arrotonda(2) - 100;
                }

                if (item.ValoreMese != 0 || item.ValoreMeseAP != 0)
                {
                    if (item.ValoreMese != 0 && item.ValoreMeseAP == 0)
                        item.PercentualeMese = 100;
                    else if (item.ValoreMese == 0 && item.ValoreMeseAP != 0)
                        item.PercentualeMese = -100;
                    else
                        item.PercentualeMese = (item.ValoreMese * 100 / item.ValoreMeseAP).Arrotonda(2) - 100;
                }

                if (item.ValoreAnno != 0 || item.ValoreAnnoAP != 0)
                {
                    if (item.ValoreAnno != 0 && item.ValoreAnnoAP == 0)
                        item.PercentualeAnno = 100;
                    else if (item.ValoreAnno == 0 && item.ValoreAnnoAP != 0)
                        item.PercentualeAnno = -100;
                    else
                        item.PercentualeAnno = (item.ValoreAnno * 100 / item.ValoreAnnoAP).Arrotonda(2) - 100;
                }
            }

            // Rows 7 to 10 are still empty at this point. They are filled from the department
            // totals later, and their percentages are worked out again there.
            foreach (StampaRepartiCamere item in elencorepcamere)
            {
                if (item.ValoreGiorno != 0 || item.ValoreGiornoAP != 0)
                {
                    if (item.ValoreGiorno != 0 && item.ValoreGiornoAP == 0)
                        item.PercentualeGiorno = 100;
                    else if (item.ValoreGiorno == 0 && item.ValoreGiornoAP != 0)
                        item.PercentualeGiorno = -100;
                    else
                        item.PercentualeGiorno = (item.ValoreGiorno * 100 / item.ValoreGiornoAP).Arrotonda(2) - 100;
                }

                if (item.ValoreMese != 0 || item.ValoreMeseAP != 0)
                {
                    if (item.ValoreMese != 0 && item.ValoreMeseAP == 0)
                        item.PercentualeMese = 100;
                    else if (item.ValoreMese == 0 && item.ValoreMeseAP != 0)
                        item.PercentualeMese = -100;
                    else
                        item.PercentualeMese = (item.ValoreMese * 100 / item.ValoreMeseAP).Arrotonda(2) - 100;
                }

                if (item.ValoreAnno != 0 || item.ValoreAnnoAP != 0)
                {
                    if (item.ValoreAnno != 0 && item.ValoreAnnoAP == 0)
                        item.PercentualeAnno = 100;
                    else if (item.ValoreAnno == 0 && item.ValoreAnnoAP != 0)
                        item.PercentualeAnno = -100;
                    else
                        item.PercentualeAnno = (item.ValoreAnno * 100 / item.ValoreAnnoAP).Arrotonda(2) - 100;
                }
            }

            // The month budget comes from the entry for DataFiltro's month, and the year budget is
            // the sum of all entries for the department.
            ListaBudget = provider.CaricaBudget(StrutturaFiltro.Id, DataFiltro.Year);

            // Both ranges start on the 1st of January of their own year. So a later match on the
            // month number alone can only hit that month of the right year.
            ObservableCollection<Addebiti> listaaddebiti = provider.CaricaAddebitiReparti(StrutturaFiltro.Id, new DateTime(DataFiltro.Year, 1, 1), DataFiltro);
            ObservableCollection<Addebiti> listaaddebitiap = provider.CaricaAddebitiReparti(StrutturaFiltro.Id, new DateTime(DataFiltro.Year - 1, 1, 1), DataFiltro.AddYears(-1));

            // Both collections are rebuilt, because the Registra helpers add into existing rows.
            ListaAddebitiReparto = new ObservableCollection<AddebitiReparto>();
            ElencoReparti = new ObservableCollection<StampaReparti>();

            foreach (Addebiti item in listaaddebiti)
            {
                // VAT is removed in place on the loaded charges, using each charge's own rate. At
                // 22, a price of 122 becomes 100.00. Price and discount are divided and rounded
                // separately, before the net value is computed.
                if (swScorporoIva && item.AliquotaIVA != 0)
                {
                    decimal dIVA = 1 + item.AliquotaIVA / 100;
                    item.Valore = (item.Valore / dIVA).Arrotonda(2);
                    item.Sconto = (item.Sconto / dIVA).Arrotonda(2);
                }

                // "AC" sends the amounts to the current-year columns. Any other value sends them
                // to the prior-year columns.
                RegistraValoreReparti(item.IdReparto, item, "AC");
                if (item.CanaleAddebito.HasValue)
                    RegistraValoreCanaleReparti(item.IdReparto, item, "AC");


                Model.Reparti reparto = ListaReparti.First(x => x.Id == item.IdReparto);
                while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                {
                    RegistraValoreReparti(reparto.IdParent.Value, item, "AC");
                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                }
            }

            // The same aggregation runs for the prior year, with "AP" sending the amounts to the
            // prior-year columns.
            foreach (Addebiti item in listaaddebitiap)
            {
                if (swScorporoIva && item.AliquotaIVA != 0)
                {
                    decimal dIVA = 1 + item.AliquotaIVA / 100;
                    item.Valore = (item.Valore / dIVA).Arrotonda(2);
                    item.Sconto = (item.Sconto / dIVA).Arrotonda(2);
                }
                
                RegistraValoreReparti(item.IdReparto, item, "AP");
                if (item.CanaleAddebito.HasValue)
                    RegistraValoreCanaleReparti(item.IdReparto, item, "AP");

                Model.Reparti reparto = ListaReparti.First(x => x.Id == item.IdReparto);
                while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                {
                    RegistraValoreReparti(reparto.IdParent.Value, item, "AP");
                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                }
            }

            if (swScorporoQuote)
            {
                // The clips always end the ranges on DataFiltro, or on the same day a year
                // earlier, because that day falls inside its own month and year. For a filter day
                // on the 15th, the month range runs from the 1st to the 15th, and the year range
                // from the 1st of January to the 15th.
                DateTime dataapgiorno = DataFiltro.AddYears(-1);
                DateTime datainiziomese = new DateTime(DataFiltro.Year, DataFiltro.Month, 1);
                DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);
                if (datafinemese > DataFiltro)
                    datafinemese = DataFiltro;
                DateTime datainizioanno = new DateTime(DataFiltro.Year, 1, 1);
                DateTime datafineanno = new DateTime(DataFiltro.Year, 12, 31);
                if (datafineanno > DataFiltro)
                    datafineanno = DataFiltro;

                DateTime datainiziomeseap = new DateTime(DataFiltro.Year - 1, DataFiltro.Month, 1);
                DateTime datafinemeseap = datainiziomeseap.AddMonths(1).AddDays(-1);
                if (datafinemeseap > dataapgiorno)
                    datafinemeseap = dataapgiorno;
                DateTime datainizioannoap = new DateTime(DataFiltro.Year - 1, 1, 1);
                DateTime datafineannoap = new DateTime(DataFiltro.Year - 1, 12, 31);
                if (datafineannoap > dataapgiorno)
                    datafineannoap = dataapgiorno;

                // Each call adjusts only its own column, so the six calls are independent of one
                // another.
                CalcoloScorporo(StrutturaFiltro.Id, DataFiltro, DataFiltro, "Giorno");
                CalcoloScorporo(StrutturaFiltro.Id, dataapgiorno, dataapgiorno, "GiornoAP");
                CalcoloScorporo(StrutturaFiltro.Id, datainiziomese, datafinemese, "Mese");
                CalcoloScorporo(StrutturaFiltro.Id, datainiziomeseap, datafinemeseap, "MeseAP");
                CalcoloScorporo(StrutturaFiltro.Id, datainizioanno, datafineanno, "Anno");
                CalcoloScorporo(StrutturaFiltro.Id, datainizioannoap, datafineannoap, "AnnoAP");
            }

            // The roots use the same filter as the summary. Here IdReparto is set and Livello
            // stays 0, and the final totals rely on that.
            var repartipadri = ListaReparti.Where(x => x.IdParent == null).OrderBy(o => o.Descrizione);
            foreach (Model.Reparti item in repartipadri.Where(x => x.TipoProduzione != 4 &&
                                                                   x.TipoProduzione != 5 &&
                                                                   x.TipoProduzione != 6))
            {
                if (item.Id == 0)
                    continue;


                StampaReparti stampa = new StampaReparti();
                stampa.DescrizioneReparto = item.Descrizione;
                stampa.IdReparto = item.Id;

                AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                if (addrep != null)
                {
                    stampa.ValoreGiorno = addrep.ValoreGiorno;
                    stampa.ValoreGiornoAP = addrep.ValoreGiornoAP;
                    stampa.ValoreMese = addrep.ValoreMese;
                    stampa.ValoreMeseAP = addrep.ValoreMeseAP;
                    stampa.ValoreAnno = addrep.ValoreAnno;
                    stampa.ValoreAnnoAP = addrep.ValoreAnnoAP;
                }

                // A null ListaBudget leaves both budget values at their defaults.
                if (ListaBudget != null)
                {
                    Model.Budgethotel budg = ListaBudget.FirstOrDefault(x => x.IdReparto == item.Id && x.Mese == DataFiltro.Month);
                    if (budg != null)
                        stampa.BudgetMese = budg.Valore;
                    stampa.BudgetAnno = ListaBudget.Where(x => x.IdReparto == item.Id).Select(y => y.Valore).Sum();
                }

                ElencoReparti.Add(stampa);

                PreparaCanaliReparti(item.Id, 1);

                if (addrep != null && addrep.ListaServizi.FirstOrDefault(x => x.TipoServizio=="A") != null)
                    PreparaArrangiamentiReparti(item.Id, 1);

                treelencoReparti(item.Id, 1);
            }

            // Percentages are computed for every printed row, including the channel and package
            // rows.
            foreach (StampaReparti ri in ElencoReparti)
            {
                if (ri.ValoreGiorno != 0 || ri.ValoreGiornoAP != 0)
                {
                    if (ri.ValoreGiorno != 0 && ri.ValoreGiornoAP == 0)
                        ri.PercentualeGiorno = 100;
                    else if (ri.ValoreGiorno == 0 && ri.ValoreGiornoAP != 0)
                        ri.PercentualeGiorno = -100;
                    else
                        ri.PercentualeGiorno = (ri.ValoreGiorno * 100 / ri.ValoreGiornoAP).Arrotonda(2) - 100;
                }

                if (ri.ValoreMese != 0 || ri.ValoreMeseAP != 0)
                {
                    if (ri.ValoreMese != 0 && ri.ValoreMeseAP == 0)
                        ri.PercentualeMese = 100;
                    else if (ri.ValoreMese == 0 && ri.ValoreMeseAP != 0)
                        ri.PercentualeMese = -100;
                    else
                        ri.PercentualeMese = (ri.ValoreMese * 100 / ri.ValoreMeseAP).Arrotonda(2) - 100;
                }

                if (ri.ValoreAnno != 0 || ri.ValoreAnnoAP != 0)
                {
                    if (ri.ValoreAnno != 0 && ri.ValoreAnnoAP == 0)
                        ri.PercentualeAnno = 100;
                    else if (ri.ValoreAnno == 0 && ri.ValoreAnnoAP != 0)
                        ri.PercentualeAnno = -100;
                    else
                        ri.PercentualeAnno = (ri.ValoreAnno * 100 / ri.ValoreAnnoAP).Arrotonda(2) - 100;
                }
            }

            int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;
            // Channel and package rows never set IdReparto, so only department rows can match. If
            // several match, the one with the highest level is taken.
            StampaReparti rs = ElencoReparti.Where(x => x.IdReparto == idsoggiorno).OrderByDescending(o => o.Livello).FirstOrDefault();

            if (rs != null)
            {
                // The room revenue row takes the stay department's six columns. Rows 8, 9 and 10
                // divide that revenue by occupied rooms, available rooms and guest nights, each
                // only when both values are non-zero. Revenue 6000 with 40 occupied rooms, 60
                // available and 80 guest nights gives 150.00, 100.00 and 75.00.
                elencorepcamere[7].ValoreGiorno = rs.ValoreGiorno;
                elencorepcamere[7].ValoreGiornoAP = rs.ValoreGiornoAP;
                elencorepcamere[7].ValoreMese = rs.ValoreMese;
                elencorepcamere[7].ValoreMeseAP = rs.ValoreMeseAP;
                elencorepcamere[7].ValoreAnno = rs.ValoreAnno;
                elencorepcamere[7].ValoreAnnoAP = rs.ValoreAnnoAP;

                if (elencorepcamere[4].ValoreGiorno != 0 && elencorepcamere[7].ValoreGiorno != 0)
                    elencorepcamere[8].ValoreGiorno = (elencorepcamere[7].ValoreGiorno / elencorepcamere[4].ValoreGiorno).Arrotonda(2);
                if (elencorepcamere[3].ValoreGiorno != 0 && elencorepcamere[7].ValoreGiorno != 0)
                    elencorepcamere[9].ValoreGiorno = (elencorepcamere[7].ValoreGiorno / elencorepcamere[3].ValoreGiorno).Arrotonda(2);
                if (elencoreppresenze[4].ValoreGiorno != 0 && elencorepcamere[7].ValoreGiorno != 0)
                    elencorepcamere[10].ValoreGiorno = (elencorepcamere[7].ValoreGiorno / elencoreppresenze[4].ValoreGiorno).Arrotonda(2);

                if (elencorepcamere[4].ValoreGiornoAP != 0 && elencorepcamere[7].ValoreGiornoAP != 0)
                    elencorepcamere[8].ValoreGiornoAP = (elencorepcamere[7].ValoreGiornoAP / elencorepcamere[4].ValoreGiornoAP).Arrotonda(2);
                if (elencorepcamere[3].ValoreGiornoAP != 0 && elencorepcamere[7].ValoreGiornoAP != 0)
                    elencorepcamere[9].ValoreGiornoAP = (elencorepcamere[7].ValoreGiornoAP / elencorepcamere[3].ValoreGiornoAP).Arrotonda(2);
                if (elencoreppresenze[4].ValoreGiornoAP != 0 && elencorepcamere[7].ValoreGiornoAP != 0)
                    elencorepcamere[10].ValoreGiornoAP = (elencorepcamere[7].ValoreGiornoAP / elencoreppresenze[4].ValoreGiornoAP).Arrotonda(2);

                if (elencorepcamere[4].ValoreMese != 0 && elencorepcamere[7].ValoreMese != 0)
                    elencorepcamere[8].ValoreMese = (elencorepcamere[7].ValoreMese / elencorepcamere[4].ValoreMese).Arrotonda(2);
                if (elencorepcamere[3].ValoreMese != 0 && elencorepcamere[7].ValoreMese != 0)
                    elencorepcamere[9].ValoreMese = (elencorepcamere[7].ValoreMese / elencorepcamere[3].ValoreMese).Arrotonda(2);
                if (elencoreppresenze[4].ValoreMese != 0 && elencorepcamere[7].ValoreMese != 0)
                    elencorepcamere[10].ValoreMese = (elencorepcamere[7].ValoreMese / elencoreppresenze[4].ValoreMese).Arrotonda(2);

                if (elencorepcamere[4].ValoreMeseAP != 0 && elencorepcamere[7].ValoreMeseAP != 0)
                    elencorepcamere[8].ValoreMeseAP = (elencorepcamere[7].ValoreMeseAP / elencorepcamere[4].ValoreMeseAP).Arrotonda(2);
                if (elencorepcamere[3].ValoreMeseAP != 0 && elencorepcamere[7].ValoreMeseAP != 0)
                    elencorepcamere[9].ValoreMeseAP = (elencorepcamere[7].ValoreMeseAP / elencorepcamere[3].ValoreMeseAP).Arrotonda(2);
                if (elencoreppresenze[4].ValoreMeseAP != 0 && elencorepcamere[7].ValoreMeseAP != 0)
                    elencorepcamere[10].ValoreMeseAP = (elencorepcamere[7].ValoreMeseAP / elencoreppresenze[4].ValoreMeseAP).Arrotonda(2);

                if (elencorepcamere[4].ValoreAnno != 0 && elencorepcamere[7].ValoreAnno != 0)
                    elencorepcamere[8].ValoreAnno = (elencorepcamere[7].ValoreAnno / elencorepcamere[4].ValoreAnno).Arrotonda(2);
                if (elencorepcamere[3].ValoreAnno != 0 && elencorepcamere[7].ValoreAnno != 0)
                    elencorepcamere[9].ValoreAnno = (elencorepcamere[7].ValoreAnno / elencorepcamere[3].ValoreAnno).Arrotonda(2);
                if (elencoreppresenze[4].ValoreAnno != 0 && elencorepcamere[7].ValoreAnno != 0)
                    elencorepcamere[10].ValoreAnno = (elencorepcamere[7].ValoreAnno / elencoreppresenze[4].ValoreAnno).Arrotonda(2);

                if (elencorepcamere[4].ValoreAnnoAP != 0 && elencorepcamere[7].ValoreAnnoAP != 0)
                    elencorepcamere[8].ValoreAnnoAP = (elencorepcamere[7].ValoreAnnoAP / elencorepcamere[4].ValoreAnnoAP).Arrotonda(2);
                if (elencorepcamere[3].ValoreAnnoAP != 0 && elencorepcamere[7].ValoreAnnoAP != 0)
                    elencorepcamere[9].ValoreAnnoAP = (elencorepcamere[7].ValoreAnnoAP / elencorepcamere[3].ValoreAnnoAP).Arrotonda(2);
                if (elencoreppresenze[4].ValoreAnnoAP != 0 && elencorepcamere[7].ValoreAnnoAP != 0)
                    elencorepcamere[10].ValoreAnnoAP = (elencorepcamere[7].ValoreAnnoAP / elencoreppresenze[4].ValoreAnnoAP).Arrotonda(2);

                // The percentages of rows 7 to 10 must be computed again, because their values
                // were set after the earlier loop over the room rows.
                for (int i = 7; i <= 10; i++)
                {
                    StampaRepartiCamere rep = elencorepcamere[i];

                    if (rep.ValoreGiorno != 0 || rep.ValoreGiornoAP != 0)
                    {
                        if (rep.ValoreGiorno != 0 && rep.ValoreGiornoAP == 0)
                            rep.PercentualeGiorno = 100;
                        else if (rep.ValoreGiorno == 0 && rep.ValoreGiornoAP != 0)
                            rep.PercentualeGiorno = -100;
                        else
                            rep.PercentualeGiorno = (rep.ValoreGiorno * 100 / rep.ValoreGiornoAP).Arrotonda(2) - 100;
                    }

                    if (rep.ValoreMese != 0 || rep.ValoreMeseAP != 0)
                    {
                        if (rep.ValoreMese != 0 && rep.ValoreMeseAP == 0)
                            rep.PercentualeMese = 100;
                        else if (rep.ValoreMese == 0 && rep.ValoreMeseAP != 0)
                            rep.PercentualeMese = -100;
                        else
                            rep.PercentualeMese = (rep.ValoreMese * 100 / rep.ValoreMeseAP).Arrotonda(2) - 100;
                    }

                    if (rep.ValoreAnno != 0 || rep.ValoreAnnoAP != 0)
                    {
                        if (rep.ValoreAnno != 0 && rep.ValoreAnnoAP == 0)
                            rep.PercentualeAnno = 100;
                        else if (rep.ValoreAnno == 0 && rep.ValoreAnnoAP != 0)
                            rep.PercentualeAnno = -100;
                        else
                            rep.PercentualeAnno = (rep.ValoreAnno * 100 / rep.ValoreAnnoAP).Arrotonda(2) - 100;
                    }
                }
            }

            // The totals add only rows at level 0. Top-level rows are the only ones built without
            // setting Livello, so they rely on bridator default of 0.
            decimal totgiorno = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreGiorno);
            decimal totgiornoap = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreGiornoAP);
            decimal totmese = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreMese);
            decimal totmeseap = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreMeseAP);
            decimal totanno = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreAnno);
            decimal totannoap = ElencoReparti.Where(x => x.Livello == 0).Sum(s => s.ValoreAnnoAP);

            // The overall changes use the same rule as the rows. They are passed with plain
            // ToString, with no format string.
            decimal percgiorno = 0;
            decimal percmese = 0;
            decimal percanno = 0;

            if (totgiorno != 0 || totgiornoap != 0)
            {
                if (totgiorno != 0 && totgiornoap == 0)
                    percgiorno = 100;
                else if (totgiorno == 0 && totgiornoap != 0)
                    percgiorno = -100;
                else
                    percgiorno = (totgiorno * 100 / totgiornoap).Arrotonda(2) - 100;
            }
            if (totmese != 0 || totmeseap != 0)
            {
                if (totmese != 0 && totmeseap == 0)
                    percmese = 100;
                else if (totmese == 0 && totmeseap != 0)
                    percmese = -100;
                else
                    percmese = (totmese * 100 / totmeseap).Arrotonda(2) - 100;
            }
            if (totanno != 0 || totannoap != 0)
            {
                if (totanno != 0 && totannoap == 0)
                    percanno = 100;
                else if (totanno == 0 && totannoap != 0)
                    percanno = -100;
                else
                    percanno = (totanno * 100 / totannoap).Arrotonda(2) - 100;
            }

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();

            pr.Nome = "Intestazione1";
            pr.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "Intestazione2";
            pr.Valore = "Riassunto giornaliero del " + DataFiltro.ToShortDateString();
            if (swScorporoIva)
                pr.Valore += " con scorporo IVA";
            else
                pr.Valore += " senza scorporo IVA";
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "PercentualeGiorno";
            pr.Valore = percgiorno.ToString();
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "PercentualeMese";
            pr.Valore = percmese.ToString();
            ListaParametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "PercentualeAnno";
            pr.Valore = percanno.ToString();
            ListaParametri.Add(pr);

            // The three datasets are added in a fixed sequence: guest statistics, room statistics,
            // then the department rows.
            ObservableCollection<Object> DS = new ObservableCollection<Object>();

            DS.Add(elencoreppresenze);
            DS.Add(elencorepcamere);
            DS.Add(ElencoReparti);

            ElsatixRepo fr = new ElsatixRepo("RiassuntoGiornaliero", DS, "RiassuntoGiornalieroReparti.rdlc", ListaParametri, true);
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                {
                    fr.ShowDialog();
                }
                else
                {
                    fr.NomeStampante = nomestampante;
                    fr.NumeroCopie = numerocopie;
                    fr.StampaDiretta(false);
                }
            }
            else
            {
                fr.ShowDialog();
            }
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }

        /// <summary>
        /// Adds one charge to a department's period columns. For "AC", a charge dated DataFiltro
        /// adds to the day, month and year columns; one from earlier in the same month adds to
        /// month and year; an older one adds to year only. For "AP" the same rules apply against
        /// the same day a year earlier. DataAddebito must have a value.
        /// </summary>
        private void RegistraValoreReparti(int idreparto, Addebiti item, string tipo)
        {
            AddebitiReparto ar = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto);
            if (ar == null)
            {
                ar = new AddebitiReparto { IdReparto = idreparto };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                ListaAddebitiReparto.Add(ar);
            }

            decimal valore = (item.Valore - item.Sconto) * item.Quantita;

            if (tipo == "AC")
            {
                if (item.DataAddebito == DataFiltro)
                    ar.ValoreGiorno += valore;
                if (item.DataAddebito.Value.Month == DataFiltro.Month)
                    ar.ValoreMese += valore;
                ar.ValoreAnno += valore;
            }
            else
            {
                if (item.DataAddebito == DataFiltro.AddYears(-1))
                    ar.ValoreGiornoAP += valore;
                if (item.DataAddebito.Value.Month == DataFiltro.Month)
                    ar.ValoreMeseAP += valore;
                ar.ValoreAnnoAP += valore;
            }

            // Service detail goes only to the charge's own department, using the same period
            // buckets.
            if (idreparto == item.IdReparto)
            {
                AddebitiServizio ads = ar.ListaServizi.FirstOrDefault(x => x.IdServizi == item.IdServizi);
                if (ads == null)
                {
                    ads = new AddebitiServizio { IdServizi = item.IdServizi, TipoServizio = item.Servizio.htlTipoServizio };
                    ar.ListaServizi.Add(ads);
                }

                if (tipo == "AC")
                {
                    if (item.DataAddebito == DataFiltro)
                        ads.ValoreGiorno += valore;
                    if (item.DataAddebito.Value.Month == DataFiltro.Month)
                        ads.ValoreMese += valore;
                    ads.ValoreAnno += valore;
                }
                else
                {
                    if (item.DataAddebito == DataFiltro.AddYears(-1))
                        ads.ValoreGiornoAP += valore;
                    if (item.DataAddebito.Value.Month == DataFiltro.Month)
                        ads.ValoreMeseAP += valore;
                    ads.ValoreAnnoAP += valore;
                }
            }
        }

        /// <summary>
        /// Same period bucketing as RegistraValoreReparti, but on the row keyed by department and
        /// channel, and without service detail.
        /// </summary>
        private void RegistraValoreCanaleReparti(int idreparto, Addebiti item, string tipo)
        {
            AddebitiReparto ar = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == item.CanaleAddebito);
            if (ar == null)
            {
                ar = new AddebitiReparto { IdReparto = idreparto, IdCanale = item.CanaleAddebito };
                ar.ListaServizi = new ObservableCollection<AddebitiServizio>();
                ListaAddebitiReparto.Add(ar);
            }

            decimal valore = (item.Valore - item.Sconto) * item.Quantita;

            if (tipo == "AC")
            {
                if (item.DataAddebito == DataFiltro)
                    ar.ValoreGiorno += valore;
                if (item.DataAddebito.Value.Month == DataFiltro.Month)
                    ar.ValoreMese += valore;
                ar.ValoreAnno += valore;
            }
            else
            {
                if (item.DataAddebito == DataFiltro.AddYears(-1))
                    ar.ValoreGiornoAP += valore;
                if (item.DataAddebito.Value.Month == DataFiltro.Month)
                    ar.ValoreMeseAP += valore;
                ar.ValoreAnnoAP += valore;
            }
        }

        /// <summary>
        /// Moves package-rate shares out of the stay department and into the quota departments, for
        /// one period column only. tipovalore selects which column is adjusted: "Giorno" adjusts
        /// ValoreGiorno, "MeseAP" adjusts ValoreMeseAP, and so on. The column is read and written
        /// through reflection, so tipovalore must match an existing property suffix exactly.
        /// StampaReparti calls it once for each of bridator six periods.
        /// </summary>
        private void CalcoloScorporo(int idstruttura, DateTime datainizio, DateTime datafine, string tipovalore)
        {
            decimal rettifica = 0;
            string prop = "Valore" + tipovalore;

            // The stay department is found the same way as in the summary, and First throws if
            // there is none.
            int idsoggiorno = ListaReparti.First(x => x.TipoProduzione == 1).Id;

            // Each row in the range is split separately with the rate in force on its own date. So
            // a month column loses each day's shares one by one.
            ObservableCollection<ScorporoArrangiamenti> listascorporo = provider.ScorporoArrangiamenti(idstruttura, datainizio, datafine);
            foreach (ScorporoArrangiamenti item in listascorporo)
            {
                Servizi serv = ListaServizi.FirstOrDefault(x => x.Id == item.IdArrangiamento);
                if (serv == null || serv.ListaQuote.Count() == 0)
                    continue;

                Serviziquote quota = serv.ListaQuote.Where(x => x.DataDecorrenza <= item.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                if (quota == null)
                    continue;

                decimal[] valorequote = new decimal[5];

                valorequote[1] = quota.QuotaReparto01.ToDecimal() * item.NumeroOspiti;
                valorequote[2] = quota.QuotaReparto02.ToDecimal() * item.NumeroOspiti;
                valorequote[3] = quota.QuotaReparto03.ToDecimal() * item.NumeroOspiti;
                // All four shares use NumeroOspiti here. The licence 862 rule for the fourth share
                // applies only in the summary.
                valorequote[4] = quota.QuotaReparto04.ToDecimal() * item.NumeroOspiti;
                valorequote[0] = valorequote[1] + valorequote[2] + valorequote[3] + valorequote[4];

                // val1 is the gross share total, made net of VAT when needed. It is subtracted
                // from the stay department and bridator parents. A zero result skips the whole package
                // row, including the additions to the quota departments.
                decimal val1 = valorequote[0];
                if (swScorporoIva)
                {
                    // Shares are always divided by the fixed 1.10, not by each charge's own rate.
                    // A share of 33 becomes 30.00.
                    decimal dIVA = 1.10M;
                    val1 = (valorequote[0] / dIVA).Arrotonda(2);
                }

                if (val1 == 0)
                    continue;

                // SOTTRAGGO IL VALORE AL REPARTO SOGGIORNO
                AddebitiReparto addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                // Each adjustment reads, changes and writes the property named "Valore" plus
                // tipovalore through reflection. The lookup by IdReparto alone returns the
                // channel-less row, which is always added ahead of channel rows.
                rettifica = Convert.ToDecimal(addrep1.GetType().GetProperty(prop).GetValue(addrep1));
                rettifica -= val1;
                addrep1.GetType().GetProperty(prop).SetValue(addrep1, rettifica);

                // Only existing service entries of the package are reduced. Unlike the summary, no
                // negative entry is created when the package had no charge.
                foreach (AddebitiServizio ads in addrep1.ListaServizi)
                {
                    if (ads.IdServizi == item.IdArrangiamento)
                    {
                        rettifica = Convert.ToDecimal(ads.GetType().GetProperty(prop).GetValue(ads));
                        rettifica -= val1;
                        ads.GetType().GetProperty(prop).SetValue(ads, rettifica);
                    }
                }

                // SOTTRAGGO AI PARENT DEL REPARTO SOGGIORNO
                Model.Reparti reparto = ListaReparti.First(x => x.Id == idsoggiorno);
                // The parents of the stay department lose the same net amount, so their cumulative
                // totals stay consistent with their children.
                while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                {
                    addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);

                    rettifica = Convert.ToDecimal(addrep1.GetType().GetProperty(prop).GetValue(addrep1));
                    rettifica -= val1;
                    addrep1.GetType().GetProperty(prop).SetValue(addrep1, rettifica);

                    reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                }

                // SOMMO L'EVENTUALE VALORE AI REPARTI DI QUOTA
                for (int i = 1; i <= 4; i++)
                {
                    // The quota department Id is read by property name for each slot, before the
                    // zero checks.
                    int idreparto = Convert.ToInt16(DatiGeneraliHotel.GetType().GetProperty("IdRepartoQuota" + i.ToString()).GetValue(DatiGeneraliHotel));
                    if (valorequote[i] == 0)
                        continue;

                    if (idreparto == 0)
                        continue;

                    // Each quota department receives bridator own share, made net of VAT the same way
                    // as val1. The sum of the net shares can differ from val1 by rounding cents,
                    // because each value is rounded separately.
                    decimal val2 = valorequote[i];
                    if (swScorporoIva)
                    {
                        decimal dIVA = 1.10M;
                        val2 = (valorequote[i] / dIVA).Arrotonda(2);
                    }

                    addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto);
                    // Missing rows for the quota department and its ancestors are created on
                    // demand, with an empty service list, as in the summary.
                    if (addrep1 == null)
                    {
                        addrep1 = new AddebitiReparto();
                        addrep1.IdReparto = idreparto;
                        addrep1.ListaServizi = new ObservableCollection<AddebitiServizio>();
                        ListaAddebitiReparto.Add(addrep1);
                    }

                    rettifica = Convert.ToDecimal(addrep1.GetType().GetProperty(prop).GetValue(addrep1));
                    rettifica += val2;
                    addrep1.GetType().GetProperty(prop).SetValue(addrep1, rettifica);

                    reparto = ListaReparti.First(x => x.Id == idreparto);
                    while (!FunzioniNumeriche.IsNullOrZero(reparto.IdParent))
                    {
                        addrep1 = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == reparto.IdParent);
                        if (addrep1 == null)
                        {
                            addrep1 = new AddebitiReparto();
                            addrep1.IdReparto = reparto.IdParent.Value;
                            addrep1.ListaServizi = new ObservableCollection<AddebitiServizio>();
                            ListaAddebitiReparto.Add(addrep1);
                        }

                        rettifica = Convert.ToDecimal(addrep1.GetType().GetProperty(prop).GetValue(addrep1));
                        rettifica += val2;
                        addrep1.GetType().GetProperty(prop).SetValue(addrep1, rettifica);

                        reparto = ListaReparti.First(x => x.Id == reparto.IdParent);
                    }
                }
            }
        }

        /// <summary>
        /// Same layout as PreparaArrangiamenti, including the licence 862 indent and level shift.
        /// The difference is that each package row copies the six period columns of its service
        /// entry.
        /// </summary>
        private void PreparaArrangiamentiReparti(int idreparto, int livello)
        {
            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            if (InfoGlobali.LicenzaUso == "862")
                indent = "   " + indent;

            // First is safe from the callers' side, because they call only after finding a
            // channel-less row with an "A" entry.
            AddebitiReparto addrep = ListaAddebitiReparto.First(x => x.IdReparto == idreparto && x.IdCanale == null);
            foreach (AddebitiServizio ads in addrep.ListaServizi.Where(x => x.TipoServizio == "A"))
            {
                Servizi serv = ListaServizi.FirstOrDefault(x => x.Id == ads.IdServizi);
                if (serv == null)
                    continue;

                StampaReparti sr = new StampaReparti();
                sr.IdServizio = ads.IdServizi;
                sr.DescrizioneReparto = indent + serv.Codice + " " + serv.Descrizione;
                sr.Livello = livello;
                if (InfoGlobali.LicenzaUso == "862")
                    sr.Livello += 1;

                sr.ValoreGiorno = ads.ValoreGiorno;
                sr.ValoreGiornoAP = ads.ValoreGiornoAP;
                sr.ValoreMese = ads.ValoreMese;
                sr.ValoreMeseAP = ads.ValoreMeseAP;
                sr.ValoreAnno = ads.ValoreAnno;
                sr.ValoreAnnoAP = ads.ValoreAnnoAP;

                ElencoReparti.Add(sr);
            }
            provider.CaricaPresenzeArrangiamento(StrutturaFiltro.Id, DataFiltro, ElencoReparti, livello);
        }

        /// <summary>
        /// Adds one row for each known channel with its six period columns. Unlike PreparaCanali,
        /// no remainder row is produced.
        /// </summary>
        private void PreparaCanaliReparti(int idreparto, int livello)
        {
            AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == idreparto && x.IdCanale == null);
            if (addrep == null)
                return;

            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            decimal totcanali = 0;

            foreach (AddebitiReparto arc in ListaAddebitiReparto.Where(x => x.IdReparto == idreparto && x.IdCanale != null))
            {
                Canali can = ListaCanali.FirstOrDefault(x => x.Id == arc.IdCanale);
                if (can == null)
                    continue;

                StampaReparti sr = new StampaReparti();
                sr.DescrizioneReparto = indent + can.Descrizione;
                sr.Livello = livello;
                sr.ValoreGiorno = arc.ValoreGiorno;
                sr.ValoreGiornoAP = arc.ValoreGiornoAP;
                sr.ValoreMese = arc.ValoreMese;
                sr.ValoreMeseAP = arc.ValoreMeseAP;
                sr.ValoreAnno = arc.ValoreAnno;
                sr.ValoreAnnoAP = arc.ValoreAnnoAP;

                ElencoReparti.Add(sr);

                totcanali += arc.Valore;
            }
        }

        /// <summary>
        /// Walks the tree the same way as treelenco, adding period columns and the month and year
        /// budgets to each department row.
        /// </summary>
        private void treelencoReparti(int? idparent, int livello)
        {
            string indent = " - ".PadLeft(3 + (livello - 1) * 3);
            var repsec = ListaReparti.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);

            foreach (Model.Reparti item in repsec)
            {
                StampaReparti stampa = new StampaReparti();
                stampa.DescrizioneReparto = indent + item.Descrizione;
                stampa.IdReparto = item.Id;
                stampa.Livello = livello;

                AddebitiReparto addrep = ListaAddebitiReparto.FirstOrDefault(x => x.IdReparto == item.Id && x.IdCanale == null);
                if (addrep != null)
                {
                    stampa.ValoreGiorno = addrep.ValoreGiorno;
                    stampa.ValoreGiornoAP = addrep.ValoreGiornoAP;
                    stampa.ValoreMese = addrep.ValoreMese;
                    stampa.ValoreMeseAP = addrep.ValoreMeseAP;
                    stampa.ValoreAnno = addrep.ValoreAnno;
                    stampa.ValoreAnnoAP = addrep.ValoreAnnoAP;
                }

                // Budgets are attached per department, so child rows show their own budget, not a
                // share of the parent's.
                if (ListaBudget != null)
                {
                    Model.Budgethotel budg = ListaBudget.FirstOrDefault(x => x.IdReparto == item.Id && x.Mese == DataFiltro.Month);
                    if (budg != null)
                        stampa.BudgetMese = budg.Valore;
                    stampa.BudgetAnno = ListaBudget.Where(x => x.IdReparto == item.Id).Select(y => y.Valore).Sum();
                }

                ElencoReparti.Add(stampa);

                PreparaCanaliReparti(item.Id, livello + 1);

                if (addrep != null && addrep.ListaServizi.FirstOrDefault(x => x.TipoServizio=="A") != null)
                    PreparaArrangiamentiReparti(item.Id, livello + 1);

                int liv = livello + 1;
                treelencoReparti(item.Id, liv);
            }
        }

        /// <summary>
        /// Copies the embedded workbook template into a shared export folder. It then writes the
        /// production data and cash figures for DataFiltro into fixed cells, lets the user save a
        /// copy, and deletes the working file.
        /// </summary>
        internal void FileExcelBratevex()
        {
            Assembly asm = this.GetType().Assembly;
            System.IO.Stream stream = asm.GetManifestResourceStream("RiassuntoGiornaliero.LIVELLIRICAVO.xlsx");
            string cartella = string.Empty;
            
            // The folder path is built from the server and share names in InfoGlobali, and the
            // folder is created if it does not exist.
            cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\RapportiGiornalieri\";
            if (!System.IO.Directory.Exists(cartella))
                System.IO.Directory.CreateDirectory(cartella);
            
            // The file name includes DataFiltro in dd-MM-yyyy form, so each day gets its own
            // working file.
            string nomefile = "LIVELLI RICAVO & IVA DEL " + DataFiltro.ToString("dd-MM-yyyy");
            string percfile = cartella + nomefile + ".xlsx";

            byte[] b = new byte[stream.Length];
            stream.Read(b, 0, b.Length);

            // FileMode.Create overwrites an existing working file for the same day.
            var fs = new System.IO.FileStream(percfile, System.IO.FileMode.Create);
            fs.Write(b, 0, b.Length);
            fs.Flush(); fs.Close();

            FunzioniExcel excel = new FunzioniExcel(percfile);
            // The workbook is opened on its first sheet, and the production heading is written to
            // A3 before the provider fills the data cells.
            excel.CambiaFoglio(1);
            excel.ScriviCella("A3", "PRODUZIONE DEL " + DataFiltro.ToShortDateString());
            provider.CaricaDatiBratevex(excel, DataFiltro, StrutturaFiltro.Id);

            // Cash data is loaded the same way as in the summary, into a fresh ListaCassa that is
            // then read by document type.
            ListaIncassi = provider.CaricaTipiIncassi();
            ListaCassa = new ObservableCollection<StampaCassa>();
            ObservableCollection<Tipiincassi> incassi = provider.CaricaCassa(StrutturaFiltro.Id, DataFiltro, ListaCassa, ListaIncassi);

            StampaCassa cassa = ListaCassa.FirstOrDefault(x => x.TipoDocumento == "RF");
            // Decimal ToString follows the current culture. Replacing the comma makes a value such
            // as 12,50 read as 12.50 in the cell.
            if (cassa != null)
                excel.ScriviCella("M57", cassa.Entrate.ToString().Replace(",", "."));
            cassa = ListaCassa.FirstOrDefault(x => x.TipoDocumento == "FT");
            if (cassa != null)
                excel.ScriviCella("M58", cassa.Entrate.ToString().Replace(",", "."));
            cassa = ListaCassa.FirstOrDefault(x => x.TipoDocumento == "CP");
            if (cassa != null)
                excel.ScriviCella("M61", cassa.Entrate.ToString().Replace(",", "."));

            // Sum over nullable decimals skips nulls and returns 0, never null, so M69 is written
            // even when no row has deposits.
            decimal? dicuicaparre = ListaCassa.Select(x => x.DiCuiCaparre).Sum();
            if (dicuicaparre.HasValue)
                excel.ScriviCella("M69", dicuicaparre.ToString().Replace(",", "."));

            decimal contanti = 0;
            decimal pos = 0;
            decimal assegni = 0;

            // Payment types are grouped into cash, cheques and POS, where POS is the sum of four
            // type Ids. Each cell is written only when its total is non-zero.
            foreach (Tipiincassi itm in incassi)
            {
                // CONTANTE
                if (itm.Id == 11)
                    contanti += itm.Valore.ToDecimal();

                // ASSEGNI
                if (itm.Id == 5)
                    assegni += itm.Valore.ToDecimal();

                // POS VISA
                if (itm.Id == 6)
                    pos += itm.Valore.ToDecimal();

                // POS MASTERCARD
                if (itm.Id == 7)
                    pos += itm.Valore.ToDecimal();

                // POS AMERICAN
                if (itm.Id == 9)
                    pos += itm.Valore.ToDecimal();

                // POS PAYPAL
                if (itm.Id == 10)
                    pos += itm.Valore.ToDecimal();
            }

            if (contanti != 0)
                excel.ScriviCella("M66", contanti.ToString().Replace(",", "."));

            if (pos != 0)
                excel.ScriviCella("M67", pos.ToString().Replace(",", "."));

            if (assegni != 0)
                excel.ScriviCella("M68", assegni.ToString().Replace(",", "."));

            // The workbook is saved only when SalvaFile returns a path. The working copy is closed
            // and deleted in either case.
            string perc = Varie.SalvaFile(cartella, nomefile, "xlsx");
            if (perc != null)
                excel.SaveAs(perc);

            excel.Close();

            System.IO.FileInfo f = new System.IO.FileInfo(percfile);
            f.Delete();
        }
    }
}
