/*
 * Entity holding, for one Anno, a wide set of optional decimal tassi, premi, sconti and
 * addizionali, most of which appear twice with a Regolazione and a Rata suffix. It refers to one
 * aziendeinailposizioni and owns a list of inail10smretribuzioniesenti that the constructor
 * creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella inail10sm
    /// </summary>
    public class inail10sm
    {
        public int Id { get; set; }
        public int? IdInailPosizioni { get; set; }
        /// <summary>
        /// Every decimal here is nullable, so an unset field reads as null rather than 0, and any
        /// sum over these fields must handle null.
        /// </summary>
        public decimal? TassoRegolazione { get; set; }
        public decimal? OscillazioneSilicosiAsbestosi { get; set; }
        public decimal? PercentualeScontoRegolazione { get; set; }
        public decimal? TassoRata { get; set; }
        public decimal? PercentualeScontoRata { get; set; }
        public decimal? PremioRegolazione { get; set; }
        public decimal? PremioSilicosiRegolazione { get; set; }
        public decimal? ScontoRegolazione { get; set; }
        public decimal? ScontoAutotrasportoRegolazione { get; set; }
        public decimal? ScontoPescaRegolazione { get; set; }
        /// <summary>
        /// ScontoEdiliRegolazione has no Rata counterpart, and OscillazioneSilicosiAsbestosi
        /// appears only once. Every other Tasso, PercentualeSconto, Premio, Sconto and Addizionale
        /// field comes as a Regolazione/Rata pair.
        /// </summary>
        public decimal? ScontoDisabili100Regolazione { get; set; }
        public decimal? ScontoEdiliRegolazione { get; set; }
        public decimal? ScontoDisabili50Regolazione { get; set; }
        public decimal? ScontoMaternitaRegolazione { get; set; }
        public decimal? ScontoDirigentiRegolazione { get; set; }
        public decimal? PremioRata { get; set; }
        public decimal? PremioSilicosiRata { get; set; }
        public decimal? ScontoRata { get; set; }
        public decimal? ScontoAutotrasportoRata { get; set; }
        public decimal? ScontoPescaRata { get; set; }
        public decimal? ScontoDisabili100Rata { get; set; }
        public decimal? ScontoDisabili50Rata { get; set; }
        public decimal? ScontoMaternitaRata { get; set; }
        public decimal? ScontoDirigentiRata { get; set; }
        public decimal? ScontoArtigianiRegolazione { get; set; }
        public decimal? TotaleAltriScontiRegolazione { get; set; }
        public decimal? AddizionaleFondoAmiantoRegolazione { get; set; }
        public decimal? AddizionaleRegolazione { get; set; }
        public decimal? ScontoArtigianiRata { get; set; }
        public decimal? TotaleAltriScontiRata { get; set; }
        public decimal? AddizionaleFondoAmiantoRata { get; set; }
        public decimal? AddizionaleRata { get; set; }
        public decimal? ScontoRiduzioneL1472013Regolazione { get; set; }
        public decimal? ScontoRiduzioneL1472013Rata { get; set; }
        /// <summary>
        /// Anno is the only non-nullable value besides Id, so a new instance starts at 0 until it
        /// is set.
        /// </summary>
        public int Anno { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }
        public virtual List<inail10smretribuzioniesenti>? inail10smretribuzioniesenti { get; set; }

        public inail10sm()
        {
            // The list is created empty, so entries can be added to a new instance without a null
            // check.
            this.inail10smretribuzioniesenti = new List<inail10smretribuzioniesenti>();
        }
    }
}
