/*
 * Entity Framework entity with a TipoSconto, a required IdAzienda and five optional key fields,
 * each beside a navigation, plus a collection of scontimagazzinosconti rows that refer back to it
 * through IdScontiMagazzino.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella scontimagazzino
    /// </summary>
    public class scontimagazzino
    {
        public int Id { get; set; }
        public string TipoSconto { get; set; }
        public int? IdFornitore { get; set; }
        /// <summary>
        /// short here and Int16? for IdProduttore are the same System.Int16 type, so values above
        /// 32,767 do not fit either field.
        /// </summary>
        public short IdAzienda { get; set; }
        public int? IdListinoVendita { get; set; }
        public Int16? IdProduttore { get; set; }
        public int? IdCategoriaSconto { get; set; }
        public int? IdUnitaMisura { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual listinovendita listinovendita { get; set; }
        public virtual produttori produttori { get; set; }
        public virtual categoriasconto categoriasconto { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual List<scontimagazzinosconti>? scontimagazzinosconti { get; set; }

        /// <summary>
        /// The constructor starts the tier list empty, so rows can be added before saving.
        /// </summary>
        public scontimagazzino()
        {
            this.scontimagazzinosconti = new List<scontimagazzinosconti>();
        }
    }
}
