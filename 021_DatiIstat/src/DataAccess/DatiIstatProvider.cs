/*
 * Loads a company's pay slips for a range of months, with the job title, work relationship and
 * personal record of each slip's variant, and turns them into one summary row per job title.
 * GetDatiIstat does the query and hands the in-memory list to Riepiloga, which first reduces the
 * slips to one entry per work relationship and then groups those entries by job title. Riepiloga
 * is static and reads only its input, so it can be run on any sequence of slips.
 */
namespace DatiIstat.DataAccess
{
    using DatiIstat.Model;
    using Libreria.DataContext;
    using Libreria.Model;
    using Microsoft.EntityFrameworkCore;
    using System.Collections.ObjectModel;

    public partial class DatiIstatProvider
    {
        public DatiIstatProvider()
        {

        }

        /// <summary>
        /// The company's pay slips whose month (yyyymm) lies between the two periods, summed by
        /// job title.
        /// </summary>
        public ObservableCollection<Model.DatiIstat> GetDatiIstat(int idazienda, int periodoinizio, int periodofine)
        {
            // The context is disposed when this block ends, so ToList runs the query first and
            // Riepiloga works only on objects already in memory.
            using (var db = new LibreriaDBContext())
            {
                // Riepiloga reads the title, the sex and the part-time hours through these
                // navigations, so they are loaded here. Both period bounds are inclusive: from
                // 202401 to 202403, a slip for 202403 is included.
                var lista = db.cedolini
                    .Include(c => c.cedolinitipi)
                    .Include(c => c.rapportilavorovarianti).ThenInclude(v => v.qualifiche)
                    .Include(c => c.rapportilavorovarianti).ThenInclude(v => v.rapportilavoro).ThenInclude(r => r.anagrafica)
                    .Where(c => c.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                        && c.cedolinitipi.MeseCompetenza >= periodoinizio && c.cedolinitipi.MeseCompetenza <= periodofine)
                    .AsNoTracking().ToList();
                return Riepiloga(lista);
            }
        }

        /// <summary>
        /// Each employee (work relationship) is counted once, with the job title, sex and
        /// full-time flag of the latest pay slip; hours of all the slips go to that employee's
        /// row. Full time is a variant with no part-time hours.
        /// </summary>
        public static ObservableCollection<Model.DatiIstat> Riepiloga(IEnumerable<cedolini> cedolini)
        {
            var perdipendente = cedolini.GroupBy(c => c.rapportilavorovarianti.IdRapportoLavoro).Select(g =>
            {
                // OrderBy is stable, so when two slips share the latest month, the one that comes
                // last in the input decides the employee's title, sex and full-time flag.
                var ultimo = g.OrderBy(c => c.cedolinitipi.MeseCompetenza).Last().rapportilavorovarianti;
                var dip = new AppoggioDipendenti
                {
                    Id = g.Key,
                    Qualifica = ultimo.qualifiche?.Descrizione ?? "",
                    Sesso = ultimo.rapportilavoro?.anagrafica?.Sesso,
                    FullTime = ultimo.OrePartTime.GetValueOrDefault() == 0
                };
                // The slips are kept next to the employee so that the hour totals can later go to
                // the full-time or part-time side as a whole.
                return new { dip, cedolini = g.ToList() };
            }).ToList();

            // Rows are sorted by title. Employees with no title fall into the "" group, which
            // sorts first.
            var righe = perdipendente.GroupBy(x => x.dip.Qualifica).OrderBy(g => g.Key).Select(g =>
            {
                // Example: a full-time employee with two slips of 160 worked hours each adds 320
                // to OreLavorateFt. Sex values other than "M" or "F" are counted in neither Maschi
                // nor Femmine, so those two counts can add up to less than FullTime plus PartTime.
                var ft = g.Where(x => x.dip.FullTime).SelectMany(x => x.cedolini).ToList();
                var pt = g.Where(x => !x.dip.FullTime).SelectMany(x => x.cedolini).ToList();
                return new Model.DatiIstat
                {
                    Qualifica = g.Key,
                    Maschi = g.Count(x => x.dip.Sesso == "M"),
                    Femmine = g.Count(x => x.dip.Sesso == "F"),
                    FullTime = g.Count(x => x.dip.FullTime),
                    PartTime = g.Count(x => !x.dip.FullTime),
                    OreLavorateFt = ft.Sum(c => c.OreLavorate ?? 0),
                    OreLavoratePt = pt.Sum(c => c.OreLavorate ?? 0),
                    OreCigFt = ft.Sum(c => c.OreCig ?? 0),
                    OreCigPt = pt.Sum(c => c.OreCig ?? 0),
                    OreRetribuiteFt = ft.Sum(c => c.OreRetribuite ?? 0),
                    OreRetribuitePt = pt.Sum(c => c.OreRetribuite ?? 0)
                };
            });
            return new ObservableCollection<Model.DatiIstat>(righe);
        }

        /// <summary>
        /// Per-employee values taken from the latest slip, used only inside Riepiloga.
        /// </summary>
        private class AppoggioDipendenti
        {
            public int Id { get; set; }
            public string Qualifica { get; set; }
            public string Sesso { get; set; }
            public bool FullTime { get; set; }
        }
    }
}
