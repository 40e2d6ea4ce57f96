/*
 * Marks one voce, by IdVoce, as excluded for one cedolini row.
 */
namespace Libreria.Model
{
    public partial class cedolinivociescluse
    {
        public int Id { get; set; }
        public int IdCedolini { get; set; }
        public int IdVoce { get; set; }
        public virtual cedolini cedolini { get; set; }
    }
}
