/*
 * Balance-sheet taxonomy line described by several level fields, a full code and a description,
 * with an optional IdParent pointing to another line so the rows form a tree.
 */
namespace Libreria.Model
{
    public class tassonomiabilanci
    {
        public int Id { get; set; }
        public string Tassonomia { get; set; }
        public string Tipo { get; set; }
        public string LivelloA { get; set; }
        public string LivelloI { get; set; }
        /// <summary>
        /// LivelloNum is byte?, so it holds 0 to 255 or null.
        /// </summary>
        public byte? LivelloNum { get; set; }
        public string LivelloLet { get; set; }
        public string LivelloRigo { get; set; }
        public string Descrizione { get; set; }
        public string CodiceCompleto { get; set; }
        public int? IdParent { get; set; }


    }
}
