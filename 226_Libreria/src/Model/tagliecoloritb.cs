/*
 * Lookup row of the tagliecoloritb table: type, code, description, two alternative codes, a short
 * barcode prefix and an optional IdVariante naming another row of the same table. The same table
 * is referenced by articoli as colour, fabric, sector, motif, collection and season, and by
 * articolideposito, prezzinettiarticoli and movimentitagliecolori through several keys each, so
 * the class keeps one collection per key. The constructor gives the articoli,
 * tagliecoloriraggruppamenti, articolitaglie, articolideposito, prezzinettiarticoli and
 * movimentitagliecolori collections empty lists, so those can be filled on a new instance without
 * null checks.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tagliecoloritb
    {
        public int Id { get; set; }
        /// <summary>
        /// Tipo is a free string; rows of different kinds share this one table and the code here
        /// does not restrict its values.
        /// </summary>
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string CodiceAlternativo1 { get; set; }
        public string CodiceAlternativo2 { get; set; }
        /// <summary>
        /// IdVariante points back into this same table, so a row can name another row as bridator
        /// variant.
        /// </summary>
        public int? IdVariante { get; set; }
        /// <summary>
        /// short? limits the prefix to -32768 through 32767, or null.
        /// </summary>
        public short? PrefissoBarCodeTaglieColori { get; set; }
        /// <summary>
        /// Typed as the class itself, so following it again and again walks a chain of variants;
        /// nothing in this class stops such a chain from leading back to a row already visited.
        /// </summary>
        public virtual tagliecoloritb tagliecoloritb_IdVariante { get; set; }
        /// <summary>
        /// Each articoli collection stands for a different foreign key on articoli, so every one
        /// needs bridator own mapping.
        /// </summary>
        public virtual List<articoli> articoli_tcIdColore { get; set; }
        public virtual List<articoli> articoli_tcIdTessuto { get; set; }
        public virtual List<articoli> articoli_tcIdSettore { get; set; }
        public virtual List<articoli> articoli_tcIdMotivo { get; set; }
        public virtual List<articoli> articoli_tcIdCollezione { get; set; }
        public virtual List<articoli> articoli_tcIdStagione { get; set; }
        /// <summary>
        /// Reverse side of IdVariante: the rows that name this row as their variant.
        /// </summary>
        public virtual List<tagliecoloritb> tagliecoloritb_IdVariantes { get; set; }
        public virtual List<tagliecoloriraggruppamenti> tagliecoloriraggruppamenti { get; set; }
        public virtual List<articolitaglie> articolitaglie { get; set; }
        /// <summary>
        /// Three articolideposito collections, one for each key on that table: taglia, variante and
        /// colore.
        /// </summary>
        public virtual List<articolideposito> articolideposito_IdTaglia { get; set; }
        public virtual List<articolideposito> articolideposito_IdVariante { get; set; }
        public virtual List<articolideposito> articolideposito_IdColore { get; set; }
        /// <summary>
        /// Three prezzinettiarticoli collections, likewise one per key: taglie grouping, colore and
        /// surcharge size.
        /// </summary>
        public virtual List<prezzinettiarticoli> prezzinettiarticoli_IdRaggruppamentoTaglie { get; set; }
        public virtual List<prezzinettiarticoli> prezzinettiarticoli_IdColore { get; set; }
        public virtual List<prezzinettiarticoli> prezzinettiarticoli_tcTagliaSovrapprezzo { get; set; }
        /// <summary>
        /// Two movimentitagliecolori collections, for the taglia key and the colore key.
        /// </summary>
        public virtual List<movimentitagliecolori> movimentitagliecolori_IdTaglia { get; set; }
        public virtual List<movimentitagliecolori> movimentitagliecolori_IdColore { get; set; }
        /// <summary>
        /// A new list property added above also needs its own line here, or it stays null on new
        /// instances.
        /// </summary>
        public tagliecoloritb()
        {
            this.articoli_tcIdColore = new List<articoli>();
            this.articoli_tcIdTessuto = new List<articoli>();
            this.articoli_tcIdSettore = new List<articoli>();
            this.articoli_tcIdMotivo = new List<articoli>();
            this.articoli_tcIdCollezione = new List<articoli>();
            this.articoli_tcIdStagione = new List<articoli>();
            this.tagliecoloriraggruppamenti = new List<tagliecoloriraggruppamenti>();
            this.articolitaglie = new List<articolitaglie>();
            this.articolideposito_IdTaglia = new List<articolideposito>();
            this.articolideposito_IdVariante = new List<articolideposito>();
            this.articolideposito_IdColore = new List<articolideposito>();
            this.prezzinettiarticoli_IdRaggruppamentoTaglie = new List<prezzinettiarticoli>();
            this.prezzinettiarticoli_IdColore = new List<prezzinettiarticoli>();
            this.prezzinettiarticoli_tcTagliaSovrapprezzo = new List<prezzinettiarticoli>();
            this.movimentitagliecolori_IdTaglia = new List<movimentitagliecolori>();
            this.movimentitagliecolori_IdColore = new List<movimentitagliecolori>();

        }

    }
}
