using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella preventivistorico
    /// </summary>
    public class preventivistorico
    {
        public int Id { get; set; }
        public int IdPreventivi { get; set; }
        public virtual List<preventiviimpegno>? preventiviimpegno { get; set; }
        public virtual preventivi preventivi { get; set; }

        public preventivistorico()
        {
            this.preventiviimpegno = new List<preventiviimpegno>();
        }
    }
}
