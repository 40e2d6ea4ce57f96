/*
 * Plain totals containers with no notification or logic. AddebitiServizio carries amounts for one
 * service, and AddebitiReparto carries the same amounts for a department and optional channel,
 * plus a list of its per-service rows.
 */
using System.Collections.ObjectModel;

namespace RiassuntoGiornaliero.Model
{
    public class AddebitiServizio 
    {
        public int IdServizi { get; set; }
        public string TipoServizio { get; set; }
        public decimal Valore { get; set; }
        public decimal ValoreGiorno { get; set; }
        public decimal ValoreMese { get; set; }
        public decimal ValoreAnno { get; set; }
        public decimal ValoreGiornoAP { get; set; }
        public decimal ValoreMeseAP { get; set; }
        public decimal ValoreAnnoAP { get; set; }
    }

    /// <summary>
    /// Charges of one department and optional channel, with bridator per-service breakdown.
    /// </summary>
    public class AddebitiReparto 
    {
        public int IdReparto { get; set; }
        public int? IdCanale { get; set; }
        public decimal Valore { get; set; }
        /// <summary>
        /// Not created by the class; it stays null until a caller assigns a collection.
        /// </summary>
        public ObservableCollection<AddebitiServizio> ListaServizi { get; set; }
        public decimal ValoreGiorno { get; set; }
        public decimal ValoreMese { get; set; }
        public decimal ValoreAnno { get; set; }
        public decimal ValoreGiornoAP { get; set; }
        public decimal ValoreMeseAP { get; set; }
        public decimal ValoreAnnoAP { get; set; }
    }
}
