/*
 * Sums and subtracts collections of nullable numbers, treating null entries as zero.
 */
using System.Collections.ObjectModel;
using System.Linq;

namespace Libreria
{
    public static class SommaValori
    {
        public static int? Somma(ObservableCollection<int?> valori)
        {
            // Returns null when no element has a value, including for an empty collection.
            // Otherwise Sum skips nulls, so {null, 2, 3} gives 5.
            if (valori.Count(x => x.HasValue) == 0) return null;

            var ret = valori.Sum();

            return ret;
        }

        public static decimal? Somma(ObservableCollection<decimal?> valori)
        {
            if (valori.Count(x => x.HasValue) == 0) return null;

            var ret = valori.Sum();

            return ret;
        }

        public static int Sottrai(ObservableCollection<int?> valori)
        {
            // Subtracts every later value from the first, with nulls counting as zero: {10, 3,
            // null, 2} gives 5. An empty collection throws from First.
            var sommatutti = valori.Skip(1).Sum().Value;

            if (!valori.First().HasValue) return 0 - sommatutti;

            return valori.First().Value - sommatutti;
        }

        public static decimal Sottrai(ObservableCollection<decimal?> valori)
        {
            var sommatutti = valori.Skip(1).Sum().Value;

            if (!valori.First().HasValue) return decimal.Zero - sommatutti;

            return valori.First().Value - sommatutti;
        }
    }
}
