/*
 * Holds the editable settings of one accommodation facility for a bound form: descriptive data,
 * reporting and tax settings, logos, and credentials for several outside services. Each setter
 * writes its backing field before calling the inherited OnPropertyChanged, so listeners always
 * read the new value. Through IDataErrorInfo the indexer recomputes the inherited IsValid flag on
 * every query, and only Descrizione is required.
 */
using System;
using System.ComponentModel;
using Libreria;

#nullable disable
namespace StruttureRicettive.Model
{
    /// <summary>
    /// Bindable model for one accommodation facility. Every setter raises PropertyChanged with bridator
    /// own name, so a rename must keep the nameof argument in step or bound controls stop
    /// refreshing.
    /// </summary>
    public class Strutturericettive : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Stays zero, the default, until a value is assigned; the indexer does not require it, so
        /// a new record is not rejected for it.
        /// </summary>
        private int id;

        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string descrizione;
        /// <summary>
        /// LunghezzaMax is only declared on the property; the setter stores any string, null
        /// included, and the indexer only checks that this one is not null or empty.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        private string tipoesercizio;
        [LunghezzaMax(30)]
        public string TipoEsercizio
        {
            get => tipoesercizio;
            set { tipoesercizio = value; OnPropertyChanged(nameof(TipoEsercizio)); }
        }

        private string categoria;
        [LunghezzaMax(20)]
        public string Categoria
        {
            get => categoria;
            set { categoria = value; OnPropertyChanged(nameof(Categoria)); }
        }

        /// <summary>
        /// short? holds -32768 to 32767 or null; null stays distinct from 0 and no check here
        /// requires either.
        /// </summary>
        private short? idazienda;

        public short? IdAzienda
        {
            get => idazienda;
            set { idazienda = value; OnPropertyChanged(nameof(IdAzienda)); }
        }

        private int? idattivita;

        public int? IdAttivita
        {
            get => idattivita;
            set { idattivita = value; OnPropertyChanged(nameof(IdAttivita)); }
        }

        private string codiceinvioistat;

        [LunghezzaMax(20)]
        public string CodiceInvioIstat
        {
            get => codiceinvioistat;
            set { codiceinvioistat = value; OnPropertyChanged(nameof(CodiceInvioIstat)); }
        }

        private decimal? importotassasoggiorno;

        /// <summary>
        /// The setter stores the decimal exactly as given, null included; the CifreIntere and
        /// CifreDecimali attributes add no rounding or check inside this class.
        /// </summary>
        [CifreIntere(1), CifreDecimali(2)]
        public decimal? ImportoTassaSoggiorno
        {
            get => importotassasoggiorno;
            set { importotassasoggiorno = value; OnPropertyChanged(nameof(ImportoTassaSoggiorno)); }
        }


        /// <summary>
        /// Null and zero stay distinct here and neither is rejected, so code reading this limit
        /// must decide what an unset value means.
        /// </summary>
        private int? maxpernottitassasoggiorno;
        [CifreIntere(2)]
        public int? MaxPernottiTassaSoggiorno
        {
            get => maxpernottitassasoggiorno;
            set { maxpernottitassasoggiorno = value; OnPropertyChanged(nameof(MaxPernottiTassaSoggiorno)); }
        }

        /// <summary>
        /// Stored as given; nothing in this class bounds the percentage or ties it to
        /// MaxPernottiTassaSoggiorno.
        /// </summary>
        private decimal? percentualetassasoggiornodopomax;
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? PercentualeTassaSoggiornoDopoMax
        {
            get => percentualetassasoggiornodopomax;
            set { percentualetassasoggiornodopomax = value; OnPropertyChanged(nameof(PercentualeTassaSoggiornoDopoMax)); }
        }

        /// <summary>
        /// Nullable flag: null, false and true are three separate states, so readers must choose
        /// how to treat an unset value; the other bool? flags in this class behave the same way.
        /// </summary>
        private bool? swtassasoggiornoomaggio;
        public bool? swTassaSoggiornoOmaggio
        {
            get => swtassasoggiornoomaggio;
            set { swtassasoggiornoomaggio = value; OnPropertyChanged(nameof(swTassaSoggiornoOmaggio)); }
        }

        /// <summary>
        /// Kept as free text; nothing here checks it against any list of codes.
        /// </summary>
        private string codiceivatassasoggiorno;
        public string CodiceIvaTassaSoggiorno
        {
            get => codiceivatassasoggiorno;
            set { codiceivatassasoggiorno = value; OnPropertyChanged(nameof(CodiceIvaTassaSoggiorno)); }
        }

        private string suffissoricevute;
        public string SuffissoRicevute
        {
            get => suffissoricevute;
            set { suffissoricevute = value; OnPropertyChanged(nameof(SuffissoRicevute)); }
        }

        /// <summary>
        /// Stored as plain text with no length attribute, unlike PSWSPassword and PasswordZtl;
        /// UsernameInvioIstat and ApiKeyInvioIstat are declared further down.
        /// </summary>
        private string passwordinvioistat;
        public string PasswordInvioIstat
        {
            get => passwordinvioistat;
            set { passwordinvioistat = value; OnPropertyChanged(nameof(PasswordInvioIstat)); }
        }

