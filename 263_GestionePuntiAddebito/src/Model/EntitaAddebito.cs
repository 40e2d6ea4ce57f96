/*
 * Derives from Ospiti and adds no members of its own.
 */
using Controlli.Mine;
using Libreria;

namespace GestionePuntiAddebito.Model
{
    public class EntitaAddebito : Ospiti
    {

    }
}
