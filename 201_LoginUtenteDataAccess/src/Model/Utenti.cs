/*
 * A plain record of the user's login data. RegolePassword reads Password, ScadenzaPassword,
 * ValiditaPassword and DataPassword from it, and treats a null Password as empty.
 */
using System;

namespace LoginUtente.Model
{
    /// <summary>
    /// Utente del gestionale come lo legge il login: i dati dell'utente e del suo profilo.
    /// </summary>
    public class Utenti
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Password { get; set; }
        /// <summary>
        /// Days of validity counted from DataPassword, where null or 0 means no limit. With 30
        /// days, a password changed on day 1 must be changed from day 31, and one with no
        /// DataPassword must be changed at once.
        /// </summary>
        public short? ValiditaPassword { get; set; }
        public DateTime? ScadenzaPassword { get; set; }
        public DateTime? DataPassword { get; set; }
        public short Profilo { get; set; }
        public byte? Modulo { get; set; }
        public int? IdTecnico { get; set; }
        public string TipoRicercaAnagrafica { get; set; }
        public string GruppoCorrente { get; set; }
        public short? IdAziendaCorrente { get; set; }
        public int? IdAttivitaCorrente { get; set; }
        public int? MeseCorrente { get; set; }
        public int? AnnoCorrente { get; set; }
        public bool? AbilitazioneUpdate { get; set; }
        public bool? swMagModificaDocContabilizzato { get; set; }
        public bool? swMagVenditaSottocosto { get; set; }
    }
}
