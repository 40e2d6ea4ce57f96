/*
 * Stores an IdUnico string for a given IdStudio, with no references to other types.
 */
namespace Libreria.Model
{
    public class ricezione730
    {
        public int Id { get; set; }
        public int IdStudio { get; set; }
        public string IdUnico { get; set; }
    }
}
