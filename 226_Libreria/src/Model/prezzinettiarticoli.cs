/*
 * Prices an articoli within an optional prezzinettiperiodi, with a colour, an optional size
 * grouping, a unit and a surcharge. It holds prezzinettiscaglioni children, which the constructor
 * creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prezzinettiarticoli
    /// </summary>
    public class prezzinettiarticoli
    {
        public int Id { get; set; }
        public int? IdRaggruppamentoTaglie { get; set; }
        public int IdColore { get; set; }
        /// <summary>
        /// Three ids point at the same type, tagliecoloritb. IdColore is required and the other two
        /// are nullable, so the three navigations below are told apart only by their suffixes.
        /// </summary>
        public int? tcTagliaSovrapprezzo { get; set; }
        public int? IdUnitaMisura { get; set; }
        public int IdArticolo { get; set; }
        public int? IdPrezziNettiPeriodo { get; set; }
        /// <summary>
        /// tcSovraprezzo is nullable, so a missing surcharge reads as null, not as 0.
        /// </summary>
        public decimal? tcSovraprezzo { get; set; }
        public virtual tagliecoloritb tagliecoloritb_IdRaggruppamentoTaglie { get; set; }
        public virtual tagliecoloritb tagliecoloritb_IdColore { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcTagliaSovrapprezzo { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual prezzinettiperiodi prezzinettiperiodi { get; set; }
        public virtual List<prezzinettiscaglioni>? prezzinettiscaglioni { get; set; }

        public prezzinettiarticoli()
        {
            this.prezzinettiscaglioni = new List<prezzinettiscaglioni>();
        }
    }
}
