using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Seniority step inside a decorrenza, from MeseAnzianita onward, with bridator own values.
    /// </summary>
    public class apprendistatoanzianita
    {
        public int Id { get; set; }
        public int IdApprendistatoDecorrenze { get; set; }
        /// <summary>
        /// A byte, so the month count tops out at 255.
        /// </summary>
        public byte MeseAnzianita { get; set; }
        /// <summary>
        /// Optional percentage, also a byte; null means no value set for this step.
        /// </summary>
        public Nullable<byte> PercentualeRol { get; set; }
        public virtual apprendistatodecorrenze apprendistatodecorrenze { get; set; }
        public virtual List<apprendistatovalori> apprendistatovalori { get; set; }

        public apprendistatoanzianita()
        {
            this.apprendistatovalori = new List<apprendistatovalori>();
        }
    }
}
