/*
 * Stores one outgoing mail account: address, SMTP server and port, username, password, a
 * description, a nullable Predefinito flag and an IdTecnico reference.
 */
namespace ClientiInterno.Model
{
public class Account
    {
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
