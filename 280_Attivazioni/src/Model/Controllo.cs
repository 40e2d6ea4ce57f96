using System;
using Libreria;

namespace Attivazioni.Model
{
    /// <summary>
    /// One row of an activation check; none of bridator properties notify, so values must be set before
    /// binding.
    /// </summary>
    public class Controllo : ZENRELORModel
    {
        public int IdClientiInterno { get; set; }
        public string Cliente { get; set; }
        public byte NumeroAttivazioni { get; set; }
        public int IdSeriale { get; set; }
        public string Seriale { get; set; }
        public DateTime UltimaAttivazione { get; set; }
        public bool DaDisattivare { get; set; }
    }
}
