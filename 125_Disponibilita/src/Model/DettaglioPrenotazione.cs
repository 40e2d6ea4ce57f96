/*
 * Carries one booking detail line for a given date: the stay's arrival and departure, the
 * typology, the quantities, the booking key and optional series and expiry data. Every property is
 * a plain get and set over its field, with no validation and no derived value.
 */
using System;

namespace Disponibilita.Model
{
    public class DettaglioPrenotazione
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; }
        }
        private DateTime dataarrivo;
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; }
        }
        private DateTime datapartenza;
        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; }
        }
        private string tipologia;
        public string Tipologia
        {
            get { return tipologia; }
            set { tipologia = value; }
        }
        private int quantita;
        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; }
        }
        /// <summary>
        /// Stored apart from Quantita, and nothing here keeps it at or below Quantita, so callers
        /// must keep the two consistent.
        /// </summary>
        private int quantitanonassegnata;
        public int QuantitaNonAssegnata
        {
            get { return quantitanonassegnata; }
            set { quantitanonassegnata = value; }
        }
        private int idprenotazione;
        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; }
        }
        /// <summary>
        /// Nullable, while Tipologia is text, so a line can carry a typology name without an id.
        /// </summary>
        private int? idtipologia;
        public int? IdTipologia
        {
            get { return idtipologia; }
            set { idtipologia = value; }
        }
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set { progressivo = value; }
        }
        public string Agenzia { get; set; }
        /// <summary>
        /// Three-state: null stands apart from false, so check HasValue before reading Value.
        /// </summary>
        private bool? swserie;
        public bool? swSerie
        {
            get { return swserie; }
            set { swserie = value; }
        }
        /// <summary>
        /// Null until set, whereas the DateTime fields above default to DateTime.MinValue.
        /// </summary>
        private DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set { datascadenza = value; }
        }
    }
}
