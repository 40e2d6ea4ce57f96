/*
 * Feeds DatiIstatProvider.Riepiloga a handful of pay slips built in memory and checks the rows it
 * returns. There is one row per job title, sorted by title. Within each row, employees are counted
 * by sex and by full or part time, and their hours are split the same way.
 */
using DatiIstat.DataAccess;
using Libreria.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The statistics print (021): pay slips summed by job title, each employee counted once.
    /// </summary>
    public class DatiIstatTests
    {
        /// <summary>
        /// Builds a slip whose variant ties it to its employment relationship, its job title and
        /// the person's sex. MeseCompetenza orders the slips of one relationship.
        /// </summary>
        private static cedolini Cedolino(int rapporto, int mese, string qualifica, string sesso, decimal? orepartime, decimal lavorate, decimal cig, decimal retribuite)
        {
            var variante = new rapportilavorovarianti
            {
                IdRapportoLavoro = rapporto,
                OrePartTime = orepartime,
                qualifiche = new qualifiche { Descrizione = qualifica },
                rapportilavoro = new rapportilavoro { Id = rapporto, anagrafica = new anagrafica { Sesso = sesso } }
            };
            return new cedolini
            {
                cedolinitipi = new cedolinitipi { MeseCompetenza = mese },
                rapportilavorovarianti = variante,
                OreLavorate = lavorate,
                OreCig = cig,
                OreRetribuite = retribuite
            };
        }

        [Fact]
        public void Riepiloga_CountsEachEmployeeOnceByTheLatestSlip()
        {
            // Employee 1's hours all go to part time, because the later slip carries 20 part-time
            // hours: 160 + 80 = 240 worked, 8 + 0 = 8 lost and 168 + 80 = 248 paid.
            var righe = DatiIstatProvider.Riepiloga(new[]
            {
                // Employee 1 turns part-time in February: counted once, part-time, both months' hours.
                Cedolino(1, 202401, "OPERAIO", "M", null, 160, 8, 168),
                Cedolino(1, 202402, "OPERAIO", "M", 20, 80, 0, 80),
                Cedolino(2, 202401, "OPERAIO", "F", 0, 150, 0, 150),
                Cedolino(3, 202401, "IMPIEGATO", "F", null, 170, 0, 170),
            });

            // Rows come out sorted by job title.
            Assert.Equal(new[] { "IMPIEGATO", "OPERAIO" }, righe.Select(r => r.Qualifica));
            var operai = righe[1];
            // Employee 2 has a part-time value of 0, which counts as full time; so does the null
            // value of the office worker below.
            Assert.Equal((1, 1, 1, 1), (operai.Maschi, operai.Femmine, operai.FullTime, operai.PartTime));
            Assert.Equal((150m, 240m), (operai.OreLavorateFt, operai.OreLavoratePt));
            Assert.Equal((0m, 8m), (operai.OreCigFt, operai.OreCigPt));
            Assert.Equal((150m, 248m), (operai.OreRetribuiteFt, operai.OreRetribuitePt));
            Assert.Equal((0, 1, 1, 0), (righe[0].Maschi, righe[0].Femmine, righe[0].FullTime, righe[0].PartTime));
        }
    }
}
