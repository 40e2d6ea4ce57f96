/*
 * Holds the settings of one outgoing mail account: address, SMTP server and port, credentials,
 * description, signature and nullable option flags. It has no logic of its own.
 */
using Libreria;
using Main;

namespace Agenda.Model
{
    public class Account
    {
        public int Id { get; set; }
        public string IndirizzoEmail { get; set; }
        public string ServerSMTP { get; set; }
        public int PortaSMTP { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public string Descrizione { get; set; }
        public bool? Predefinito { get; set; }
        public string Firma { get; set; }
        public bool? swConfermaRicezione { get; set; }
        public bool? swCCStesso { get; set; }
        public bool? swSSL { get; set; }
    }
}
