/*
 * Subclasses GestioneAnagrafica.Model.Aziende without adding members, giving this module its own
 * company type.
 */
using GestioneAnagrafica.Model;

namespace GPEsportazionePresenze.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
     {
        public Aziende()
        {}

    }
}
