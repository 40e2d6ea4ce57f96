/*
 * Records one required DataInizio for a ctrhotelstagioni record, referenced through the optional
 * IdCtrHotelStagioni. The row carries a start date only, with no end date.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella ctrhoteldate
    /// </summary>
    public class ctrhoteldate
    {
        public int Id { get; set; }
        public int? IdCtrHotelStagioni { get; set; }
        public DateTime DataInizio { get; set; }
        public virtual ctrhotelstagioni ctrhotelstagioni { get; set; }
    }
}
