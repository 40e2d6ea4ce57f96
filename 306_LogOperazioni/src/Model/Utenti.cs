/*
 * Plain code and description pair, as loaded into ListaUtenti.
 */
namespace LogOperazioni.Model
{
    public class Utenti
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
