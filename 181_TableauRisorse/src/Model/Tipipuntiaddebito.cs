/*
 * Holds one Tipipuntiaddebito record: a description, a Tipo and a TipoImpegno, three icon strings,
 * a pair of sizes, a code prefix and a service code. Each setter stores the value and calls
 * OnPropertyChanged with the property name on every assignment. The IDataErrorInfo indexer
 * requires Descrizione and Tipo, and it sets IsValid for the whole object on each call.
 * Puntiaddebito refers to a type both by IdTipiPuntiAddebito and by holding an instance of this
 * class.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace TableauRisorse.Model
{
    public class Tipipuntiaddebito : ZENRELORModel, IDataErrorInfo
    {

        private int id;
        private string? descrizione;
        private string? tipo;
        private string? tipoimpegno;
        private string? iconaoccupato;
        private string? iconalibero;
        private string? iconaparzialmenteoccupato;
        private short? dimensioneorizzontale;
        private short? dimensioneverticale;
        private string? prefissocodice;
        private string? codiceservizio;



        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(30)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(1)]
        public string? Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [LunghezzaMax(1)]
        public string? TipoImpegno
        {
            get => tipoimpegno;
            set
            {
                tipoimpegno = value;
                OnPropertyChanged("TipoImpegno");
            }
        }

        /// <summary>
        /// Each of the three icon properties carries LunghezzaMax(999) and is stored as given by
        /// its setter. The indexer does not require any of them.
        /// </summary>
        [LunghezzaMax(999)]
        public string? IconaOccupato
        {
            get => iconaoccupato;
            set
            {
                iconaoccupato = value;
                OnPropertyChanged("IconaOccupato");
            }
        }


        [LunghezzaMax(999)]
        public string? IconaLibero
        {
            get => iconalibero;
            set
            {
                iconalibero = value;
                OnPropertyChanged("IconaLibero");
            }
        }

        [LunghezzaMax(999)]
        public string? IconaParzialmenteOccupato
        {
            get => iconaparzialmenteoccupato;
            set
            {
                iconaparzialmenteoccupato = value;
                OnPropertyChanged("IconaParzialmenteOccupato");
            }
        }

        /// <summary>
        /// DimensioneOrizzontale and DimensioneVerticale are nullable, so a type may leave its size
        /// unset as null rather than 0.
        /// </summary>
        public short? DimensioneOrizzontale
        {
            get => dimensioneorizzontale;
            set
            {
                dimensioneorizzontale = value;
                OnPropertyChanged("DimensioneOrizzontale");
            }
        }

        public short? DimensioneVerticale
        {
            get => dimensioneverticale;
            set
            {
                dimensioneverticale = value;
                OnPropertyChanged("DimensioneVerticale");
            }
        }

        [LunghezzaMax(3)]
        public string? PrefissoCodice
        {
            get => prefissocodice;
            set
            {
                prefissocodice = value;
                OnPropertyChanged("PrefissoCodice");
            }
        }

        public string? CodiceServizio
        {
            get => codiceservizio;
            set
            {
                codiceservizio = value;
                OnPropertyChanged("CodiceServizio");
            }
        }

        /// <summary>
        /// Returns a message only for the column asked about, though both checks run each time. For
        /// example, with Descrizione set and Tipo null, asking for Descrizione returns null while
        /// IsValid ends false.
        /// </summary>
        public string? this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string? risultato = null;
                // IsNullOrEmpty treats a string of spaces as filled in.
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione)) risultato = errore;
                }
                if (String.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == nameof(Tipo)) risultato = errore;
                }

              

                return risultato;
            }
        }

        /// <summary>
        /// Error is always null, so no object-level message exists.
        /// </summary>
        public string? Error => null;
    }
}
