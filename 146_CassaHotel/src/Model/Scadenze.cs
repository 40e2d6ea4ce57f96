/*
 * Reuses Libreria.PartiteAperte.Scadenze under the CassaHotel.Model namespace, adding no members.
 */
using Libreria;
using Libreria.PartiteAperte;

namespace CassaHotel.Model
{
    public class Scadenze : Libreria.PartiteAperte.Scadenze
    {
    }
}
