/*
 * Keeps the filter state for the summary screen, and each property raises PropertyChanged so WPF
 * bindings follow it. The constructor loads lookup lists through RiepilogoFatturatoProvider and
 * sets default dates and switches. StampaRiassunto and EsportaDati both check the date range and
 * pass every filter to the provider. StampaRiassunto then shows an rdlc report through
 * ElsatixRepo, while EsportaDati writes semicolon-separated text built by GetCsv.
 * AddebitoConverter is a separate one-way converter from a letter code to a label.
 */
using LibreriaHotel;
using LibreriaHotel.Model;
using Libreria;
using System;
using System.Windows;
using System.Collections.ObjectModel;
using RiepilogoFatturato.Model;
using RiepilogoFatturato.DataAccess;
using System.Windows.Input;
using Libreria.GestioneTabelle;
using Main;
using System.Windows.Controls;
using System.Collections.Generic;
using Controlli;
using System.IO;
using Clifor = RiepilogoFatturato.Model.Clifor;
using Strutturericettive = RiepilogoFatturato.Model.Strutturericettive;

namespace RiepilogoFatturato.VVModel
{
    /// <summary>
    /// View model shared by the page and bridator user control: it holds the filters, loads the lookup
    /// lists and runs print and export.
    /// </summary>
    public class RiepilogoFatturatoVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Page1 creates this stack and pushes the first user control onto it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Comes from the constructor and serves every load, print and export call.
        /// </summary>
        private RiepilogoFatturatoProvider provider;
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Its DataLavoro sets the default date range in the constructor.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }

        /// <summary>
        /// Print and export read its Id and Descrizione, so it must be set; the constructor selects
        /// the first entry of ListaStrutture.
        /// </summary>
        private Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro
        {
            get { return this.strutturafiltro; }
            set { this.strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return this.listastrutture; }
            set { this.listastrutture = value; OnPropertyChanged("ListaStrutture"); }
        }

        private DateTime datainizio;
        public DateTime DataInizio
        {
            get { return this.datainizio; }
            set { this.datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime datafine;
        public DateTime DataFine
        {
            get { return this.datafine; }
            set { this.datafine = value; OnPropertyChanged("DataFine"); }
        }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return this.listacanali; }
            set { this.listacanali = value; OnPropertyChanged("ListaCanali"); }
        }

        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati
        {
            get { return this.listamercati; }
            set { this.listamercati = value; OnPropertyChanged("ListaMercati"); }
        }

        private ObservableCollection<StampaCassa> listacassa;
        public ObservableCollection<StampaCassa> ListaCassa
        {
            get { return this.listacassa; }
            set { this.listacassa = value; OnPropertyChanged("ListaCassa"); }
        }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return this.listaclifor; }
            set { this.listaclifor = value; OnPropertyChanged("ListaClifor"); }
        }

        /// <summary>
        /// CliforFiltro, IntermediarioFiltro, CanaleFiltro and MercatoFiltro start null and are
        /// handed to the provider as they are, null included.
        /// </summary>
        private Clifor cliforfiltro;
        public Clifor CliforFiltro
        {
            get { return this.cliforfiltro; }
            set { this.cliforfiltro = value; OnPropertyChanged("CliforFiltro"); }
        }

        private Clifor intermediariofiltro;
        public Clifor IntermediarioFiltro
        {
            get { return this.intermediariofiltro; }
            set { this.intermediariofiltro = value; OnPropertyChanged("IntermediarioFiltro"); }
        }

        private Canali canalefiltro;
        public Canali CanaleFiltro
        {
            get { return this.canalefiltro; }
            set { this.canalefiltro = value; OnPropertyChanged("CanaleFiltro"); }
        }

        private Canali mercatofiltro;
        public Canali MercatoFiltro
        {
            get { return this.mercatofiltro; }
            set { this.mercatofiltro = value; OnPropertyChanged("MercatoFiltro"); }
        }

        private ObservableCollection<Tabelle> listatipistampa;

        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return this.listatipistampa; }
            set { this.listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); }
        }

        /// <summary>
        /// Its Codice, "A" or "C", goes to the provider and chooses the report file and the header
        /// wording.
        /// </summary>
        private Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get { return this.tipostampa; }
            set { this.tipostampa = value; OnPropertyChanged("TipoStampa"); }
        }

        private bool swescludivuoti;

        public bool swEscludiVuoti
        {
            get { return this.swescludivuoti; }
            set { this.swescludivuoti = value; OnPropertyChanged("swEscludiVuoti"); }
        }

        private bool swcalcolocommissioni;

        public bool swCalcoloCommissioni
        {
            get { return this.swcalcolocommissioni; }
            set { this.swcalcolocommissioni = value; OnPropertyChanged("swCalcoloCommissioni"); }
        }

        private bool swsolodirette;

        public bool swSoloDirette
        {
            get { return this.swsolodirette; }
            set { this.swsolodirette = value; OnPropertyChanged("swSoloDirette"); }
        }

        private bool swincludinonpagato;

        public bool swIncludiNonPagato
        {
            get { return this.swincludinonpagato; }
            set { this.swincludinonpagato = value; OnPropertyChanged("swIncludiNonPagato"); }
        }

        public RiepilogoFatturatoVVM(RiepilogoFatturatoProvider provider)
        {
            this.provider = provider;

            DatiGeneraliHotel = VarieHotel.GetObviTix();
            // If DataLavoro is 15 March, the range runs from 1 January of that year to 14 March.
            // On 1 January itself DataFine falls on 31 December of the previous year, before
            // DataInizio, so print and export refuse until the user changes the dates.
            DataInizio = new DateTime(DatiGeneraliHotel.DataLavoro.Year, 1, 1);
            DataFine = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            ListaStrutture = this.provider.CaricaStrutture();
            // The "TUTTE" entry is added only when there are at least two records, and it goes at
            // the end, so the default selection stays the first loaded record. An empty list makes
            // ListaStrutture[0] throw.
            if (ListaStrutture.Count > 1)
                ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];

            ListaClifor = this.provider.CaricaClifor();
            // One provider method supplies both lists; the code "C" or "M" tells it which one to
            // load.
            ListaCanali = this.provider.CaricaCanali("C");
            ListaMercati = this.provider.CaricaCanali("M");

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            // Only these two codes exist, and StampaRiassunto treats every code other than "A" as
            // the channel layout.
            ListaTipiStampa.Add(new Tabelle { Codice = "A", Descrizione = "AGENZIA/DITTA (RIEPILOGO X)" });
            ListaTipiStampa.Add(new Tabelle { Codice = "C", Descrizione = "CANALE (RIEPILOGO X)" });
            TipoStampa = ListaTipiStampa[0];

            // Defaults: swSoloDirette and swEscludiVuoti are on, while swCalcoloCommissioni and
            // swIncludiNonPagato stay false.
            swSoloDirette = true;
            swEscludiVuoti = true;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscriber yet, such as before any binding attaches, the event is null and
            // nothing is raised.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }

        internal void StampaRiassunto()
        {
            // An end date before the start date is rejected before anything is loaded; equal dates
            // are allowed.
            if (DataFine < DataInizio)
            {
                MessageBox.Show("Date non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The wait cursor stays through the load and while the modal report window is open. It
            // returns to the arrow only after ShowDialog returns.
            Mouse.OverrideCursor = Cursors.Wait;

            // The four bool switches are passed by position, so swapping two of them would still
            // compile but would change the query.
            ObservableCollection<StampaCassa> dati = provider.CaricaCassa(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, IntermediarioFiltro, CanaleFiltro, MercatoFiltro, TipoStampa.Codice, swEscludiVuoti, swCalcoloCommissioni, swSoloDirette, swIncludiNonPagato);


            List<ParametriReport> lstparam = new List<ParametriReport>();
            ParametriReport param = new ParametriReport();
            // The header values are passed to the report by the names Intestazione1 and
            // Intestazione2.
            param.Nome = "Intestazione1";
            param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            lstparam.Add(param);
            param = new ParametriReport();
            param.Nome = "Intestazione2";
            string tit = "per canale";
            string nomerpt = "Canale";
            // With Codice "A" and swCalcoloCommissioni on, the header reads "Riepilogo commissioni
            // per agenzia dal … al …" and the file is RiepilogoCommissioniAgenzia.rdlc. With "C"
            // the commission switch is ignored here, the word is "fatturato", and the file is
            // RiepilogoFatturatoCanale.rdlc.
            if (TipoStampa.Codice == "A")
            {
                nomerpt = "Agenzia";
                tit = "per agenzia";
            }
            param.Valore = "Riepilogo ";
            if (swCalcoloCommissioni && TipoStampa.Codice=="A")
                param.Valore += "commissioni ";
            else
                param.Valore += "fatturato ";
            // ToShortDateString formats with the current culture.
            param.Valore += tit + " dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            lstparam.Add(param);

            ElsatixRepo repo;
            if (swCalcoloCommissioni && TipoStampa.Codice == "A")
                repo = new ElsatixRepo("RiepilogoFatturato", dati, "RiepilogoCommissioni" + nomerpt + ".rdlc", lstparam);
            else
                repo = new ElsatixRepo("RiepilogoFatturato", dati, "RiepilogoFatturato" + nomerpt + ".rdlc", lstparam);
            repo.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        internal void EsportaDati()
        {
            // Same date check as printing, for the same reason.
            if (DataFine < DataInizio)
            {
                MessageBox.Show("Date non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            Mouse.OverrideCursor = Cursors.Wait;

            ObservableCollection<EsportazioneDati> dati = provider.EsportaDati(StrutturaFiltro.Id, DataInizio, DataFine, CliforFiltro, IntermediarioFiltro, CanaleFiltro, MercatoFiltro, TipoStampa.Codice, swEscludiVuoti, swCalcoloCommissioni, swSoloDirette, swIncludiNonPagato);
            // Unlike printing, the cursor is restored as soon as the data is loaded, before the
            // file is chosen and written.
            Mouse.OverrideCursor = Cursors.Arrow;

            // With no rows nothing is written, but the completion message below still appears.
            if (dati.Count > 0)
            {
                //save file
                string file = Varie.SalvaFile("Commissioni", "csv");
                string content = GetCsv(dati);
                // StreamWriter with a path overwrites an existing file and writes UTF-8; Close
                // flushes the text to disk.
                StreamWriter stream = new StreamWriter(file);
                stream.Write(content);
                stream.Close();
            }

            MessageBox.Show("Esportazione terminata!");
        }

        /// <summary>
        /// Header and rows use the same array from GetProperties, so the columns line up whatever
        /// order it returns. For example, with properties Nome and Importo and one row (x, null),
        /// the output is "Nome;Importo" followed by "x;".
        /// </summary>
        internal string GetCsv(ObservableCollection<EsportazioneDati> list)
        {
            //crea file csv
            string separator = ";";
            var sb = new System.Text.StringBuilder();

            //create header
            System.Reflection.PropertyInfo[] Props = (typeof(EsportazioneDati)).GetProperties();

            for (int index = 0; index <= Props.Length - 1; index++)
            {
                sb.Append(Props[index].Name);
                // The separator goes only between columns, so no line ends with a trailing
                // semicolon.
                if (index < Props.Length - 1)
                {
                    sb.Append(separator);
                }
            }
            sb.AppendLine();

            for (int i = 0; i <= list.Count - 1; i++)
            {
                EsportazioneDati item = list[i];
                for (int j = 0; j <= Props.Length - 1; j++)
                {
                    // A null value leaves an empty field. Other values go through ToString, so
                    // numbers and dates follow the current culture.
                    object val = item.GetType().GetProperty(Props[j].Name).GetValue(item, null);
                    if (val != null)
                    {
                        string value = val.ToString();
                        // CR and LF are each replaced by a space, so "a\r\nb" becomes "a  b" and
                        // the record stays on one line.
                        if (value.Contains("\r"))
                        {
                            value = value.Replace("\r", " ");
                        }
                        if (value.Contains("\n"))
                        {
                            value = value.Replace("\n", " ");
                        }
                        sb.Append(value);
                    }
                    if (j < Props.Length - 1)
                    {
                        sb.Append(separator);
                    }
                }

                sb.AppendLine();
            }

            return sb.ToString();
        }
    }
    
    /// <summary>
    /// Turns a one-letter charge code into bridator label for display; unknown codes give an empty
    /// string, null stays null.
    /// </summary>
    public class AddebitoConverter : System.Windows.Data.IValueConverter
    {
        /// <summary>
        /// The value is matched through ToString, so a string or a char works: "C" gives CLIENTE,
        /// "T" gives TERZI, and "X" gives an empty string.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;

            string desc = string.Empty;
            switch (value.ToString())
            {
                case "C":
                    desc = "CLIENTE";
                    break;
                case "A":
                    desc = "PER CONTO DI";
                    break;
                case "T":
                    desc = "TERZI";
                    break;
            }

            return desc;
        }

        /// <summary>
        /// The converter works one way only: any value sent back from the UI becomes null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }
}
