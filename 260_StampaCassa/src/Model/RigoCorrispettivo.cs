/*
 * Holds one row's totals and nullable first and last numbers, and builds three display strings
 * from those numbers. FattureEmesse, RicevuteEmesse and NoteCreditoEmesse are computed on each
 * read from their Prima and Ultima pair, so they have no setter and always reflect the current
 * numbers.
 */
using System;
using System.Linq;
using System.Text;

namespace StampaCassa.Model
{
    public class RigoCorrispettivo
    {
        public int Sezionale { get; set; }
        public string CodiceIva { get; set; }
        public bool swOmaggio { get; set; }
        public Nullable<decimal> Aliquota { get; set; }
        /// <summary>
        /// Corrispettivo, Ricevute, Fatture and RicevuteNonPagate are non-nullable, so unset totals
        /// read 0, while Aliquota stays null.
        /// </summary>
        public decimal Corrispettivo { get; set; }

        public decimal Ricevute { get; set; }

        public decimal Fatture { get; set; }

        public Nullable<int> PrimaRicevuta { get; set; }
        public Nullable<int> UltimaRicevuta { get; set; }
        

        public Nullable<int> PrimaFattura { get; set; }
        public Nullable<int> UltimaFattura { get; set; }

        public Nullable<int> PrimaNotaCredito { get; set; }
        public Nullable<int> UltimaNotaCredito { get; set; }

        /// <summary>
        /// This pair has no matching formatted string property.
        /// </summary>
        public Nullable<int> PrimaRicevutaNonPagata { get; set; }
        public Nullable<int> UltimaRicevutaNonPagata { get; set; }
               

        public string FattureEmesse
        {
            get 
            {
                // When both ends are null the result is an empty string; otherwise it is start, "
                // - ", end, with a missing end written as nothing. For example, 12 and 18 give "12
                // - 18", 12 and null give "12 - ", and null and 18 give " - 18".
                if(!PrimaFattura.HasValue && !UltimaFattura.HasValue)
                return string.Empty;
                else
                {
                    StringBuilder s = new StringBuilder(!PrimaFattura.HasValue ? string.Empty: PrimaFattura.Value.ToString());
                    s.Append(" - ");
                    s.Append(!UltimaFattura.HasValue ? string.Empty : UltimaFattura.Value.ToString());
                    return s.ToString();
                }    
            }
        }

        public string RicevuteEmesse
        {
            get
            {
                // Same rule as FattureEmesse, applied to PrimaRicevuta and UltimaRicevuta.
                if (!PrimaRicevuta.HasValue && !UltimaRicevuta.HasValue)
                    return string.Empty;
                else
                {
                    StringBuilder s = new StringBuilder(!PrimaRicevuta.HasValue ? string.Empty : PrimaRicevuta.Value.ToString());
                    s.Append(" - ");
                    s.Append(!UltimaRicevuta.HasValue ? string.Empty : UltimaRicevuta.Value.ToString());
                    return s.ToString();
                }
            }
        }

        

        public string NoteCreditoEmesse
        {
            get
            {
                // Same rule as FattureEmesse, applied to PrimaNotaCredito and UltimaNotaCredito.
                if (!PrimaNotaCredito.HasValue && !UltimaNotaCredito.HasValue)
                    return string.Empty;
                else
                {
                    StringBuilder s = new StringBuilder(!PrimaNotaCredito.HasValue ? string.Empty : PrimaNotaCredito.Value.ToString());
                    s.Append(" - ");
                    s.Append(!UltimaNotaCredito.HasValue ? string.Empty : UltimaNotaCredito.Value.ToString());
                    return s.ToString();
                }
            }
        }

        public decimal RicevuteNonPagate { get; set; }
    }
}
