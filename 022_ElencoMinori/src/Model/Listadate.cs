/*
 * Holds one day's row for the future-presence report: CaricaBambiniPrenotati sets Data and adds
 * each minor staying that night to the count of that minor's age band.
 */
using System;
using Libreria;

namespace ElencoMinori.Model
{
    public class Listadate : ZENRELORModel
    {
        private DateTime data;

        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }

        /// <summary>
        /// The three counts stay null rather than 0 when no minor of that band is present; the
        /// provider adds a day only if at least one count is non-null.
        /// </summary>
        private Nullable<int> infanti;

        public Nullable<int> Infanti
        {
            get { return infanti; }
            set
            {
                infanti = value;
                OnPropertyChanged("Infanti");
            }
        }

        private Nullable<int> bambini;

        public Nullable<int> Bambini
        {
            get { return bambini; }
            set
            {
                bambini = value;
                OnPropertyChanged("Bambini");
            }
        }

        private Nullable<int> ragazzi;

        public Nullable<int> Ragazzi
        {
            get { return ragazzi; }
            set
            {
                ragazzi = value;
                OnPropertyChanged("Ragazzi");
            }
        }


    }
}
