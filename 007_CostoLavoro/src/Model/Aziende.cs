/*
 * Exposes the GestioneAnagrafica Aziende model in this namespace, adding only a parameterless
 * constructor.
 */
namespace CostoLavoro.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {


        public Aziende( ) { }
 
    }
}
