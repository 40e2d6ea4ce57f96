/*
 * Exposes the GestioneAnagrafica company model under this module's own namespace, adding no
 * members.
 */
namespace StatisticaVociCedolino.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
    }
}
