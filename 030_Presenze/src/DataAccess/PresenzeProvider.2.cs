using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using Presenze.Model;

namespace Presenze.DataAccess
{
    public partial class PresenzeProvider
    {
        /// <summary>
        /// Attendance rows for the employee's employment relationship whose date lies within the
        /// month. Both bounds are inclusive, so if DataFineMese carries a time of day, rows later
        /// on that last day are left out.
        /// </summary>
        private ObservableCollection<Model.Presenze> CaricaPresenze(
            Dipendenti dipendente,
            DateTime DataInizioMese,
            DateTime DataFineMese)
        {
            ObservableCollection<Model.Presenze> presenze = new ObservableCollection<Model.Presenze>();
                        using (var ctx = new LibreriaDBContext())
                        {
                            var presenzeQuery = from p in ctx.presenze
                                                join r in ctx.rapportilavoro on p.IdRapportiLavoro equals r.Id
                                                where (p.IdRapportiLavoro == dipendente.IdRapporto)
                                                        && (p.Data >= DataInizioMese) && (p.Data <= DataFineMese)
                                                select p;
                // The query is handed on before the context is disposed, so the overload receiving
                // it must run it inside this using block; a deferred read afterwards would hit a
                // disposed context.
                presenze = CaricaPresenze(presenzeQuery, dipendente, DataInizioMese, DataFineMese);
            }

            return presenze;
        }

        private ObservableCollection<Model.Presenze> CaricaPresenze(
            Dipendenti dipendente,
            int idcedolino,
            DateTime DataInizioMese,
            DateTime DataFineMese)
        {
            ObservableCollection<Model.Presenze> presenze = new ObservableCollection<Model.Presenze>();
            using (var ctx = new LibreriaDBContext())
            {
                var presenzeQuery = from p in ctx.presenze
                    join r in ctx.rapportilavoro on p.IdRapportiLavoro equals r.Id
                    where (p.IdRapportiLavoro == dipendente.IdRapporto)
                          && (p.IdCedolini == idcedolino || p.IdCedolini == null) &&
                        (p.Data >= DataInizioMese) && (p.Data <= DataFineMese)
                    select p;
                presenze = CaricaPresenze(presenzeQuery, dipendente, DataInizioMese, DataFineMese);
            }

            return presenze;
        }
    }
}
