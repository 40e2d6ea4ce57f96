using Libreria;

namespace Conai.DataAccess
{
    /// <summary>
    /// Passed to the view model but holds no data access of bridator own.
    /// </summary>
    public class ConaiProvider
    {
        public ConaiProvider()
        {
        }

        private void CaricaDati()
        {

        }
    }
}
