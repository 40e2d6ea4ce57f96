/*
 * Reuses the GestioneAnagrafica company model unchanged in this namespace.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace ChiusureAnnuali.Model
{
    public class Aziende : GestioneAnagrafica.Model.Aziende
    {
    }
}
