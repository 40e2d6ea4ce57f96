/*
 * Bindable option set: a swSingola flag plus Anno and Mese, each setter storing the value and
 * raising OnPropertyChanged. No check keeps Mese within 1 to 12 or Anno positive, and the three
 * start at false, 0 and 0.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DlgApprendisti : ZENRELORModel
    {

        private bool swsingola;
        public bool swSingola
        {
            get { return swsingola; }
            set
            {
                swsingola = value;
                OnPropertyChanged("swSingola");
            }
        }

        private int anno;

        public int Anno
        {
            get { return anno; }
            set { anno = value;
                OnPropertyChanged("Anno");
            }
        }

        private int mese;
        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }
    }
}
