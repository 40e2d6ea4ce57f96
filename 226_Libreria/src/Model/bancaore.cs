/*
 * Names a bancaore entry by Descrizione and gathers the vocipaga and cedolinibancaore records that
 * refer to it, both lists starting empty.
 */
namespace Libreria.Model
{
    using System.Collections.Generic;

    public class bancaore
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    
        public virtual List<vocipaga> vocipaga { get; set; }
        public virtual List<cedolinibancaore> cedolinibancaore { get; set; }

        public bancaore()
        {
            this.vocipaga = new List<vocipaga>();
            this.cedolinibancaore = new List<cedolinibancaore>();
        }
    }
}
