/*
 * Defines a provider class that holds no state and has only an empty constructor.
 */
namespace DatiVariPaghe.DataAccess
{
    public class DatiVariPagheProvider
    {
        public DatiVariPagheProvider()
        { }
    }
}
