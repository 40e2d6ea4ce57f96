/*
 * Describes one charge attached to a booking detail: which service and department, a start date
 * with optional end and periodicity, quantity and value, plus optional customer and gift flags.
 * Setters store the value and then notify by property name. IDataErrorInfo validation runs through
 * the string indexer, which a bound view queries one column at a time. Each query re-checks all
 * seven required fields, so it both returns the message for the one column asked and rewrites
 * IsValid for the record as a whole. The Servizio and Reparto objects sit beside the matching id
 * fields and are kept separately.
 */
using Libreria;
using System;
using System.Data.Common;
using System.ComponentModel;


namespace Prenotazioni.Model
{
    ///	<summary>
    /// Classe Prenotazioniaddebiti.
    ///	</summary>
    [Serializable()]
    public partial class Prenotazioniaddebiti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Variabili


        /// <summary>
        /// Values written by the properties; DataFine, Periodicita, IdClifor, swOmaggio and
        /// ScorporaQuote are nullable, so their unset state is null rather than a type default.
        /// </summary>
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
        private int? idclifor;
        private bool? swomaggio;
        private bool? scorporaquote;
        #endregion

        #region GetterSetter
        /// <summary>
        /// Proprietà Id
        /// </summary>
        public int Id
        {
            get { return id; }
            // Every setter raises its notification even when the new value equals the old one.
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
        /// Proprietà IdServizio
        /// </summary>
        public int IdServizio
        {
            get { return idservizio; }
            set { idservizio = value; OnPropertyChanged("IdServizio"); }
        }

        /// <summary>
        /// Proprietà IdReparto
        /// </summary>
        public int IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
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
        /// Proprietà Periodicita
        /// </summary>
        public byte? Periodicita
        {
            get { return periodicita; }
            set { periodicita = value; OnPropertyChanged("Periodicita"); }
        }

        /// <summary>
        /// Proprietà TipoAddebito
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoAddebito
        {
            // The length and digit attributes on these properties are declarations only; neither
            // these setters nor the indexer below read them, so a longer string or a larger number
            // is stored unchanged here.
            get { return tipoaddebito; }
            set { tipoaddebito = value; OnPropertyChanged("TipoAddebito"); }
        }

        /// <summary>
        /// Proprietà Quantita
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        /// <summary>
        /// Proprietà Valore
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        /// <summary>
        /// Proprietà Addebito
        /// </summary>
        [LunghezzaMax(1)]
        public string Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }

        /// <summary>
        /// Proprietà IdClifor
        /// </summary>
        public int? IdClifor
        {
            get { return idclifor; }
            set { idclifor = value; OnPropertyChanged("IdClifor"); }
        }

        /// <summary>
        /// Proprietà swOmaggio
        /// </summary>
        public bool? swOmaggio
        {
            get { return swomaggio; }
            set { swomaggio = value; OnPropertyChanged("swOmaggio"); }
        }

        /// <summary>
        /// Proprietà ScorporaQuote: the service's department shares are taken out of the stay's
        /// revenue in the booking analyses.
        /// </summary>
        public bool? ScorporaQuote
        {
            get { return scorporaquote; }
            set { scorporaquote = value; OnPropertyChanged("ScorporaQuote"); }
        }

        /// <summary>
        /// Always null, so no record-level message is ever reported; all feedback comes from the
        /// per-column indexer.
        /// </summary>
        public string Error { get { return null; } }
        /// <summary>
        /// Returns the fixed message when the requested column is one of the required fields and
        /// that field is empty, otherwise null; a column name outside the checked set always
        /// returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {

                // IsValid is reset on every call and cleared by any empty required field,
                // whichever column was asked. Example: with IdServizio 0 and everything else
                // filled, asking for "Valore" returns null but still leaves IsValid false.
                IsValid = true;

                string messaggio = "Campo obbligatorio";

                string resultLabel = null;
                // Ids and amounts count as missing when they equal zero, so a Quantita or Valore
                // of exactly 0 is rejected just like an unset one; negative amounts pass.
                if ((IdPrenotazioniDettaglio == 0))
                {
                    IsValid = false;
                    if (columnName == "IdPrenotazioniDettaglio")
                        resultLabel = messaggio;
                }
                if ((IdServizio == 0))
                {
                    IsValid = false;
                    if (columnName == "IdServizio")
                        resultLabel = messaggio;
                }
				if ((IdReparto == 0))
				{
					IsValid = false;
					if (columnName == "IdReparto")
						resultLabel = messaggio;
				}
				// Null and empty strings both fail; a string of spaces passes.
				if (string.IsNullOrEmpty(TipoAddebito))
					{
						IsValid = false;
						if (columnName == "TipoAddebito")
							resultLabel = messaggio;
					}
                if ((Quantita == 0m))
                {
                    IsValid = false;
                    if (columnName == "Quantita")
                        resultLabel = messaggio;
                }
                if ((Valore == 0m))
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        resultLabel = messaggio;
                }
				if (string.IsNullOrEmpty(Addebito))
					{
						IsValid = false;
						if (columnName == "Addebito")
							resultLabel = messaggio;
					}

                // No check stops the sequence early, and each one ties its message to a single
                // column name, so at most one message can match the request.
                return resultLabel;
            }
        }
        /// <summary>
        /// Held alongside IdServizio and IdReparto; setting the object leaves the id untouched and
        /// the reverse, so callers must keep the two sides consistent.
        /// </summary>
        Servizi servizio;
        public Servizi Servizio
        {
            get { return servizio; }
            set { servizio = value; OnPropertyChanged("Servizio"); }
        }
        
        Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set { reparto = value; OnPropertyChanged("Reparto"); }
        }

        #region PROPRIETA' NO DATABASE
        /// <summary>
        /// Proprietà CodiceHashDettaglio
        /// </summary>
        public int CodiceHashDettaglio { get; set; }

        /// <summary>
        /// Proprietà DescrizioneServizio
        /// </summary>
        public string DescrizioneServizio { get; set; }

        /// <summary>
        /// Proprietà NewId
        /// </summary>
        public int NewId { get; set; }
        #endregion 
        #endregion
    }
}
