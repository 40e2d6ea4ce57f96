/*
 * Holds the start day and month of a tax period and the whole-number percentage applied from that
 * point. All three ints are stored as given, so day and month are not checked against the
 * calendar.
 */
using Libreria;

namespace LibreriaHotel.Model
{
    public class Perioditassasoggiorno : ZENRELORModel
    {
        private int giornoinizio;
        private int meseinizio;
        private int percentualeapplicata;





        public int GiornoInizio
        {
            get { return giornoinizio; }
            set { giornoinizio = value; OnPropertyChanged("GiornoInizio"); }
        }

        public int MeseInizio
        {
            get { return meseinizio; }
            set { meseinizio = value; OnPropertyChanged("MeseInizio"); }
        }

        public int PercentualeApplicata
        {
            get { return percentualeapplicata; }
            set { percentualeapplicata = value; OnPropertyChanged("PercentualeApplicata"); }
        }
    }
}
