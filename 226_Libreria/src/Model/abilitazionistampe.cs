using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// Memorizza le operazioni di produzione documenti e consente di decrementare i numeri di documenti se non corretti o alterati.
    /// La procedura controlla al massimo da 50 operazioni e solo nello stesso giorno.
    /// </summary>
    public class abilitazionistampe
    {
        /// <summary>
        /// Progressivo univoco delle operazioni
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Data e ora di registrazione dell'operazione
        /// </summary>
        public DateTime DataEffettuazione { get; set; }
        /// <summary>
        /// Codice del parametru progressivo documenti
        /// </summary>
        public string Tipo { get; set; }
        /// <summary>
        /// Riferimento all'identificativo del modulo per la stampa
        /// </summary>
        public byte TipoModulistica { get; set; }
        /// <summary>
        /// Numero di documenti correggibile
        /// </summary>
        public int Quantita { get; set; }
        /// <summary>
        /// Identificativo del documento di riferimento di: clifor, movimenti, ecc...
        /// </summary>
        public string Riferimento { get; set; }

    }
}
