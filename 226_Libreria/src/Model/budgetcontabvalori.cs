/*
 * Stores the amounts of one budgetcontab item for one company and Esercizio: a Budget field plus
 * twelve numbered fields Budget01 to Budget12.
 */
namespace Libreria.Model
{
    using System;

    public class budgetcontabvalori
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Esercizio { get; set; }
        public int IdBudgetContab { get; set; }
        /// <summary>
        /// No code here derives Budget from Budget01 to Budget12 or spreads it across them, so with
        /// Budget01 at 100 and the rest null, Budget keeps whatever was assigned.
        /// </summary>
        public Nullable<decimal> Budget { get; set; }
        public Nullable<decimal> Budget01 { get; set; }
        public Nullable<decimal> Budget02 { get; set; }
        public Nullable<decimal> Budget03 { get; set; }
        public Nullable<decimal> Budget04 { get; set; }
        public Nullable<decimal> Budget05 { get; set; }
        public Nullable<decimal> Budget06 { get; set; }
        public Nullable<decimal> Budget07 { get; set; }
        public Nullable<decimal> Budget08 { get; set; }
        public Nullable<decimal> Budget09 { get; set; }
        public Nullable<decimal> Budget10 { get; set; }
        public Nullable<decimal> Budget11 { get; set; }
        /// <summary>
        /// Every numbered field is nullable, so a missing month is null rather than 0, and any sum
        /// over them has to handle null.
        /// </summary>
        public Nullable<decimal> Budget12 { get; set; }

        public virtual aziende aziende { get; set; }
        public virtual budgetcontab budgetcontab { get; set; }
    }
}
