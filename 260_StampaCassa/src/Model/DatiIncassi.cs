/*
 * Extends ZENRELORModel with two parallel sets of document fields: the Incasso-suffixed set with
 * its own cassa id and total, and an unsuffixed set with Importo and Abbuono.
 */
using System;
using LibreriaStampe.GestioneStampe;
namespace StampaCassa.Model
{
    public class DatiIncassi : Libreria.ZENRELORModel
    {
        public int IdCassaIncasso { get; set; }
        public int SezionaleIncasso { get; set; }
        public string TipoDocumentoIncasso { get; set; }
        public DateTime DataDocumentoIncasso { get; set; }
        public string NumeroDocumentoIncasso { get; set; }
        public Nullable<decimal> TotaleDocumento { get; set; }
        public int Sezionale { get; set; }
        public string TipoDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        /// <summary>
        /// This is an int, whereas NumeroDocumentoIncasso is a string.
        /// </summary>
        public int NumeroDocumento { get; set; }
        public Nullable<decimal> Importo { get; set; }
        public Nullable<decimal> Abbuono { get; set; }
    }
}
