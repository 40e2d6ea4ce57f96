/*
 * Tests two private routines of the statistics view model, reached through a small reflection
 * helper on an instance whose only set value is the print divisor. The hour sum is folded over a
 * list the way a running total would be, and the totals routine is called twice on the same output
 * collection.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GPStatisticaPresenze.Model;
using GPStatisticaPresenze.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// Attendance statistics (054): the hours' sum in sexagesimal and decimal notation and the
    /// totals packed three codes a row. The view model reads the database in its constructor, so
    /// it is made without it.
    /// </summary>
    public class GPStatisticaPresenzeTests
    {
        private static GPStatisticaPresenzeVVM Modello(decimal decimali)
        {
            var model = (GPStatisticaPresenzeVVM)RuntimeHelpers.GetUninitializedObject(typeof(GPStatisticaPresenzeVVM));
            // 100 makes sums in hours and minutes, 60 in decimal hours.
            model.DecimaliStampa = decimali;
            return model;
        }

        /// <summary>
        /// Calls a private instance method by name on the object's own type and returns its result
        /// boxed.
        /// </summary>
        private static object Invoca(object oggetto, string metodo, params object[] argomenti) =>
            oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(oggetto, argomenti);

        [Fact]
        public void Somma_ore_sessagesimale_riporta_l_ora_decimale_no()
        {
            var sessagesimale = Modello(100);
            decimal? totale = null;
            // 1:45 + 0:30 = 2:15, the null is skipped, then 2:15 + 2:45 = 5:00, so the minutes
            // carry into the hour.
            foreach (var ore in new TimeSpan?[] { new TimeSpan(1, 45, 0), new TimeSpan(0, 30, 0), null, new TimeSpan(2, 45, 0) })
                totale = (decimal?)Invoca(sessagesimale, "SommaOre", totale, ore);
            Assert.Equal(5.00m, totale);

            var decimale = Modello(60);
            // 1.75 + 0.5 = 2.25 in decimal hours.
            Assert.Equal(2.25m, (decimal?)Invoca(decimale, "SommaOre", 1.75m, new TimeSpan(0, 30, 0)));
            // Adding zero hours to no total still returns null, not zero.
            Assert.Null(Invoca(decimale, "SommaOre", null, TimeSpan.Zero));
        }

        [Fact]
        public void Totali_tre_codici_a_riga_in_ordine_di_codice()
        {
            var origine = new List<StampaStatisticaPresenzeDettaglio>();
            foreach (var c in new[] { "D", "B", "A", "C" })
                origine.Add(new StampaStatisticaPresenzeDettaglio { Tipo = "G", IdPresenzeCodici1 = c[0], CodicePresenza1 = c, Ore1 = 1 });
            var totali = new ObservableCollection<StampaStatisticaPresenzeDettaglio>();

            Invoca(Modello(100), "RicalcolaTotali", origine, totali);
            // The second call, with a type "M" row, runs on the same totals collection, and the
            // assertions show the first call's rows are still there.
            Invoca(Modello(100), "RicalcolaTotali", new List<StampaStatisticaPresenzeDettaglio> { new() { Tipo = "M", CodicePresenza1 = "N", Ore1 = 2 } }, totali);

            Assert.Equal(3, totali.Count);
            // Sorted by code, the first three fill one row and D starts a second.
            Assert.Equal(new[] { "A", "B", "C" }, new[] { totali[0].CodicePresenza1, totali[0].CodicePresenza2, totali[0].CodicePresenza3 });
            Assert.Equal("D", totali[1].CodicePresenza1);
            Assert.Null(totali[1].CodicePresenza2);
            Assert.Equal("M", totali[2].Tipo);
            Assert.Equal("N", totali[2].CodicePresenza1);
        }
    }
}
