/*
 * Flat row for excise tables: type, code and description, an optional validity range, two movement
 * flags, several classification codes, unit and chapter, a size range, a value and an optional
 * IdParent link to another row of the same kind.
 */
using System;

namespace Libreria.Model
{
    public class tabelleaccise
    {
        public int Id { get; set; }
        public string TipoTabelle { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// ValiditaDal and ValiditaAl are nullable independently, so either end of the range can be
        /// left without a stored date.
        /// </summary>
        public DateTime? ValiditaDal { get; set; }
        public DateTime? ValiditaAl { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public bool? MovimentiInterni { get; set; }
        public bool? MovimentiEsterni { get; set; }
        public int? IdParent { get; set; }
        public string Cpa { get; set; }
        public string Nc { get; set; }
        public string Taric { get; set; }
        public string Cadd { get; set; }
        public string Um { get; set; }
        public string Capitolo { get; set; }
        /// <summary>
        /// TagliaDa and TagliaA are separate nullable decimals; either bound may be null without
        /// the other.
        /// </summary>
        public decimal? TagliaDa { get; set; }
        public decimal? TagliaA { get; set; }
        public decimal? Valore { get; set; }
        public string CompatibilitaTipoContrassegno { get; set; }

    }
}
