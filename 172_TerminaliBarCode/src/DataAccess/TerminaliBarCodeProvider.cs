/*
 * Empty provider type; the view-model only stores an instance and calls nothing on it.
 */
using LibreriaModelStampe.Model;

namespace TerminaliBarCode.DataAccess
{
    public class TerminaliBarCodeProvider
    {
        public TerminaliBarCodeProvider()
        {
        }



    }

}
