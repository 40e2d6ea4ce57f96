/*
 * Declares an internal class whose only member is an empty constructor.
 */
using Libreria.GestioneTabelle;

namespace LibreriaFormulario.VVModel
{
    class LibreriaFormularioVVM
    {
        public LibreriaFormularioVVM()
        {

        }
    }
}
