/*
 * History row recording who (Utente) changed the matrimonieventi entry given by IdEvento, when
 * (DataModifica) and with what Annotazioni.
 */
namespace Libreria.Model
{
    public class storicomatrimoni
    {
        public int Id { get; set; }
        public int IdEvento { get; set; }
        public System.DateTime DataModifica { get; set; }
        public string Utente { get; set; }
        public string Annotazioni { get; set; }

        public virtual matrimonieventi matrimonieventi { get; set; }
    }
}
