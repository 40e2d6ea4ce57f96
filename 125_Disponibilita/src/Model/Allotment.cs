/*
 * Holds one allotment contract with its per-date DatiAllotment figures, and only
 * DescrizioneVisualizza is computed, on each read. Dati starts as null, so assign it before
 * iterating.
 */
using System.Collections.Generic;

namespace Disponibilita.Model
{
    /// <summary>
    /// An allotment contract on one room type, with bridator daily figures in Dati.
    /// </summary>
    public class Allotment
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; }
        }
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; }
        }
        public string Tipologia { get; set; }
        public int IdTipologia { get; set; }
        private List<DatiAllotment> dati;
        public List<DatiAllotment> Dati
        {
            get { return dati; }
            set { dati = value; }
        }
        public int? GiornoArrivo { get; set; }
        /// <summary>
        /// Joins the two parts with one space, and C# treats a null part as empty, so Tipologia
        /// "DBL" with a null Descrizione gives "DBL ".
        /// </summary>
        public string DescrizioneVisualizza { get { return Tipologia + " " + Descrizione; } }
        public bool? swSerie { get; set; }
        public bool? swProprioAllotment { get; set; }
        public int? Ordine { get; set; }
        public bool swChannel { get; set; }

    }
}
