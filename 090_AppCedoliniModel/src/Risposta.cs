/*
 * Response objects carry an outcome flag and an error text: Risposta starts as "OK" with an empty
 * error, Errore switches it to "KO" with a message, and HasErrors reads that flag back. DatoEmail,
 * DatiInfoCedolino and DatiCedolino add a payload to that outcome, while Cedolini extends
 * InfoCedolini with extra fields.
 */
using System;
using System.Collections.Generic;

namespace AppCedoliniModel
{
    public class Risposta
    {

        public string Esito { get; set; }
        public string Errori { get; set; }

        public Risposta()
        {
            Esito = "OK";
            Errori = string.Empty;
        }

        /// <summary>
        /// Each call overwrites Errori instead of appending, so only the last reported error
        /// survives.
        /// </summary>
        public void Errore(string errore)
        {
            Esito = "KO";
            Errori = errore;
        }

        /// <summary>
        /// Only the innermost-but-one message is kept: if InnerException is set, bridator Message is
        /// used and the outer message is dropped; deeper nested exceptions are not walked. A null
        /// ex throws NullReferenceException.
        /// </summary>
        public void Errore(Exception ex)
        {
            if (ex.InnerException != null)            
                Errore(ex.InnerException.Message);                        
            else                
                Errore(ex.Message);            
        }

        public bool HasErrors()
        {
            // Only the exact string "KO" counts as an error, so setting Esito directly to any
            // other value reads as success.
            return Esito == "KO";
        }

    }

    public class DatoEmail : Risposta
    {
        public string Email { get; set; }
    }

    public class InfoCedolini 
    {

        public int Id { get; set; }
        public string IdUtente { get; set; }
        public string IdAzienda { get; set; }
        public int MeseCompetenza { get; set; }
        public string RagSocialeAzienda { get; set; }

    }

    public class Cedolini : InfoCedolini
    {
        public int IdCedolino { get; set; }
        public string Cedolino { get; set; }
        public string Email { get; set; }

        public string IdConsulente { get; set; }
        public string RagionprineVaneConsulente { get; set; }
    }

    public class DatiInfoCedolino : Risposta
    {
        /// <summary>
        /// No constructor initialises this list, so it stays null until a caller assigns it, even
        /// on an OK response.
        /// </summary>
        public List<InfoCedolini> InfoCedolini { get; set; }
    }

    public class DatiCedolino : Risposta
    {
        public List<Cedolini> Cedolini { get; set; }
    }

}
