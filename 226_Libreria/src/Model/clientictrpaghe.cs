/*
 * Links one clientiinterno row to one contract by IdContratto.
 */
namespace Libreria.Model
{
    public partial class clientictrpaghe
    {
        public int Id { get; set; }
        public int IdClientiInterno { get; set; }
        public int IdContratto { get; set; }
        public virtual clientiinterno clientiinterno { get; set; }
    }
}
