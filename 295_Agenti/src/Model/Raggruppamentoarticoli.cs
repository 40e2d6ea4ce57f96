/*
 * Plain record whose Id is nullable, matching the int? IdRaggruppamentoArticoli on Agenti.
 */
namespace Agenti.Model
{
    public class Raggruppamentoarticoli
    {
        public int? Id { get; set; }
        public string? Descrizione { get; set; }
    }
}
