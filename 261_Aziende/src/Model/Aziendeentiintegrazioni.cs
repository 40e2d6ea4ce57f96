/*
 * Bindable record linked to an Aziendeenti through IdAziendeenti, with a CodiceDM, a nullable
 * count, three nullable amounts, and start and end month-year pairs. Through IDataErrorInfo, the
 * indexer checks six required fields on every call. It sets the inherited IsValid flag for the
 * whole object but returns a message only for the column that was asked about.
 */
using System.ComponentModel;
using Libreria;
namespace Aziende.Model
    {
    public class Aziendeentiintegrazioni:ZENRELORModel, IDataErrorInfo
        {
        int id;
        int idaziendeenti;
        string codicedm;
        /// <summary>
        /// Dipendenti and the three amounts are nullable and are not checked by the indexer, so
        /// they may stay empty.
        /// </summary>
        short? dipendenti;
        decimal? valore;
        decimal? imponibile;
        decimal? importo;
        /// <summary>
        /// The month and year fields are plain shorts, so 0 means unset and is exactly what the
        /// indexer rejects. Any nonzero value passes, for example MeseInizio 13, and the end does
        /// not have to come after the start.
        /// </summary>
        short meseinizio;
        short annoinizio;
        short mesefine;
        short annofine;

        public int Id
            {
            get { return id; }
            set { id = value;OnPropertyChanged("Id"); }
            }

        public int IdAziendeenti
            {
            get { return idaziendeenti; }
            set { idaziendeenti = value; OnPropertyChanged("IdAziendeenti"); }
            }

        [LunghezzaMax(4)]
        public string CodiceDM
            {
            get { return codicedm; }
            set { codicedm = value; OnPropertyChanged("CodiceDM"); }
            }

        public short? Dipendenti
            {
            get { return dipendenti; }
            set { dipendenti = value; OnPropertyChanged("Dipendenti"); }
            }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore
            {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
            }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? Imponibile
            {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged("Imponibile"); }
            }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Importo
            {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
            }

        public short MeseInizio
            {
            get { return meseinizio; }
            set { meseinizio = value; OnPropertyChanged("MeseInizio"); }
            }

        public short AnnoInizio
            {
            get { return annoinizio; }
            set { annoinizio = value; OnPropertyChanged("AnnoInizio"); }
            }

        public short MeseFine
            {
            get { return mesefine; }
            set { mesefine = value; OnPropertyChanged("MeseFine"); }
            }

        public short AnnoFine
            {
            get { return annofine; }
            set { annofine = value; OnPropertyChanged("AnnoFine"); }
            }

        #region Errori
        /// <summary>
        /// Null means there is no object-wide error message; only per-column messages are produced.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
            {
            get
                {
                // IsValid is set to true first and cleared by any failing check. Every lookup
                // therefore recomputes it over all six fields, regardless of columnName.
                IsValid = true;
                string stringa = "Campo obbligatorio";
                string result = null;

                if (IdAziendeenti == 0)
                    {
                    IsValid = false;
                    if (columnName == "IdAziendeenti")
                        result = stringa;
                    }
                // IsNullOrEmpty rejects null and "", but a CodiceDM made only of spaces passes.
                if (string.IsNullOrEmpty(CodiceDM))
                    {
                    IsValid = false;
                    if (columnName == "CodiceDM")
                        result = stringa;
                    }
                // Each check fills result only when its own column is queried, so a call returns
                // at most one field's message.
                if (MeseInizio == 0)
                    {
                    IsValid = false;
                    if (columnName == "MeseInizio")
                        result = stringa;
                    }
                if (AnnoInizio == 0)
                    {
                    IsValid = false;
                    if (columnName == "AnnoInizio")
                        result = stringa;
                    }
                if (MeseFine == 0)
                    {
                    IsValid = false;
                    if (columnName == "MeseFine")
                        result = stringa;
                    }
                if (AnnoFine == 0)
                    {
                    IsValid = false;
                    if (columnName == "AnnoFine")
                        result = stringa;
                    }

                // Worked case: take IdAziendeenti 5, CodiceDM "AB" and AnnoFine 0. A lookup for
                // "CodiceDM" returns null yet leaves IsValid false, while a lookup for "AnnoFine"
                // returns "Campo obbligatorio".
                return result;
                }
            }
            #endregion
        }
    }
