/*
 * Holds the filter settings for one report run: company, date range, period and three switches.
 * Most setters raise a change notification through the base class so bound controls refresh.
 * AnnoCorrente and MeseCorrente are plain auto-properties without notification; the view model
 * fills them just before asking the provider for data. The view model also sets the dates and all
 * three switches when it builds this object.
 */
using Libreria;
using System;
using GPDifferenzeTimbrature.Model;

namespace GPDifferenzeTimbrature.Model
{
    public class GPDifferenzeTimbrature : ZENRELORModel
    {
        private Aziende azienda;
        private string rigastato;
        private DateTime dalladata;
        private DateTime alladata;
        /// <summary>
        /// Starts as true even before the view model sets it, so a fresh instance already orders by
        /// employee.
        /// </summary>
        private bool swordinedipendenti = true;
        private bool swdifetto;
        private bool sweccesso;

        public Aziende Azienda
        {
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
            get { return azienda; }

        }
        /// <summary>
        /// Raises no change notification, so a bound control would not see updates; it is copied
        /// from the view model only at print time.
        /// </summary>
        public int AnnoCorrente
        {
            set;
            get;
        }
        public int MeseCorrente
        {
            set;
            get;
        }
        public string RigaStato
        {
            set
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
            get
            {
                return rigastato;
            }
        }
        /// <summary>
        /// The view model sets this to day 1 of the current month and AllaData to that month's last
        /// day.
        /// </summary>
        public DateTime DallaData
        {
            set
            {
                dalladata = value;
                OnPropertyChanged("DallaData");
            }
            get { return dalladata; }
        }
        public DateTime AllaData
        {
            set
            {
                alladata = value;
                OnPropertyChanged("AllaData");
            }
            get { return alladata; }
        }
        public bool swOrdineDipendenti
        {
            set
            {
                swordinedipendenti = value;
                OnPropertyChanged("swOrdineDipendenti");
            }
            get { return swordinedipendenti; }
        }
        public bool swDifetto
        {
            set
            {
                swdifetto = value;
                OnPropertyChanged("swDifetto");
            }
            get
            {
                return swdifetto;
            }
        }
        public bool swEccesso
        {
            set
            {
                sweccesso = value;
                OnPropertyChanged("swEccesso");
            }
            get
            {
                return sweccesso;
            }
        }
    }
}
