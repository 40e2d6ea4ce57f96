/*
 * Holds one yearly expense row for a subject, keyed by IdAnagrafica, IdTabella and Anno, with an
 * optional int ImportoSpesa and an optional decimal AmmontareDetrazione.
 */
using System;

namespace Libreria.Model
{
    public class anagraficaoneri
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int IdTabella { get; set; }
        public int Anno { get; set; }
        public Nullable<int> ImportoSpesa { get; set; }
        public Nullable<decimal> AmmontareDetrazione { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
