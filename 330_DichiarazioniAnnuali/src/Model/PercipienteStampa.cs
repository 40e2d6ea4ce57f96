/*
 * Holds recipient data for output entirely as text, dates and codes included, so values come in
 * already formatted and are kept exactly as assigned. Most setters raise OnPropertyChanged under
 * the property's own name, but TipoSoggetto and CategorieParticolari are auto-properties that
 * store the value without notifying. Nothing here validates or converts any field.
 */
namespace DichiarazioniAnnuali.Model
{
    public class PercipienteStampa : Libreria.ZENRELORModel
    {
        /// <summary>
        /// No length or check-character test is applied, and an empty string stays empty rather
        /// than becoming null.
        /// </summary>
        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        /// <summary>
        /// Independent of RagionprineVane, so assigning one leaves the other as it was.
        /// </summary>
        private string cognome;
        public string Cognome
        {
            get { return cognome; }
            set
            {
                cognome = value;
                OnPropertyChanged("Cognome");
            }
        }

        private string nome;
        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }

        /// <summary>
        /// Free text, and no set of allowed values is enforced.
        /// </summary>
        private string sesso;
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }

        /// <summary>
        /// A string, unlike Percipiente.DataNascita, so no parsing happens and whatever date format
        /// is assigned is kept character for character.
        /// </summary>
        private string datanascita;
        public string DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        /// <summary>
        /// ComuneNascita and ProvinciaNascita are separate strings with no lookup between them.
        /// </summary>
        private string comunenascita;
        public string ComuneNascita
        {
            get { return comunenascita; }
            set
            {
                comunenascita = value;
                OnPropertyChanged("ComuneNascita");
            }
        }

        private string provincianascita;
        public string ProvinciaNascita
        {
            get { return provincianascita; }
            set
            {
                provincianascita = value;
                OnPropertyChanged("ProvinciaNascita");
            }
        }

        /// <summary>
        /// Also text, so an absent date is whatever the caller assigns, and null and empty stay
        /// distinct.
        /// </summary>
        private string datafondo;
        public string DataFondo
        {
            get { return datafondo; }
            set
            {
                datafondo = value;
                OnPropertyChanged("DataFondo");
            }
        }

        /// <summary>
        /// The AnnoRedditi, AnnoPrecedente and AnnoSuccessivo groups each have their own comune,
        /// province and Istat fields. Each is set one by one, and nothing is copied between groups.
        /// </summary>
        private string comuneannoredditi;
        public string ComuneAnnoRedditi
        {
            get { return comuneannoredditi; }
            set
            {
                comuneannoredditi = value;
                OnPropertyChanged("ComuneAnnoRedditi");
            }
        }

        /// <summary>
        /// Auto-property, so assigning it bypasses OnPropertyChanged and listeners are not told of
        /// the change.
        /// </summary>
        public string TipoSoggetto { get; set; }

        private string provannoredditi;
        public string ProvAnnoRedditi
        {
            get { return provannoredditi; }
            set
            {
                provannoredditi = value;
                OnPropertyChanged("ProvAnnoRedditi");
            }
        }

        /// <summary>
        /// Filled independently of ComuneAnnoRedditi, and nothing falls back to it when this is
        /// empty.
        /// </summary>
        private string comuneannoprecedente;
        public string ComuneAnnoPrecedente
        {
            get { return comuneannoprecedente; }
            set
            {
                comuneannoprecedente = value;
                OnPropertyChanged("ComuneAnnoPrecedente");
            }
        }

        private string provannoprecedente;
        public string ProvAnnoPrecedente
        {
            get { return provannoprecedente; }
            set
            {
                provannoprecedente = value;
                OnPropertyChanged("ProvAnnoPrecedente");
            }
        }

        /// <summary>
        /// Stored as text, so a code such as "001" keeps its leading zeros.
        /// </summary>
        private string istatannoprecedente;
        public string IstatAnnoPrecedente
        {
            get { return istatannoprecedente; }
            set
            {
                istatannoprecedente = value;
                OnPropertyChanged("IstatAnnoPrecedente");
            }
        }

        private string comuneannosuccessivo;
        public string ComuneAnnoSuccessivo
        {
            get { return comuneannosuccessivo; }
            set
            {
                comuneannosuccessivo = value;
                OnPropertyChanged("ComuneAnnoSuccessivo");
            }
        }

        private string provannosuccessivo;
        public string ProvAnnoSuccessivo
        {
            get { return provannosuccessivo; }
            set
            {
                provannosuccessivo = value;
                OnPropertyChanged("ProvAnnoSuccessivo");
            }
        }

        private string istatannosuccessivo;
        public string IstatAnnoSuccessivo
        {
            get { return istatannosuccessivo; }
            set
            {
                istatannosuccessivo = value;
                OnPropertyChanged("IstatAnnoSuccessivo");
            }
        }

        /// <summary>
        /// Plain text with no format check.
        /// </summary>
        private string codiceregione;
        public string CodiceRegione
        {
            get { return codiceregione; }
            set
            {
                codiceregione = value;
                OnPropertyChanged("CodiceRegione");
            }
        }
        
        /// <summary>
        /// A single text line, since the class holds no separate street number or postal code
        /// field.
        /// </summary>
        private string indirizzo;
        public string Indirizzo
        {
            get { return indirizzo; }
            set
            {
                indirizzo = value;
                OnPropertyChanged("Indirizzo");
            }
        }

        /// <summary>
        /// Independent of Cognome and Nome, so which of them holds the name depends on what the
        /// caller fills.
        /// </summary>
        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Separate from ComuneAnnoRedditi and IstatAnnoRedditi, and the three are not kept in
        /// step.
        /// </summary>
        private string codicecomuneredditi;
        public string CodiceComuneRedditi
        {
            get { return codicecomuneredditi; }
            set
            {
                codicecomuneredditi = value;
                OnPropertyChanged("CodiceComuneRedditi");
            }
        }

        private string istatannoredditi;
        public string IstatAnnoRedditi
        {
            get { return istatannoredditi; }
            set
            {
                istatannoredditi = value;
                OnPropertyChanged("IstatAnnoRedditi");
            }
        }

        /// <summary>
        /// Auto-property like TipoSoggetto, so assigning it raises no change notification. Unlike
        /// Ldtestata770.CategorieParticolari, it carries no LunghezzaMax attribute.
        /// </summary>
        public string CategorieParticolari { get; set; }
    }
}
