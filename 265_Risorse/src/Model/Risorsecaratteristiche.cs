/*
 * Holds three integer ids, its own Id plus IdRisorsa and IdCaratteristicaRisorsa, each setter
 * calling OnPropertyChanged; no uniqueness or nonzero check is made on the pair.
 */
using Libreria;

namespace Risorse.Model
{
    public class Risorsecaratteristiche : ZENRELORModel
    {
        private int id;
        private int idrisorsa;
        private int idcaratteristicarisorsa;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged("IdRisorsa"); }
        }
        public int IdCaratteristicaRisorsa
        {
            get { return idcaratteristicarisorsa; }
            set { idcaratteristicarisorsa = value; OnPropertyChanged("IdCaratteristicaRisorsa"); }
        }
    }
}
