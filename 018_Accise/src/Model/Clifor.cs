/*
 * Plain data holder for a customer or supplier record, with auto-properties that raise no change
 * notifications and have no validation.
 */
namespace Accise.Model
{
    public class Clifor
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Codice { get; set; }

        public string acciseStatoProvenienzaDestinazione { get; set; }

        public int? acciseTipoOperatore { get; set; }

        public string acciseCodice { get; set; }

        public string RagionprineVane { get; set; }

        public string Indirizzo { get; set; }
        /// <summary>
        /// As an int, any leading zeros in the text form of the value are not kept.
        /// </summary>
        public int Cap { get; set; }
        public string Citta { get; set; }
        public string Provincia { get; set; }
        public string PartitaIva { get; set; }
        public string CodiceFiscale { get; set; }
    }
}
