/*
 * Records one attendance day: a date, a decimal value and a collection of integer codes. Each is
 * set through a setter that calls OnPropertyChanged.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Presenze : ZENRELORModel
    {
        private DateTime data;

        public DateTime Data
        {
            get { return this.data; }
            set { this.data = value; OnPropertyChanged(nameof(Data)); }
        }

        private decimal valore;

        public decimal Valore
        {
            get { return this.valore; }
            set { this.valore = value; OnPropertyChanged(nameof(Valore)); }
        }

        /// <summary>
        /// Starts null. Adding or removing items is reported by the ObservableCollection itself;
        /// this setter fires only when the whole collection is replaced.
        /// </summary>
        private ObservableCollection<int> presenzegestionecodici;

        public ObservableCollection<int> PresenzeGestioneCodici
        {
            get { return this.presenzegestionecodici; }
            set { this.presenzegestionecodici = value; OnPropertyChanged(nameof(PresenzeGestioneCodici)); }
        }





    }

}
