using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazioni - Addebiti Annotazioni
    /// Tabelle di collegamento: addebiti, annotazioni
    /// </summary>
    public class addebitiannotazioni
    {
        /// <summary>
        /// ID Unico Tabella Addebiti Annotazioni
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Riferimento a Addebiti: addebiti
        /// </summary>
        public int IdAddebiti { get; set; }
        /// <summary>
        /// Riferimento a Annotazioni: annotazioni
        /// </summary>
        public int? IdAnnotazioni { get; set; }
        /// <summary>
        /// Quantità dell' articolo Tabella Addebiti
        /// </summary>
        public decimal Quantita { get; set; }
        /// <summary>
        /// Prezzo dell'articolo Tabella Addebiti
        /// </summary>
        public decimal? Valore { get; set; }
        /// <summary>
        /// Indica una descrizione personalizzata dell'annotazione
        /// </summary>
        public string DescrizioneVariabile { get; set; }
        /// <summary>
        /// Identifica se l'annotazione è di tipo vegetariano, vegano, ecc
        /// </summary>
        public string Tipo { get; set; }
        /// <summary>
        /// The owning charge, linked by IdAddebiti. annotazioni is null when IdAnnotazioni is not
        /// set.
        /// </summary>
        public virtual addebiti? addebiti { get; set; }
        public virtual annotazioni? annotazioni { get; set; }


    }
}
