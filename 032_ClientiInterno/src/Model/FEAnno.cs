using Libreria;

namespace ClientiInterno.Model
{
    /// <summary>
    /// Per-year e-invoicing usage for one FE record. IdFE links it to FE.Id and Esercizio gives the
    /// year, so one row is expected per year.
    /// </summary>
    public class FEAnno : ZENRELORModel
    {
        #region PROPRIETA
        private int id;
        /// <summary>
        /// IDENTIFICATIVO RIGA 
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private int idfe;
        /// <summary>
        /// IDENTIFICATIVO CLIENTE ASSEGNATO DB MAN/FATTURAZIONEELETTRONICA 
        /// </summary>
        public int IdFE { get => idfe; set { idfe = value; OnPropertyChanged("IdFE"); } }

        private int esercizio;
        /// <summary>
        /// ANNO DI RIFERIMENTO SESSIONE DI LAVORO
        /// </summary>
        public int Esercizio { get => esercizio; set { esercizio = value; OnPropertyChanged("Esercizio"); } }

        /// <summary>
        /// Non-nullable, so it reads as zero until it is filled in.
        /// </summary>
        private int numerodocumenti;
        /// <summary>
        /// NUMERO DOCUMENTI UTILIZZATI DAL CLIENTE; AGGIORNATO IN AUTOMATICO A LOGIN AL SITO
        /// </summary>
        public int NumeroDocumenti { get => numerodocumenti; set { numerodocumenti = value; OnPropertyChanged("NumeroDocumenti"); } }

        private bool? swsoloxml;
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE PUO INVIARE SOLO XML
        /// </summary>
        public bool? swSoloXml { get => swsoloxml; set { swsoloxml = value; OnPropertyChanged("swSoloXml"); } }

        /// <summary>
        /// Nullable, unlike NumeroDocumenti: null means the supplier has not reported any usage
        /// yet.
        /// </summary>
        private int? documentiutilizzati;
        /// <summary>
        /// DOCUMENTI UTILIZZATI DAL CLIENTE IN BASE ALLA VALORIZZAZIONE RILASCIATA DAL FORNITORE
        /// </summary>
        public int? DocumentiUtilizzati { get => documentiutilizzati; set { documentiutilizzati = value; OnPropertyChanged("DocumentiUtilizzati"); } }

        /// <summary>
        /// Stored, not computed, so it is not kept in step with the other counts automatically.
        /// </summary>
        private int documentirimasti;
        /// <summary>
        /// NUMERO DOCUMENTI RIMANENTI
        /// </summary>
        public int DocumentiRimasti { get => documentirimasti; set { documentirimasti = value; OnPropertyChanged("DocumentiRimasti"); } }

        private bool? swsoloinvio;
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE PUO INVIARE XML O UTILIZZARE L'INVIO SIRIO
        /// </summary>
        public bool? swSoloInvio { get => swsoloinvio; set { swsoloinvio = value; OnPropertyChanged("swSoloInvio"); } }

        /// <summary>
        /// Null means no amount has been set on the contract, which differs from zero.
        /// </summary>
        private decimal? importofatturadnr;
        /// <summary>
        /// IMPORTO NIDIVIDUATO CON IL CONTRATTO ZENRELOR
        /// </summary>
        public decimal? ImportoFatturaZENRELOR { get => importofatturadnr; set { importofatturadnr = value; OnPropertyChanged("ImportoFatturaZENRELOR"); } }

        private string pagamentodnr;
        /// <summary>
        /// TIPO DI PAGAMENTO CHE DEVE ESSERE UTILIZZATO 
        /// </summary>
        public string PagamentoZENRELOR { get => pagamentodnr; set { pagamentodnr = value; OnPropertyChanged("PagamentoZENRELOR"); } }

        /// <summary>
        /// The three-state flags in this class become strings in StampaFE, so a null has to be
        /// handled when converting.
        /// </summary>
        private bool? swconguaglio;
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE DEVE ESSERE INSERITO NELLE FATTURE DA INVIARE PER IL CONGUAGLIO
        /// </summary>
        public bool? swConguaglio { get => swconguaglio; set { swconguaglio = value; OnPropertyChanged("swConguaglio"); } }

        /// <summary>
        /// The portal login pair and the invoice supplier pair (Username and PasswordSito) are
        /// separate credentials, both held as plain text.
        /// </summary>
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

        private string portale;
        /// <summary>
        /// PORTALE CLIENTE CON OCS FORNITORE
        /// </summary>
        public string Portale { get => portale; set { portale = value; OnPropertyChanged("Portale"); } }

        private string username;
        /// <summary>
        /// USERNAME ACCESSO AL FORNITORE FATTURE
        /// </summary>
        public string Username { get => username; set { username = value; OnPropertyChanged("Username"); } }

        private string passwordsito;
        /// <summary>
        /// PASSWORD ACCESSO AL FORNITORE FATTURE
        /// </summary>
        public string PasswordSito { get => passwordsito; set { passwordsito = value; OnPropertyChanged("PasswordSito"); } }

        private string codiceazienda;
        /// <summary>
        /// CODICE AZIENDA- FORNITORE FATTURE
        /// </summary>
        public string CodiceAzienda { get => codiceazienda; set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); } }
        #endregion
    }

}
