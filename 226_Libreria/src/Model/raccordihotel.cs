/*
 * Links one strutturericettive row to optional appalto/commessa, cantiere and centricosto keys and
 * to six optional schedecontabili keys, one per Id column named after its charge. It also holds a
 * stock document key and the DataUltimoPassaggioContabilita date. Child raccordihoteldocumenti and
 * raccordihotelmovimenti rows point back here through IdRaccordoHotel, and the constructor gives
 * both collections an empty list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella raccordihotel
    /// </summary>
    public class raccordihotel
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int? IdAppaltoCommessa { get; set; }
        public int? IdCantiere { get; set; }
        public int? IdCentroCosto { get; set; }
        public int? IdSottocontoSoggiorno { get; set; }
        public int? IdSottocontoTaxSoggiorno { get; set; }
        public int? IdDocumentoMagazzinoScarico { get; set; }
        public int? IdSottocontoColazione { get; set; }
        public int? IdSottocontoPranzo { get; set; }
        public int? IdSottocontoCena { get; set; }
        public int? IdSottocontoOmaggio { get; set; }
        /// <summary>
        /// SottocontoSoggiorno is a long? kept as its own column beside IdSottocontoSoggiorno. They
        /// are plain auto-properties, so changing one leaves the other untouched, and code that
        /// relies on both must set both.
        /// </summary>
        public long? SottocontoSoggiorno { get; set; }
        /// <summary>
        /// Nullable, so a row with no date stored reads as null rather than DateTime.MinValue.
        /// </summary>
        public DateTime? DataUltimoPassaggioContabilita { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual centricosto centricosto { get; set; }
        /// <summary>
        /// Six navigations share the schedecontabili type, so each carries its Id column name as a
        /// suffix to keep the relationships apart. Loading or setting one does not affect the other
        /// five.
        /// </summary>
        public virtual schedecontabili schedecontabili_IdSottocontoSoggiorno { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoTaxSoggiorno { get; set; }
        public virtual documentimagazzino documentimagazzino { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoColazione { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoPranzo { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoCena { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoOmaggio { get; set; }
        public virtual List<raccordihoteldocumenti>? raccordihoteldocumenti { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }

        /// <summary>
        /// Both child lists start empty so lines can be added before the row is saved. Entity
        /// Framework adds to these same lists when it loads the children.
        /// </summary>
        public raccordihotel()
        {
            this.raccordihoteldocumenti = new List<raccordihoteldocumenti>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
        }
    }
}
