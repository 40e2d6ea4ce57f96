/*
 * Plain record with auto-properties and no change notification. Its short? IdProduttore matches
 * Produttori.Id.
 */
using Libreria;

namespace Agenti.Model
{
    public class Articoli
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string? Descrizione { get; set; }
        public int? IdCategoriaProvvigionale { get; set; }
        public string? TipoArticolo { get; set; }
    }
}
