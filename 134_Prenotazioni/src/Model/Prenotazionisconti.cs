/*
 * Applies the entry identified by IdScontiSupplementi to a booking detail over a date range, with
 * a value and a charge type. It also carries the matching Scontisupplementi object and working
 * values that raise no notification. Properties store their value and notify by name. Validation
 * goes through the IDataErrorInfo indexer, which re-checks all five required fields on every
 * query. It returns the message only for the requested column and leaves IsValid describing the
 * whole record.
 */
using Libreria;
using System;
using System.Data.Common;
using System.ComponentModel;
using Prenotazioni.Model;

namespace Prenotazioni.Model
{
    ///	<summary>
    /// Classe Prenotazionisconti.
    ///	</summary>
    [Serializable()]
    public partial class Prenotazionisconti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Variabili


        private int id;
        private int idprenotazionidettaglio;
        private int idscontisupplementi;
        private DateTime datainizio;
        /// <summary>
        /// DataFine is nullable and not validated, so an open-ended range is accepted; its order
        /// against DataInizio is not checked in this class.
        /// </summary>
        private DateTime? datafine;
        private decimal valore;
        private string tipoaddebito;
        #endregion

        #region GetterSetter
        /// <summary>
        /// Proprietà Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Proprietà IdPrenotazioniDettaglio
        /// </summary>
        public int IdPrenotazioniDettaglio
        {
            get { return idprenotazionidettaglio; }
            set { idprenotazionidettaglio = value; OnPropertyChanged("IdPrenotazioniDettaglio"); }
        }

        /// <summary>
        /// Proprietà IdScontiSupplementi
        /// </summary>
        public int IdScontiSupplementi
        {
            get { return idscontisupplementi; }
            set { idscontisupplementi = value; OnPropertyChanged("IdScontiSupplementi"); }
        }

        /// <summary>
        /// Proprietà DataInizio
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        /// <summary>
        /// Proprietà DataFine
        /// </summary>
        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        /// <summary>
        /// Proprietà Valore
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            // CifreIntere and CifreDecimali are declarations only; this setter stores any decimal.
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        /// <summary>
        /// Proprietà TipoAddebito
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoAddebito
        {
            get { return tipoaddebito; }
            // A single-character code by its LunghezzaMax(1) declaration, though the setter
            // accepts any string.
            set { tipoaddebito = value; OnPropertyChanged("TipoAddebito"); }
        }

        #region PROPRIETA' NO DATABASE
        /// <summary>
        /// Proprietà CodiceHashDettaglio
        /// </summary>
        public int CodiceHashDettaglio { get; set; }

        /// <summary>
        /// Proprietà DescrizioneSconto
        /// </summary>
        public string DescrizioneSconto { get; set; }
        #endregion
        #endregion

        /// <summary>
        /// Proprietà Error
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Proprietà this[]
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // NOTE: we always assume it's true unless one of the validations fails
                IsValid = true;
                // check there's a value for the property
                string messaggio = "Campo obbligatorio";

                // Stays null unless the requested column is one of the failing fields. Example:
                // with Valore 0 and TipoAddebito empty, a query for "Valore" returns the message,
                // one for "Id" returns null, and both leave IsValid false.
                string resultLabel = null;
                if ((IdPrenotazioniDettaglio == 0))
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniDettaglio")
                        resultLabel = messaggio;
                }
                if ((IdScontiSupplementi == 0))
                {
                    IsValid = false;
                    if (columnName == "IdScontiSupplementi")
                        resultLabel = messaggio;
                }
                // An unset DataInizio holds DateTime.MinValue, which is exactly what this test
                // catches.
                if ((DataInizio == DateTime.MinValue))
                {
                    IsValid = false;
                    if (columnName == "DataInizio")
                        resultLabel = messaggio;
                }
                
                // A Valore of 0 counts as missing; negative values pass.
                if ((Valore == 0m))
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        resultLabel = messaggio;
                }
                // Null or empty fails; whitespace passes.
                if (string.IsNullOrEmpty(TipoAddebito))
                {
                    IsValid = false;
                    if (columnName == "TipoAddebito")
                        resultLabel = messaggio;
                }
                return resultLabel;
            }
        }

        /// <summary>
        /// Kept beside IdScontiSupplementi; assigning one does not update the other.
        /// </summary>
        Scontisupplementi sconto;
        public Scontisupplementi Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }
    }
}
