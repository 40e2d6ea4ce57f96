/*
 * One printed sheet: the shared header text and its own sheet label.
 */
namespace NumerazioneFogli.Model
{
    public class ListaStampa
    {
        public string Intestazione { get; set; }
        public string Foglio { get; set; }
        public ListaStampa() { }
    }
}
