/*
 * Holds one charge against a booking guest, in a form that a view can bind to and validate. Every
 * setter stores its value and then calls OnPropertyChanged with the property's own name. The
 * IDataErrorInfo indexer checks required fields and sets IsValid on each query. Nullable members
 * such as IdPrenotazioniAddebiti, DataAddebito, DataOraRegistrazione, Buono,
 * IdentificativoMonetica and Addebito are never checked, so they may stay empty.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace Arrivi.Model
{
    public class Addebiti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }


        private int idprenotazionicomponenti;
        public int IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }


        private int? idprenotazioniaddebiti;
        public int? IdPrenotazioniAddebiti
        {
            get { return idprenotazioniaddebiti; }
            set { idprenotazioniaddebiti = value; OnPropertyChanged("IdPrenotazioniAddebiti"); }
        }


        private int idservizi;
        public int IdServizi
        {
            get { return idservizi; }
            set { idservizi = value; OnPropertyChanged("IdServizi"); }
        }


        private int idreparto;
        public int IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }


        private DateTime? dataaddebito;
        public DateTime? DataAddebito
        {
            get { return dataaddebito; }
            set { dataaddebito = value; OnPropertyChanged("DataAddebito"); }
        }


        private DateTime dataerogazione;
        public DateTime DataErogazione
        {
            get { return dataerogazione; }
            set { dataerogazione = value; OnPropertyChanged("DataErogazione"); }
        }


        private DateTime? dataoraregistrazione;
        public DateTime? DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set { dataoraregistrazione = value; OnPropertyChanged("DataOraRegistrazione"); }
        }


        private string utente;
        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set { utente = value; OnPropertyChanged("Utente"); }
        }


        private string buono;
        [LunghezzaMax(10)]
        public string Buono
        {
            get { return buono; }
            set { buono = value; OnPropertyChanged("Buono"); }
        }


        private decimal quantita;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }


        private decimal valore;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }


        private decimal sconto;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }


        private string identificativomonetica;
        [LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get { return identificativomonetica; }
            set { identificativomonetica = value; OnPropertyChanged("IdentificativoMonetica"); }
        }

        private string addebito;
        public string Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }



        #region Validazione
        /// <summary>
        /// Always returns null, so no whole-object message is ever shown. Only the column indexer
        /// below reports problems.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Each call resets IsValid to true and then re-checks all eight required fields, whatever
        /// column was asked for. IsValid therefore describes the whole record, while the returned
        /// text covers only the named column. For example, with Quantita = 0 and Valore = 5, asking
        /// for "Valore" returns null but leaves IsValid false. An unknown column name also returns
        /// null and still updates IsValid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                // The same text is used for every required field; there is no per-field wording.
                string messaggio = "Campo obbligatorio";
                string errore = null;

                if (this.IdPrenotazioniComponenti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniComponenti") errore = messaggio;
                }
                if (this.IdServizi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdServizi") errore = messaggio;
                }
                if (this.IdReparto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdReparto") errore = messaggio;
                }
                // A DateTime that was never assigned holds MinValue, so that value counts as
                // missing.
                if (this.DataErogazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataErogazione") errore = messaggio;
                }
                if (string.IsNullOrEmpty(this.Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente") errore = messaggio;
                }
                // Zero counts as missing for Quantita, Valore and Sconto alike. A charge with
                // Sconto = 0 therefore leaves IsValid false and gets "Campo obbligatorio" on that
                // column.
                if (this.Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") errore = messaggio;
                }
                if (this.Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore") errore = messaggio;
                }
                if (this.Sconto == 0)
                {
                    IsValid = false;
                    if (columnName == "Sconto") errore = messaggio;
                }
                return errore;
            }
        }

        #endregion

    }
}
