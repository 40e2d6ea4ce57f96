/*
 * Pairs a Gpcodiciorario with three double minute differences; the empty constructor sets nothing,
 * so they start at 0.
 */
namespace GPCalcoloDati.Model
{
    public class ParametriCalcoloDifferenzaCodiciOrario
    {
        public Gpcodiciorario CodiceOrario { get; set; }
        public double DifferenzaMinuti { get; set; }
        public double DifferenzaMinutiPrimaTimbratura { get; set; }
        public double DifferenzaMinutiPrimaTimbraturaRispettoEffettiva { get; set; }
        public ParametriCalcoloDifferenzaCodiciOrario() 
        {
        }
    }    
}
