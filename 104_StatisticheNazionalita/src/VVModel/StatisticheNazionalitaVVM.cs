/*
 * Drives a WPF statistics screen that loads stay and production figures by nationality, or by
 * Italian province when swSoloItaliani is set, and prints them as RDLC reports. The constructor
 * loads the filter lists through the injected StatisticheNazionalitaProvider, picks default
 * entries, and then builds the sort options for the chosen print type. Stampa dispatches on
 * TipoStampa.Codice to one of five print methods. Each one queries the provider with the same
 * filter properties, reshapes or enriches the rows where needed, and builds the heading parameters
 * and any totals. It then opens an ElsatixRepo dialog. Bound properties raise PropertyChanged so
 * that WPF bindings see each change.
 */
using LibreriaHotel;
using StatisticheNazionalita.DataAccess;
using StatisticheNazionalita.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Libreria.GestioneTabelle;

namespace StatisticheNazionalita.VVModel
{
    /// <summary>
    /// Report data is loaded only when a print method runs. The constructor loads just the lookup
    /// lists and sets the defaults.
    /// </summary>
    public class StatisticheNazionalitaVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Set once in the constructor and used by every load in this class. A null provider throws
        /// NullReferenceException at the first CaricaStrutture call.
        /// </summary>
        private StatisticheNazionalitaProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Read only in the constructor, where DataLavoro.Year gives the starting value of
        /// AnnoCorrente.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Its Id goes to every provider query and its Descrizione into Intestazione1. A null value
        /// makes every print method throw NullReferenceException.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            // This setter and the ones below raise PropertyChanged with a hard-coded name, even
            // when the value has not changed. A renamed property needs its string renamed too, or
            // bindings to it stop refreshing.
            set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); }
        }
        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set { listastrutture = value; OnPropertyChanged("ListaStrutture"); }
        }

        private int annocorrente;
        /// <summary>
        /// Year used by every query. The comparison report also queries AnnoCorrente - 1.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        private int almese;
        /// <summary>
        /// Never set in this class, so it starts at 0 and is passed as is to every provider query.
        /// In the presences headings, 0 leaves the month out, and any other value is written with
        /// two digits: 3 becomes " al mese 03".
        /// </summary>
        public int AlMese
        {
            get { return almese; }
            set { almese = value; OnPropertyChanged("AlMese"); }
        }

        private ObservableCollection<Servizi> listaservizi;
        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set { listaservizi = value; OnPropertyChanged("ListaServizi"); }
        }

        private Servizi serviziofiltro;
        public Servizi ServizioFiltro
        {
            get { return serviziofiltro; }
            set { serviziofiltro = value; OnPropertyChanged("ServizioFiltro"); }
        }
        private ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set { listareparti = value; OnPropertyChanged("ListaReparti"); }
        }

        private ObservableCollection<Addebiti> listaaddebiti;
        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
        }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set { listacanali = value; OnPropertyChanged("ListaCanali"); }
        }

        private ObservableCollection<Tipiincassi> listaincassi;
        public ObservableCollection<Tipiincassi> ListaIncassi
        {
            get { return listaincassi; }
            set { listaincassi = value; OnPropertyChanged("ListaIncassi"); }
        }


        private ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); }
        }
        private Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged("TipoStampa"); }
        }

        private ObservableCollection<Tabelle> listatipiordinamento;
        public ObservableCollection<Tabelle> ListaTipiOrdinamento
        {
            get { return listatipiordinamento; }
            set { listatipiordinamento = value; OnPropertyChanged("ListaTipiOrdinamento"); }
        }
        private Tabelle tipoordinamento;
        /// <summary>
        /// Its Codice, always P or A as built by CambiaListaTipiOrdinamento, is passed to the
        /// provider as the sort choice.
        /// </summary>
        public Tabelle TipoOrdinamento
        {
            get { return tipoordinamento; }
            set { tipoordinamento = value; OnPropertyChanged("TipoOrdinamento"); }
        }


        private bool swsoloitaliani;
        /// <summary>
        /// Passed to every query, and it switches the heading between nationality and Italian
        /// province wording. StampaMeldalia sends it to the query but keeps a fixed heading.
        /// </summary>
        public bool swSoloItaliani
        {
            get { return swsoloitaliani; }
            set { swsoloitaliani = value; OnPropertyChanged("swSoloItaliani"); }
        }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set { listaclifor = value; OnPropertyChanged("ListaClifor"); }
        }
        private Clifor cliforfiltro;
        /// <summary>
        /// Null unless set from outside. When null, the headings get no subject suffix; otherwise "
        /// per " plus its Codice and RagionprineVane is appended. The provider receives the object
        /// itself, null included.
        /// </summary>
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set { cliforfiltro = value; OnPropertyChanged("CliforFiltro"); }
        }

        /// <summary>
        /// Order matters here: TipoStampa must be set before CambiaListaTipiOrdinamento runs,
        /// because that method reads TipoStampa.Codice.
        /// </summary>
        public StatisticheNazionalitaVVM(StatisticheNazionalitaProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            AnnoCorrente = DatiGeneraliHotel.DataLavoro.Year;
            ListaStrutture = provider.CaricaStrutture();
            // The TUTTE entry with Id 0 is appended only when more than one structure was loaded,
            // and it goes at the end. So the default filter set below is the first loaded
            // structure, not TUTTE. An empty list makes ListaStrutture[0] throw
            // ArgumentOutOfRangeException.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];

            ListaReparti = provider.CaricaReparti();
            ListaServizi = provider.CaricaServizi();
            ListaCanali = provider.CaricaCanali();
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle { Codice = "P", Descrizione = "PRESENZE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "A", Descrizione = "ANALISI PRODUZIONE X CANALE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "M", Descrizione = "PRESENZE CON MEDIA" });
            ListaTipiStampa.Add(new Tabelle { Codice = "C", Descrizione = "PRESENZE COMPARATE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "S", Descrizione = "ANALISI PRODUZIONE X SOGGETTO" });
            // The E print type is offered only in debug mode or when LicenzaUso equals "909".
            // Stampa routes E to StampaMeldalia.
            if (InfoGlobali.ModalitaDebug|| InfoGlobali.LicenzaUso == "909")
                ListaTipiStampa.Add(new Tabelle { Codice = "E", Descrizione = "PRESENZE ITA/EURO/EXTRA" });
            // PRESENZE, the first entry, is the default print type.
            TipoStampa = ListaTipiStampa[0];

            // ListaClifor is filled but CliforFiltro is left null, so reports start with no
            // subject filter.
            ListaClifor = provider.GetClifor(); 

            CambiaListaTipiOrdinamento();
        }

        /// <summary>
        /// Rebuilds the sort choices for the current TipoStampa and resets TipoOrdinamento to the
        /// first entry, so TipoOrdinamento is never null afterwards. Code P is kept in both cases
        /// and only its label changes: TipoStampa S gives PRODUZIONE and ALFABETICO, while C gives
        /// PRESENZE DECRESCENTI and ALFABETICO. Assigning a new collection raises the
        /// ListaTipiOrdinamento notification. A null TipoStampa throws.
        /// </summary>
        internal void CambiaListaTipiOrdinamento()
        {
            ListaTipiOrdinamento = new ObservableCollection<Tabelle>();
            if (TipoStampa.Codice == "P" || TipoStampa.Codice == "M" || TipoStampa.Codice == "C")
                ListaTipiOrdinamento.Add(new Tabelle { Codice = "P", Descrizione = "PRESENZE DECRESCENTI" });
            else
                ListaTipiOrdinamento.Add(new Tabelle { Codice = "P", Descrizione = "PRODUZIONE" });
            ListaTipiOrdinamento.Add(new Tabelle { Codice = "A", Descrizione = "ALFABETICO" });
            TipoOrdinamento = ListaTipiOrdinamento[0];
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // The check skips raising the event when nothing has subscribed, since the delegate is
            // then null.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        internal void Stampa()
        {
            // P and M share StampaPresenze, which picks the layout from the code itself. A code
            // that is not listed prints nothing.
            switch (TipoStampa.Codice)
            {
                case "P":
                case "M":
                    StampaPresenze();
                    break;
                case "C":
                    StampaPresenzeComparate();
                    break;
                case "A":
                    StampaAnalisi();
                    break;
                case "E":
                    StampaMeldalia();
                    break;
                case "S":
                    StampaAnalisiSoggetti();
                    break;
            }

        }

        /// <summary>
        /// Loads the current-year rows and passes them to the report unchanged. Only the headings
        /// are built here.
        /// </summary>
        internal void StampaPresenze()
        {
            // The wait cursor covers only the query and is restored before the dialog opens.
            Mouse.OverrideCursor = Cursors.Wait;
            var ris = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, TipoOrdinamento.Codice, swSoloItaliani,CliforFiltro,AlMese);
            Mouse.OverrideCursor = Cursors.Arrow;
            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Statistica presenze per ";
            // The province wording begins with its own space, and the year and optional month and
            // subject follow in that order.
            if (!swSoloItaliani)
                par.Valore += "nazionalità";
            else
                par.Valore += " provincia degli Italiani";
            par.Valore += " dell'anno " + AnnoCorrente.ToString();
            if (AlMese != 0)
                par.Valore += " al mese " + AlMese.ToString("00");
            if (CliforFiltro != null)
                par.Valore += " per " + CliforFiltro.Codice.ToString() +" "+ CliforFiltro.RagionprineVane;
            pars.Add(par);

            List<object> listaDS;
            ElsatixRepo diaRep;
            listaDS = new List<object>();
            listaDS.Add(ris);
            // Through Stampa only P and M reach this method, so every code other than P gets the
            // layout with averages.
            if (TipoStampa.Codice == "P")
                diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaPresenze.rdlc", pars, true);
            else
                diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaPresenzeMedia.rdlc", pars, true);
            diaRep.ShowDialog();

        }
        /// <summary>
        /// Builds one row per CodiceNazione from two queries that use the same filters, one for
        /// AnnoCorrente and one for the year before. It then stores the year-on-year difference.
        /// </summary>
        internal void StampaPresenzeComparate()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            var ris = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, TipoOrdinamento.Codice, swSoloItaliani,CliforFiltro,AlMese);
            var ris2 = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente - 1, TipoOrdinamento.Codice, swSoloItaliani, CliforFiltro,AlMese);
            ObservableCollection<StampaPresenze> listacomparazione = new ObservableCollection<StampaPresenze>();
            // The lookup is a linear FirstOrDefault for each row, so the merge grows with the
            // product of the two row counts. A code repeated within ris overwrites the earlier
            // values instead of adding to them.
            foreach (var item in ris)
            {
                var item2 = listacomparazione.FirstOrDefault(x => x.CodiceNazione == item.CodiceNazione);
                // A nation found in only one of the two years still gets a row from whichever pass
                // meets it first. Bridator other year's fields keep their default values.
                if (item2 == null)
                {
                    item2 = new StampaPresenze
                    {
                        CodiceNazione = item.CodiceNazione,
                        DescrizioneNazione = item.DescrizioneNazione
                    };
                    listacomparazione.Add(item2);
                }
                item2.Valore01 = item.Valore01;
                item2.Valore02 = item.Valore02;
                item2.Valore03 = item.Valore03;
                item2.Valore04 = item.Valore04;
                item2.Valore05 = item.Valore05;
                item2.Valore06 = item.Valore06;
                item2.Valore07 = item.Valore07;
                item2.Valore08 = item.Valore08;
                item2.Valore09 = item.Valore09;
                item2.Valore10 = item.Valore10;
                item2.Valore11 = item.Valore11;
                item2.Valore12 = item.Valore12;
                item2.ValoreTotale = item.ValoreTotale;
            }
            // The previous year's figures go into the Percentuale fields of the same rows, so here
            // those fields hold counts, not percentages.
            foreach (var item in ris2)
            {
                var item2 = listacomparazione.FirstOrDefault(x => x.CodiceNazione == item.CodiceNazione);
                if (item2 == null)
                {
                    item2 = new StampaPresenze
                    {
                        CodiceNazione = item.CodiceNazione,
                        DescrizioneNazione = item.DescrizioneNazione
                    };
                    listacomparazione.Add(item2);
                }
                item2.Percentuale01 = item.Valore01;
                item2.Percentuale02 = item.Valore02;
                item2.Percentuale03 = item.Valore03;
                item2.Percentuale04 = item.Valore04;
                item2.Percentuale05 = item.Valore05;
                item2.Percentuale06 = item.Valore06;
                item2.Percentuale07 = item.Valore07;
                item2.Percentuale08 = item.Valore08;
                item2.Percentuale09 = item.Valore09;
                item2.Percentuale10 = item.Valore10;
                item2.Percentuale11 = item.Valore11;
                item2.Percentuale12 = item.Valore12;
                item2.PercentualeTotale = item.ValoreTotale;
            }
            // Each PermanenzaMedia field gets the current value minus the previous one, for every
            // month and the total. For example, Valore03 120 and Percentuale03 90 give
            // PermanenzaMedia03 30, and a fall between the two years gives a negative result.
            foreach (var item2 in listacomparazione)
            {
                item2.PermanenzaMedia01 = item2.Valore01 - item2.Percentuale01;
                item2.PermanenzaMedia02 = item2.Valore02 - item2.Percentuale02;
                item2.PermanenzaMedia03 = item2.Valore03 - item2.Percentuale03;
                item2.PermanenzaMedia04 = item2.Valore04 - item2.Percentuale04;
                item2.PermanenzaMedia05 = item2.Valore05 - item2.Percentuale05;
                item2.PermanenzaMedia06 = item2.Valore06 - item2.Percentuale06;
                item2.PermanenzaMedia07 = item2.Valore07 - item2.Percentuale07;
                item2.PermanenzaMedia08 = item2.Valore08 - item2.Percentuale08;
                item2.PermanenzaMedia09 = item2.Valore09 - item2.Percentuale09;
                item2.PermanenzaMedia10 = item2.Valore10 - item2.Percentuale10;
                item2.PermanenzaMedia11 = item2.Valore11 - item2.Percentuale11;
                item2.PermanenzaMedia12 = item2.Valore12 - item2.Percentuale12;
                item2.PermanenzaMediaTotale = item2.ValoreTotale - item2.PercentualeTotale;
            }

            Mouse.OverrideCursor = Cursors.Arrow;
            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Statistica presenze comparativa per ";
            if (!swSoloItaliani)
                par.Valore += "nazionalità";
            else
                par.Valore += " provincia degli Italiani";
            par.Valore += " dell'anno " + AnnoCorrente.ToString();
            if (AlMese != 0)
                par.Valore += " al mese " + AlMese.ToString("00");
            if (CliforFiltro != null)
                par.Valore += " per " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane;
            pars.Add(par);

            List<object> listaDS;
            ElsatixRepo diaRep;
            listaDS = new List<object>();
            // The merged list is the only data set. The previous-year rows are not passed
            // separately.
            listaDS.Add(listacomparazione);
            diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaPresenzeComparate.rdlc", pars, true);
            diaRep.ShowDialog();

        }
        /// <summary>
        /// Loads the per-channel production rows, fills their percentage fields through
        /// AggiornaPercentuali, and passes the grand totals to the report as parameters.
        /// </summary>
        internal void StampaAnalisi()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            var ris = provider.CaricaDatiAnalisi(StrutturaFiltro.Id, AnnoCorrente, TipoOrdinamento.Codice, swSoloItaliani, CliforFiltro, AlMese);
            // Grand totals cover every row. totaletotale is Prodotto plus ProdottoServizi, while
            // the per-nation total in AggiornaPercentuali sums the Totale field instead.
            decimal totaleprodotto = ris.Sum(x => x.Prodotto);
            decimal totaleprodottoservizi = ris.Sum(x => x.ProdottoServizi);
            decimal totaletotale = totaleprodotto + totaleprodottoservizi;
            decimal totalepresenze = ris.Sum(x => x.Presenze);
            // The call with an empty code handles rows whose CodiceNazione is an empty string; the
            // loop then handles each row's own nation. A nation with several rows is recomputed
            // once per row, which gives the same values each time because only percentage fields
            // are written.
            AggiornaPercentuali(ris, "", totaleprodotto, totaleprodottoservizi, totaletotale, totalepresenze);
            foreach (var rr in ris)
                AggiornaPercentuali(ris, rr.CodiceNazione, totaleprodotto, totaleprodottoservizi, totaletotale, totalepresenze);
            Mouse.OverrideCursor = Cursors.Arrow;

            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Analisi produzione per canale per ";
            if (!swSoloItaliani)
                par.Valore += "nazionalità";
            else
                par.Valore += " provincia degli Italiani";
            par.Valore += " dell'anno " + AnnoCorrente.ToString();
            // Unlike the presences headings, this one never shows AlMese, although AlMese is
            // passed to the query.
            if (CliforFiltro != null)
                par.Valore += " per " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane;
            pars.Add(par);
            // Totals are sent as strings from decimal.ToString(), so they follow the current
            // culture's number format.
            par = new ParametriReport();
            par.Nome = "TotaleProdottoServizi";
            par.Valore = totaleprodottoservizi.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleProdotto";
            par.Valore = totaleprodotto.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleTotale";
            par.Valore = totaletotale.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotalePresenze";
            par.Valore = totalepresenze.ToString();
            pars.Add(par);

            List<object> listaDS = new List<object>();
            listaDS.Add(ris);
            var diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaAnalisi.rdlc", pars, true);
            diaRep.ShowDialog();

        }
        /// <summary>
        /// Follows the same steps as StampaAnalisi over the rows from CaricaDatiAnalisiSoggetti,
        /// with its own heading text and layout. AlMese reaches the query but not the heading.
        /// </summary>
        internal void StampaAnalisiSoggetti()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            var ris = provider.CaricaDatiAnalisiSoggetti(StrutturaFiltro.Id, AnnoCorrente, TipoOrdinamento.Codice, swSoloItaliani, CliforFiltro,AlMese);
            decimal totaleprodotto = ris.Sum(x => x.Prodotto);
            decimal totaleprodottoservizi = ris.Sum(x => x.ProdottoServizi);
            decimal totaletotale = totaleprodotto + totaleprodottoservizi;
            decimal totalepresenze = ris.Sum(x => x.Presenze);
            // Percentages are still grouped by CodiceNazione, as in StampaAnalisi. The subject
            // does not change the relative totals.
            AggiornaPercentuali(ris, "", totaleprodotto, totaleprodottoservizi, totaletotale, totalepresenze);
            foreach (var rr in ris)
                AggiornaPercentuali(ris, rr.CodiceNazione, totaleprodotto, totaleprodottoservizi, totaletotale, totalepresenze);
            Mouse.OverrideCursor = Cursors.Arrow;

            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Analisi produzione per soggetto per ";
            if (!swSoloItaliani)
                par.Valore += "nazionalità";
            else
                par.Valore += " provincia degli Italiani";
            par.Valore += " dell'anno " + AnnoCorrente.ToString();
            if (CliforFiltro != null)
                par.Valore += " per " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleProdottoServizi";
            par.Valore = totaleprodottoservizi.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleProdotto";
            par.Valore = totaleprodotto.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotaleTotale";
            par.Valore = totaletotale.ToString();
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "TotalePresenze";
            par.Valore = totalepresenze.ToString();
            pars.Add(par);

            List<object> listaDS = new List<object>();
            listaDS.Add(ris);
            // The four total parameters match those of StampaAnalisi, so both layouts receive the
            // same parameter names.
            var diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaAnalisiSoggetti.rdlc", pars, true);
            diaRep.ShowDialog();

        }
        /// <summary>
        /// Sets two kinds of percentage on every row of one nation: its share of the grand total
        /// passed in, and its share of that nation's own total. Math.Round rounds each to two
        /// decimals, sending midpoints to the even digit by default. Example: grand Prodotto 2000
        /// and nation rows with Prodotto 300 and 100, so the nation total is 400. The 300 row gets
        /// ProdottoPercentuale 15.00 and ProdottoPercentualeRelativa 75.00.
        /// </summary>
        private void AggiornaPercentuali(ObservableCollection<StampaCanale> listastampa, string codicenazione, decimal totaleprodotto, decimal totaleprodottoservizi, decimal totaletotale, decimal totalepresenze)
        {
            // Nation totals are recomputed from listastampa on every call. Matching uses exact
            // string equality, so codes that differ in case or spacing form separate groups.
            decimal totaleprodottonazione = listastampa.Where(x => x.CodiceNazione == codicenazione).Sum(x => x.Prodotto);
            decimal totaleprodottoservizinazione = listastampa.Where(x => x.CodiceNazione == codicenazione).Sum(x => x.ProdottoServizi);
            decimal totaletutti = listastampa.Where(x => x.CodiceNazione == codicenazione).Sum(x => x.Totale);
            decimal totalepresenzenazione = listastampa.Where(x => x.CodiceNazione == codicenazione).Sum(x => x.Presenze);
            foreach (var uu in listastampa.Where(x => x.CodiceNazione == codicenazione))
            {
                // Every division is guarded by bridator own total. When a total is zero, the matching
                // percentage is left as it was instead of being set.
                if (totaleprodotto != 0)
                    uu.ProdottoPercentuale = Math.Round(uu.Prodotto * 100 / totaleprodotto, 2);
                if (totaleprodottonazione != 0)
                    uu.ProdottoPercentualeRelativa = Math.Round(uu.Prodotto * 100 / totaleprodottonazione, 2);
                if (totaleprodottoservizi != 0)
                    uu.ProdottoServiziPercentuale = Math.Round(uu.ProdottoServizi * 100 / totaleprodottoservizi, 2);
                if (totaleprodottoservizinazione != 0)
                    uu.ProdottoServiziPercentualeRelativa = Math.Round(uu.ProdottoServizi * 100 / totaleprodottoservizinazione, 2);
                if (totaletotale != 0)
                    uu.TotalePercentuale = Math.Round(uu.Totale * 100 / totaletotale, 2);
                if (totaletutti != 0)
                    uu.TotalePercentualeRelativa = Math.Round(uu.Totale * 100 / totaletutti, 2);
                if (totalepresenze != 0)
                    uu.PresenzePercentuale = Math.Round(uu.Presenze * 100 / totalepresenze, 2);
                if (totalepresenzenazione != 0)
                    uu.PresenzePercentualeRelativa = Math.Round(uu.Presenze * 100 / totalepresenzenazione, 2);
            }
        }
        /// <summary>
        /// Groups the current-year stays into three fixed rows, ITALIA, EUROPA and EXTRA EUROPEI,
        /// then gives each row bridator share of the month's and the year's total.
        /// </summary>
        internal void StampaMeldalia()
        {
            // Only the current year is queried. The comparison is between the three groups, not
            // between years.
            Mouse.OverrideCursor = Cursors.Wait;
            var riscomp = provider.CaricaDatiPresenze(StrutturaFiltro.Id, AnnoCorrente, TipoOrdinamento.Codice, swSoloItaliani, CliforFiltro,AlMese);
            Mouse.OverrideCursor = Cursors.Arrow;
            List<ParametriReport> pars = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            pars.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione2";
            par.Valore = "Statistica presenze";
            par.Valore += " dell'anno " + AnnoCorrente.ToString();
            if (AlMese != 0)
                par.Valore += " al mese " + AlMese.ToString("00");
            if (CliforFiltro != null)
                par.Valore += " per " + CliforFiltro.Codice.ToString() + " " + CliforFiltro.RagionprineVane;
            pars.Add(par);

            List<object> listaDS;
            ElsatixRepo diaRep;
            listaDS = new List<object>();
            ObservableCollection<StampaPresenze> ris = new ObservableCollection<StampaPresenze>();
            // The rows below are reached by position, not by code: index 0 is ITALIA, 1 is EUROPA
            // and 2 is EXTRA EUROPEI. Their codes are one, two and three spaces.
            ris.Add(new StampaPresenze { CodiceNazione = ' '.ToString(), DescrizioneNazione = "ITALIA" });
            ris.Add(new StampaPresenze { CodiceNazione = "  ", DescrizioneNazione = "EUROPA" });
            ris.Add(new StampaPresenze { CodiceNazione = "   ", DescrizioneNazione = "EXTRA EUROPEI" });
            foreach (var nn in riscomp)
            {
                // Each row starts in ITALIA. Only a code that starts with Z, in any case, and is
                // not Z000 gets looked up. Continente 1 moves it to EUROPA, any other non-null
                // value moves it to EXTRA EUROPEI, and a null Continente leaves it in ITALIA.
                int indice = 0;
                if (nn.CodiceNazione.ToUpper().StartsWith("Z") && nn.CodiceNazione.ToUpper() != "Z000")
                {
                    // GetComune runs once for every matching row, and this code keeps no cache of
                    // earlier results.
                    var com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(nn.CodiceNazione);
                    if (com.Continente != null)
                    {
                        if (com.Continente == 1)
                            indice = 1;
                        else
                            indice = 2;
                    }
                }
                // Values are added, not assigned, so every nation that maps to a group accumulates
                // into that one row.
                ris[indice].Valore01 += nn.Valore01;
                ris[indice].Valore02 += nn.Valore02;
                ris[indice].Valore03 += nn.Valore03;
                ris[indice].Valore04 += nn.Valore04;
                ris[indice].Valore05 += nn.Valore05;
                ris[indice].Valore06 += nn.Valore06;
                ris[indice].Valore07 += nn.Valore07;
                ris[indice].Valore08 += nn.Valore08;
                ris[indice].Valore09 += nn.Valore09;
                ris[indice].Valore10 += nn.Valore10;
                ris[indice].Valore11 += nn.Valore11;
                ris[indice].Valore12 += nn.Valore12;
                ris[indice].ValoreTotale += nn.ValoreTotale;
            }
            foreach (var nn in ris)
            {
                // Each share divides by the sum of that column across the three rows, is not
                // rounded, and is 0 when the column sums to zero. For example, January values 60,
                // 30 and 10 give 60, 30 and 10 percent.
                nn.Percentuale01 = ris.Sum(x => x.Valore01) != 0 ? nn.Valore01 * 100m / ris.Sum(x => x.Valore01) : 0;
                nn.Percentuale02 = ris.Sum(x => x.Valore02) != 0 ? nn.Valore02 * 100m / ris.Sum(x => x.Valore02) : 0;
                nn.Percentuale03 = ris.Sum(x => x.Valore03) != 0 ? nn.Valore03 * 100m / ris.Sum(x => x.Valore03) : 0;
                nn.Percentuale04 = ris.Sum(x => x.Valore04) != 0 ? nn.Valore04 * 100m / ris.Sum(x => x.Valore04) : 0;
                nn.Percentuale05 = ris.Sum(x => x.Valore05) != 0 ? nn.Valore05 * 100m / ris.Sum(x => x.Valore05) : 0;
                nn.Percentuale06 = ris.Sum(x => x.Valore06) != 0 ? nn.Valore06 * 100m / ris.Sum(x => x.Valore06) : 0;
                nn.Percentuale07 = ris.Sum(x => x.Valore07) != 0 ? nn.Valore07 * 100m / ris.Sum(x => x.Valore07) : 0;
                nn.Percentuale08 = ris.Sum(x => x.Valore08) != 0 ? nn.Valore08 * 100m / ris.Sum(x => x.Valore08) : 0;
                nn.Percentuale09 = ris.Sum(x => x.Valore09) != 0 ? nn.Valore09 * 100m / ris.Sum(x => x.Valore09) : 0;
                nn.Percentuale10 = ris.Sum(x => x.Valore10) != 0 ? nn.Valore10 * 100m / ris.Sum(x => x.Valore10) : 0;
                nn.Percentuale11 = ris.Sum(x => x.Valore11) != 0 ? nn.Valore11 * 100m / ris.Sum(x => x.Valore11) : 0;
                nn.Percentuale12 = ris.Sum(x => x.Valore12) != 0 ? nn.Valore12 * 100m / ris.Sum(x => x.Valore12) : 0;
                nn.PercentualeTotale = ris.Sum(x => x.ValoreTotale) != 0 ? nn.ValoreTotale * 100m / ris.Sum(x => x.ValoreTotale) : 0;
            }

            listaDS.Add(ris);
            // Reuses the plain presences layout, now fed with the three grouped rows instead of
            // one row per nation.
            diaRep = new ElsatixRepo("StatisticheNazionalita", listaDS, "StatisticheNazionalitaPresenze.rdlc", pars, true);
            diaRep.ShowDialog();

        }
    }
}
