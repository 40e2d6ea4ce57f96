/*
 * Simple code/description pair whose Codice is an integer.
 */
namespace ClientiInterno.Model
{
    public class Ctrpaghe
    {
        public int Codice { get; set; }

        public string Descrizione { get; set; }
    }
}
