/*
 * Ties a caaf entry to its anagrafica record and an optional NumeroAlbo, and lists the
 * frontespizio770 records that refer to it, starting empty.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    public class caaf
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public Nullable<int> NumeroAlbo { get; set; }
    
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<frontespizio770> frontespizio770 { get; set; }

        public caaf()
        {
            this.frontespizio770 = new List<frontespizio770>();
        }
    }
}
