/*
 * Closure period of a facility from DataInizio to DataFine. Both dates are required, and nothing
 * here orders them.
 */
using System;

namespace Libreria.Model
{
    public class strutturericettivechiusure
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }

        public virtual strutturericettive strutturericettive { get; set; }

    }
}
