/*
 * Note row for the NR section with nullable dates and amounts per counterparty; unlike
 * spesometrone it has no document number, so its rows differ only by Id, dates and amounts.
 */
using System;

namespace Libreria.Model
{
    public class spesometronr
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public Nullable<System.DateTime> DataDocumento { get; set; }
        public Nullable<System.DateTime> DataRegistrazione { get; set; }
        public Nullable<decimal> Importo { get; set; }
        public Nullable<decimal> Imposta { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
