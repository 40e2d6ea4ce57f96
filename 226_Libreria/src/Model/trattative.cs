/*
 * Models one sales negotiation for a registry entry and a technician, with type, state, contact
 * date, five nullable activity flags and free-text notes. Its contacts list starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class trattative
    {
        public trattative()
        {
            this.contatti = new List<contatti>();
        }

        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public string Segnalatore { get; set; }
        /// <summary>
        /// IdTecnici and IdAnagrafica are plain ints, so an unset instance holds 0 rather than
        /// null.
        /// </summary>
        public int IdTecnici { get; set; }
        public string Stato { get; set; }
        /// <summary>
        /// DataContatto is not nullable, so an unset instance carries the default DateTime.MinValue
        /// rather than a missing value.
        /// </summary>
        public System.DateTime DataContatto { get; set; }
        public Nullable<bool> FlagTelefonata { get; set; }
        public Nullable<bool> FlagVisita { get; set; }
        public Nullable<bool> FlagDimostrazione { get; set; }
        public Nullable<bool> FlagDocumentazione { get; set; }
        public Nullable<bool> FlagOfferta { get; set; }
        public string Altro { get; set; }
        public string Opportunita { get; set; }
        public string Relazioni { get; set; }
        public string Valutazioni { get; set; }
    
        public virtual anagrafica anagrafica { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<contatti> contatti { get; set; }
    }
}
