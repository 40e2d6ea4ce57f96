/*
 * Extends Prenotazioni with an advance-payment flag and a method description.
 */
namespace Prenotazioni.Model
{
    public class ElencoPenali : Prenotazioni
    {
        public bool swPresenzaAcconti { get; set; }
        public string DescrizioneMetodo { get; set; }
    }
}
