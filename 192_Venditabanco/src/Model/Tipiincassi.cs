/*
 * Lookup record with an Id, a description, flags and codes; every property except Id is nullable,
 * so unset values stay null instead of defaulting.
 */
namespace Venditabanco.Model
{
    public class Tipiincassi
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public byte? TipoCBI { get; set; }
        public bool? swCoordinteCedolino { get; set; }
        public int? SottocontoContabile { get; set; }
        public bool? swContanti { get; set; }
        public int? PagamentoRegistratoreCassa { get; set; }
    }
}
