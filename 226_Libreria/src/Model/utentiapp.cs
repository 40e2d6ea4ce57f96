using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Utenti App
    /// </summary>
    public class utentiapp
    {

        ///<summary>Identificativo univoco</summary>
        public int Id { get; set; }

        ///<summary>Al momento viene inserito solo Agente</summary>
        public string Tipo { get; set; }

        ///<summary>Username</summary>
        public string Username { get; set; }

        ///<summary>Password</summary>
        public string Password { get; set; }



        ////<summary>Prenotazioni utenti</summary>
        public virtual List<prenotazioniutenti> prenotazioniutenti { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public utentiapp()
        {
            // The list starts empty so bookings can be added to a new app user before it is saved.
            // Code reading it never has to test for null.
            this.prenotazioniutenti = new List<prenotazioniutenti>();
        }

    }
}
