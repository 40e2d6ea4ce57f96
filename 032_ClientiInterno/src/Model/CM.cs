namespace ClientiInterno.Model
{
    /// <summary>
    /// Channel manager credentials and hotel code for a customer. The password is held as plain
    /// text in this object.
    /// </summary>
    public class CM
    {
        /// <summary>
        /// TIPO DI CHANNEL MANAGER CHE IL CLIENTE UTILIZZA
        /// </summary>
        public string TipoChannelManager { get; set; }
        /// <summary>
        /// UTENTE/USER CHE IL CLIENTE UTILIZZA PER ACCEDERE AL CHANNEL MANAGER
        /// </summary>
        public string UtenteChannelManager { get; set; }
        /// <summary>
        /// PASSWORD ASSERGNATA PER L'UTENTE CHANNEL MANAGER
        /// </summary>
        public string PasswordChannelManager { get; set; }
        /// <summary>
        /// CODICE DELL'HOTEL/BnB DA COLLEGARE NEL CHANNEL MANAGER
        /// </summary>
        public string CodiceHotelChannelManager { get; set; }
        /// <summary>
        /// FLAG PER DETERMINARE L'OBBLIGATORIETA DELL'INFORMAZIONE
        /// </summary>
        public bool sw2Vie { get; set; }
    }
}
