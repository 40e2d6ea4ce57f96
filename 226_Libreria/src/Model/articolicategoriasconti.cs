/*
 * EF entity for table articolicategoriasconti with scalar columns only. It has no navigation
 * properties, so related rows have to be loaded through their Id values.
 */
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articolicategoriasconti
    /// </summary>
    public class articolicategoriasconti
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        public int? IdCategoriaScontoProdotto { get; set; }
        public string Destinazione { get; set; }
    }
}
