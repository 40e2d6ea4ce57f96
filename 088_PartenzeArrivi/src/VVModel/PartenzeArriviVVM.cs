/*
 * View model behind the arrivals and departures page. The constructor loads structures, channels
 * and customers from the PartenzeArriviProvider, selects the first structure and seeds the period
 * from the hotel working date, so the provider must be ready when it is passed in. StampaDati and
 * StampaVoli each check that period, query the provider, build two header parameters and open a
 * modal ElsatixRepo window on an rdlc layout. EsciCommand calls InfoGlobali.ChiudiPagina with
 * "PartenzeArrivi".
 */
using System;
using System.Linq;
using Controlli;
using Controlli.Command;
using LibreriaHotel.Model;
using Main;
using PartenzeArrivi.DataAccess;
using PartenzeArrivi.Model;
using LibreriaHotel;
using System.Windows;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Libreria;

namespace PartenzeArrivi.VVModel
{
    public class PartenzeArriviVVM : ZENRELORModel
    {
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand VoliCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        private DateTime datainiziofiltro;
        private DateTime datafinefiltro;
        /// <summary>
        /// The constructor sets the exclusion flag on and Fermata printing off.
        /// </summary>
        private bool swescludiopzioni;
        /// <summary>
        /// In StampaDati this flag chooses between the two report layouts and is also passed to
        /// GetDatiStampa.
        /// </summary>
        private bool swstampafermata;
        /// <summary>
        /// Bound to the structure combo; the constructor fills it from the provider and selects bridator
        /// first entry.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Strutturericettive> listastrutture;
        private Strutturericettive strutturacorrente;
        /// <summary>
        /// Replaced as a whole on each StampaDati run, and the setter's notification is what
        /// refreshes anything bound to Dati.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.PartenzeArrivi> dati;
        private PartenzeArriviProvider provider;

        public DateTime DataInizioFiltro
        {
            get
            {
                return datainiziofiltro;
            }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }
        public DateTime DataFineFiltro
        {
            get
            {
                return datafinefiltro;
            }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }
        public bool swEscludiOpzioni
        {
            get
            {
                return swescludiopzioni;
            }
            set
            {
                swescludiopzioni = value;
                OnPropertyChanged("swEscludiOpzioni");
            }
        }
        public bool swStampaFermata
        {
            get
            {
                return swstampafermata;
            }
            set
            {
                swstampafermata = value;
                OnPropertyChanged("swStampaFermata");
            }
        }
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
        public Strutturericettive StrutturaCorrente
        {
            get
            {
                return strutturacorrente;
            }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }
        public System.Collections.ObjectModel.ObservableCollection<Model.PartenzeArrivi> Dati
        {
            get
            {
                return dati;
            }
            set
            {
                dati = value;
                OnPropertyChanged("Dati");
            }
        }
        /// <summary>
        /// Read once in the constructor to seed the default period from bridator DataLavoro.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        private ObservableCollection<Canali> listacanali;
        /// <summary>
        /// CanaleFiltro and CliforFiltro stay null until a selection is made. While null, they add
        /// nothing to the report header and are passed to the provider as they are.
        /// </summary>
        private Canali canalefiltro;
        private ObservableCollection<Clifor> listaclifor;
        private Clifor cliforfiltro;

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
        public Canali CanaleFiltro
        {
            get
            {
                return canalefiltro;
            }
            set
            {
                canalefiltro = value;
                OnPropertyChanged("CanaleFiltro");
            }
        }
        public ObservableCollection<Clifor> ListaClifor
        {
            get
            {
                return listaclifor;
            }
            set
            {
                listaclifor = value;
                OnPropertyChanged("ListaClifor");
            }
        }
        public Clifor CliforFiltro
        {
            get
            {
                return cliforfiltro;
            }
            set
            {
                cliforfiltro = value;
                OnPropertyChanged("CliforFiltro");
            }
        }

