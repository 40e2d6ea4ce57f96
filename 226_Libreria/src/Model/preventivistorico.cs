/*
 * Registers one event of a preventivi: contact type and text, user, timestamp, and the state
 * before and after. It owns a preventiviimpegno list, which the constructor creates empty.
 */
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
        public string Tipo { get; set; }
        public string TipoContatto { get; set; }
        public string DescrizioneContatto { get; set; }
        /// <summary>
        /// DataOraRegistrazione is required and holds both date and time in one DateTime.
        /// </summary>
        public DateTime DataOraRegistrazione { get; set; }
        public string Utente { get; set; }
        public string StatoPrecedente { get; set; }
        public string StatoSuccessivo { get; set; }
        public virtual List<preventiviimpegno>? preventiviimpegno { get; set; }
        public virtual preventivi preventivi { get; set; }

        public preventivistorico()
        {
            this.preventiviimpegno = new List<preventiviimpegno>();
        }
    }
}
