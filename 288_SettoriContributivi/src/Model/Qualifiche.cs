/*
 * Holds one qualification of a sector, tied to it by IdSettore, for two-way binding: each setter
 * stores its value unchecked and then raises a change notice under the property's name. Codes,
 * three-state flags and exemption percentages sit in nullable fields, so an empty input stays null
 * rather than becoming zero or false. The IDataErrorInfo indexer treats Codice and Descrizione as
 * required and updates the inherited IsValid on every call. The two collections hold
 * QualificheContributi and QualificheEnti rows that carry their own IdQualifica, and nothing in
 * this class copies Id into them.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace SettoriContributivi.Model
{
    /// <summary>
    /// Worker qualification of a sector, with bridator codes and exemptions; bridator dated rates and linked
    /// withholding bodies are held in the two lists at the end.
    /// </summary>
    public class Qualifiche : ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idsettore;

        /// <summary>
        /// Key of the owning sector, stored as given; the class never checks it against any Settori
        /// record.
        /// </summary>
        public int IdSettore
        {
            get { return idsettore; }
            set { idsettore = value; OnPropertyChanged("IdSettore"); }
        }
        private string codice;
        /// <summary>
        /// Required by the indexer, but the setter accepts any string, so the length limit declared
        /// by the attribute is not enforced at assignment.
        /// </summary>
        [LunghezzaMax(4)] public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string descrizione;
        [LunghezzaMax(30)] public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private string codicectrmalattia;
        [LunghezzaMax(4)] public string CodiceCtrMalattia
        {
            get { return codicectrmalattia; }
            set { codicectrmalattia = value; OnPropertyChanged("CodiceCtrMalattia"); }
        }

        private string codicectrmaternita;
        [LunghezzaMax(4)] public string CodiceCtrMaternita
        {
            get { return codicectrmaternita; }
            set { codicectrmaternita = value; OnPropertyChanged("CodiceCtrMaternita"); }
        }

        private string codicectraggiuntivo1;
        [LunghezzaMax(4)] public string CodiceCtrAggiuntivo1
        {
            get { return codicectraggiuntivo1; }
            set { codicectraggiuntivo1 = value; OnPropertyChanged("CodiceCtrAggiuntivo1"); }
        }

        private string codicectraggiuntivo2;
        [LunghezzaMax(4)] public string CodiceCtrAggiuntivo2
        {
            get { return codicectraggiuntivo2; }
            set { codicectraggiuntivo2 = value; OnPropertyChanged("CodiceCtrAggiuntivo2"); }
        }

        private bool? swversamentomarche;
        /// <summary>
        /// Nullable, so an unset flag (null) stays distinct from an explicit false; code that reads
        /// it must handle all three states, as with the other sw flags.
        /// </summary>
        public bool? swVersamentoMarche
        {
            get { return swversamentomarche; }
            set { swversamentomarche = value; OnPropertyChanged("swVersamentoMarche"); }
        }

        private string qualificaassicurativa;
        [LunghezzaMax(1)] public string QualificaAssicurativa
        {
            get { return qualificaassicurativa; }
            set { qualificaassicurativa = value; OnPropertyChanged("QualificaAssicurativa"); }
        }

        private string tipocontribuzione;
        [LunghezzaMax(2)] public string TipoContribuzione
        {
            get { return tipocontribuzione; }
            set { tipocontribuzione = value; OnPropertyChanged("TipoContribuzione"); }
        }

        private byte? mesipermanenza;
        /// <summary>
        /// As a byte? it holds only null or a whole number from 0 to 255.
        /// </summary>
        public byte? MesiPermanenza
        {
            get { return mesipermanenza; }
            set { mesipermanenza = value; OnPropertyChanged("MesiPermanenza"); }
        }

        private string tipominimale;
        [LunghezzaMax(1)] public string TipoMinimale
        {
            get { return tipominimale; }
            set { tipominimale = value; OnPropertyChanged("TipoMinimale"); }
        }

        private string codiceenpals;
        [LunghezzaMax(2)] public string CodiceEnpals
        {
            get { return codiceenpals; }
            set { codiceenpals = value; OnPropertyChanged("CodiceEnpals"); }
        }

        private string tipomalattia;
        [LunghezzaMax(1)] public string TipoMalattia
        {
            get { return tipomalattia; }
            set { tipomalattia = value; OnPropertyChanged("TipoMalattia"); }
        }

        private bool? swesenzionefptfr;
        public bool? swEsenzioneFPTfr
        {
            get { return swesenzionefptfr; }
            set { swesenzionefptfr = value; OnPropertyChanged("swEsenzioneFPTfr"); }
        }

        private bool? swcongedomatrimonialeente;
        public bool? swCongedoMatrimonialeEnte
        {
            get { return swcongedomatrimonialeente; }
            set { swcongedomatrimonialeente = value; OnPropertyChanged("swCongedoMatrimonialeEnte"); }
        }

        private decimal? percentualeesenzioneinps;
        [CifreIntere(3)]
        [CifreDecimali(2)] public decimal? PercentualeEsenzioneInps
        {
            get { return percentualeesenzioneinps; }
            set { percentualeesenzioneinps = value; OnPropertyChanged("PercentualeEsenzioneInps"); }
         }
        
        private string codiceesenzioneinps;
        [LunghezzaMax(4)] public string CodiceEsenzioneInps
        {
            get { return codiceesenzioneinps; }
            set { codiceesenzioneinps = value; OnPropertyChanged("CodiceEsenzioneInps"); }
        }

        private decimal? percentualeesenzioneinail;
        [CifreIntere(3)]
        [CifreDecimali(2)] public decimal? PercentualeEsenzioneInail
        {
            get { return percentualeesenzioneinail; }
            set { percentualeesenzioneinail = value; OnPropertyChanged("PercentualeEsenzioneInail"); }
        }

        private string codiceesenzioneinail;
        [LunghezzaMax(1)] public string CodiceEsenzioneInail
        {
            get { return codiceesenzioneinail; }
            set { codiceesenzioneinail = value; OnPropertyChanged("CodiceEsenzioneInail"); }
        }

        private string codiceagevolazioneenpals;
        [LunghezzaMax(3)] public string CodiceAgevolazioneEnpals
        {
            get { return codiceagevolazioneenpals; }
            set { codiceagevolazioneenpals = value; OnPropertyChanged("CodiceAgevolazioneEnpals"); }
        }

        /// <summary>
        /// Always null, so no record-level message is ever reported; per-column messages come only
        /// from the indexer below.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Called once per bound column, it rechecks every required field on each call, so IsValid
        /// reflects the whole record while the returned message concerns only columnName. Example:
        /// with Codice empty and Descrizione "Operaio", asking for "Descrizione" returns null yet
        /// leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first and cleared by any failing check below, so a false left by an
                // earlier call does not survive once both fields are filled.
                IsValid = true;
                string msgError = "Campo obbligatorio";
                string error = null;

                // IsNullOrEmpty does not trim, so a Codice made only of spaces passes this check.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        error = msgError;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        error = msgError;
                }

                return error;
            }
        }
        private ObservableCollection<QualificheContributi> listacontributi;
        /// <summary>
        /// Null until assigned, because no constructor creates it. Replacing the whole collection
        /// raises ListaContributi; adding or removing items raises only the collection's own change
        /// events.
        /// </summary>
        public ObservableCollection<QualificheContributi> ListaContributi
        {
            get { return listacontributi; }
            set { listacontributi = value; OnPropertyChanged("ListaContributi"); }
        }
        private ObservableCollection<QualificheEnti> listaenti;
        /// <summary>
        /// Starts null just like ListaContributi; each QualificheEnti item points to a Ritenuteenti
        /// through its Ente property.
        /// </summary>
        public ObservableCollection<QualificheEnti> ListaEnti
        {
            get { return listaenti; }
            set { listaenti = value; OnPropertyChanged("ListaEnti"); }
        }

    }
}
