/*
 * Document row for the FE section linking one counterparty to a NumeroFattura, with three nullable
 * switches, NoleggioLeasing, nullable dates and nullable Importo and Imposta.
 */
using System;

namespace Libreria.Model
{
    public class spesometrofe
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public Nullable<bool> swDocumentoRiepilogativo { get; set; }
        public Nullable<bool> swIvaNonEsposta { get; set; }
        public string NoleggioLeasing { get; set; }
        public Nullable<bool> swAutoFattura { get; set; }
        /// <summary>
        /// Both dates are nullable, so sorting or filtering rows by date must handle rows that have
        /// neither.
        /// </summary>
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
