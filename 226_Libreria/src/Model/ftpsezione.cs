/*
 * The parent of ftpaggiornamenti rows. The constructor starts the list empty, so callers can add
 * to a new section without a null check.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public class ftpsezione
    {
        public ftpsezione()
        {
            this.ftpaggiornamenti = new List<ftpaggiornamenti>();
        }
    
        public int Id { get; set; }
        public string Descrizione { get; set; }
    
        public virtual List<ftpaggiornamenti> ftpaggiornamenti { get; set; }
    }
}
