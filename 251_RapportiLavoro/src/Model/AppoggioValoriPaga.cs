/*
 * Flat data holder for one value row. IdElemento, Decorrenza and Valore always have a value, while
 * the four optional Id fields are null when not set.
 */
namespace RapportiLavoro.Model
{
    public class AppoggioValoriPaga
    {
        public int Id { get; set; }
        public int IdElemento { get; set; }
        public int? IdLivello { get; set; }
        public int? IdRapporto { get; set; }
        public int? IdContratto { get; set; }
        public int? IdProvincia { get; set; }
        public DateTime Decorrenza { get; set; }
        public decimal Valore { get; set; }
    }
}
