/*
 * Holds a worker's two employment ids, a progressive number and the name to show, as plain
 * auto-properties.
 */
using System;

namespace StatisticaVociCedolino.Model
{
  public  class Dipendenti
    {
        public Int32 IdRapportoLavoro { get; set; }
        public Int32 IdRapportoLavoroVarianti { get; set; }
        public Int32 Progressivo { get; set; }
        public String Nominativo { get; set; }
    }
}
