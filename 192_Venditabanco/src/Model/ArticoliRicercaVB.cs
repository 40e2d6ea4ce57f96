/*
 * Search-result row with an id, a code and a description, built on ZENRELORModel.
 */
namespace Venditabanco.Model
{
    public class ArticoliRicercaVB : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
