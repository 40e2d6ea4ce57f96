namespace ClientiInterno.Model
{
    /// <summary>
    /// DTO DI RIFERIMENTO RELATIVO ALLE PROPRIETA' PER LA MODELLISTICA/COMUNICAZIONE CON I REGISTRATORI DI CASSA
    /// (RT)
    /// </summary>
    public class RT
    {
        #region PROPRIETA' RT

        /// <summary>
        /// TIPO DI REGISTRATORE DI CASSA - DEFAULT INIMA
        /// </summary>
        public string RTTipo { get; set; }
        /// <summary>
        /// IDENTIFICATIVO STRUTTURA RICETTIVA - LA BUTTIAMO DENTRO
        /// </summary>
        public string IdStrutturaRicettiva { get; set; }
        /// <summary>
        /// SEZIONALE FISICO DA UTILIZZARE PER LA STAMPA DELLE RICEVUTE DA REGISTRATORE DI CASSA
        /// </summary>
        public string Sezionale { get; set; }
        /// <summary>
        /// MATRICOLA RT - DAI DATI DEL FORNITORE RT
        /// </summary>
        public string RTMatricola { get; set; }
        /// <summary>
        /// MODELLO PRODOTTO FORNITO DAL FRONITORE RT
        /// </summary>
        public string RTModello { get; set; }
        /// <summary>
        /// INDIRIZZO IP INTERNO PER L'UTILIZZO VIA RETE DELLA RT
        /// </summary>
        public string RTIndirizzoIP { get; set; }
        /// <summary>
        /// PORTA ASSERGNATA ALLA COMUNICAZIONE CON L'INDIRIZZO IP
        /// </summary>
        public string RTPorta { get; set; }
        /// <summary>
        /// NUMERO DI COPIE CHE L'RT DEVE STAMPARE QUANDO SI COMPLETA UNA RICEVUTA FISCALE
        /// </summary>
        public int RTNumeroCopie { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE RT DEVE STAMPARE ANCHE LA QUANTITA' DELLE PRENOTAZIONI NELLA RICEVUTA FISCALE
        /// </summary>
        public bool RTStampaQuantita { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE RT DEVE ARROTONDARE LA STRINGA DI IMPORTO NEL CASO DI UTILIZZO DEL COORISPETTIVO                                        
        /// IN VALUTA ESTERA 
        /// </summary>
        public bool RTArrotondamento { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE RT DEVE ARRIVARE AD UNA STAMPA D'INSIEME (EX X) O A REPORT ARRIVANDO AD AZZERARE 
        /// LA RT (EX Z)
        /// </summary>
        public bool RTRidotto { get; set; }
        /// <summary>
        /// Boolean option for the register whose use is not defined in this class.
        /// </summary>
        public bool RTPausa { get; set; }

        #endregion
    }
}
