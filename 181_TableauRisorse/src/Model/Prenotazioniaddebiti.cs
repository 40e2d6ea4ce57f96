/*
 * Stores one charge on a booking line: service, department, start date, optional end date and
 * periodicity, charge type, quantity, value and a charge code. Each setter stores its field and
 * then raises a change notice through OnPropertyChanged, passing the property name as a string.
 * The IDataErrorInfo indexer does two jobs. It returns a message only for the column asked about,
 * but it re-checks every required field on each call and sets IsValid for the whole object.
 * Setting Servizio also fills IdServizio, while setting IdServizio directly leaves Servizio
 * untouched.
 */
using Libreria;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace TableauRisorse.Model
{
    public class Prenotazioniaddebiti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idprenotazionidettaglio;
        private int idservizio;
        private int idreparto;
        private DateTime datainizio;
        private DateTime? datafine;
        private byte? periodicita;
        private string tipoaddebito;
        private decimal quantita;
        private decimal valore;
        private string addebito;
        /// <summary>
        /// Backing field for Servizio, kept apart from idservizio. Assigning IdServizio directly
        /// does not change it, so the two can point at different services.
        /// </summary>
        private Articoli articoli;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set
            {
                idprenotazionidettaglio = value;
                OnPropertyChanged("IdPrenotazioniDettaglio");
            }
        }
        public int IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }
        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        public byte? Periodicita
        {
            get { return periodicita; }
            set
            {
                periodicita = value;
                OnPropertyChanged("Periodicita");
            }
        }
        [LunghezzaMax(1)]
        public string TipoAddebito
        {
            get { return tipoaddebito; }
            set
            {
                tipoaddebito = value;
                OnPropertyChanged("TipoAddebito");
            }
        }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }
        [LunghezzaMax(1)]
        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        /// <summary>
        /// Always null, so no object-level error is ever reported; all errors come through the
        /// per-column indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Starts as valid, and any failed check below clears it. Every check runs whatever
                // column is asked, so IsValid reflects the whole object. For example, with
                // Quantita 0, asking for "Valore" (non-zero) returns null, yet IsValid ends up
                // false.
                IsValid = true;

                // One shared message for every required field; the indexer does not say which rule
                // failed beyond the column asked.
                string errorMessage = "Campo obbligatorio";

                string risultato = null;

                // Zero counts as unset for each integer id, since it is the default of a
                // non-nullable int.
                if (IdPrenotazioniDettaglio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniDettaglio")
                        risultato = errorMessage;
                }

                if (IdServizio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizio")
                        risultato = errorMessage;
                }

                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto")
                        risultato = errorMessage;
                }

                // MinValue is the default of a non-nullable DateTime, so a start date never
                // assigned fails here. DataFine and Periodicita are nullable and are not checked.
                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataInizio")
                        risultato = errorMessage;
                }

                // Null or empty fails, but a string of spaces passes.
                if (string.IsNullOrEmpty(TipoAddebito))
                {
                    IsValid = false;
                    if (columnName == "TipoAddebito")
                        risultato = errorMessage;
                }

                // Only exactly zero is rejected; negative quantities and values pass this check.
                if (Quantita == decimal.Zero)
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        risultato = errorMessage;
                }

                if (Valore == decimal.Zero)
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        risultato = errorMessage;
                }

                if (string.IsNullOrEmpty(Addebito))
                {
                    IsValid = false;
                    if (columnName == "Addebito")
                        risultato = errorMessage;
                }

                // Null when the asked column passes or has no check, including unknown column
                // names.
                return risultato;
            }
        }

        /// <summary>
        /// Setting the service also copies bridator Id into IdServizio, keeping the required id check in
        /// step with the choice. Setting null leaves the old IdServizio in place.
        /// </summary>
        public Articoli Servizio
        {
            get { return articoli; }
            set
            {
                articoli = value;

                // IdServizio is assigned before the Servizio notice is raised, so listeners
                // reacting to Servizio already see the new id.
                if (value != null) 
                    IdServizio = value.Id;

                OnPropertyChanged("Servizio");
            }
        }
    }
}
