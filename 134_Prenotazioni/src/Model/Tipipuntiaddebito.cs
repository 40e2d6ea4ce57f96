/*
 * Holds a charge-point type as a bindable record: a description, a type code, a commitment type,
 * three icon texts for occupied, free and partly occupied, two nullable sizes and a code prefix.
 * Each setter stores its value and passes the property name to OnPropertyChanged. Completeness is
 * reported through IDataErrorInfo, and Descrizione and Tipo are required.
 */
using Libreria;
using System.ComponentModel;
using System.Windows.Controls;

namespace Prenotazioni.Model
{
    public class Tipipuntiaddebito : ZENRELORModel, IDataErrorInfo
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
        private string descrizione;
        /// <summary>
        /// The 30-character limit exists only as an attribute; the setter accepts any string.
        /// </summary>
        [LunghezzaMax(30)]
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

        private string tipoimpegno;
        /// <summary>
        /// Has a one-character attribute limit like Tipo, but is not required by the indexer, so it
        /// may stay null.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoImpegno
        {
            get
            {
                return tipoimpegno;
            }

            set
            {
                tipoimpegno = value;
                OnPropertyChanged("TipoImpegno");
            }
        }
        private string iconaoccupato;
        /// <summary>
        /// The three icon fields each allow 999 characters by attribute and are never validated.
        /// </summary>
        [LunghezzaMax(999)]
        public string IconaOccupato
        {
            get
            {
                return iconaoccupato;
            }

            set
            {
                iconaoccupato = value;
                OnPropertyChanged("IconaOccupato");
            }
        }
        private string iconalibero;
        [LunghezzaMax(999)]
        public string IconaLibero
        {
            get
            {
                return iconalibero;
            }

            set
            {
                iconalibero = value;
                OnPropertyChanged("IconaLibero");
            }
        }
        private string iconaparzialmenteoccupato;
        [LunghezzaMax(999)]
        public string IconaParzialmenteOccupato
        {
            get
            {
                return iconaparzialmenteoccupato;
            }

            set
            {
                iconaparzialmenteoccupato = value;
                OnPropertyChanged("IconaParzialmenteOccupato");
            }
        }
        private short? dimensioneorizzontale;
        /// <summary>
        /// The two sizes are nullable shorts set independently, with no range check here.
        /// </summary>
        public short? DimensioneOrizzontale
        {
            get
            {
                return dimensioneorizzontale;
            }

            set
            {
                dimensioneorizzontale = value;
                OnPropertyChanged("DimensioneOrizzontale");
            }
        }
        private short? dimensioneverticale;
        public short? DimensioneVerticale
        {
            get
            {
                return dimensioneverticale;
            }

            set
            {
                dimensioneverticale = value;
                OnPropertyChanged("DimensioneVerticale");
            }
        }
        private string prefissocodice;
        /// <summary>
        /// The three-character limit is declared only by the attribute.
        /// </summary>
        [LunghezzaMax(3)]
        public string PrefissoCodice
        {
            get
            {
                return prefissocodice;
            }

            set
            {
                prefissocodice = value;
                OnPropertyChanged("PrefissoCodice");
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
                // example, with Descrizione "Bar" and Tipo empty, asking for "Descrizione" returns
                // null while IsValid ends false.
                IsValid = true;
                string strMessage = "Campo obbligatorio";
                string rtnMessage = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        rtnMessage = strMessage;
                }
                // An empty string counts as missing, because string.IsNullOrEmpty is used, just as
                // for Descrizione.
                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        rtnMessage = strMessage;
                }

                return rtnMessage;
            }
        }
    }
}
