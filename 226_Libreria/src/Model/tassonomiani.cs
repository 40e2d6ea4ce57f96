/*
 * Taxonomy element identified by its TassonomiaXblr tag, with description, value and period types,
 * a numeric type and a linkable flag. It owns per-year tassonomiabilanciesercizi settings and
 * per-year tassonomianiesercizio layout rows.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tassonomiani
    {
        public int Id { get; set; }
        public string TassonomiaXblr { get; set; }
        public string Descrizione { get; set; }
        public bool? swCollegabile { get; set; }
        public string TipoValore { get; set; }
        public string PeriodType { get; set; }
        public string TipoNumerico { get; set; }
        public virtual List<tassonomiabilanciesercizi> tassonomiabilanciesercizi { get; set; }
        public virtual List<tassonomianiesercizio> tassonomianiesercizio { get; set; }

        /// <summary>
        /// Starting both collections as empty lists lets code add per-year rows to a new element
        /// without creating the lists first.
        /// </summary>
        public tassonomiani()
        {
            this.tassonomiabilanciesercizi = new List<tassonomiabilanciesercizi>();
            this.tassonomianiesercizio = new List<tassonomianiesercizio>();
        }
    }
}
