/*
 * Document row for the FN section with NumeroDocumento, nullable DataDocumento and
 * DataRegistrazione, NoleggioLeasing and nullable amounts for one counterparty.
 */
using System;

namespace Libreria.Model
{
    public class spesometrofn
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public Nullable<System.DateTime> DataDocumento { get; set; }
        public Nullable<System.DateTime> DataRegistrazione { get; set; }
        public string NumeroDocumento { get; set; }
        public string NoleggioLeasing { get; set; }
        /// <summary>
        /// Importo and Imposta are stored separately, and nothing here checks one against the
        /// other.
        /// </summary>
        public Nullable<decimal> Importo { get; set; }
        public Nullable<decimal> Imposta { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
