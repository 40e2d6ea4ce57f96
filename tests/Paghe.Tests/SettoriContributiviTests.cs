/*
 * Tests VariaContributo, which receives a qualification's dated rate rows, the index of one rate,
 * a date, an old value and a new value, and returns a new row, a changed row or null. Also tests
 * CtrTotale on a qualification's rates.
 */
using Libreria.Model;
using SettoriContributivi.DataAccess;
using SettoriContributivi.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The contribution sectors (288): the rate change of the sector's qualifications from a date
    /// (Variazione) and the total of a qualification's rates.
    /// </summary>
    public class SettoriContributiviTests
    {
        /// <summary>
        /// All the variations take effect from 1 July 2024.
        /// </summary>
        private static readonly DateTime Dal = new DateTime(2024, 7, 1);

        /// <summary>
        /// Every row belongs to qualification 3 and carries IVS at 9.19, so a copied row can be
        /// told apart by these values.
        /// </summary>
        private static qualifichecontributi Riga(int id, DateTime decorrenza, decimal? cuaf) =>
            new qualifichecontributi { Id = id, IdQualifica = 3, Decorrenza = decorrenza, CtrIvs = 9.19m, CtrCuaf = cuaf };

        [Fact]
        public void VariaContributo_CopiesTheRateInForceToTheDateWithTheNewValue()
        {
            var righe = new[] { Riga(1, new DateTime(2023, 1, 1), 0.68m), Riga(2, new DateTime(2024, 1, 1), 0.50m), Riga(3, new DateTime(2025, 1, 1), 0.50m) };

            // 4 is CUAF in the view model's list; the row of 2024 is the one in force in July 2024.
            var nuova = SettoriContributiviProvider.VariaContributo(righe, 4, Dal, 0.50m, 0.40m);

            // Id 0 marks a new, unsaved row, copied from the 2024 row with only CUAF changed.
            Assert.Equal(0, nuova.Id);
            Assert.Equal(3, nuova.IdQualifica);
            Assert.Equal(Dal, nuova.Decorrenza);
            Assert.Equal(0.40m, nuova.CtrCuaf);
            Assert.Equal(9.19m, nuova.CtrIvs);
            // The row in force keeps its old value.
            Assert.Equal(0.50m, righe[1].CtrCuaf);
        }

        [Fact]
        public void VariaContributo_ChangesInPlaceARowOfThatDay()
        {
            // One row already starts on the date of the variation.
            var righe = new[] { Riga(1, new DateTime(2023, 1, 1), 0.68m), Riga(2, Dal, null) };

            // 1 is IVS.
            var riga = SettoriContributiviProvider.VariaContributo(righe, 1, Dal, 9.19m, 9.49m);

            // That same instance is changed in place, and no copy is made.
            Assert.Same(righe[1], riga);
            Assert.Equal(9.49m, riga.CtrIvs);
        }

        [Fact]
        public void VariaContributo_LeavesOtherValuesAndLaterRatesAlone()
        {
            // The row in force has CUAF 0.68, not the old value 0.50, so nothing changes.
            Assert.Null(SettoriContributiviProvider.VariaContributo(new[] { Riga(1, new DateTime(2024, 1, 1), 0.68m) }, 4, Dal, 0.50m, 0.40m));
            // The only row starts in 2025, so none is in force on the date.
            Assert.Null(SettoriContributiviProvider.VariaContributo(new[] { Riga(1, new DateTime(2025, 1, 1), 0.50m) }, 4, Dal, 0.50m, 0.40m));
        }

        [Fact]
        public void CtrTotale_SumsTheRatesGivenButNotTheWorkersAndShowsZeroAsEmpty()
        {
            var q = new QualificheContributi { CtrIvs = 9.50m, CtrCig = 1.20m, CtrLavoratore = 9.19m };
            // 9.50 + 1.20 = 10.70, and the worker's 9.19 is not added.
            Assert.Equal(10.70m, q.CtrTotale);

            q = new QualificheContributi { CtrIvs = 1m, CtrDs = -1m };
            // 1 + (-1) = 0, which shows as null.
            Assert.Null(q.CtrTotale);
        }
    }
}
