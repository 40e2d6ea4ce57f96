/*
 * Describes booking figures per date. DataPrenotazione counts rooms and guests in three buckets,
 * and DatoPrenotazione groups such per-date entries under one booking row.
 */
using System;
using System.Collections.ObjectModel;

namespace Disponibilita.Model
{
    public class DataPrenotazione
    {
        public DateTime Data { get; set; }
        public int Camere { get; set; }
        public int Pax { get; set; }
        public int CamereOpzione { get; set; }
        public int PaxOpzione { get; set; }
        public int CamereScadute { get; set; }
        public int PaxScadute { get; set; }
        /// <summary>
        /// Sum of the three room buckets, computed on each read: 3 rooms, 2 in option and 1 expired
        /// give 6.
        /// </summary>
        public int CamereTotali { get { return Camere + CamereOpzione + CamereScadute; } }
        /// <summary>
        /// The same sum for guests, so it follows any change to the three Pax fields.
        /// </summary>
        public int PaxTotali { get { return Pax + PaxOpzione + PaxScadute; } }
    }

	/// <summary>
	/// One booking row with bridator header fields and a per-date collection of figures.
	/// </summary>
	public class DatoPrenotazione
    {

        public int IdPrenotazione { get; set; }
        public int Progressivo { get; set; }
        public DateTime DataArrivo { get; set; }
        public string Descrizione { get; set; }
        public string Agenzia { get; set; }
        public string Tipologia { get; set; }
        public int? IdContratto { get; set; }
        public DateTime? DataScadenza { get; set; }
        /// <summary>
        /// Not initialized here, so it stays null until a caller assigns a collection.
        /// </summary>
        public ObservableCollection<DataPrenotazione> Dati { get; set; }
        public int? IdCanale { get; set; }
	}
}
