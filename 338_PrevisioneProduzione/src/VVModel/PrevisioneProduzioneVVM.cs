/*
 * Drives a report screen that forecasts hotel production, with data bound to WPF controls through
 * change notification. The constructor fills the filter lists from the provider, picks the first
 * entry of each, and sets the period to the whole month after the working date. Stampa,
 * AnalisiFatturato and EarlyBooking pass the current filters to a provider query and show the
 * returned rows in a modal report with two header lines. Analisi instead groups the rows by
 * channel and subject, sums them, and works out each group's share of the grand total and of its
 * channel before showing its report. AddebitoConverter turns a one-letter charge code into a
 * display label.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using LibreriaHotel;
using LibreriaHotel.Model;
using Libreria;
using PrevisioneProduzione.DataAccess;
using PrevisioneProduzione.Model;
using Libreria.GestioneTabelle;
using Main;
using System.Windows.Input;
using System.ComponentModel;
using System.Windows.Data;
using Canali = Prenotazioni.Model.Canali;
using Clifor = Prenotazioni.Model.Clifor;
using Strutturericettive = PrevisioneProduzione.Model.Strutturericettive;

namespace PrevisioneProduzione.VVModel
{
    public class PrevisioneProduzioneVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Filled in the constructor; its DataLavoro sets the default period and is the lower bound
        /// that Analisi checks for presence dates.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Supplies every lookup list and every report dataset; it is set once in the constructor
        /// and never replaced.
        /// </summary>
        private PrevisioneProduzioneProvider provider;

        /// <summary>
        /// The order matters: the dates depend on DatiGeneraliHotel, and each filter default is
        /// read from a list that has to be loaded first.
        /// </summary>
        public PrevisioneProduzioneVVM(PrevisioneProduzioneProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // Takes the first day of the working date's month and moves one month on, so a working
            // day on the 15th gives the 1st of the next month; in December AddMonths also moves to
            // January of the next year.
            DataInizio = new DateTime(DatiGeneraliHotel.DataLavoro.Year, DatiGeneraliHotel.DataLavoro.Month, 1).AddMonths(1);
            // Stepping one month forward and one day back lands on the last day of the month,
            // whatever bridator length.
            DataFine = DataInizio.AddMonths(1).AddDays(-1);
            ListaStrutture = this.provider.CaricaStrutture();
            // The TUTTE entry with Id 0 goes at the end of the list, so index 0 below is still the
            // first real structure; with a single structure no TUTTE entry is added.
            if (ListaStrutture.Count() > 1) ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
            // The provider must return at least one structure, otherwise indexing [0] throws.
            StrutturaFiltro = ListaStrutture[0];
            ListaClifor = this.provider.CaricaClifor();
            // The same Canali type and provider call load two lists: code "C" gives the channels
            // and code "M" gives the markets.
            ListaCanali = this.provider.CaricaCanali("C");
            ListaMercati = this.provider.CaricaCanali("M");
            // Options are excluded and LA is left out by default; the group and tax-removal
            // switches keep their default of false.
            swEscludiOpzioni = true;
            swIncludiLA = false;
            // The four date-type codes decide which reservation date the period applies to; "P" is
            // the default, and Analisi and Stampa both branch on these codes.
            ListaTipiDate = new ObservableCollection<Tabelle>();
            ListaTipiDate.Add(new Tabelle() { Codice = "P", Descrizione = "PRESENZA NEL PERIODO" });
            ListaTipiDate.Add(new Tabelle() { Codice = "A", Descrizione = "ARRIVO NEL PERIODO" });
            ListaTipiDate.Add(new Tabelle() { Codice = "I", Descrizione = "INSERIMENTO IN ARCHIVIO" });
            ListaTipiDate.Add(new Tabelle() { Codice = "U", Descrizione = "PARTENZA NEL PERIODO" });
            TipoDateFiltro = ListaTipiDate[0];
            ListaContratti = this.provider.CaricaContratti();
            // Like the structure list, the contract list needs at least one entry for this index
            // to work.
            ContrattoFiltro = ListaContratti[0];
        }


        #region Proprietà
        public event PropertyChangedEventHandler PropertyChanged;

        private Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro { get { return strutturafiltro; } set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); } }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture { get { return listastrutture; } set { listastrutture = value; OnPropertyChanged("ListaStrutture"); } }

        private DateTime datainizio;
        public DateTime DataInizio { get { return datainizio; } set { datainizio = value; OnPropertyChanged("DataInizio"); } }

        private DateTime datafine;
        public DateTime DataFine { get { return datafine; } set { datafine = value; OnPropertyChanged("DataFine"); } }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali { get { return listacanali; } set { listacanali = value; OnPropertyChanged("ListaCanali"); } }

        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati { get { return listamercati; } set { listamercati = value; OnPropertyChanged("ListaMercati"); } }

        private ObservableCollection<StampaDettaglio> listacassa;
        public ObservableCollection<StampaDettaglio> ListaCassa { get { return listacassa; } set { listacassa = value; OnPropertyChanged("ListaCassa"); } }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor { get { return listaclifor; } set { listaclifor = value; OnPropertyChanged("ListaClifor"); } }

        private Clifor cliforfiltro;
        /// <summary>
        /// Can stay null for every report except AnalisiFatturato, which stops with a message until
        /// a subject is chosen.
        /// </summary>
        public Clifor CliforFiltro { get { return cliforfiltro; } set { cliforfiltro = value; OnPropertyChanged("CliforFiltro"); } }

        private Clifor intermediariofiltro;
        public Clifor IntermediarioFiltro { get { return intermediariofiltro; } set { intermediariofiltro = value; OnPropertyChanged("IntermediarioFiltro"); } }

        private Canali canalefiltro;
        public Canali CanaleFiltro { get { return canalefiltro; } set { canalefiltro = value; OnPropertyChanged("CanaleFiltro"); } }

        private Canali mercatofiltro;
        public Canali MercatoFiltro { get { return mercatofiltro; } set { mercatofiltro = value; OnPropertyChanged("MercatoFiltro"); } }

        private bool swescludiopzioni;
        public bool swEscludiOpzioni { get { return swescludiopzioni; } set { swescludiopzioni = value; OnPropertyChanged("swEscludiOpzioni"); } }

        private bool swincludila;
        public bool swIncludiLA { get { return swincludila; } set { swincludila = value; OnPropertyChanged("swIncludiLA"); } }


        private bool swescludigruppi;
        public bool swEscludiGruppi { get { return swescludigruppi; } set { swescludigruppi = value; OnPropertyChanged("swEscludiGruppi"); } }


        private bool swsologruppi;
        public bool swSoloGruppi { get { return swsologruppi; } set { swsologruppi = value; OnPropertyChanged("swSoloGruppi"); } }

        private bool swscorporoiva;
        public bool swScorporoIVA { get { return swscorporoiva; } set { swscorporoiva = value; OnPropertyChanged("swScorporoIVA"); } }

        private bool swscorporoquote;
        public bool swScorporoQuote { get { return swscorporoquote; } set { swscorporoquote = value; OnPropertyChanged("swScorporoQuote"); } }

        private Tabelle tipodatefiltro;
        public Tabelle TipoDateFiltro { get { return tipodatefiltro; } set { tipodatefiltro = value; OnPropertyChanged("TipoDateFiltro"); } }

        private string packagefiltro;
        public string PackageFiltro { get { return packagefiltro; } set { packagefiltro = value; OnPropertyChanged("PackageFiltro"); } }

        private ObservableCollection<Tabelle> listatipidate;
        public ObservableCollection<Tabelle> ListaTipiDate { get { return listatipidate; } set { listatipidate = value; OnPropertyChanged("ListaTipiDate"); } }

        private string arrangiamentofiltro;
        public string ArrangiamentoFiltro { get { return arrangiamentofiltro; } set { arrangiamentofiltro = value; OnPropertyChanged("ArrangiamentoFiltro"); } }

        private ObservableCollection<Tabelle> listacontratti;
        public ObservableCollection<Tabelle> ListaContratti { get { return listacontratti; } set { listacontratti = value; OnPropertyChanged("ListaContratti"); } }

        private Tabelle contrattofiltro;
        public Tabelle ContrattoFiltro { get { return contrattofiltro; } set { contrattofiltro = value; OnPropertyChanged("ContrattoFiltro"); } }

        /// <summary>
        /// The null check leaves setters harmless before any control has subscribed.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Comandi
        /// <summary>
        /// Queries the detail rows with every filter, including ArrangiamentoFiltro and both
        /// tax-removal switches, then opens PrevisioneProduzione.rdlc modally; the wait cursor
        /// stays until the dialog closes.
        /// </summary>
        internal void Stampa()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<StampaDettaglio> listadati = this.provider.CaricaDati(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni,
                                                                                       swIncludiLA, TipoDateFiltro.Codice, PackageFiltro, ArrangiamentoFiltro, ContrattoFiltro, swEscludiGruppi, swSoloGruppi, swScorporoIVA, swScorporoQuote);
            List<ParametriReport> listap = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listap.Add(param);

            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = "Previsione produzione dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            // Code "P" matches no case and adds no suffix, so a presence-based period shows only
            // the date range.
            switch (TipoDateFiltro.Codice)
            {
                case "A":
                    param.Valore += " per le prenotazioni arrivate nel periodo";
                    break;
                case "I":
                    param.Valore += " per le prenotazioni inserite in archivio nel periodo";
                    break;
                case "U":
                    param.Valore += " per le prenotazioni partite nel periodo";
                    break;
            }
            listap.Add(param);
            
            // The report gets a name, the row collection, the report definition file and the
            // header parameters, which are read by Nome.
            ElsatixRepo dr = new ElsatixRepo("PrevisioneProduzione", listadati, "PrevisioneProduzione.rdlc", listap);
            dr.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Uses a separate provider query that takes no arrangement filter and no tax-removal
        /// switches; the header names the chosen subject.
        /// </summary>
        internal void AnalisiFatturato()
        {
            if (CliforFiltro == null)
            {
                MessageBox.Show("Inserire il soggetto per il quale effettuare l'analisi!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }            
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<StampaDettaglio> listadati = this.provider.CaricaDatiFatturato(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni,
                                                                                       swIncludiLA, TipoDateFiltro.Codice, PackageFiltro, ContrattoFiltro, swEscludiGruppi, swSoloGruppi);
            List<ParametriReport> listap = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listap.Add(param);

            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = "Analisi fatturato " + CliforFiltro.RagionprineVane + " dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();            
            listap.Add(param);

            ElsatixRepo dr = new ElsatixRepo("PrevisioneProduzione", listadati, "AnalisiFatturato.rdlc", listap);
            dr.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        internal void Analisi()
        {
            // Only presence-based periods are checked, and they must not start before the working
            // date or end before they start; the other date types are not validated.
            if (TipoDateFiltro.Codice == "P" && (DataInizio < DatiGeneraliHotel.DataLavoro || DataFine < DataInizio))
            {
                MessageBox.Show("Periodo non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            Mouse.OverrideCursor = Cursors.Wait;
            // An empty string is passed in place of ArrangiamentoFiltro, so this analysis never
            // filters by arrangement.
            ObservableCollection<StampaDettaglio> listadati = provider.CaricaDati(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni,
                                                                                  swIncludiLA, TipoDateFiltro.Codice, PackageFiltro, "", ContrattoFiltro, swEscludiGruppi, swSoloGruppi, swScorporoIVA, swScorporoQuote);

            // Builds one StampaCanale per pair of channel and subject, with a missing channel or
            // subject stored as 0 so those rows still group together.
            ObservableCollection<StampaCanale> listastampa = new ObservableCollection<StampaCanale>();
            foreach (var item in listadati)
            {
                int idcanale = 0;
                if (item.IdCanale.HasValue) idcanale = item.IdCanale.Value;
                int idclifor = 0;
                if (item.IdClifor.HasValue) idclifor = item.IdClifor.Value;
                // A linear search per row is used to find an existing group, so the grouping cost
                // grows with rows times groups.
                StampaCanale sc = listastampa.FirstOrDefault(x => x.IdCanale == idcanale && x.IdSoggetto == idclifor);
                if (sc == null)
                {
                    sc = new StampaCanale();
                    sc.IdCanale = idcanale;
                    // First throws if a row's channel is missing from ListaCanali, so every
                    // channel in the data must be in the list loaded with code "C".
                    if (idcanale != 0) sc.DescrizioneCanale = ListaCanali.First(x => x.Id == idcanale).Descrizione;
                    sc.IdSoggetto = idclifor;
                    if (sc.IdSoggetto != 0)
                    {
                        sc.CodiceSoggetto = item.CodiceClifor;
                        // The name comes from ListaClifor, which must hold the row's subject for
                        // First to succeed.
                        sc.DescrizioneSoggetto = ListaClifor.First(x => x.Id == item.IdClifor).RagionprineVane;
                    }
                    listastampa.Add(sc);
                }
                // Each group accumulates revenue, room nights and guest stays across all bridator
                // detail rows.
                sc.Prodotto += item.ImportoSoggiorno.ToDecimal();
                sc.Camere += item.RoomNight.ToInt();
                sc.Presenze += item.Presenze.ToInt();
            }
            // The grand totals cover all groups and are the denominators for the absolute
            // percentages, whatever channel a group belongs to.
            decimal totaleprodotto = listastampa.Select(x => x.Prodotto).Sum();
            decimal totalecamere = listastampa.Select(x => x.Camere).Sum();
            decimal totalepresenze = listastampa.Select(x => x.Presenze).Sum();
            // Channel 0 is handled first for rows with no channel, then each listed channel, so
            // every group gets its percentages exactly once; the extras total is 0, so no extras
            // percentage is set here.
            AggiornaPercentuali(listastampa, 0, totaleprodotto, totalecamere, totalepresenze, 0);
            foreach (var item in ListaCanali)
            {
                AggiornaPercentuali(listastampa, item.Id, totaleprodotto, totalecamere, totalepresenze, 0);
            }

            // Sorts by channel, then by subject name; groups with no subject have a null name,
            // which the default string ordering puts first within their channel.
            listastampa = new ObservableCollection<StampaCanale>(listastampa.OrderBy(o1 => o1.IdCanale).ThenBy(o2 => o2.DescrizioneSoggetto));
            // The normal cursor comes back here, before the report opens, unlike the other
            // commands.
            Mouse.OverrideCursor = Cursors.Arrow;

            List<ParametriReport> listap = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listap.Add(param);

            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = "Analisi previsione produzione arrangiamenti dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            listap.Add(param);
            param = new ParametriReport();
            param.Nome = "TotaleProdotto";
            // The totals go to the report as text, formatted by decimal.ToString under the current
            // culture.
            param.Valore = totaleprodotto.ToString();
            listap.Add(param);
            param = new ParametriReport();
            param.Nome = "TotaleCamere";
            param.Valore = totalecamere.ToString();
            listap.Add(param);
            param = new ParametriReport();
            param.Nome = "TotalePresenze";
            param.Valore = totalepresenze.ToString();
            listap.Add(param);

            List<Object> listaoggetti = new List<Object>();
            // This report gets the grouped list as the only element of an object list, plus an
            // extra true argument that the other reports do not pass.
            listaoggetti.Add(listastampa);
            ElsatixRepo dr = new ElsatixRepo("PrevisioneProduzione", listaoggetti, "AnalisiProduzione.rdlc", listap, true);
            dr.ShowDialog();            
        }

        /// <summary>
        /// For each group in one channel, works out its share of the grand totals and of that
        /// channel's own totals, as percentages rounded to 2 decimals. For example, a group with
        /// Prodotto 250, in a channel summing 500, out of a grand total of 1000, gets
        /// ProdottoPercentuale 25.00 and ProdottoPercentualeRelativa 50.00. Any zero total skips
        /// its division and leaves that percentage at its default value.
        /// </summary>
        private void AggiornaPercentuali(ObservableCollection<StampaCanale> listastampa, int idcanale, decimal totaleprodotto, decimal totalecamere, decimal totalepresenze, decimal totaleextras)
        {
            // These channel totals are the denominators for the relative percentages and cover
            // only groups whose IdCanale matches.
            decimal totaleprodottorel = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Prodotto).Sum();
            decimal totalecamererel = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Camere).Sum();
            decimal totalepresenzerel = listastampa.Where(x => x.IdCanale == idcanale).Select(x => x.Presenze).Sum();
            foreach (var item in listastampa.Where(x => x.IdCanale == idcanale))
            {
                if (totaleprodotto != 0) item.ProdottoPercentuale = Math.Round(item.Prodotto * 100 / totaleprodotto, 2);
                if (totaleprodottorel != 0) item.ProdottoPercentualeRelativa = Math.Round(item.Prodotto * 100 / totaleprodottorel, 2);
                if (totalecamere != 0) item.CamerePercentuale = Math.Round(item.Camere * 100 / totalecamere, 2);
                if (totalecamererel != 0) item.CamerePercentualeRelativa = Math.Round(item.Camere * 100 / totalecamererel, 2);
                if (totalepresenze != 0) item.PresenzePercentuale = Math.Round(item.Presenze * 100 / totalepresenze, 2);
                // The presence total is tested with the IsNullOrZero extension rather than != 0,
                // but it has the same effect: a zero total skips the division.
                if (!totalepresenzerel.IsNullOrZero()) item.PresenzePercentualeRelativa = Math.Round(item.Presenze * 100 / totalepresenzerel, 2);
                if (totaleextras != 0) item.ExtrasPercentuale = Math.Round(item.Extras * 100 / totaleextras, 2);
            }
        }

        /// <summary>
        /// Runs without any period check; when a subject is chosen, its code and name are added to
        /// the second header line.
        /// </summary>
        internal void EarlyBooking()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<StampaDettaglio> listadati = this.provider.CaricaDatiEarlyBooking(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, CanaleFiltro, MercatoFiltro, swEscludiOpzioni,
                                                                                                    swIncludiLA, TipoDateFiltro.Codice, PackageFiltro, ContrattoFiltro, swEscludiGruppi, swSoloGruppi);
            List<ParametriReport> listap = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            param.Nome = "Intestazione1";
            param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listap.Add(param);

            param = new ParametriReport();
            param.Nome = "Intestazione2";
            param.Valore = "Analisi sconto Early Booking  dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            if (CliforFiltro != null) param.Valore += " per " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane;
            listap.Add(param);

            ElsatixRepo dr = new ElsatixRepo("PrevisioneProduzione", listadati, "EarlyBooking.rdlc", listap);
            dr.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;            
        }
        #endregion
    }

    /// <summary>
    /// Turns a charge code into bridator label for display: C, A and T are mapped, any other value shows
    /// an empty string, and null stays null.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        /// <summary>
        /// Only the string form of the value is compared, so any object whose ToString gives C, A
        /// or T is mapped.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null) return null;
            string r = string.Empty;
            switch (value.ToString())
            {
                case "C":
                    r = "CLIENTE";
                    break;
                case "A":
                    r = "PER CONTO DI";
                    break;
                case "T":
                    r = "TERZI";
                    break;
            }
            return r;
        }

        /// <summary>
        /// Always returns null, so the converter only works one way, for display.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
