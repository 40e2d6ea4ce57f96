/*
 * Holds one charge line for a booking component as a bindable model: each setter stores its field
 * and raises a change notice through OnPropertyChanged from ZENRELORModel. Setting Quantita or
 * Valore also recomputes Totale, so a view bound to Totale follows edits to either one. Validation
 * runs through IDataErrorInfo: the indexer checks every required field on each call, sets IsValid
 * for the whole object, and returns a message only for the column asked about. Servizio and
 * Reparto hold related objects alongside the IdServizi and IdReparto keys, and nothing here keeps
 * each object in step with its key.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace CassaHotel.Model
{
    /// <summary>
    /// Classe Addebiti
    /// </summary>
    public class Addebiti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idprenotazionicomponenti;
        /// <summary>
        /// Nullable, unlike IdPrenotazioniComponenti, and the validation indexer does not check it,
        /// so a charge can exist without this key.
        /// </summary>
        private int? idprenotazioniaddebiti;
        private int idservizi;
        private int idreparto;
        /// <summary>
        /// DataAddebito and DataOraRegistrazione are nullable and are not validated; of the three
        /// dates, only DataErogazione is required.
        /// </summary>
        private DateTime? dataaddebito;
        private DateTime dataerogazione;
        private DateTime? dataoraregistrazione;
        private string utente;
        private string buono;
        private decimal quantita;
        private decimal valore;
        private decimal sconto;
        private string identificativomonetica;
        private string addebito;
        private bool selezione;
        private Servizi servizio;
        private Reparti reparto;
        /// <summary>
        /// Holds the last result of CalcolaTotale. Reading Totale does not recompute it; only
        /// setting Quantita or Valore does.
        /// </summary>
        private decimal totale;
        private string camera;

        /*===========================================================================
         * Implementazione campi
         *=========================================================================*/
        /// <summary>
        /// Id della tabella
        /// </summary>
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// Id della tabella PrenotazioniComponenti
        /// </summary>
        public int IdPrenotazioniComponenti
        {
            get => idprenotazionicomponenti;
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged(nameof(IdPrenotazioniComponenti));
            }
        }
        /// <summary>
        /// FK relativiva della tabella Prenotazioni
        /// </summary>
        public int? IdPrenotazioniAddebiti
        {
            get => idprenotazioniaddebiti;
            set
            {
                idprenotazioniaddebiti = value;
                OnPropertyChanged(nameof(IdPrenotazioniAddebiti));
            }
        }
        /// <summary>
        /// FK relativiva della tabella Servizi
        /// </summary>
        public int IdServizi
        {
            get => idservizi;
            set 
            { 
                idservizi = value;
                OnPropertyChanged(nameof(IdServizi));
            }
        }
        /// <summary>
        /// FK relativiva della tabella Reparti
        /// </summary>
        public int IdReparto
        {
            get => idreparto;
            set 
            { 
                idreparto = value;
                OnPropertyChanged(nameof(IdReparto));
            }
        }
        /// <summary>
        /// Data di addebito al cliente
        /// </summary>
        public DateTime? DataAddebito
        {
            get => dataaddebito;
            set 
            { 
                dataaddebito = value;
                OnPropertyChanged(nameof(DataAddebito));
            }
        }
        /// <summary>
        /// Data di erogazione del servizio
        /// </summary>
        public DateTime DataErogazione
        {
            get => dataerogazione;
            set 
            { 
                dataerogazione = value;
                OnPropertyChanged(nameof(DataErogazione));
            }
        }
        /// <summary>
        /// Data e ora di registrazione nella tabella
        /// </summary>
        public DateTime? DataOraRegistrazione
        {
            get => dataoraregistrazione;
            set 
            { 
                dataoraregistrazione = value;
                OnPropertyChanged(nameof(DataOraRegistrazione));
            }
        }
        /// <summary>
        /// Utente che ha eseguito l'operazione
        /// </summary>
        [LunghezzaMax(20)]
        public string Utente
        {
            get => utente;
            set 
            { 
                utente = value;
                OnPropertyChanged(nameof(Utente));
            }
        }
        /// <summary>
        /// Buono utilizzato se presente nel check-in
        /// </summary>
        [LunghezzaMax(10)]
        public string Buono
        {
            get => buono;
            set 
            { 
                buono = value;
                OnPropertyChanged(nameof(Buono));
            }
        }
        /// <summary>
        /// Quantità del servizio
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get => quantita;
            set 
            { 
                quantita = value;
                OnPropertyChanged(nameof(Quantita));

                // Recomputes Totale with the current Valore. For example, Valore 15.50 and then
                // Quantita 2 gives Totale 31.00. Setting Quantita while Valore is still 0 leaves
                // Totale at 0 until Valore is set.
                CalcolaTotale();
            }
        }
        /// <summary>
        /// Valore del servizio
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get => valore;
            set 
            { 
                valore = value;
                OnPropertyChanged(nameof(Valore));
                // Runs the same recomputation as Quantita, so the final Totale is the same
                // whichever of the two is set first.
                CalcolaTotale();
            }
        }
        /// <summary>
        /// Sconto se presente
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto
        {
            get => sconto;
            set 
            { 
                // Sconto is not part of CalcolaTotale, so changing it leaves Totale as it was.
                sconto = value;
                OnPropertyChanged(nameof(Sconto));
            }
        }
        /// <summary>
        /// Transazione monetica utilizzata se presente
        /// </summary>
        [LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get => identificativomonetica;
            set 
            { 
                identificativomonetica = value;
                OnPropertyChanged(nameof(IdentificativoMonetica));
            }
        }
        /// <summary>
        /// Campo addebito utilizzato nella stampa per il raggruppamento
        /// </summary>
        public string Addebito
        {
            get => addebito;
            set 
            { 
                addebito = value;
                OnPropertyChanged(nameof(Addebito));
            }
        }
        /// <summary>
        /// Plain notifying flag; it plays no part in validation or in Totale.
        /// </summary>
        public bool Selezione
        {
            get => selezione;
            set 
            {
                selezione = value;
                OnPropertyChanged(nameof(Selezione));
            }
        }
        /// <summary>
        /// Gestione validazione controlli
        /// </summary>
        public string Error
        {
            // Returning null means there is no object-level error; errors are reported per column
            // through the indexer instead.
            get { return null; }
        }
        /// <summary>
        /// Controlli di validazione
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that each query rebuilds IsValid from scratch. Every failing
                // check below clears it, whatever column was asked for, so a query on any one
                // column updates the overall state.
                IsValid = true;
                string message = "Campo obbligatorio";
                // Stays null, which a binding reads as no error, unless the failing check is the
                // one for columnName.
                string propertyValidation = null;
                // Zero counts as missing for the integer keys, because an unset int defaults to 0.
                if (IdPrenotazioniComponenti == 0)
                {
                    this.IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti")
                        propertyValidation = message;
                }
                if (IdServizi == 0)
                {
                    this.IsValid = false;
                    if (columnName == "IdServizi")
                        propertyValidation = message;
                }
                if (IdReparto == 0)
                {
                    this.IsValid = false;
                    if (columnName == "IdReparto")
                        propertyValidation = message;
                }
                // DateTime.MinValue is the default of a DateTime that was never assigned, so it
                // marks a missing date.
                if (DataErogazione == DateTime.MinValue)
                {
                    this.IsValid = false;
                    if (columnName == "DataErogazione")
                        propertyValidation = message;
                }
                // Null and empty strings both fail this check, while a string of spaces passes.
                // The LunghezzaMax limit is not checked here.
                if (String.IsNullOrEmpty(Utente))
                {
                    this.IsValid = false;
                    if (columnName == "Utente")
                        propertyValidation = message;
                }
                // The decimal checks fail only on exactly zero, so 0 and 0.00 both fail, while
                // negative values pass.
                if (Quantita == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Quantita")
                        propertyValidation = message;
                }
                if (Valore == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Valore")
                        propertyValidation = message;
                }
                if (Sconto == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Sconto")
                        propertyValidation = message;
                }
                // Example: with IdServizi at 0 and every other field set, asking for "IdServizi"
                // returns "Campo obbligatorio" and asking for "Utente" returns null. IsValid is
                // false after either call.
                return propertyValidation;
            }
        }
        /// <summary>
        /// Oggetto Servizio
        /// </summary>
        public Servizi Servizio
        {
            // Setting this object does not change IdServizi, and setting IdServizi does not change
            // this object.
            get => servizio;
            set 
            {
                servizio = value;
                OnPropertyChanged(nameof(Servizio));
            }
        }
        /// <summary>
        /// Oggetto Reparto
        /// </summary>
        public Reparti Reparto
        {
            get => reparto;
            set 
            {
                reparto = value;
                OnPropertyChanged(nameof(Reparto));
            }
        }
        /// <summary>
        /// Calcolo del totale(Quantita*Valore)
        /// </summary>
        public decimal Totale
        {
            get => totale;
            // Totale can be set directly, but the next set of Quantita or Valore overwrites it
            // with their product.
            set {
                totale = value;
                OnPropertyChanged(nameof(Totale));
            }
        }
        /// <summary>
        /// Writes through the Totale property, not the field, so the change notice for Totale is
        /// raised.
        /// </summary>
        private void CalcolaTotale()
        {
            Totale = Quantita * Valore;
        }
        /// <summary>
        /// Plain notifying text; it is not validated and not used in the total.
        /// </summary>
        public string Camera 
        { 
            get => camera; 
            set 
            { 
                camera = value; 
                OnPropertyChanged(nameof(Camera)); 
            }
        }
    }
}
