using System;

namespace Libreria.Model
{
    /// <summary>
    /// Header of a family-allowance table for one Tabella from one Decorrenza, holding the
    /// deductions and increments common to bridator brackets.
    /// </summary>
    public class anftestata
    {
        public int Id { get; set; }
        public string Tabella { get; set; }
        public System.DateTime Decorrenza { get; set; }
        public Nullable<decimal> Valoreadetrarre1 { get; set; }
        public Nullable<decimal> Valoreadetrarre2 { get; set; }
        public Nullable<int> NumeroColonne { get; set; }
        public Nullable<int> IncrementoPercentuale { get; set; }
        public Nullable<decimal> IncrementoImporto { get; set; }
    }
}
