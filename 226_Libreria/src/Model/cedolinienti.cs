/*
 * Holds one cedolinienti row: a non-nullable IdCedolini, an optional IdEnte, and numbered
 * Imponibile, ContributoDipendente, ContributoAzienda and Agevolazione amounts, all nullable
 * decimals. It has references to cedolini and ritenuteenti.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolinienti
    /// </summary>
    public class cedolinienti
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public int? IdEnte { get; set; }
        public decimal? Imponibile { get; set; }
        /// <summary>
        /// Slots 1 and 2 have Agevolazione values while slot 3 has none, and the unnumbered
        /// Imponibile stands apart. The class sets up no relation between these amounts.
        /// </summary>
        public decimal? Imponibile1 { get; set; }
        public decimal? Imponibile2 { get; set; }
        public decimal? ContributoDipendente1 { get; set; }
        public decimal? ContributoDipendente2 { get; set; }
        public decimal? ContributoAzienda1 { get; set; }
        public decimal? ContributoAzienda2 { get; set; }
        public decimal? Agevolazione1 { get; set; }
        public decimal? Agevolazione2 { get; set; }
        public decimal? Imponibile3 { get; set; }
        public decimal? ContributoDipendente3 { get; set; }
        public decimal? ContributoAzienda3 { get; set; }
        public decimal? ContributoApe { get; set; }
        public decimal? ContributoFSN { get; set; }
        public string Tipo { get; set; }
        public string CodiceF24Ente { get; set; }
        public virtual cedolini cedolini { get; set; }
        public virtual ritenuteenti ritenuteenti { get; set; }
    }
}
