/*
 * Holds one charge row for binding. Every setter stores its value and calls OnPropertyChanged with
 * the property's name, and the Quantita and Valore setters also recompute Totale as their product.
 * Validation goes through the IDataErrorInfo indexer. On each call it re-checks every required
 * field, sets the inherited IsValid flag for the whole record, and returns the message only for
 * the column asked about. Servizio and Reparto hold the related objects next to the IdServizi and
 * IdReparto keys, and nothing here keeps the two in step.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace RiassuntoGiornaliero.Model
{
    public class Addebiti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private Nullable<int> idprenotazionicomponenti;
        private Nullable<int> idprenotazioniaddebiti;
        private int idservizi;
        private int idreparto;
        private Nullable<System.DateTime> dataaddebito;
        private System.DateTime dataerogazione;
        private Nullable<System.DateTime> dataoraregistrazione;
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
        private Nullable<int> canaleaddebito;
        private decimal totale;
        private string camera;

        public int Id { get { return this.id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public Nullable<int> IdPrenotazioniComponenti { get { return this.idprenotazionicomponenti; } set { this.idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); } }
        public Nullable<int> IdPrenotazioniAddebiti { get { return this.idprenotazioniaddebiti; } set { this.idprenotazioniaddebiti = value; OnPropertyChanged("IdPrenotazioniAddebiti"); } }
        public int IdServizi { get { return this.idservizi; } set { this.idservizi = value; OnPropertyChanged("IdServizi"); } }
        public int IdReparto { get { return this.idreparto; } set { this.idreparto = value; OnPropertyChanged("IdReparto"); } }
        public Nullable<System.DateTime> DataAddebito { get { return this.dataaddebito; } set { this.dataaddebito = value; OnPropertyChanged("DataAddebito"); } }
        public System.DateTime DataErogazione { get { return this.dataerogazione; } set { this.dataerogazione = value; OnPropertyChanged("DataErogazione"); } }
        public Nullable<System.DateTime> DataOraRegistrazione { get { return this.dataoraregistrazione; } set { this.dataoraregistrazione = value; OnPropertyChanged("DataOraRegistrazione"); } }
        /// <summary>
        /// The LunghezzaMax, CifreIntere and CifreDecimali attributes are only declared here;
        /// nothing in this class reads them, and the indexer checks presence, not length or digits.
        /// </summary>
        [LunghezzaMax(20)]
        public string Utente { get { return this.utente; } set { this.utente = value; OnPropertyChanged("Utente"); } }
        [LunghezzaMax(10)]
        public string Buono { get { return this.buono; } set { this.buono = value; OnPropertyChanged("Buono"); } }
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita { get { return this.quantita; } set { this.quantita = value; OnPropertyChanged("Quantita"); CalcolaTotale(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore { get { return this.valore; } set { this.valore = value; OnPropertyChanged("Valore"); CalcolaTotale(); } }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto { get { return this.sconto; } set { this.sconto = value; OnPropertyChanged("Sconto"); } }
        [LunghezzaMax(20)]
        public string IdentificativoMonetica { get { return this.identificativomonetica; } set { this.identificativomonetica = value; OnPropertyChanged("IdentificativoMonetica"); } }
        public string Addebito { get { return this.addebito; } set { this.addebito = value; OnPropertyChanged("Addebito"); } }
        public bool Selezione { get { return this.selezione; } set { this.selezione = value; OnPropertyChanged("Selezione"); } }

        /// <summary>
        /// Always null: errors are reported only per column through the indexer, and through
        /// IsValid.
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
                // Starts from valid and every failing check clears the flag, so after any query
                // IsValid describes the whole record. Asking for Buono returns null yet leaves
                // IsValid false when Utente is empty.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string res = null;
                // IdPrenotazioniComponenti is nullable and a null never equals 0, so only an
                // explicit 0 fails; a null id passes.
                if (IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdPrenotazioniComponenti)) res = msg;
                }
                if (IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdServizi)) res = msg;
                }
                if (IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdReparto)) res = msg;
                }
                // A DateTime that was never assigned keeps DateTime.MinValue, so that value counts
                // as missing.
                if (DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataErogazione)) res = msg;
                }
                // IsNullOrEmpty lets a whitespace-only user name pass.
                if (string.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == nameof(Utente)) res = msg;
                }
                // Zero is the missing marker for these decimals, so exactly 0 fails while a
                // negative amount passes.
                if (Quantita == 0.0M)
                {
                    IsValid = false;
                    if (columnName == nameof(Quantita)) res = msg;
                }
                if (Valore == 0.0M)
                {
                    IsValid = false;
                    if (columnName == nameof(Valore)) res = msg;
                }
                if (Sconto == 0.0M)
                {
                    IsValid = false;
                    if (columnName == nameof(Sconto)) res = msg;
                }
                // Null when the asked column passes or is never checked, such as Buono or Camera.
                return res;
            }
        }

        public Servizi Servizio { get { return this.servizio; } set { this.servizio = value; OnPropertyChanged("Servizio"); } }

        /// <summary>
        /// Auto-property with no change notification, so bound views do not refresh when it is set.
        /// </summary>
        public decimal AliquotaIVA { get; set; }

        public Reparti Reparto { get { return this.reparto; } set { reparto = value; OnPropertyChanged("Reparto"); } }

        public Nullable<int> CanaleAddebito { get { return this.canaleaddebito; } set { canaleaddebito = value; OnPropertyChanged("CanaleAddebito"); } }

        /// <summary>
        /// Publicly settable, but the next Quantita or Valore assignment overwrites any value set
        /// here.
        /// </summary>
        public decimal Totale { get { return totale; } set { totale = value; OnPropertyChanged("Totale"); } }

        private void CalcolaTotale()
        {
            Totale = Quantita * Valore;
        }

        public string Camera { get { return this.camera; } set { this.camera = value; OnPropertyChanged("Camera"); } }
    }
}
