/*
 * Records one amount for one sottoconto within a ceebilanciovalori row, tagged by a Tipo string.
 */
namespace Libreria.Model
{
    public partial class ceebilancioconti
    {
        public int Id { get; set; }
        public int IdCeeBilancioValori { get; set; }
        public string Tipo { get; set; }
        public int IdSottoconto { get; set; }
        /// <summary>
        /// Decimal here, while the parent ceebilanciovalori.Importo is int?, so moving amounts
        /// between them needs an explicit conversion.
        /// </summary>
        public decimal Importo { get; set; }
        public virtual ceebilanciovalori ceebilanciovalori { get; set; }
    }
}
