/*
 * Ties a datifedocumenti entry to the movement it covers. The warehouse article movement is
 * required, while the parcel movement and the cash detail links are optional. A row therefore
 * always names a warehouse article movement, even when the other sources are set too.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella datiferighimovimenti
    /// </summary>
    public class datiferighimovimenti
    {
        public int Id { get; set; }
        public int IdMovimentiMagazzinoArticoli { get; set; }
        public int? IdDatiFeDocumenti { get; set; }
        public int? IdMovimentiParcellazione { get; set; }
        public int? IdCassaDettaglio { get; set; }
        public virtual movimentimagazzinoarticoli movimentimagazzinoarticoli { get; set; }
        public virtual datifedocumenti datifedocumenti { get; set; }
        public virtual movimentiparcellazione movimentiparcellazione { get; set; }
        public virtual cassadettaglio cassadettaglio { get; set; }
    }
}
