/*
 * Join row linking one tecnici entry to one risorse entry, with a nullable default flag.
 */
namespace Libreria.Model
{
    public class tecnicirisorse
    {
        public int Id { get; set; }
        public int IdTecnico { get; set; }
        public int IdRisorsa { get; set; }
        /// <summary>
        /// bool?, so null is stored separately from false.
        /// </summary>
        public bool? swPredefinito { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual risorse risorse { get; set; }

    }
}
