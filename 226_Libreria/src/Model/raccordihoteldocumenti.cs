/*
 * Child row of raccordihotel, tied to it by the required IdRaccordoHotel, that can name one
 * causalicontabili through the nullable IdCausaleContabile. A raccordihotel reaches these rows
 * through its raccordihoteldocumenti list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccordihoteldocumenti
    /// </summary>
    public class raccordihoteldocumenti
    {
        public int Id { get; set; }
        public int IdRaccordoHotel { get; set; }
        public int? IdCausaleContabile { get; set; }
        public virtual raccordihotel raccordihotel { get; set; }
        public virtual causalicontabili causalicontabili { get; set; }
    }
}
