/*
 * Plain holder of five nullable values with no logic; Meseinizio and Mesefine are kept as strings,
 * not numbers or dates.
 */
namespace RapportiLavoro.Model
{
    public class ControlloAnf
    {
        public string? Dipendente { get; set; }
        public string? Azienda { get; set; }
        public string? Meseinizio { get; set; }
        public string? Mesefine { get; set; }
        public bool? swVariato { get; set; }
    }
}
