/*
 * Holds one row tied to a Casseedili by IdCassaEdile: a CodiceLivello string marked
 * LunghezzaMax(3), a MinimoConvenzionale amount and a ContributoPrevedi amount. Every setter
 * stores the value before calling OnPropertyChanged with its own name.
 */
using Libreria;

namespace CasseEdili.Model
{
    public class Casseediliminimi : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idcassaedile;

        public int IdCassaEdile
        {
            get { return idcassaedile; }
            set { idcassaedile = value; OnPropertyChanged("IdCassaEdile"); }
        }

        private string codicelivello;

        [LunghezzaMax(3)]
        public string CodiceLivello
        {
            get { return codicelivello; }
            set { codicelivello = value; OnPropertyChanged("CodiceLivello"); }
        }

        private decimal minimoconvenzionale;

        /// <summary>
        /// A plain decimal, so it reads 0 until set, while the nullable ContributoPrevedi stays
        /// null when never assigned.
        /// </summary>
        public decimal MinimoConvenzionale
        {
            get { return minimoconvenzionale; }
            set { minimoconvenzionale = value; OnPropertyChanged("MinimoConvenzionale"); }
        }

        private decimal? contributoprevedi;

        public decimal? ContributoPrevedi
        {
            get { return contributoprevedi; }
            set { contributoprevedi = value; OnPropertyChanged("ContributoPrevedi"); }
        }
    }
}
