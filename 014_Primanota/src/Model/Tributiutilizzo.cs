/*
 * Validates one row through IDataErrorInfo in the same way as Tributi. Each setter stores the
 * value and calls OnPropertyChanged with the property's name. On every call, the indexer re-checks
 * the three required fields, IdTributi, Provenienza and Importo, and sets the inherited IsValid
 * for the whole row. It then returns the message only for the requested column, and the other
 * fields are optional.
 */
using Libreria;
using System.ComponentModel;

namespace Primanota.Model
{
    /// <summary>
    /// One use of a tax payment, linked to bridator parent through IdTributi.
    /// </summary>
    public class Tributiutilizzo : ZENRELORModel, IDataErrorInfo
    {
        #region INTERFACCIA
        /// <summary>
        /// Always null, because errors are reported only per column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: with IdTributi 5, Provenienza empty and Importo 0, asking for Importo returns
        /// the message and asking for Note returns null, and IsValid is false after either call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string ris = null;
                // An IdTributi of 0 counts as missing, so the row can only validate once that id
                // is set.
                if (IdTributi == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdTributi))
                        ris = messaggio;
                }
                if (string.IsNullOrEmpty(Provenienza))
                {
                    IsValid = false;
                    if (columnName == nameof(Provenienza))
                        ris = messaggio;
                }
                // Only exactly zero fails, so negative amounts pass.
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Importo))
                        ris = messaggio;
                }

                // Null for passing columns and for every column not checked above, such as Note.
                return ris;
            }

        }
        #endregion
        #region Proprietà
        /// <summary>
        /// Backing fields are written only through the properties, so each assignment is notified.
        /// </summary>
        private int id;
        private int idtributi;
        private string provenienza;
        private decimal importo;
        private int? iddelega;
        private int? idtributoprovenienza;
        private bool? swmanuale;
        private string note;
        private int? idutilizzoprovenienza;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdTributi
        {
            get { return idtributi; }
            set
            {
                idtributi = value;
                OnPropertyChanged("IdTributi");
            }
        }

        [LunghezzaMax(2)]
        public string Provenienza
        {
            get { return provenienza; }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// These optional link ids are not validated, so both null and 0 are accepted.
        /// </summary>
        public int? IdDelega
        {
            get { return iddelega; }
            set
            {
                iddelega = value;
                OnPropertyChanged("IdDelega");
            }
        }

        public int? IdTributoProvenienza
        {
            get { return idtributoprovenienza; }
            set
            {
                idtributoprovenienza = value;
                OnPropertyChanged("IdTributoProvenienza");
            }
        }

        public bool? swManuale
        {
            get { return swmanuale; }
            set
            {
                swmanuale = value;
                OnPropertyChanged("swManuale");
            }
        }

        /// <summary>
        /// LunghezzaMax(40) is declared, but the indexer does not check Note.
        /// </summary>
        [LunghezzaMax(40)]
        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged("Note");
            }
        }

        public int? IdUtilizzoProvenienza
        {
            get { return idutilizzoprovenienza; }
            set
            {
                idutilizzoprovenienza = value;
                OnPropertyChanged("IdUtilizzoProvenienza");
            }
        }

        #endregion

    }
}
