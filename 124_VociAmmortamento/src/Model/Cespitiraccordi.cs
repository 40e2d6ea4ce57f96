/*
 * Holds one mapping row that pairs a code and description with twelve optional account references,
 * one for each kind of posting: asset purchase, ordinary and early depreciation cost and fund,
 * non-deductible fund, revaluation, write-down, reinvested gain, incremental expenses, and capital
 * gains and losses. Every setter stores the value and raises a notification under a hard-coded
 * property name, so bindings refresh through the inherited OnPropertyChanged. The IDataErrorInfo
 * indexer requires only Codice and Descrizione and updates the inherited IsValid flag on each
 * call. None of the account fields is validated, so any of them may stay null.
 */
using Libreria;
using System.ComponentModel;

namespace VociAmmortamento.Model
{
    /// <summary>
    /// Model che rappresenta i dati della tabella Cespiti raccordi
    /// </summary>

    public class Cespitiraccordi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// Each account field is a nullable int, where null means no account is set; nothing in
        /// this class checks the value against existing accounts.
        /// </summary>
        private int? contoacquistobene;
        private int? contocostoammortamentoordinario;
        private int? contocostoammortamentoanticipato;
        private int? contorivalutazione;
        private int? contosvalutazione;
        private int? contoplusvalenzareinvestita;
        private int? contospeseincrementative;
        private int? contofondoammortamentoordinario;
        private int? contofondoammortamentoanticipato;
        private int? contofondoammortamentonondeducibile;
        private int? contominusvalenze;
        private int? contoplusvalenze;


        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The string passed to OnPropertyChanged must match the property name exactly.
                // After a rename, a stale string leaves bound controls showing the old value.
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// As far as this setter goes, LunghezzaMax(10) is only metadata: longer text is stored
        /// unchanged.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        [LunghezzaMax(100)]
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

        public int? ContoAcquistoBene
        {
            get
            {
                return contoacquistobene;
            }
            set
            {
                contoacquistobene = value;
                OnPropertyChanged("ContoAcquistoBene");
            }
        }

        /// <summary>
        /// Cost and fund accounts are separate properties, and setting one never updates the other.
        /// </summary>
        public int? ContoCostoAmmortamentoOrdinario
        {
            get
            {
                return contocostoammortamentoordinario;
            }
            set
            {
                contocostoammortamentoordinario = value;
                OnPropertyChanged("ContoCostoAmmortamentoOrdinario");
            }
        }

        public int? ContoCostoAmmortamentoAnticipato
        {
            get
            {
                return contocostoammortamentoanticipato;
            }
            set
            {
                contocostoammortamentoanticipato = value;
                OnPropertyChanged("ContoCostoAmmortamentoAnticipato");
            }
        }

        public int? ContoRivalutazione
        {
            get
            {
                return contorivalutazione;
            }
            set
            {
                contorivalutazione = value;
                OnPropertyChanged("ContoRivalutazione");
            }
        }

        public int? ContoSvalutazione
        {
            get
            {
                return contosvalutazione;
            }
            set
            {
                contosvalutazione = value;
                OnPropertyChanged("ContoSvalutazione");
            }
        }

        public int? ContoPlusvalenzaReinvestita
        {
            get
            {
                return contoplusvalenzareinvestita;
            }
            set
            {
                contoplusvalenzareinvestita = value;
                OnPropertyChanged("ContoPlusvalenzaReinvestita");
            }
        }

        public int? ContoSpeseIncrementative
        {
            get
            {
                return contospeseincrementative;
            }
            set
            {
                contospeseincrementative = value;
                OnPropertyChanged("ContoSpeseIncrementative");
            }
        }

        public int? ContoFondoAmmortamentoOrdinario
        {
            get
            {
                return contofondoammortamentoordinario;
            }
            set
            {
                contofondoammortamentoordinario = value;
                OnPropertyChanged("ContoFondoAmmortamentoOrdinario");
            }
        }

        public int? ContoFondoAmmortamentoAnticipato
        {
            get
            {
                return contofondoammortamentoanticipato;
            }
            set
            {
                contofondoammortamentoanticipato = value;
                OnPropertyChanged("ContoFondoAmmortamentoAnticipato");
            }
        }

        /// <summary>
        /// Null is allowed here like every other account, and the indexer never reads this
        /// property.
        /// </summary>
        public int? ContoFondoAmmortamentoNonDeducibile
        {
            get
            {
                return contofondoammortamentonondeducibile;
            }
            set
            {
                contofondoammortamentonondeducibile = value;
                OnPropertyChanged("ContoFondoAmmortamentoNonDeducibile");
            }
        }

        public int? ContoMinusvalenze
        {
            get
            {
                return contominusvalenze;
            }
            set
            {
                contominusvalenze = value;
                OnPropertyChanged("ContoMinusvalenze");
            }
        }

        public int? ContoPlusvalenze
        {
            get
            {
                return contoplusvalenze;
            }
            set
            {
                contoplusvalenze = value;
                OnPropertyChanged("ContoPlusvalenze");
            }
        }

        /// <summary>
        /// This always returns null, so a form bound to this object shows only the per-column
        /// messages from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // Because IsValid starts from true and is cleared by each failed rule, it ends
                // false if either required field is empty, whichever column was asked.
                IsValid = true;

                string ErroreCampoVuoto = "Campo obbligatorio";

                string risultato = null;

                // Example: with Codice "A1", Descrizione null and column "Codice", this test
                // passes and the next one clears IsValid. The call returns null because the
                // failure belongs to Descrizione.
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        risultato = ErroreCampoVuoto;
                }

                // A description made only of spaces passes, since IsNullOrEmpty does not trim.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        risultato = ErroreCampoVuoto;
                }

                // Null means the asked column has no error. Column names that match no rule also
                // return null.
                return risultato;
            }

        }

    }

}
