/*
 * Document row for the FR section of one counterparty, with four nullable switches, nullable dates
 * and amounts, Provenienza and a module number.
 */
using System;

namespace Libreria.Model
{
    public class spesometrofr
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public Nullable<bool> swDocumentoRiepilogativo { get; set; }
        public Nullable<bool> swIvaNonEsposta { get; set; }
        /// <summary>
        /// Unlike spesometrofe, this type has swReverseCharge and no NumeroFattura or
        /// NoleggioLeasing, so code shared between the two cannot assume the same members.
        /// </summary>
        public Nullable<bool> swReverseCharge { get; set; }
        public Nullable<bool> swAutoFattura { get; set; }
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
