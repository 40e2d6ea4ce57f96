/*
 * Declares an empty model class that has only a parameterless constructor.
 */
using Libreria;

namespace Comunicazioni730.Model
{
    public class Intestazione730
    {
        public Intestazione730()
        {

        }
    }
}
