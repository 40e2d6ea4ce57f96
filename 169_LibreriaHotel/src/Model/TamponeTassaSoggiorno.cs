using System;

namespace LibreriaHotel.Model
{
    /// <summary>
    /// One day with bridator applied percentage. Giorno is a full DateTime, so any time-of-day part is
    /// kept as given.
    /// </summary>
    public class TamponeTassaSoggiorno : Libreria.ZENRELORModel
    {
        private DateTime giorno;
        private decimal percentuale;






        public DateTime Giorno
        {
            get { return giorno; }
            set { giorno = value; OnPropertyChanged("Giorno"); }
        }

        public decimal Percentuale
        {
            get { return percentuale; }
            set { percentuale = value; OnPropertyChanged("Percentuale"); }
        }

    }
}
