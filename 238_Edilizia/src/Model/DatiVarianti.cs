/*
 * Declares an empty class that has only a parameterless constructor and no state.
 */
namespace Edilizia.Model
{
    public class DatiVarianti
    {
        public DatiVarianti()
        {
        }
    }
}
