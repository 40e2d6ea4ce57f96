/*
 * Plain row holding a fiscal code, a name and a decimal day count.
 */
namespace AutorizzazioniCIG.Model
{
    public class ControlloGG
    {
        public string CodiceFiscale { get; set; }
        public string Nominativo { get; set; }
        public decimal Giorni { get; set; }
    }
}
