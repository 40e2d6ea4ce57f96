/*
 * Holds one ctrhotelriferimenti row with a Riferimento string, a required DataInizio–DataFine span
 * and an optional GiornoArrivo byte, optionally under a ctrhotel record. Its ctrhotelmodifiche and
 * ctrhotelstagioni lists, started empty by the constructor, gather the rows that refer to it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhotelriferimenti
    /// </summary>
    public class ctrhotelriferimenti
    {
        public int Id { get; set; }
        public int? IdCtrHotel { get; set; }
        public string Riferimento { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public byte? GiornoArrivo { get; set; }
        public virtual List<ctrhotelmodifiche>? ctrhotelmodifiche { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual List<ctrhotelstagioni>? ctrhotelstagioni { get; set; }

        public ctrhotelriferimenti()
        {
            this.ctrhotelmodifiche = new List<ctrhotelmodifiche>();
            this.ctrhotelstagioni = new List<ctrhotelstagioni>();
        }
    }
}
