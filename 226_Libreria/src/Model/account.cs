using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella sistema - account di posta elettronica
    /// </summary>
    public class account
    {
        /// <summary>
        /// ID Tabella Account
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Indirizzo Email
        /// </summary>
        public string IndirizzoEmail { get; set; }
        /// <summary>
        /// Server SMTP
        /// </summary>
        public string ServerSMTP { get; set; }
        /// <summary>
        /// Porta SMTP
        /// </summary>
        public short PortaSMTP { get; set; }
        /// <summary>
        /// Nominativo assegnato con il quale si ottengono i permessi invio dati
        /// </summary>
        public string Username { get; set; }
        /// <summary>
        /// Password assegnato con il quale si ottengono i permessi invio dati
        /// </summary>
        public string Password { get; set; }
        /// <summary>
        /// Nominativo Account
        /// </summary>
        public string Descrizione { get; set; }
        /// <summary>
        /// Indica se l'account è da utilizzare come Predefinita (True) oppure come alternativa (False)
        /// </summary>
        public bool? Predefinito { get; set; }
        /// <summary>
        /// Firma di chiusura da inserire nel testo della mail
        /// </summary>
        public string Firma { get; set; }
        /// <summary>
        /// [SWCONFERMARICEZIONE] Indica se richiedere o meno conferma di avvenuta ricezione
        /// </summary>
        public bool? swConfermaRicezione { get; set; }
        /// <summary>
        /// [SWCCSTESSO] Indica se lasciare sempre presente il proprio account in allegato o no
        /// </summary>
        public bool? swCCStesso { get; set; }
        /// <summary>
        /// [SWSSL] Indica se sfruttare la connessione SSL o meno
        /// </summary>
        public bool? swSSL { get; set; }
        /// <summary>
        /// [SWTSL] Indica se sfruttare la connessione TSL o meno
        /// </summary>
        public bool? swTSL { get; set; }

    }
}
