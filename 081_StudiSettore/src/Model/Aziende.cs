/*
 * Gives this module its own company type, inheriting everything unchanged from the anagrafica
 * model.
 */
namespace StudiSettore.Model
{
	public class Aziende: GestioneAnagrafica.Model.Aziende
	{

	}
}
