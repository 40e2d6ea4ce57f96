/*
 * Plain pair of a Tipo text and a Numeri count, with no change notification.
 */
namespace MovimentiMagazzino.Model
{
    public class ContaApp
    {
        public string Tipo { get; set; }
        public int Numeri { get; set; }
    }
}
