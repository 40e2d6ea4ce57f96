/*
 * Defines a budgetcontab item by Tipo and Descrizione and gathers the account mappings and stored
 * values that refer to it, both lists starting empty.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;

    public class budgetcontab
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        /// <summary>
        /// IdParent has no matching navigation property, so resolving it takes a separate lookup by
        /// Id.
        /// </summary>
        public Nullable<int> IdParent { get; set; }
        public string Descrizione { get; set; }
    
        public virtual List<budgetcontabconti> budgetcontabconti { get; set; }
        public virtual List<budgetcontabvalori> budgetcontabvalori { get; set; }

        public budgetcontab()
        {
            this.budgetcontabconti = new List<budgetcontabconti>();
            this.budgetcontabvalori = new List<budgetcontabvalori>();
        }
    }
}
