/*
 * EF entity for table aziendedatiannuali that holds values per Anno for the aziende row given by
 * the required short IdAzienda. Apart from Id, IdAzienda and Anno, every decimal, DateTime, bool
 * and int column is nullable. The only navigation is aziende.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendedatiannuali
    /// </summary>
    public class aziendedatiannuali
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public decimal? ImportoAnticipatoInail { get; set; }
        public decimal? GiornaleBollatoDare { get; set; }
        public decimal? GiornaleBollatoAvere { get; set; }
        public decimal? ImpostaSostitutivaTesoreria { get; set; }
        /// <summary>
        /// Anno is a non-nullable short, so a new instance holds 0 until it is set.
        /// </summary>
        public short Anno { get; set; }
        public string Protocollo770x730 { get; set; }
        public string ProtocolloCSOx730 { get; set; }
        public DateTime? DataImpegnoCSO { get; set; }
        public bool? swRateazioneInail { get; set; }
        public bool? swRequisitiL2962006 { get; set; }
        public bool? swDelegaInailSeparata { get; set; }
        public bool? swConfermaRateazioneInail { get; set; }
        public bool? swEsclusioneInail { get; set; }
        /// <summary>
        /// The GiornaleBollato date, number, pagina and rigo columns are each optional and are not
        /// validated together, so any subset of them may be filled.
        /// </summary>
        public DateTime? GiornaleBollatoDataRegistrazione { get; set; }
        public int? GiornaleBollatoNumeroRegistrazione { get; set; }
        public int? GiornaleBollatoPagina { get; set; }
        public int? GiornaleBollatoRigo { get; set; }
        public virtual aziende aziende { get; set; }
    }
}
