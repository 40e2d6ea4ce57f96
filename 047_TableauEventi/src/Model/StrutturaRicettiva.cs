/*
 * Id and description pair of a structure, as GetListaStrutture builds it.
 */
namespace TableauEventi.Model
{
    public class StrutturaRicettiva
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
