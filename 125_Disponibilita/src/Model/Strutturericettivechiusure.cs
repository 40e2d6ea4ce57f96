using System;

namespace Disponibilita.Model
{
    /// <summary>
    /// A closure period of one property, with bridator start and end dates.
    /// </summary>
    public class Strutturericettivechiusure
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
    }
}
