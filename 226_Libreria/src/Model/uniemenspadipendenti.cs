using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemenspadipendenti
    /// </summary>
    public class uniemenspadipendenti
    {
        public int Id { get; set; }
        public int? IdUniemenspaposizione { get; set; }
        public string CodiceFiscale { get; set; }
        public int? CidaCodatrice { get; set; }
        public string UnilavCod { get; set; }
        public int? AccantonamentoParziale { get; set; }
        public int? AccantonamentoTotale { get; set; }
        public string TipoManodopera { get; set; }
        public virtual uniemenspaposizione uniemenspaposizione { get; set; }
        public virtual List<uniemenspadipendentiretribuzione>? uniemenspadipendentiretribuzione { get; set; }

        public uniemenspadipendenti()
        {
            this.uniemenspadipendentiretribuzione = new List<uniemenspadipendentiretribuzione>();
        }
    }
}
