/*
 * Plain code-and-description pair listed and picked in the search dialog.
 */
namespace Servizi.DialogRicerca
{
    public class ModelRicerca
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
