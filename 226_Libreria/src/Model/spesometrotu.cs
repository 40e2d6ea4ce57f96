/*
 * Invoice row for the TU section with NumeroFattura, nullable dates and amounts, Provenienza and a
 * module number for one counterparty.
 */
using System;

namespace Libreria.Model
{
    public class spesometrotu
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        /// <summary>
        /// IdClifor is a required int with clifor as its navigation, so every row must name a
        /// counterparty.
        /// </summary>
        public int IdClifor { get; set; }
        public Nullable<System.DateTime> DataDocumento { get; set; }
        public Nullable<System.DateTime> DataRegistrazione { get; set; }
        public string NumeroFattura { get; set; }
        public Nullable<decimal> Importo { get; set; }
        public Nullable<decimal> Imposta { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