        public PartenzeArriviVVM(PartenzeArrivi.DataAccess.PartenzeArriviProvider provider)
        {
            this.provider = provider;
            this.ListaStrutture = provider.CaricaStrutture();
            // Picks the first structure without checking, so an empty list from CaricaStrutture
            // makes this indexer throw and construction fails.
            StrutturaCorrente = ListaStrutture[0];
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // The period runs from the day after DataLavoro to 15 days after it: working date D
            // gives D+1 through D+15, fifteen days inclusive.
            this.DataInizioFiltro = DatiGeneraliHotel.DataLavoro.AddDays(1);
            this.DataFineFiltro = DatiGeneraliHotel.DataLavoro.AddDays(15);
            swEscludiOpzioni = true;
            swStampaFermata = false;
            // Each command ignores its parameter and its can-execute lambda returns true, so the
            // commands are never disabled and the checks happen inside the methods.
            StampaCommand = new DelegateCommand(O => StampaDati(), O => true);
            VoliCommand = new DelegateCommand(O => StampaVoli(), O => true);
            EsciCommand = new DelegateCommand(O => InfoGlobali.ChiudiPagina("PartenzeArrivi"), O => true);
            ListaCanali = provider.CaricaCanali("C");
            ListaClifor= provider.CaricaClifor();
        }
        public void StampaDati()
        {
            // Rejects the period when IsNullOrZero flags either bound or the end is before the
            // start; equal dates pass and cover a single day.
            if (DataInizioFiltro.IsNullOrZero() || DataFineFiltro.IsNullOrZero() || DataFineFiltro < DataInizioFiltro)
            {
                MessageBox.Show("Periodo non corretto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Dati is assigned before the window opens, so the bound collection and the report
            // data are the same object.
            Dati = provider.GetDatiStampa(StrutturaCorrente, DataInizioFiltro, DataFineFiltro, swEscludiOpzioni, swStampaFermata, CanaleFiltro, CliforFiltro);

            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport parametro = new ParametriReport();
            parametro.Nome = "Intestazione1";
            parametro.Valore = "Struttura ricettiva " + StrutturaCorrente.Descrizione;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Intestazione2";
            parametro.Valore = "Elenco partenze/arrivi dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            if (CanaleFiltro != null)
                parametro.Valore += " per il canale " + CanaleFiltro.Descrizione;
            if (CliforFiltro != null)
                parametro.Valore += " per " + CliforFiltro.RagionprineVane;
            parametri.Add(parametro);
            ElsatixRepo? win = null;
            // The same data and parameters feed both layouts, and only the rdlc file name changes
            // with swStampaFermata.
            if (!swStampaFermata)
                win = new ElsatixRepo("PartenzeArrivi", Dati, "PartenzeArrivi.rdlc", parametri);
            else
                win = new ElsatixRepo("PartenzeArrivi", Dati, "PartenzeArriviFermata.rdlc", parametri);

            // ShowDialog blocks until the report window is closed.
            win.ShowDialog();
        }
        public void StampaVoli()
        {
            if (DataInizioFiltro.IsNullOrZero() || DataFineFiltro.IsNullOrZero() || DataFineFiltro < DataInizioFiltro)
            {
                MessageBox.Show("Periodo non corretto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Asks for the flight type with "T" prefilled, and the dialog's other arguments are
            // passed through unchanged.
            InputBox ib = new InputBox("Tipo voli (A/P/T)", TipoTexbox.Stringa, 1);
            ib.Valore = "T";
            ib.ShowDialog();
            // A null Valore, or any answer other than an exact uppercase A, P or T, ends the
            // method silently, so a lowercase "a" is also refused.
            if (ib.Valore == null || (ib.ValoreStringa != "A" && ib.ValoreStringa != "P" && ib.ValoreStringa != "T"))
                return;
            // Unlike StampaDati, this query takes only the structure Id and the period, and
            // ignores swEscludiOpzioni, swStampaFermata and the channel and customer filters.
            ObservableCollection<DatoVoli> datistampa = provider.GetDatiVoli(StrutturaCorrente.Id, DataInizioFiltro, DataFineFiltro);
            // For A or P, a new filtered collection replaces the loaded one. For example, rows
            // with Tipo A, P, A and the answer "A" leave two rows, while T keeps all three.
            if (ib.ValoreStringa != "T")
                datistampa = new ObservableCollection<DatoVoli>(datistampa.Where(x => x.Tipo == ib.ValoreStringa));

            List<ParametriReport> parametri = new List<ParametriReport>();
            ParametriReport parametro = new ParametriReport();
            parametro.Nome = "Intestazione1";
            parametro.Valore = "Struttura ricettiva " + StrutturaCorrente.Descrizione;
            parametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Intestazione2";
            // The second header line names only the period, because no channel or customer filter
            // applies here.
            parametro.Valore = "Elenco trasferimento voli dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
            parametri.Add(parametro);
            ElsatixRepo? win = null;

            // The report name stays "PartenzeArrivi" while the layout file is Voli.rdlc.
            win = new ElsatixRepo("PartenzeArrivi", datistampa, "Voli.rdlc", parametri);

            win.ShowDialog();
        }
    }
}