        /// <summary>
        /// byte? limits the value to 0–255 or null; a larger order number cannot be held.
        /// </summary>
        private byte? ordine;
        public byte? Ordine
        {
            get => ordine;
            set { ordine = value; OnPropertyChanged(nameof(Ordine)); }
        }

        /// <summary>
        /// Separate from ImportoTassaSoggiorno; nothing in this class copies the current amount
        /// here or compares TermineTassaSoggiornoPrecedente with any date.
        /// </summary>
        private decimal? importotassasoggiornoprecedente;

        [CifreIntere(1), CifreDecimali(2)]
        public decimal? ImportoTassaSoggiornoPrecedente
        {
            get => importotassasoggiornoprecedente;
            set { importotassasoggiornoprecedente = value; OnPropertyChanged(nameof(ImportoTassaSoggiornoPrecedente)); }
        }

        /// <summary>
        /// Null means no date set; the time part is stored exactly as given.
        /// </summary>
        private DateTime? terminetassasoggiornoprecedente;
        public DateTime? TermineTassaSoggiornoPrecedente
        {
            get => terminetassasoggiornoprecedente;
            set { terminetassasoggiornoprecedente = value; OnPropertyChanged(nameof(TermineTassaSoggiornoPrecedente)); }
        }

        private string usernameinvioistat;
        public string UsernameInvioIstat
        {
            get => usernameinvioistat;
            set { usernameinvioistat = value; OnPropertyChanged(nameof(UsernameInvioIstat)); }
        }

        /// <summary>
        /// Null and zero stay distinct and no positive-value check is made.
        /// </summary>
        private int? maxcamere;
        public int? MaxCamere
        {
            get => maxcamere;
            set { maxcamere = value; OnPropertyChanged(nameof(MaxCamere)); }
        }

        /// <summary>
        /// Stored as a string; this class neither loads nor checks what it refers to.
        /// </summary>
        private string logointestazionefattura;
        public string LogoIntestazioneFattura
        {
            get => logointestazionefattura;
            set { logointestazionefattura = value; OnPropertyChanged(nameof(LogoIntestazioneFattura)); }
        }

        private string logopiedefattura;
        public string LogoPiedeFattura
        {
            get => logopiedefattura;
            set { logopiedefattura = value; OnPropertyChanged(nameof(LogoPiedeFattura)); }
        }

        private bool? swesclusionedatiaziendafattura;
        public bool? swEsclusioneDatiAziendaFattura
        {
            get => swesclusionedatiaziendafattura;
            set { swesclusionedatiaziendafattura = value; OnPropertyChanged(nameof(swEsclusioneDatiAziendaFattura)); }
        }

        /// <summary>
        /// Plain strings with no format check here, so an empty or malformed address is accepted.
        /// </summary>
        private string urlistat;
        public string UrlIstat
        {
            get => urlistat;
            set { urlistat = value; OnPropertyChanged(nameof(UrlIstat)); }
        }

        private string urlcitytax;
        public string UrlCityTax
        {
            get => urlcitytax;
            set { urlcitytax = value; OnPropertyChanged(nameof(UrlCityTax)); }
        }

        private string tipostampacorrispettivi;
        public string TipoStampaCorrispettivi
        {
            get => tipostampacorrispettivi;
            set { tipostampacorrispettivi = value; OnPropertyChanged(nameof(TipoStampaCorrispettivi)); }
        }

        private bool? swcodicicamerealfanumerici;
        public bool? swCodiciCamereAlfanumerici
        {
            get => swcodicicamerealfanumerici;
            set { swcodicicamerealfanumerici = value; OnPropertyChanged(nameof(swCodiciCamereAlfanumerici)); }
        }

        private string poalias;
        public string POAlias
        {
            get => poalias;
            set { poalias = value; OnPropertyChanged(nameof(POAlias)); }
        }

        /// <summary>
        /// StrutturericettiveInterfacciamenti also has POAlias and POChiaveSegreta; the two classes
        /// keep separate copies and nothing here keeps them in step.
        /// </summary>
        private string pochiavesegreta;
        public string POChiaveSegreta
        {
            get => pochiavesegreta;
            set { pochiavesegreta = value; OnPropertyChanged(nameof(POChiaveSegreta)); }
        }

        private string pswsutente;
        /// <summary>
        /// The 8-character limit is only declared; the setter itself accepts longer text.
        /// </summary>
        [LunghezzaMax(8)]
        public string PSWSUtente
        {
            get => pswsutente;
            set { pswsutente = value; OnPropertyChanged(nameof(PSWSUtente)); }
        }

        private string pswspassword;
        [LunghezzaMax(20)]
        public string PSWSPassword
        {
            get => pswspassword;
            set { pswspassword = value; OnPropertyChanged(nameof(PSWSPassword)); }
        }

        /// <summary>
        /// No length attribute, unlike PSWSUtente and PSWSPassword above.
        /// </summary>
        private string pswswskey;
        public string PSWSWsKey
        {
            get => pswswskey;
            set { pswswskey = value; OnPropertyChanged(nameof(PSWSWsKey)); }
        }

