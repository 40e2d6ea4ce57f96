/*
 * A plain holder of decimal quotas. QuotaTotale is stored separately, so nothing keeps it equal to
 * Quota1 through Quota4.
 */
using Libreria;

namespace AcquisizioneFrontOffice.Model
{
    public class QuoteFood
    {
        #region proprietà
        public decimal Quota1 { get; set; }

        public decimal Quota2 { get; set; }

        public decimal Quota3 { get; set; }

        public decimal Quota4 { get; set; }

        public decimal QuotaTotale { get; set; }

        #endregion
    }
}
