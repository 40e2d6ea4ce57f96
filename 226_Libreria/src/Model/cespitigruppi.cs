/*
 * Builds a tree of cespiti groups: each row may point to a parent through IdParent and lists its
 * children, and it can also be linked to a cespitivoci voce.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class cespitigruppi
    {
        public int Id { get; set; }
        /// <summary>
        /// Null for a root node; a non-null value is expected to match cespitigruppi_IdParent.
        /// </summary>
        public Nullable<int> IdParent { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public Nullable<int> IdVoce { get; set; }
        public string Descrizione { get; set; }
        public virtual cespitigruppi cespitigruppi_IdParent { get; set; }
        public virtual cespitivoci cespitivoci { get; set; }
        /// <summary>
        /// This class has no constructor, so this child list stays null until it is assigned.
        /// </summary>
        public virtual List<cespitigruppi> cespitigruppi_IdParents { get; set; }
    }
}
