/*
 * Holds one record of meals served: a structure, a date, a meal type, three nullable counts for
 * breakfast, lunch and dinner, and the type's description for display. Each setter stores its
 * value and then calls OnPropertyChanged with the property's name. Validation goes through
 * IDataErrorInfo, and only the structure, the date and the meal type are required.
 */
using System;
using System.ComponentModel;

namespace PastiErogati.Model
{
    public class Pastierogati : Libreria.ZENRELORModel, IDataErrorInfo
    {
        // variabili
        private int id;
        /// <summary>
        /// Zero means no structure has been chosen, and the indexer treats it as missing.
        /// </summary>
        private int idstrutturaricettiva;
        /// <summary>
        /// A date left at DateTime.MinValue, its default, counts as missing.
        /// </summary>
        private DateTime dataerogazione;
        private int idtipologiapasti;
        /// <summary>
        /// Null is kept apart from zero; the print summary skips a row only when all three counts
        /// are null or zero.
        /// </summary>
        private int? pasticolazione;
        private int? pastipranzo;
        private int? pasticena;
        private string descrizionetipologia;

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
        public int IdStrutturaRicettiva
        {
            get
            {
                return idstrutturaricettiva;
            }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }
        public DateTime DataErogazione
        {
            get
            {
                return dataerogazione;
            }
            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }
        public int IdTipologiaPasti
        {
            get
            {
                return idtipologiapasti;
            }
            set
            {
                idtipologiapasti = value;
                OnPropertyChanged("IdTipologiaPasti");
            }
        }
        [Libreria.CifreIntere(6)]
        public int? PastiColazione
        {
            get
            {
                return pasticolazione;
            }
            set
            {
                pasticolazione = value;
                OnPropertyChanged("PastiColazione");
            }
        }
        [Libreria.CifreIntere(6)]
        public int? PastiPranzo
        {
            get
            {
                return pastipranzo;
            }
            set
            {
                pastipranzo = value;
                OnPropertyChanged("PastiPranzo");
            }
        }
        [Libreria.CifreIntere(6)]
        public int? PastiCena
        {
            get
            {
                return pasticena;
            }
            set
            {
                pasticena = value;
                OnPropertyChanged("PastiCena");
            }
        }
        /// <summary>
        /// Always null, so there is no object-level message; errors come only per column from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every call rechecks all three required fields, so IsValid describes the whole record
        /// while the returned text concerns only the column asked for. Example: structure 5, date
        /// set, type 0. Asking for PastiPranzo returns null but leaves IsValid false, and asking
        /// for IdTipologiaPasti returns the required-field message.
        /// </summary>
        public string this[string columnName]
        {
            get 
            { 
                // Reset first, so that a false left by an earlier call does not stick once the
                // fields are filled.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdStrutturaRicettiva))
                        result = msg;
                }

                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataErogazione))
                        result = msg;
                }

                if (IdTipologiaPasti == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdTipologiaPasti))
                        result = msg;
                }

                // Null tells the binding that the column asked for has no error.
                return result;
            }
        }
        public string DescrizioneTipologia
        {
            get { return descrizionetipologia; }
            set
            {
                descrizionetipologia = value;
                OnPropertyChanged("DescrizioneTipologia");
            }
        }        
    }
}
