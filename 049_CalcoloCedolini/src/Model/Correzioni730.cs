/*
 * Plain record of one change for a Dipendente, with no change notifications: its Tipo, previous
 * value and current value.
 */
using System;

namespace CalcoloCedolini.Model
{
    public class Correzioni730
    {
        public String Dipendente { get; set; }

        public String Tipo { get; set; }

        public decimal ValorePrecedente { get; set; }

        public decimal ValoreAttuale { get; set; }
    }
}
