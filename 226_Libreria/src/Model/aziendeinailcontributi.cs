/*
 * EF entity for table aziendeinailcontributi that holds a Sigla and Descrizione with decimal rates
 * and amounts, an optional CodiceF24 and a FormaEsazione. It is tied to an optional
 * aziendeinailposizioni row, and inail10smcontributiassociativi rows are listed beneath it.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeinailcontributi
    /// </summary>
    public class aziendeinailcontributi
    {
        public int Id { get; set; }
        public int? IdInailPosizioni { get; set; }
        public decimal? Aliquota { get; set; }
        /// <summary>
        /// ImportoMinimo and ImportoMassimo are both optional and are not compared here, so an
        /// ImportoMinimo above ImportoMassimo is accepted.
        /// </summary>
        public decimal? ImportoMinimo { get; set; }
        public decimal? ImportoMassimo { get; set; }
        public decimal? QuotaFissa { get; set; }
        public decimal? ImportoAnticipato { get; set; }
        public string Sigla { get; set; }
        public string Descrizione { get; set; }
        public int? CodiceF24 { get; set; }
        public int? FormaEsazione { get; set; }
        public virtual List<inail10smcontributiassociativi>? inail10smcontributiassociativi { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }

        /// <summary>
        /// Starts inail10smcontributiassociativi empty so that linked rows can be added to a new
        /// instance.
        /// </summary>
        public aziendeinailcontributi()
        {
            this.inail10smcontributiassociativi = new List<inail10smcontributiassociativi>();
        }
    }
}
