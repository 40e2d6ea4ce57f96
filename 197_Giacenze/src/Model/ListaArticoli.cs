/*
 * Item list row with code, description, producer and goods group; these are auto-properties, so
 * assignments raise no change notification despite the base class.
 */
namespace Giacenze.Model
{
    public class ListaArticoli : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string Produttore { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int? tcIdColore { get; set; }
    }
}
