/*
 * Plain data holder for one email account's SMTP server, port, credentials and description. It has
 * auto-properties only, so setting a value raises no change notification and runs no validation.
 */
namespace RegistratoreCassa.Model {
    public class Account {
        public int Id { get; set; }
        public string IndirizzoEmail { get; set; }
        public string ServerSMTP { get; set; }
        public short PortaSMTP { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public string Descrizione { get; set; }
        public bool? Predefinito { get; set; }
        public int IdTecnico { get; set; }
    }
}
