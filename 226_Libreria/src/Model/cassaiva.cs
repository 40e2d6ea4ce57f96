/*
 * Holds one IVA line of a cassa document, with a required taxable amount, an optional tax and an
 * omaggio flag, keyed by the string CodiceIva with codiciiva as the linked object.
 */
namespace Libreria.Model
{
    using System;
    
    public class cassaiva
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public string CodiceIva { get; set; }
        public decimal Imponibile { get; set; }
        public Nullable<decimal> Imposta { get; set; }
        public Nullable<bool> swOmaggio { get; set; }
    
        public virtual cassa cassa { get; set; }
        public virtual codiciiva codiciiva { get; set; }
    }
}
