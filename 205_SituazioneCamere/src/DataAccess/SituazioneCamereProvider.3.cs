/*
 * Gives the partial provider class a public parameterless constructor that does no initialization.
 */
namespace SituazioneCamere.DataAccess
{
    public partial class SituazioneCamereProvider
    {
        #region COSTRUTTORE

        public SituazioneCamereProvider()
        {

        }
        #endregion
    }
}