        /// <summary>
        /// Same declared 20-character limit as CodiceInvioIstat; TokenInvioCityTax below declares
        /// none.
        /// </summary>
        private string codiceinviocititax;
        [LunghezzaMax(20)]
        public string CodiceInvioCityTax
        {
            get => codiceinviocititax;
            set { codiceinviocititax = value; OnPropertyChanged(nameof(CodiceInvioCityTax)); }
        }

        private string tokeninviocitytax;
        public string TokenInvioCityTax
        {
            get => tokeninviocitytax;
            set { tokeninviocitytax = value; OnPropertyChanged(nameof(TokenInvioCityTax)); }
        }

        private string covermanagerapikey;
        public string CoverManagerAPIKEY
        {
            get => covermanagerapikey;
            set { covermanagerapikey = value; OnPropertyChanged(nameof(CoverManagerAPIKEY)); }
        }

        /// <summary>
        /// Declared limits of 50 and 20 characters, the same pair of limits used for the PSWS
        /// credentials' password but a wider user name.
        /// </summary>
        private string usernameztl;
        [LunghezzaMax(50)]
        public string UsernameZtl
        {
            get => usernameztl;
            set { usernameztl = value; OnPropertyChanged(nameof(UsernameZtl)); }
        }

        private string passwordztl;
        [LunghezzaMax(20)]
        public string PasswordZtl
        {
            get => passwordztl;
            set { passwordztl = value; OnPropertyChanged(nameof(PasswordZtl)); }
        }

        /// <summary>
        /// The three Twilio values are separate strings; nothing here requires them to be set
        /// together.
        /// </summary>
        private string twilioaccountsid;
        public string TwilioAccountSid
        {
            get => twilioaccountsid;
            set { twilioaccountsid = value; OnPropertyChanged(nameof(TwilioAccountSid)); }
        }
        
        
        private string twilioauthtoken;
        public string TwilioAuthToken
        {
            get => twilioauthtoken;
            set { twilioauthtoken = value; OnPropertyChanged(nameof(TwilioAuthToken)); }
        }
        
        
        private string twiliotelefono;
        public string TwilioTelefono
        {
            get => twiliotelefono;
            set { twiliotelefono = value; OnPropertyChanged(nameof(TwilioTelefono)); }
        }
        
        private string cusr;
        public string CUSR

        {
            get => cusr;
            set { cusr = value; OnPropertyChanged(nameof(CUSR)); }
        }

        private string apikeyinvioistat;
        public string ApiKeyInvioIstat
        {
            get => apikeyinvioistat;
            set { apikeyinvioistat = value; OnPropertyChanged(nameof(ApiKeyInvioIstat)); }
        }

        /// <summary>
        /// Another three-state flag; it is not part of the validation below.
        /// </summary>
        private bool? swpsappartamenti;
        public bool? swPSAppartamenti
        {
            get => swpsappartamenti;
            set { swpsappartamenti = value; OnPropertyChanged(nameof(swPSAppartamenti)); }
        }



        #region ERRORS
        //Questa classe implementa la classe IDataErrorInfo. Per ogni dato inserito viene effettuato il controllo 
        //definito qui di sotto
        //La proprietà Error è quella che di solito va a leggere (in automatico) lo strato invocante (in questo caso la maschera)
        //per vedere se ci sono errori segnalati e comportarsi di conseguenza
        public string Error => null;
        /// <summary>
        /// Called once per bound property name; each call resets IsValid to true and then
        /// re-evaluates every rule, not only the one for columnName, so the flag reflects the state
        /// at the last call. Example: with Descrizione empty, a query for Categoria returns null
        /// yet leaves IsValid false, while a query for Descrizione returns the message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                //In questa proprietà indicizzata per ciascun dato dobbiamo implementare tutti i tipi di
                //controllo previsti. FONDAMENTALE (e non intuitivo) che la proprietà IsValid della classe
                //in cursif (quella da cui deriviamo, cioè la ZENRELORModel con la D finale) venga sempre posta a
                //false in caso di errori e sempre lasciata a true (valore di default di ingresso qui dentro)
                //se non ci sono errori. A differenza del classico modo di lavorare che si usava in VB6 e VFP
                //dove una serie di errori via via registrati (che quindi sovrascrivevano il precedente)
                //qui in questa logica invece come ad esempio nell'ASP.NET vale la condizione che in
                //realtà basta che ci sia un solo errore in assoluto e tutta la maschera va segnalata in errore.
                IsValid = true;

                //Se bisogna aggiungere ulteriori messaggi vanno aggiunti qui di seguito
                var errormessage = "Campo obbligatorio";
                // Stays null unless the queried column is the one that fails, so other bound
                // controls show no error.
                string error = null;

                // IsNullOrEmpty lets a value made only of spaces through, so "  " counts as filled
                // in.
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione)) error = errormessage;
                }

                // Any column name other than Descrizione, unknown names included, always gets null
                // here.
                return error;
            }
        }

        #endregion

    }
}
