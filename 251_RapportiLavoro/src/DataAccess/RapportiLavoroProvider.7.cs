/*
 * Reports whether a dependent family member of an employee is flagged as student or apprentice for
 * a given year. It looks up the dependent record linked to that year's annual data, using a
 * database context opened and disposed within the call.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Linq;
using System.Security.Principal;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        /* indica se il familiare a carico del dipendente risulta studente/apprendista nell'anno indicato */
        internal bool apprendista(int iddipendete, int idfamiliare, int AnnoCorrente)
        {
            anagraficacarichi datianagrafici = null;

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                var carichi = db.anagraficacarichi;
                var datiannuali = db.anagraficadatiannuali;

                // Rows are joined on IdDatAnnuali = Id and filtered by employee, family member and
                // year. If several rows match, FirstOrDefault keeps one, and it gives null when
                // none match.
                datianagrafici = carichi
                    .Join(datiannuali,
                    carichi => carichi.IdDatAnnuali,
                    datiannuali => datiannuali.Id,
                    (carichi, datiannuali) => new { carichi, datiannuali })
                    .Where(h => h.datiannuali.IdAnagrafica == iddipendete && h.carichi.IdFamiliare == idfamiliare && h.datiannuali.AnnoDecorrenza == AnnoCorrente)
                    .Select(h => h.carichi)
                    .FirstOrDefault();

                if (datianagrafici == null)
                {
                    // A missing record counts as not a student or apprentice.
                    return false;
                }
                else 
                {
                    // A null flag also yields false.
                    return datianagrafici.swStudenteApprendista.GetValueOrDefault();
                }

            }
        }   
    }
}
