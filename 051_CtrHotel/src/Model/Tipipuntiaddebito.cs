/*
 * Defines the editable record for a kind of chargeable point. It holds a description, two
 * one-character type codes, three icon strings for the occupied, free and partly occupied states,
 * optional horizontal and vertical sizes, and two code fields. Each setter stores its value and
 * then calls the inherited OnPropertyChanged with that property's name. The IDataErrorInfo indexer
 * checks the two required text fields whenever a binding asks about any column.
 */
using Libreria;
using Main;
using System.ComponentModel;
using UserControls;
using System.Windows;
using Controlli;
using System.Windows.Forms;
using LibreriaHotel.MttModels;

namespace CtrHotel.Model
{
    #region Piantine
    /// <summary>
    /// Inherits OnPropertyChanged and the IsValid flag from ZENRELORModel. IDataErrorInfo lets
    /// data-bound views ask the indexer below for a message for each column.
    /// </summary>
    public class Tipipuntiaddebito : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string tipo;
        private string tipoimpegno;
        private string iconaoccupato;
        private string iconalibero;
        private string iconaparzialmenteoccupato;
        /// <summary>
        /// Both sizes are nullable, so an unset size stays null instead of reading as zero.
        /// </summary>
        private short? dimensioneorizzontale;
        private short? dimensioneverticale;
        private string prefissocodice;
        private string codiceservizio;

        public int Id
        {
            get => id;
            set
            {
                // No equality check comes before the call, so assigning the current value again
                // still calls OnPropertyChanged; every setter in this class works the same way.
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }


        [LunghezzaMax(1)]
        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }


        [LunghezzaMax(1)]
        public string TipoImpegno
        {
            get => tipoimpegno;
            set
            {
                tipoimpegno = value;
                OnPropertyChanged(nameof(TipoImpegno));
            }
        }


        [LunghezzaMax(999)]
        public string IconaOccupato
        {
            get => iconaoccupato;
            set
            {
                iconaoccupato = value;
                OnPropertyChanged(nameof(IconaOccupato));
            }
        }


        [LunghezzaMax(999)]
        public string IconaLibero
        {
            get => iconalibero;
            set
            {
                iconalibero = value;
                OnPropertyChanged(nameof(IconaLibero));
            }
        }


        [LunghezzaMax(999)]
        public string IconaParzialmenteOccupato
        {
            get => iconaparzialmenteoccupato;
            set
            {
                iconaparzialmenteoccupato = value;
                OnPropertyChanged(nameof(IconaParzialmenteOccupato));
            }
        }


        public short? DimensioneOrizzontale
        {
            get => dimensioneorizzontale;
            set
            {
                dimensioneorizzontale = value;
                OnPropertyChanged(nameof(DimensioneOrizzontale));
            }
        }


        public short? DimensioneVerticale
        {
            get => dimensioneverticale;
            set
            {
                dimensioneverticale = value;
                OnPropertyChanged(nameof(DimensioneVerticale));
            }
        }


        [LunghezzaMax(3)]
        public string PrefissoCodice
        {
            get => prefissocodice;
            set
            {
                prefissocodice = value;
                OnPropertyChanged(nameof(PrefissoCodice));
            }
        }


        public string CodiceServizio
        {
            get => codiceservizio;
            set
            {
                codiceservizio = value;
                OnPropertyChanged(nameof(CodiceServizio));
            }
        }

        /// <summary>
        /// Null here means there is never an error for the whole object; all messages come from the
        /// indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then recomputed from both rules on every query, whatever
                // column is asked, so after any single lookup it reflects the whole record.
                // Example: with Descrizione "Suite" and Tipo null, a query for "Descrizione"
                // returns null, yet IsValid ends false.
                IsValid = true;
                string errore = "Campo obbligatorio";

                string ret = null;

                // IsNullOrEmpty treats both null and "" as missing; a value made only of spaces
                // passes.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    // The message goes only to the matching column; any other column name,
                    // including ones with no rule, gets null.
                    if (columnName == "Descrizione")
                        ret = errore;
                }

                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo")
                        ret = errore;
                }

                return ret;
            }
        }
    }

    #endregion
}
