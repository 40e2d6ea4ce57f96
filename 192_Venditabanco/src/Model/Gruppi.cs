/*
 * Plain key-and-description pair with no behaviour, filled and read by callers.
 */
namespace Venditabanco.Model
{
    public class Gruppi
    {
        public string Chiave { get; set; }
        public string Descrizione { get; set; }
    }
}
