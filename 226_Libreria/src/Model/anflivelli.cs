/*
 * Holds one row of a table identified by Tabella and Decorrenza: a Livello number, a non-null
 * Reddito amount and up to seven optional decimal values.
 */
using System;

namespace Libreria.Model
{
    public class anflivelli
    {
        public int Id { get; set; }
        public string Tabella { get; set; }
        /// <summary>
        /// Tabella and Decorrenza match the header fields of anftestata, but no key or navigation
        /// here links the two.
        /// </summary>
        public System.DateTime Decorrenza { get; set; }
        public int Livello { get; set; }
        public decimal Reddito { get; set; }
        public Nullable<decimal> Valore1 { get; set; }
        public Nullable<decimal> Valore2 { get; set; }
        public Nullable<decimal> Valore3 { get; set; }
        public Nullable<decimal> Valore4 { get; set; }
        public Nullable<decimal> Valore5 { get; set; }
        public Nullable<decimal> Valore6 { get; set; }
        public Nullable<decimal> Valore7 { get; set; }
    }
}
