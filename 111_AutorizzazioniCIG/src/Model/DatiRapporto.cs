/*
 * Weekly schedule of a relationship: part-time and weekly hours, schedule type, rest day and hours
 * for each day from Monday to Sunday. Every member is nullable, and nothing checks that the daily
 * hours add up to OreSettimanali.
 */
namespace AutorizzazioniCIG.Model
{
    public class DatiRapporto
    {
        public decimal? OrePartTime { get; set; }
        public decimal? OreSettimanali { get; set; }
        public string TipoOrarioSettimanale { get; set; }
        public int? GiornoRiposo { get; set; }
        public decimal? OreLunedi { get; set; }
        public decimal? OreMartedi { get; set; }
        public decimal? OreMercoledi { get; set; }
        public decimal? OreGiovedi { get; set; }
        public decimal? OreVenerdi { get; set; }
        public decimal? OreSabato { get; set; }
        public decimal? OreDomenica { get; set; }
    }
}
