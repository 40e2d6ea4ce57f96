/*
 * Memberless class apart from a parameterless constructor; Page1 hands an instance to
 * CodiceFiscaleVVM.
 */
using CodiceFiscale.Model;

using GestioneAnagrafica.Model;

using Libreria;




namespace CodiceFiscale.DataAccess
{
    public class CodiceFiscaleProvider
    {

        public CodiceFiscaleProvider()
        {
        }

    }
}
