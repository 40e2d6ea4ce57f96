/*
 * Declares three plain data classes made only of auto-implemented properties, with no validation,
 * defaults or links between them. Other code fills and reads them, and a nullable property left
 * unassigned reads as null.
 */
using System;

namespace DatiModulo.Model
{
    public class Ctrhotel
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Colore { get; set; }
        /// <summary>
        /// bool? has three states (true, false and null), so a reader must decide what an unset
        /// value means.
        /// </summary>
        public bool? swSerie { get; set; }
    }

    public class Canali
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    public class Servizi
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string CodiceIva { get; set; }
        public bool? htlswAddebitoPersona { get; set; }
        /// <summary>
        /// byte? limits the value to 0..255 or null, and no narrower range is enforced here.
        /// </summary>
        public byte? htlPeriodicita { get; set; }
        public bool? htlswAddebitoAgenzia { get; set; }
        public int? IdArticolo { get; set; }
        public int? IdSottoconto { get; set; }
        /// <summary>
        /// DateTime? lets an unset end date stay null instead of reading as DateTime.MinValue.
        /// </summary>
        public DateTime? DaTaFineUtilizzo { get; set; }
        public string htlTipoServizio { get; set; }
        public bool? htlswIncidenzaSalaBreakfast { get; set; }
        public bool? htlswIncidenzaSalaLunch { get; set; }
        public bool? htlswIncidenzaSalaDinner { get; set; }
    }
}
