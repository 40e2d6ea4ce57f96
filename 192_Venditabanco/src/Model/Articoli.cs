/*
 * Plain data holder pairing an article id and description with a group key.
 */
namespace Venditabanco.Model
{
    public class Articoli
    {
        public string ChiaveGruppo { get; set; }
        public int IdArticolo { get; set; }
        public string Descrizione { get; set; }
    }
}
