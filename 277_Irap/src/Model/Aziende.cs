/*
 * Adds nothing to GestioneAnagrafica.Model.Aziende and only subclasses it under Irap.Model.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;

namespace Irap.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
        
    }
}
