/*
 * Links a contract variant to a withholding entry through IdRapportilavorovarianti and IdRitenuta,
 * with a reference to each side.
 */
namespace Libreria.Model
{
    public class rapportipelrelixnti
    {
        public int Id { get; set; }
        public int IdRapportilavorovarianti { get; set; }
        public int IdRitenuta { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
        public virtual ritenuteenti ritenuteenti { get; set; }
    }
}
