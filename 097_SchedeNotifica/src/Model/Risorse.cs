/*
 * Plain data holder for one resource row: ids, code, description and optional grouping, order,
 * maximum quantity, supply days and flags. It has no base class and no change notification, so
 * bound views are not told when a property changes. Each nullable property is null when the value
 * is unknown.
 */
namespace SchedeNotifica.Model
{
    public class Risorse
    {
        public int Id
        {
            get;
            set;
        }//id.risorse

        public int IdStrutturaRicettiva
        {
            get;
            set;
        }//id.struttura ricettiva

        public int IdTipologieRisorse
        {
            get;
            set;
        }//id tipologia risorse

        public string Codice
        {
            get;
            set;
        }//codice risorsa

        public string Descrizione
        {
            get;
            set;
        }//descrizione risorsa

        /// <summary>
        /// byte? limits Raggruppamento and GiorniFornitura to 0–255; short? limits Ordine and
        /// QuantitaMassima to −32768–32767.
        /// </summary>
        public byte? Raggruppamento
        {
            get;
            set;
        }//raggruppamento

        public short? Ordine
        {
            get;
            set;
        }//ordina per risorse

        public short? QuantitaMassima
        {
            get;
            set;
        }//quantita massima

        public bool? swEsterna
        {
            get;
            set;
        }//esterna

        public byte? GiorniFornitura
        {
            get;
            set;
        }//giorni fornitura

        public bool? swObsoleto
        {
            get;
            set;
        }//obsoleto
    }
}
