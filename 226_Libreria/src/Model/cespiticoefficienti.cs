/*
 * Holds the optional Aliquota and the minimum and maximum number of years for one cespitivoci voce
 * in one Anno.
 */
using System;

namespace Libreria.Model
{
    public partial class cespiticoefficienti
    {
        public int Id { get; set; }
        public int IdVoce { get; set; }
        public int Anno { get; set; }
        public Nullable<decimal> Aliquota { get; set; }
        /// <summary>
        /// Both bounds are optional and set independently of each other.
        /// </summary>
        public Nullable<int> AnniMinimo { get; set; }
        public Nullable<int> AnniMassimo { get; set; }
        public virtual cespitivoci cespitivoci { get; set; }
    }
}
