/*
 * Plain property bag with no base class or logic, holding a document's date, type, number and
 * description, its sezionale and cassa, Camera, several amount columns, the operator, a
 * registration date and sospeso data.
 */
using System;

namespace StampaCassa.Model
{
    public class DatoCassa
    {        
        public Nullable<DateTime> DataDocumento { get; set; }
        public string TipoDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Descrizione { get; set; }
        public int SezionaleDocumento { get; set; }
        /// <summary>
        /// Stored as a byte, so values range from 0 to 255.
        /// </summary>
        public byte CassaDocumento { get; set; }
        public string Camera { get; set; }
        public Nullable<decimal> Importo { get; set; }
        public Nullable<decimal> Entrate { get; set; }
        public Nullable<decimal> Uscite { get; set; }
        public Nullable<decimal> CorrispettivoNonPagato { get; set; }
        public string SiglaOperatore { get; set; }
        public Nullable<DateTime> DataRegistrazione { get; set; }
        /// <summary>
        /// This is the only non-nullable amount here, so it reads 0 when never set, while the other
        /// amounts read null.
        /// </summary>
        public decimal ImportoSospeso { get; set; }
        public string IntestatarioSospeso { get; set; }
        public Nullable<decimal> ScontoCassa { get; set; }
        public string Nazione { get; set; }
    }
}
