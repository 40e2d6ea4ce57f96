using Libreria;
using System;

namespace ClientiInterno.Model
{
    /// <summary>
    /// DTO CON LE PROPRIETA' A LIVELLO DI CONTRATTO
    /// </summary>
    public class FE : ZENRELORModel
    {
        #region PROPRIETA

        /// <summary>
        /// Contract-level e-invoicing record. Each property raises a change notification for the
        /// bound editor.
        /// </summary>
        private int id;
        /// <summary>
        /// ID RELATIVO AD DB Fatturazioneelettronica
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private int licenzauso;
        /// <summary>
        /// NUMERO UNIVOCO SU GESTIONALI ZENRELOR
        /// </summary>
        public int LicenzaUso { get => licenzauso; set { licenzauso = value; OnPropertyChanged("LicenzaUso"); } }

        private string descrizione;
        /// <summary>
        /// RAGIONE SOCIALE DEL CLIENTE
        /// </summary>
        /// <value>The descrizione.</value>
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private string utente;
        /// <summary>
        /// UTENTE CON CUI ACCEDERE AL PORTALE DEL CLIENTE
        /// </summary>
        public string Utente { get => utente; set { utente = value; OnPropertyChanged("Utente"); } }

        private string password;
        /// <summary>
        /// PASSWORD RELATIVA ALL'UTENTE CON CUI ACCEDERE AL PORTALE DEL CLIENTE
        /// </summary>
        public string Password { get => password; set { password = value; OnPropertyChanged("Password"); } }


        private DateTime? dataultimaricezione;
        /// <summary>
        /// DATA ULTIMA OPERAZIONE RELATIVA AL DOCUMENTO PROCESSATO FE
        /// </summary>
        public DateTime? DataUltimaRicezione { get => dataultimaricezione; set { dataultimaricezione = value; OnPropertyChanged("DataUltimaRicezione"); } }


        /// <summary>
        /// Three states: null means the option has not been set, which differs from false.
        /// </summary>
        private bool? swinvioesteri;
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE PUO INVIARE A FORNITORI ESTERI O AL SDI
        /// </summary>
        public bool? swInvioEsteri { get => swinvioesteri; set { swinvioesteri = value; OnPropertyChanged("swInvioEsteri"); } }


        private string portale;
        /// <summary>
        /// PORTALE CLIENTE CON OCS FORNITORE
        /// </summary>
        public string Portale { get => portale; set { portale = value; OnPropertyChanged("Portale"); } }


        /// <summary>
        /// Same three-state rule as swInvioEsteri.
        /// </summary>
        private bool? swescludicontatore;
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE DEVE ESSERE INSERITO NELLE FATTURE DA INVIARE PER IL CONGUAGLIO
        /// </summary>
        public bool? swEscludiContatore { get => swescludicontatore; set { swescludicontatore = value; OnPropertyChanged("swEscludiContatore"); } }
        #endregion
    }
}
