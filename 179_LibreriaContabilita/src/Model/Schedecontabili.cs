/*
 * Holds one coded record as private fields, mostly nullable, exposed through properties whose
 * setters store the value unchanged and then call the inherited OnPropertyChanged. The int?
 * members hold bare numbers that are never looked up here, and the bool? switches keep null
 * distinct from false. Validation follows the same IDataErrorInfo pattern as Pianoconti: Codice
 * must be non-zero and Descrizione non-empty. Each indexer call recomputes IsValid for the whole
 * record but returns a message only for the column asked about.
 */
using System.ComponentModel;
using Microsoft.EntityFrameworkCore;
using Libreria;


namespace LibreriaContabilita.Model
{
    public class Schedecontabili:ZENRELORModel, IDataErrorInfo
    {
        #region Campi
        /// <summary>
        /// id and codice are plain ints that start at 0. Only codice takes part in validation, so a
        /// fresh instance fails on Codice and on the null descrizione.
        /// </summary>
        private int id;
        private int codice;
        private string? descrizione;
        private string? tipo;
        private string? natura;
        private string? controllosaldo;
        private int? costoindeducibile;
        private int? costoricavoeffettivo;
        private bool? swcentrocosto;
        private bool? incassocartacreditobancomat;
        private int? contogirocontobilancio;
        private bool? precaricato;


        #endregion Campi
        #region Proprietà

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        /// <summary>
        /// Required: the indexer rejects only 0, so a value such as -12 or 1234567 passes despite
        /// the digit attribute.
        /// </summary>
        [CifreIntere(6)]
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        /// <summary>
        /// Required: null or "" fails, while a string of spaces passes, and the length attribute is
        /// not applied here.
        /// </summary>
        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        [LunghezzaMax(1)]
        public string? Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        [LunghezzaMax(1)]
        public string? Natura
        {
            get { return natura; }
            set
            {
                natura = value;
                OnPropertyChanged(nameof(Natura));
            }
        }

        /// <summary>
        /// Like the other one-character strings, any length or null is stored as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string? ControlloSaldo
        {
            get { return controllosaldo; }
            set
            {
                controllosaldo = value;
                OnPropertyChanged(nameof(ControlloSaldo));
            }
        }

        
        /// <summary>
        /// These int? members are stored as given, and nothing checks that they refer to an
        /// existing record.
        /// </summary>
        public int? CostoIndeducibile
        {
            get { return costoindeducibile; }
            set
            {
                costoindeducibile = value;
                OnPropertyChanged(nameof(CostoIndeducibile));
            }
        }

        
        
        public int? CostoRicavoEffettivo
        {
            get { return costoricavoeffettivo; }
            set
            {
                costoricavoeffettivo = value;
                OnPropertyChanged(nameof(CostoRicavoEffettivo));
            }
        }

        
        /// <summary>
        /// The bool? switches take no part in validation, so null is accepted.
        /// </summary>
        public bool? swCentroCosto
        {
            get { return swcentrocosto; }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged(nameof(swCentroCosto));
            }
        }

        
        public bool? IncassoCartaCreditoBancomat
        {
            get { return incassocartacreditobancomat; }
            set
            {
                incassocartacreditobancomat = value;
                OnPropertyChanged(nameof(IncassoCartaCreditoBancomat));
            }
        }

        
        public int? ContoGirocontoBilancio
        {
            get { return contogirocontobilancio; }
            set
            {
                contogirocontobilancio = value;
                OnPropertyChanged(nameof(ContoGirocontoBilancio));
            }
        }

        
        public bool? Precaricato
        {
            get { return precaricato; }
            set
            {
                precaricato = value;
                OnPropertyChanged(nameof(Precaricato));
            }
        }


        #endregion Proprietà

        #region Proprietà di validazione
        /// <summary>
        /// Always null, so no record-level message is given.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Every rule runs on every call. For example, with Codice = 0 and Descrizione = "Cassa",
        /// asking for "Descrizione" returns null but leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks; without it one earlier failure would leave the flag
                // false for good.
                IsValid = true;
                string NonVuoto = "Campo obbligatorio";

                string result = null;
                if (Codice == 0)
                {
                    IsValid = false;
                    // Compared against literal names, so the message appears only when columnName
                    // is exactly "Codice".
                    if (columnName == "Codice")
                        result = NonVuoto;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        result = NonVuoto;
                }

                return result;
            }
        }

        #endregion
    }
}
