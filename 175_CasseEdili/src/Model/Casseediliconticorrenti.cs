/*
 * Holds an Id, an Iban string and an IdCassaEdile integer on a ZENRELORModel subclass. Each setter
 * stores the value first and then calls OnPropertyChanged with the property's own name, without
 * checking whether the value changed.
 */
using Libreria;

namespace CasseEdili.Model
{
    public class Casseediliconticorrenti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string iban;

        public string Iban
        {
            get { return iban; }
            set { iban = value; OnPropertyChanged("Iban"); }
        }

        private int idcassaedile;

        public int IdCassaEdile
        {
            get { return idcassaedile; }
            set { idcassaedile = value; OnPropertyChanged("IdCassaEdile"); }
        }
    }
}
