/*
 * Models one Corrispettiviconti line: the same activity, register and date fields as Corrispettivi
 * plus a row type, an IdSchedaContabile, a VAT code, three optional link ids, an amount and
 * display descriptions. Every setter stores its field and raises the inherited OnPropertyChanged.
 * The IDataErrorInfo indexer re-checks all required fields on each call, sets IsValid for the
 * whole object and returns a message only for the named column. The constructor gives TipoRigo a
 * default before any binding reads it.
 */
using System;
using System.ComponentModel;
using Libreria;
namespace Corrispettivi.Model
{
    /// <summary>
    /// Model Corrispettiviconti
    /// </summary>
    public class Corrispettiviconti : Libreria.ZENRELORModel, IDataErrorInfo
    {        
        #region Variabili

        /// <summary>
        /// Of these, idattivita, sezionale, datacorrispettivi, tiporigo, idschedacontabile and
        /// importo are checked by the indexer; codiceiva and the three nullable ids are not.
        /// </summary>
        private int id;
        private int idattivita;
        private int sezionale;
        private DateTime datacorrispettivi;
        private string tiporigo;
        private int idschedacontabile;
        private string codiceiva;
        private int? idcentrocosto;
        private int? idappaltocommessa;
        private int? idcantiere;
        private decimal importo;

        /// <summary>
        /// Display text kept next to the ids; nothing in this class keeps them in step, so whoever
        /// sets an id must also set the matching description.
        /// </summary>
        private string descrizionetiporigo;
        private string descrizioneconto;
        private string descrizionecodiceiva;
        private string descrizionecentrocosto;
        private string descrizionecommessa;
        private string descrizionecantiere;

        #endregion

        #region Costruttori        

        /// <summary>
        /// Costruttore predefinito
        /// </summary>
        public Corrispettiviconti()
        {
            // Goes through the setter, so it raises a change event, and a new line starts with
            // TipoRigo "I", passing the row-type check until a caller clears it.
            this.TipoRigo = "I";
        }
        public string Error
        {
            get
            {
                // Always null; only per-column errors are reported.
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so each query recomputes validity from scratch; a failed
                // check on any field clears it even when another column is asked for.
                IsValid = true;
               
                string? error = null;
                var EROBBLIGATORIO = "Campo obbligatorio";

                if (this.IdAttivita == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAttivita") error = EROBBLIGATORIO;
                }

                if (this.Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale") error = EROBBLIGATORIO;
                }

                if (this.DataCorrispettivi == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataCorrispettivi") error = EROBBLIGATORIO;
                }

                // Null or empty fails; the constructor default "I" passes.
                if (string.IsNullOrEmpty(this.TipoRigo))
                {
                    IsValid = false;
                    if (columnName == "TipoRigo") error = EROBBLIGATORIO;
                }

                // Zero is the default of an unset int, so an unselected IdSchedaContabile counts
                // as missing.
                if (this.IdSchedaContabile == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSchedaContabile") error = EROBBLIGATORIO;
                }

                // Only exactly zero fails: a negative amount such as -12.50 passes, and an amount
                // left at its default 0 is reported as missing.
                if (this.Importo == 0.0M)
                {
                    IsValid = false;
                    if (columnName=="Importo") error = EROBBLIGATORIO;
                }

                return error;
            }
        }
        #endregion

        #region Proprietà

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                // As in every setter, the value is stored before notifying, so a listener reading
                // the property sees the new value.
                OnPropertyChanged("Id");
            }
        }

        public int IdAttivita
        {
            get
            {
                return idattivita;
            }

            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        /// <summary>
        /// The digit and length attributes in this class are not tested by the indexer.
        /// </summary>
        [CifreIntere(2)]
        public int Sezionale
        {
            get
            {
                return sezionale;
            }

            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public DateTime DataCorrispettivi
        {
            get
            {
                return datacorrispettivi;
            }

            set
            {
                datacorrispettivi = value;
                OnPropertyChanged("DataCorrispettivi");
            }
        }

        /// <summary>
        /// Limited by attribute to one character, matching the single-letter default "I".
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoRigo
        {
            get
            {
                return tiporigo;
            }

            set
            {
                tiporigo = value;
                OnPropertyChanged("TipoRigo");
            }
        }

        public int IdSchedaContabile
        {
            get
            {
                return idschedacontabile;
            }

            set
            {
                idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
        }

        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get
            {
                return codiceiva;
            }

            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// Optional links: null means none is set, and the indexer requires none of the three.
        /// </summary>
        public int? IdCentroCosto
        {
            get
            {
                return idcentrocosto;
            }

            set
            {
                idcentrocosto = value;
                OnPropertyChanged("IdCentroCosto");
            }
        }

        public int? IdAppaltoCommessa
        {
            get
            {
                return idappaltocommessa;
            }

            set
            {
                idappaltocommessa = value;
                OnPropertyChanged("IdAppaltoCommessa");
            }
        }

        public int? IdCantiere
        {
            get
            {
                return idcantiere;
            }

            set
            {
                idcantiere = value;
                OnPropertyChanged("IdCantiere");
            }
        }

        /// <summary>
        /// Not nullable, unlike ImportoCorrispettivo. Bridator limit is ±99999999.99 with the declared
        /// digits.
        /// </summary>
        [CifreIntere(8), CifreDecimali(2)]
        public decimal Importo
        {
            get
            {
                return importo;
            }

            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// Each description setter raises a change under its own name, so text filled in after the
        /// id still reaches listeners.
        /// </summary>
        public string DescrizioneTipoRigo
        {
            get
            {
                return descrizionetiporigo;
            }
            set
            {
                descrizionetiporigo = value;
                OnPropertyChanged("DescrizioneTipoRigo");
            }
        }

        public string DescrizioneConto
        {
            get
            {
                return descrizioneconto;
            }
            set
            {
                descrizioneconto = value;
                OnPropertyChanged("DescrizioneConto");
            }
        }

        public string DescrizioneCodiceIva
        {
            get
            {
                return descrizionecodiceiva;
            }
            set
            {
                descrizionecodiceiva = value;
                OnPropertyChanged("DescrizioneCodiceIva");
            }
        }

        public string DescrizioneCentroCosto
        {
            get 
            {
                return descrizionecentrocosto; 
            } 
            set 
            { 
                descrizionecentrocosto = value; 
                OnPropertyChanged("DescrizioneCentroCosto"); 
            }
        }

        public string DescrizioneCommessa
        {
            get 
            { 
                return descrizionecommessa; 
            } 
            set 
            { 
                descrizionecommessa = value; 
                OnPropertyChanged("DescrizioneCommessa"); 
            } 
        }

        public string DescrizioneCantiere
        {
            get 
            { 
                return descrizionecantiere; 
            } 
            set 
            { 
                descrizionecantiere = value; 
                OnPropertyChanged("DescrizioneCantiere"); 
            } 
        }
        #endregion
    }
}
