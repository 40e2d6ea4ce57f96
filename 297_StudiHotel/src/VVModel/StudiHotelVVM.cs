/*
 * View model of the studies screen. The constructor loads the hotel's general data, the structure
 * list and the default filters. Stampa reads the chosen structure and year, asks the provider for
 * the totals, the arrangement rows and the department rows, and turns them into named parameters
 * and data sources for the "StudiHotel.rdlc" report. The selected structure and year reach the
 * view through the properties that raise PropertyChanged.
 */
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using StudiHotel.DataAccess;
using StudiHotel.Model;
using Strutturericettive = StudiHotel.Model.Strutturericettive;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace StudiHotel.VVModel
{
    public class StudiHotelVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Stack of user controls shown by the page; Page1 creates it and pushes the first control.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        private StudiHotel.DataAccess.StudiHotelProvider provider;

        //////////////////////////////////////////////////////////////////
        /// PROPERTIES COLLEGATE AL XAML

        private StudiHotel.Model.Strutturericettive strutturafiltro;
        /// <summary>
        /// The selected structure; Stampa reads its Id and Descrizione, so it must not be null when
        /// printing.
        /// </summary>
        public StudiHotel.Model.Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private System.Collections.ObjectModel.ObservableCollection<Strutturericettive> listastrutture;
        public System.Collections.ObjectModel.ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private int annofiltro;
        public int AnnoFiltro
        {
            get { return annofiltro; }
            set
            {
                annofiltro = value;
                OnPropertyChanged("AnnoFiltro");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;


        /// <summary>
        /// The order matters: DatiGeneraliHotel has to be loaded first because AnnoFiltro is
        /// computed from its DataLavoro. For example, a DataLavoro in 2024 gives AnnoFiltro 2023.
        /// </summary>
        public StudiHotelVVM(StudiHotel.DataAccess.StudiHotelProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();

            this.AnnoFiltro = this.DatiGeneraliHotel.DataLavoro.Year - 1;
            this.ListaStrutture = provider.CaricaStrutture();
            // "TUTTE" is appended only when there are two or more structures, and it goes at the
            // end, so index 0 stays the first loaded structure. With exactly one structure no
            // "TUTTE" entry is added. With an empty list, the [0] on the next line throws
            // ArgumentOutOfRangeException.
            if (this.ListaStrutture.Count() > 1)
                this.ListaStrutture.Add(new Model.Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            this.StrutturaFiltro = this.ListaStrutture[0];

        }

        /// <summary>
        /// The handler is tested for null first, so raising a change with no subscribers does
        /// nothing.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// The wait cursor is set before loading and set back to the arrow only after
        /// report.ShowDialog returns.
        /// </summary>
        internal void Stampa()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            StudiHotel.Model.DatiStudi datistudi = new Model.DatiStudi();
            System.Collections.ObjectModel.ObservableCollection<DatiArrangiamenti> arrangiamenti = new System.Collections.ObjectModel.ObservableCollection<DatiArrangiamenti>();
            System.Collections.ObjectModel.ObservableCollection<DatiReparti> reparti = new System.Collections.ObjectModel.ObservableCollection<DatiReparti>();
            // The three outputs are created empty and passed by ref, so CaricaDati can fill them
            // or replace them. When "TUTTE" is selected, the Id passed is 0.
            provider.CaricaDati(this.StrutturaFiltro.Id, this.AnnoFiltro, ref datistudi, ref arrangiamenti, ref reparti);

            List<ParametriReport> parametri = new List<ParametriReport>();

            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Struttura ricettiva " + this.StrutturaFiltro.Descrizione;
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "Intestazione2";
            // The "0000" format pads the year to four digits, for example 987 becomes "0987".
            par.Valore = "Dati per studi di settore per l'anno " + this.AnnoFiltro.ToString("0000");
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "Arrivi";
            par.Valore = datistudi.Arrivi.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "Presenze";
            par.Valore = datistudi.Presenze.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "GiorniApertura";
            par.Valore = datistudi.GiorniApertura.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "GiorniVuoti";
            par.Valore = datistudi.GiorniVuoti.ToString();
            parametri.Add(par);

            // Decimal percentages are formatted with ToString() under the current culture, for
            // example 12.5 becomes "12,5" under an Italian culture.
            par = new ParametriReport();
            par.Nome = "PercentualeFinoA3GG";
            par.Valore = datistudi.PercentualeFinoA3GG.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "PercentualeOltre3GG";
            par.Valore = datistudi.PercentualeOltre3GG.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "PercentualePresenzeGratuite";
            par.Valore = datistudi.PercentualePresenzeGratuite.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "PercentualePresenzeScontate50";
            par.Valore = datistudi.PercentualePresenzeScontate50.ToString();
            parametri.Add(par);

            par = new ParametriReport();
            par.Nome = "ImportoTassaSoggiorno";
            par.Valore = datistudi.ImportoTassaSoggiorno.ToString();
            parametri.Add(par);

            ElsatixRepo report;

            // The data sources are added in a fixed order: arrangements first, then departments.
            List<object> sorgenti = new List<object>();
            sorgenti.Add(arrangiamenti);
            sorgenti.Add(reparti);
            report = new ElsatixRepo("StudiHotel", sorgenti, "StudiHotel.rdlc", parametri, true);
            report.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;

        }

    }
}
