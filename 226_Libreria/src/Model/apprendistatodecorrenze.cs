/*
 * Holds one dated period of an apprendistato, starting at Decorrenza, with a Durata and a required
 * IdLivello, plus the apprendistatoanzianita steps, which the constructor creates as an empty
 * list.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class apprendistatodecorrenze
    {
        public int Id { get; set; }
        public int IdApprendistato { get; set; }
        public System.DateTime Decorrenza { get; set; }
        /// <summary>
        /// Durata is a byte, so it cannot exceed 255.
        /// </summary>
        public byte Durata { get; set; }
        public int IdLivello { get; set; }
        public virtual apprendistato apprendistato { get; set; }
        public virtual livelli livelli { get; set; }
        public virtual List<apprendistatoanzianita> apprendistatoanzianita { get; set; }

        public apprendistatodecorrenze()
        {
            this.apprendistatoanzianita = new List<apprendistatoanzianita>();
        }
    }
}
