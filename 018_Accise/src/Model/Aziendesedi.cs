/*
 * Holds the data of one company site, linked to a company by IdAziende and to a registry record by
 * IdAnagrafica, plus a set of utif-prefixed codes and month and year pairs. Setters store the
 * value and raise OnPropertyChanged with the property name. The IDataErrorInfo indexer treats only
 * the two link keys as required. Every other field, RagionprineVane included, may stay null.
 */
using System.ComponentModel;
using Libreria;

namespace Accise.Model
{
    public class Aziendesedi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Held as short, so it cannot hold values above 32767; 0 is read as missing by the
        /// indexer.
        /// </summary>
        private short idaziende;
        private int idanagrafica;
        private int? giornopatrono;
        /// <summary>
        /// As byte?, this and UnitaProduttiva allow null or 0 to 255; the setter itself applies no
        /// digit limit.
        /// </summary>
        private byte? unitaoperativa;
        private byte? unitaproduttiva;
        private string utifcodiceutente;
        private int? utifprogressivosede;
        private string utifcodiceaccise;
        private string utifcodiceufficio;
        private string utifposizionefiscale;
        private string utiftipoinvio;
        private int? utifmeseacquisizione;
        private int? utifannoacquisizione;
        private int? utifmesetelematico;
        private int? utifannotelematico;
        private string ragionprinevane;

        public int Id
        {
            get => id;

            set
            {
                id = value;
                // Notifies even when the value is unchanged; the name string must follow any
                // rename of the property, here and in every setter below.
                OnPropertyChanged("Id");
            }
        }

        public short IdAziende
        {
            get => idaziende;
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        public int IdAnagrafica
        {
            get => idanagrafica;
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        public int? GiornoPatrono
        {
            get => giornopatrono;
            set
            {
                giornopatrono = value;
                OnPropertyChanged("GiornoPatrono");
            }
        }

        [Libreria.CifreIntere(2)]
        public byte? UnitaOperativa
        {
            get => unitaoperativa;
            set
            {
                unitaoperativa = value;
                OnPropertyChanged("UnitaOperativa");
            }
        }

        [Libreria.CifreIntere(2)]
        public byte? UnitaProduttiva
        {
            get => unitaproduttiva;
            set
            {
                unitaproduttiva = value;
                OnPropertyChanged("UnitaProduttiva");
            }
        }

        [Libreria.LunghezzaMax(4)]
        public string utifCodiceUtente
        {
            get => utifcodiceutente;
            set
            {
                utifcodiceutente = value;
                OnPropertyChanged("utifCodiceUtente");
            }
        }

        [Libreria.CifreIntere(3)]
        public int? utifProgressivoSede
        {
            get => utifprogressivosede;
            set
            {
                utifprogressivosede = value;
                OnPropertyChanged("utifProgressivoSede");
            }
        }

        [Libreria.LunghezzaMax(13)]
        public string utifCodiceAccise
        {
            get => utifcodiceaccise;
            set
            {
                utifcodiceaccise = value;
                OnPropertyChanged("utifCodiceAccise");
            }
        }

        [Libreria.LunghezzaMax(8)]
        public string utifCodiceUfficio
        {
            get => utifcodiceufficio;
            set
            {
                utifcodiceufficio = value;
                OnPropertyChanged("utifCodiceUfficio");
            }
        }

        [Libreria.LunghezzaMax(3)]
        public string utifPosizioneFiscale
        {
            get => utifposizionefiscale;
            set
            {
                utifposizionefiscale = value;
                OnPropertyChanged("utifPosizioneFiscale");
            }
        }

        [Libreria.LunghezzaMax(2)]
        public string utifTipoInvio
        {
            get => utiftipoinvio;
            set
            {
                utiftipoinvio = value;
                OnPropertyChanged("utifTipoInvio");
            }
        }

        /// <summary>
        /// Month and year are kept as separate nullable ints; nothing here checks that the month
        /// lies in 1 to 12 or that both halves are set together.
        /// </summary>
        [Libreria.CifreIntere(2)]
        public int? utifMeseAcquisizione
        {
            get => utifmeseacquisizione;
            set
            {
                utifmeseacquisizione = value;
                OnPropertyChanged("utifMeseAcquisizione");
            }
        }

        [Libreria.CifreIntere(4)]
        public int? utifAnnoAcquisizione
        {
            get => utifannoacquisizione;
            set
            {
                utifannoacquisizione = value;
                OnPropertyChanged("utifAnnoAcquisizione");
            }
        }

        /// <summary>
        /// Same split as the acquisition pair: month and year are independent nullable ints set one
        /// at a time, each raising its own notification.
        /// </summary>
        [Libreria.CifreIntere(2)]
        public int? utifMeseTelematico
        {
            get => utifmesetelematico;
            set
            {
                utifmesetelematico = value;
                OnPropertyChanged("utifMeseTelematico");
            }
        }

        [Libreria.CifreIntere(4)]
        public int? utifAnnoTelematico
        {
            get => utifannotelematico;
            set
            {
                utifannotelematico = value;
                OnPropertyChanged("utifAnnoTelematico");
            }
        }

        /// <summary>
        /// Always null, so no object-level message is reported.
        /// </summary>
        public string Error { get => null; }

        /// <summary>
        /// IsValid is reset to true on each call and cleared if either key is 0, whichever column
        /// was asked for. Example: with IdAziende 3 and IdAnagrafica 0, asking for "IdAziende"
        /// returns null but leaves IsValid false, and asking for "IdAnagrafica" returns "Campo
        /// obbligatorio".
        /// </summary>
        public string this[string columnName] 
        {
            get
            {
                // Obbligo inserimento di tutti i campi obbligatori
                IsValid = true;
                string msgcampoobbligatorio = "Campo obbligatorio";
                string mesaggio = null;
                if (IdAziende == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziende") mesaggio = msgcampoobbligatorio;
                }
                if (IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica") mesaggio = msgcampoobbligatorio;
                }
                return mesaggio;
            }
            
        }

        /// <summary>
        /// Declared after the indexer and outside its checks, and it carries no length attribute,
        /// unlike the utif strings.
        /// </summary>
        public string RagionprineVane
        {
            get => ragionprinevane;
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
    }
}
