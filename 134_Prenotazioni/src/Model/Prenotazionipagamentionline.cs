/*
 * Holds one online payment record, linked to a booking through IdPrenotazione, as a bindable
 * model: each setter stores its value in the field and then raises PropertyChanged through
 * ZENRELORModel.
 */
using Libreria;
using System;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Unlike Prenotazioni, this class has no IDataErrorInfo indexer, so nothing here flags an
    /// empty or zero-valued record.
    /// </summary>
    public class Prenotazionipagamentionline : ZENRELORModel
    {
        private int id;
        private int idprenotazione;
        private string codicetransazione;
        private string tipo;
        private decimal importotransazione;
        private decimal importoprenotazione;
        private decimal? importonoshow;
        private DateTime? data;
        private string nonce;

        public int Id
        {
            get => this.id;
            set
            {
                this.id = value;
                this.OnPropertyChanged(nameof(this.Id));
            }
        }
        /// <summary>
        /// A non-nullable int, so a record not yet tied to a booking reads 0 rather than null.
        /// </summary>
        public int IdPrenotazione
        {
            get => this.idprenotazione;
            set
            {
                this.idprenotazione = value;
                this.OnPropertyChanged(nameof(this.IdPrenotazione));
            }
        }
        [LunghezzaMax(30)]
        public string CodiceTransazione
        {
            get => this.codicetransazione;
            set
            {
                this.codicetransazione = value;
                this.OnPropertyChanged(nameof(this.CodiceTransazione));
            }
        }
        [LunghezzaMax(30)]
        public string Tipo
        {
            get => this.tipo;
            set
            {
                this.tipo = value;
                this.OnPropertyChanged(nameof(this.Tipo));
            }
        }
        /// <summary>
        /// ImportoTransazione and ImportoPrenotazione are kept separately, and no code here relates
        /// them. Only ImportoNoShow may be null.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal ImportoTransazione
        {
            get => this.importotransazione;
            set
            {
                this.importotransazione = value;
                this.OnPropertyChanged(nameof(this.ImportoTransazione));
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal ImportoPrenotazione
        {
            get => this.importoprenotazione;
            set
            {
                this.importoprenotazione = value;
                this.OnPropertyChanged(nameof(this.ImportoPrenotazione));
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImportoNoShow
        {
            get => this.importonoshow;
            set
            {
                this.importonoshow = value;
                this.OnPropertyChanged(nameof(this.ImportoNoShow));
            }
        }
        /// <summary>
        /// Nullable, so a record can exist without a date.
        /// </summary>
        public DateTime? Data
        {
            get => this.data;
            set
            {
                this.data = value;
                this.OnPropertyChanged(nameof(this.Data));
            }
        }
        [LunghezzaMax(50)]
        public string Nonce
        {
            get => this.nonce;
            set
            {
                this.nonce = value;
                this.OnPropertyChanged(nameof(this.Nonce));
            }
        }
    }
}
