/*
 * Holds the Id, Descrizione and TipoLinea that GetlnVenditeAcquisti copies from each row.
 */
namespace DocumentiMagazzino.Model
    {
    public class Lineavenditeacquisti
        {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string TipoLinea { get; set; }
        }
    }
