/*
 * Parameter row made of a table type, code, description and a Valori string, which rows in
 * prenotazionidettaglio, depositopulizie, articoliscadenze and articolimanutenzioni refer to
 * through the collections below. The constructor starts each of those collections as an empty
 * list, so a new instance can take items without null checks.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tabellaparametri
    {
        public int Id { get; set; }
        public string TipoTabella { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Valori is a single string; any structure inside it is not parsed by this class.
        /// </summary>
        public string Valori { get; set; }

        /// <summary>
        /// Two separate collections point at the same table, so each must map to bridator own foreign
        /// key on prenotazionidettaglio or the relationships collide.
        /// </summary>
        public virtual List<prenotazionidettaglio> prenotazionidettaglio_IdVoloArrivo { get; set; }
        public virtual List<prenotazionidettaglio> prenotazionidettaglio_IdVoloPartenza { get; set; }
        public virtual List<depositopulizie> depositopulizie { get; set; }
        public virtual List<articoliscadenze> articoliscadenze { get; set; }
        public virtual List<articolimanutenzioni> articolimanutenzioni { get; set; }

        /// <summary>
        /// The setters stay public, so a caller can still replace any of these lists with null
        /// after construction.
        /// </summary>
        public tabellaparametri()
        {
            prenotazionidettaglio_IdVoloArrivo = new List<prenotazionidettaglio>();
            prenotazionidettaglio_IdVoloPartenza = new List<prenotazionidettaglio>();
            this.depositopulizie = new List<depositopulizie>();
            this.articoliscadenze = new List<articoliscadenze>();
            this.articolimanutenzioni = new List<articolimanutenzioni>();

        }
    }
}
