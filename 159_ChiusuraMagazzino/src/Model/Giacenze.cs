using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Reflection.Emit;

namespace ChiusuraMagazzino.Model
{
    /// <summary>
    /// One opening-balance row for an article in a deposit, for a year and a section.
    /// </summary>
    public class Giacenze
    {
        /// <summary>
        /// Associa articolo e deposito a un record unico
        /// </summary>
        public Int32 IdArticoloDeposito { get; set; }
        
        /// <summary>
        /// Esercizio di riferimento
        /// </summary>
        public Int16 Esercizio { get; set; }
        
        /// <summary>
        /// Sezionale di riferimento
        /// </summary>
        public Int16 Sezionale { get; set; }
                
        /// <summary>
        /// Inziale quantità esercizio precedente
        /// </summary>
        public decimal? InizialeQuantita {  get; set; }

        /// <summary>
        /// Iniziale valore esercizio precedente
        /// </summary>
        public decimal? InizialeValore { get; set; }

        /// <summary>
        /// Stock quantità esercizio precedente
        /// </summary>
        public decimal? StockQuantita {  get; set; }

        /// <summary>
        /// Last cost of the closed year, carried into the new year's row.
        /// </summary>
        public decimal? CostoUltimoAnnoPrecedente {  get; set; }

    }
}
