/*
 * Holds a level record for binding, linked to a contract through IdContratto, with code,
 * description, ordering and step-amount fields. Setters store their value and call
 * OnPropertyChanged without checks. Validation lives in the string indexer and Error. Each indexer
 * read re-checks three required fields, sets IsValid for the whole object, and returns a message
 * only for the column that was asked about.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model
{

    public class Livello: ZENRELORModel {

        private Int32 id;
        public Int32 Id { 
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private Int32 idcontratto;
        public Int32 IdContratto { 
            get { return idcontratto; }
            set
            {
                idcontratto = value;
                OnPropertyChanged(nameof(IdContratto));
            }
        }

        private String codice;
        /// <summary>
        /// The setter does not enforce this limit itself; the value is stored as given and any
        /// length check depends on the attribute's reader.
        /// </summary>
        [LunghezzaMax(4)]
        public String Codice { 
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        private String descrizione;
        [LunghezzaMax(30)]
        public String Descrizione { 
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        private Byte? periodoprova;
        public Byte? PeriodoProva { 
            get { return periodoprova; }
            set
            {
                periodoprova = value;
                OnPropertyChanged(nameof(PeriodoProva));
            }
        }

        private String gruppoipsema;
        [LunghezzaMax(1)]
        public String GruppoIpsema { 
            get { return gruppoipsema; }
            set
            {
                gruppoipsema = value;
                OnPropertyChanged(nameof(GruppoIpsema));
            }
        }

        private Int32 ordine;
        public Int32 Ordine { 
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }

        private Decimal? importoscatto;
        /// <summary>
        /// Attribute values 3 and 2 are declared here, but the setter stores any Decimal, including
        /// null.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Decimal? ImportoScatto { 
            get { return importoscatto; }
            set
            {
                importoscatto = value;
                OnPropertyChanged(nameof(ImportoScatto));
            }
        }

        private Byte? maxscatti;
        public Byte? MaxScatti { 
            get { return maxscatti; }
            set
            {
                maxscatti = value;
                OnPropertyChanged(nameof(MaxScatti));
            }
        }

        private Byte? intervalloscatti;
        public Byte? IntervalloScatti {
            get { return intervalloscatti; }
            set
            {
                intervalloscatti = value;
                OnPropertyChanged(nameof(IntervalloScatti));
            }
        }

        /// <summary>
        /// Always returns null, so no object-level error message is ever reported.
        /// </summary>
        public String Error { get { return null; } }

        public String this[String columnName] {
            get {
                // IsValid starts true on every read and is cleared by any failing rule, so it
                // reflects all three rules, whichever column is asked about.
                IsValid = true;
                String message = "Campo obbligatorio";
                String result = null;

                // Zero counts as missing, because the property is a plain Int32 whose default is
                // 0.
                if (IdContratto == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdContratto))
                        result = message;
                }

                // Null or empty fails; a code of only spaces passes this check.
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == nameof(Codice))
                        result = message;
                }

                if (Ordine == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Ordine))
                        result = message;
                }

                // Example: IdContratto 0, Codice "A1", Ordine 3, asked for Codice: IsValid becomes
                // false, yet the result is null because only IdContratto failed.
                return result;
            }
        }
    }
}
