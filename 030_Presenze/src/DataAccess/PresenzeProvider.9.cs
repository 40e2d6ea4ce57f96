using Libreria;
using Libreria.DataContext;
using Libreria.DataLibrary.GestioneClassi;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json.Linq;
using Presenze.GestioneProgressivi;
using Presenze.LibreriaPresenze;
using Presenze.Model;
using System;
using System.Linq;
using System.Windows;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        #region Providers comuni

        internal void OreTeoriche(int azienda, int identificativo, DateTime giorno, out int oreteo, out int minutiteo)
        {
            oreteo = 0;
            minutiteo = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Takes the earliest variant whose Decorrenza is on or before the given day,
                // ordered ascending; if no variant has started yet, both outputs stay at zero.
                var result = (from Trlv in context.rapportilavorovarianti where Trlv.rapportilavoro.aziende.Codice == azienda
                        && Trlv.rapportilavoro.IdentificativoPresenze == identificativo
                        && Trlv.Decorrenza <= giorno
                              orderby Trlv.Decorrenza
                              select new { variante = Trlv, contratto = Trlv.contratti }).FirstOrDefault();
                if (result is not null)
                {
                    DipendentiOreGiorno dipendentioregg = new DipendentiOreGiorno();
                    // Copies the variant's fields first, then sets the weekly hours from the
                    // linked contract, so the daily figure combines both.
                    GestioneDB.CopiaProprieta(result.variante, dipendentioregg);
                    dipendentioregg.OreSettimanaliContratto = result.contratto.OreSettimanali;
                    decimal oreramp = LibreriaPaghe.Varie.OreGiornaliere(dipendentioregg, giorno);
                    oreteo = (int)oreramp;
                    // Minutes come from the fractional part, truncated: 7.75 hours gives oreteo 7
                    // and minutiteo 45, while 7.999 gives 59, not 60.
                    minutiteo = ((int)((oreramp - oreteo) * 60));
                }
            }
        }
        #endregion
    }
}
