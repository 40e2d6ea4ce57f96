/*
 * A closure period of a structure, linked to it through IdStrutturaRicettiva and bounded by
 * DataInizio and DataFine.
 */
using System;

namespace StudiHotel.Model
{
    public class Strutturericettivechiusure
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
    }
}
