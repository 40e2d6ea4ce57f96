/*
 * Holds one set of billing details as plain settable strings, with no defaults or validation, so
 * any field can be null or empty.
 */
namespace Libreria
{
    public class DatiFatturazione
    {
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Citta { get; set; }
        public string Prov { get; set; }
        public string Nazione { get; set; }
        public string Cap { get; set; }
        /// <summary>
        /// PIVA and CODFIS are independent strings and nothing here requires either one to be set.
        /// </summary>
        public string PIVA { get; set; }
        public string CODFIS { get; set; }
        public string CodFatElet { get; set; }        // Corrisponde a Codice_Fatturazione Elettronica (SDI)
        public string EmailFatElet { get; set; }      // Corrisponde a PEC
    }
}
