/*
 * Holds a charge point as a bindable record: its resource, code, description, seat count, icon
 * path, type code, sale price, grid position, orientation and type. Each setter stores its value
 * and passes the property name to OnPropertyChanged. Completeness is reported through
 * IDataErrorInfo. Both IdRisorse and Codice must be filled in, and the indexer recomputes IsValid
 * on every call.
 */
using Libreria;
using System.ComponentModel;
using System.Windows.Controls;

namespace Prenotazioni.Model
{
    public class Puntiaddebito : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int idrisorse;
        /// <summary>
        /// A plain int, so 0 is what the indexer treats as "no resource chosen".
        /// </summary>
        public int IdRisorse
        {
            get
            {
                return idrisorse;
            }

            set
            {
                idrisorse = value;
                OnPropertyChanged("IdRisorse");
            }
        }
        private string codice;
        /// <summary>
        /// The 20-character limit exists only as an attribute; the setter stores any string.
        /// </summary>
        [LunghezzaMax(20)]
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private int? numeroposti;
        /// <summary>
        /// CifreIntere(2) is the only limit on the digits; null is allowed and passes validation.
        /// </summary>
        [CifreIntere(2)]
        public int? NumeroPosti
        {
            get
            {
                return numeroposti;
            }

            set
            {
                numeroposti = value;
                OnPropertyChanged("NumeroPosti");
            }
        }
        private string percorsoicona;
        [LunghezzaMax(255)]
        public string PercorsoIcona
        {
            get
            {
                return percorsoicona;
            }

            set
            {
                percorsoicona = value;
                OnPropertyChanged("PercorsoIcona");
            }
        }

        private string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get
            {
                return tipo;
            }

            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        private int? prezzovendita;
        /// <summary>
        /// Stored as a nullable int, so this price can hold whole numbers only.
        /// </summary>
        public int? PrezzoVendita
        {
            get
            {
                return prezzovendita;
            }

            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }
        private short? posizioneorizzontale;
        /// <summary>
        /// The two positions are nullable shorts set independently; nothing here checks that they
        /// fall inside a range.
        /// </summary>
        public short? PosizioneOrizzontale
        {
            get
            {
                return posizioneorizzontale;
            }

            set
            {
                posizioneorizzontale = value;
                OnPropertyChanged("PosizioneOrizzontale");
            }
        }
        private short? posizioneverticale;
        public short? PosizioneVerticale
        {
            get
            {
                return posizioneverticale;
            }

            set
            {
                posizioneverticale = value;
                OnPropertyChanged("PosizioneVerticale");
            }
        }
        private string orientamento;
        /// <summary>
        /// A one-character limit is declared only by the attribute; the setter stores any string.
        /// </summary>
        [LunghezzaMax(1)]
        public string Orientamento
        {
            get
            {
                return orientamento;
            }

            set
            {
                orientamento = value;
                OnPropertyChanged("Orientamento");
            }
        }
        private int? idtipipuntiaddebito;
        /// <summary>
        /// This nullable id and TipoPDA are separate fields; setting one leaves the other
        /// unchanged, so callers must keep them in step.
        /// </summary>
        public int? IdTipiPuntiAddebito
        {
            get
            {
                return idtipipuntiaddebito;
            }

            set
            {
                idtipipuntiaddebito = value;
                OnPropertyChanged("IdTipiPuntiAddebito");
            }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Both checks run on every call, so IsValid reflects the whole record; for
                // example, with IdRisorse 7 and Codice empty, asking for "IdRisorse" returns null
                // while IsValid ends false.
                IsValid = true;
                string strMessage = "Campo obbligatorio";
                string rtnMessage = null;

                if (IdRisorse == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRisorse")
                        rtnMessage = strMessage;
                }
                // An empty string counts as missing just like null, because string.IsNullOrEmpty
                // is used.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        rtnMessage = strMessage;
                }

                return rtnMessage;
            }
        }
         private Tipipuntiaddebito tipopda;
        /// <summary>
        /// Holds the full type record next to IdTipiPuntiAddebito; no setter copies one into the
        /// other.
        /// </summary>
        public Tipipuntiaddebito TipoPDA
        {
            get
            {
                return tipopda;
            }

            set
            {
                tipopda = value;
                OnPropertyChanged("TipoPDA");
            }
        }
    }
}
