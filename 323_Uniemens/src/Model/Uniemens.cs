using Controlli;
using Libreria;
using Model;
using System.Collections.ObjectModel;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    /// <summary>
    /// An employee's full return. The child tables are public fields, so they raise no change
    /// notification and start out null until a caller fills them.
    /// </summary>
    public class Uniemens:Uniemensdipendenti
    { 
        public ObservableCollection<Uniemenstag> Ttag;
        public ObservableCollection<Uniemenscig> Tcig;
        public ObservableCollection<Uniemensautorizcig> Tautorizcig;
        public ObservableCollection<Uniemensvariazioni> Tvariazioni;
        public ObservableCollection<Uniemenssettimane> Tsettimane;
        public ObservableCollection<Uniemensgiorni> Tgiorni;
        public ObservableCollection<Uniemensmeseprec> Tmeseprec;
        public ObservableCollection<Uniemensgiorno> TUniemensgiorno;
        public ObservableCollection<Uniemensdifferenzeaccredito> TUniemensdifferenzeaccredito;
        public ObservableCollection<Uniemensinfoagg> Tinfoagg;
        public ObservableCollection<Uniemenseventicig> TUniemenseventicig;
    }
}
