/*
 * Holds the filter state for the minors reports and produces them. The constructor loads the
 * working data and the structure list through the provider, selects the first structure and builds
 * the five report types with PC chosen. The user control writes per-type default dates and ages
 * into these properties. Stampa then reads them, calls CaricaBambini or CaricaBambiniPrenotati,
 * builds two header parameters and opens the report window with the matching .rdlc file.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneTabelle = Libreria.GestioneTabelle;

namespace ElencoMinori.VVModel
{
    public class ElencoMinoriVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack of user controls; the page pushes this screen's control as bridator first
        /// entry.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Passed in by the page; every data load goes through it.
        /// </summary>
        DataAccess.ElencoMinoriProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Its DataLavoro is the working date: the PC report uses it as its day, and the control
        /// derives default periods from it.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private Model.Strutturericettive strutturafiltro;
        public Model.Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Model.Strutturericettive> listastrutture;

        public ObservableCollection<Model.Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        /// <summary>
        /// Start date, or for PR and PI the single day; PC ignores it in favour of DataLavoro.
        /// </summary>
        private DateTime datainiziofiltro;

        public DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }


        /// <summary>
        /// End of the PF and PP period; the PC, PR and PI reports pass it along, but CaricaBambini
        /// reads it only for PF.
        /// </summary>
        private DateTime datafinefiltro;

        public DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }

        /// <summary>
        /// Its Codice selects the report branch in Stampa and the visible fields in the control.
        /// </summary>
        private GestioneTabelle.Tabelle tipostampa;

        public GestioneTabelle.Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private ObservableCollection<GestioneTabelle.Tabelle> listatipistampa;

        public ObservableCollection<GestioneTabelle.Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }

        /// <summary>
        /// Lowest age kept, inclusive; 0 keeps the youngest and drops the extra header clause.
        /// </summary>
        private int annidafiltro;

        public int AnniDaFiltro
        {
            get { return annidafiltro; }
            set 
            {
                annidafiltro = value;
                OnPropertyChanged("AnniDaFiltro");
            }
        }

        /// <summary>
        /// Age limit, exclusive: with 12, an 11-year-old is listed and a 12-year-old is not. It is
        /// 0 until set, and the control sets 12 when PC, PR or PI is selected.
        /// </summary>
        private int anniafiltro;
        
        public int AnniAFiltro
        {
            get { return anniafiltro; }
            set 
            {
                anniafiltro = value;
                OnPropertyChanged("AnniAFiltro");
            }
        }


        public ElencoMinoriVVM(DataAccess.ElencoMinoriProvider provider)
        {
            this.provider = provider;
            // The working data must be loaded before any report, since DataLavoro feeds both the
            // defaults and the PC branch.
            this.DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix(); 
            this.ListaStrutture = this.provider.CaricaStrutture();
            // Indexing the first structure throws if the provider returns none.
            this.StrutturaFiltro = ListaStrutture[0];

            ListaTipiStampa = new ObservableCollection<GestioneTabelle.Tabelle>();
            ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "PC", Descrizione = "PRESENTI IN CASA" });
            ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "PR", Descrizione = "PARTENTI IL ..." });
            ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "PI", Descrizione = "PRESENTI IL ..." });
            ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "PF", Descrizione = "PRESENZE PER FASCIA" });
            ListaTipiStampa.Add(new GestioneTabelle.Tabelle() { Codice = "PP", Descrizione = "PRESENZE FUTURE" });
            // Set after the list is filled; the control's selection handler, not this setter,
            // applies the defaults for it.
            TipoStampa = ListaTipiStampa[0];
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // The null check skips raising the event when nothing is subscribed.
            if (PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void Stampa()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            string etae = string.Empty;

            // For AnniDaFiltro 3 the suffix is " e maggiori di 3 anni"; 0 leaves it empty.
            if (this.AnniDaFiltro != 0)
                etae = " e maggiori di " + this.AnniDaFiltro.ToString() + " anni";

            switch (TipoStampa.Codice)
            {
                case "PC" :
                case "PR" :
                case "PI" :
                    // PC is always read on the working date; PR and PI are read on
                    // DataInizioFiltro.
                    var dati = this.provider.CaricaBambini(StrutturaFiltro.Id,TipoStampa, TipoStampa.Codice == "PC" ? DatiGeneraliHotel.DataLavoro : DataInizioFiltro, DataFineFiltro, AnniDaFiltro, AnniAFiltro);
                    List<Main.ParametriReport> lpar = new List<Main.ParametriReport>();
                    Main.ParametriReport par = new Main.ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Struttura ricettiva " + this.StrutturaFiltro.Descrizione;
                    lpar.Add(par);

                    par = new Main.ParametriReport();
                    par.Nome = "Intestazione2";
                    par.Valore = "Elenco minori di " + AnniAFiltro.ToString() + " anni" + etae + " in casa il " + this.DatiGeneraliHotel.DataLavoro.ToShortDateString();
                    // Replaces the PC wording for PR and PI: with a limit of 12, PR gives "Elenco
                    // minori di 12 anni in partenza il" followed by the date.
                    if (TipoStampa.Codice != "PC")
                        par.Valore = "Elenco minori di " + AnniAFiltro.ToString() + " anni" + etae + (TipoStampa.Codice == "PR" ? " in partenza" : " presenti") + " il " + DataInizioFiltro.ToShortDateString();
                    lpar.Add(par);

                    Main.ElsatixRepo winrep = new Main.ElsatixRepo("ElencoMinori", dati, "ElencoMinoriDettaglio.rdlc", lpar);
                    winrep.ShowDialog();
                    break;
                case "PF":
                    // The fixed 0 to 18 range keeps every minor regardless of the age fields,
                    // which the control hides for PF; the provider adds nights and band and drops
                    // guests with no night in the period.
                    dati = this.provider.CaricaBambini(StrutturaFiltro.Id, TipoStampa, DataInizioFiltro, DataFineFiltro,0,18);
                    lpar = new List<Main.ParametriReport>();
                    par = new Main.ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Struttura ricettiva " + this.StrutturaFiltro.Descrizione;
                    lpar.Add(par);

                    par = new Main.ParametriReport();
                    par.Nome = "Intestazione2";
                    par.Valore = "Presenze minori per fascia di età" + " dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    lpar.Add(par);

                    winrep = new Main.ElsatixRepo("ElencoMinori", dati, "ElencoMinoriPresenze.rdlc", lpar);
                    winrep.ShowDialog();
                    break;
                case "PP" :
                    // PP yields daily counts, a different row type, so it needs its own variable
                    // and report file.
                    var datip = this.provider.CaricaBambiniPrenotati(StrutturaFiltro.Id, DataInizioFiltro, DataFineFiltro);
                    lpar = new List<Main.ParametriReport>();
                    par = new Main.ParametriReport();
                    par.Nome = "Intestazione1";
                    par.Valore = "Struttura ricettiva " + this.StrutturaFiltro.Descrizione;
                    lpar.Add(par);

                    par = new Main.ParametriReport();
                    par.Nome = "Intestazione2";
                    par.Valore = "Presenze future di minori" + " dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    lpar.Add(par);

                    winrep = new Main.ElsatixRepo("ElencoMinori", datip, "ElencoMinoriPrenotati.rdlc", lpar);
                    winrep.ShowDialog();
                    break;
            }
            
            // Runs after the report window's ShowDialog call, or straight away when the code
            // matches no case.
            Mouse.OverrideCursor = Cursors.Arrow;
        }
    }
}
