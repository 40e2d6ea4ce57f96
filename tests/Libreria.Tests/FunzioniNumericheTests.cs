/*
 * Checks the FunzioniNumeriche helpers, which treat a missing value as zero or leave it missing:
 * rounding, adding, subtracting, testing for null or zero, converting, comparing and checking for
 * digits. It also covers writing an amount in Italian words with the cents after a slash, as on
 * cheques.
 */
namespace Libreria.Tests
{
    public class FunzioniNumericheTests
    {
        /// <summary>
        /// Midpoints go away from zero: 2.345 gives 2.35 and 1234.5 gives 1235. Math.Round's
        /// default would give 2.34 and 1234.
        /// </summary>
        [Theory]
        [InlineData(2.345, 2, 2.35)]
        [InlineData(-2.345, 2, -2.35)]
        [InlineData(2.344, 2, 2.34)]
        [InlineData(1234.5, 0, 1235)]
        public void Arrotonda_LaMetaVaLontanoDaZero(decimal valore, int decimali, decimal atteso)
        {
            Assert.Equal(atteso, FunzioniNumeriche.Arrotonda(valore, decimali));
            // The same rounding is available as an extension on decimal?.
            Assert.Equal(atteso, ((decimal?)valore).Arrotonda(decimali));
        }

        [Fact]
        public void Arrotonda_ValoreMancanteValeZero()
        {
            Assert.Equal(0m, FunzioniNumeriche.Arrotonda((decimal?)null, 2));
        }

        [Fact]
        public void AggiungiValore_AddendoMancanteLasciaLOrigine()
        {
            // Only when both values are missing does the result stay null. Otherwise a missing
            // side adds nothing.
            Assert.Null(FunzioniNumeriche.AggiungiValore((decimal?)null, null));
            Assert.Equal(7m, FunzioniNumeriche.AggiungiValore(7m, null));
            Assert.Equal(5m, FunzioniNumeriche.AggiungiValore(null, 5m));
            Assert.Equal(12m, ((decimal?)7m).AggiungiValore(5m));
            Assert.Equal(3, FunzioniNumeriche.AggiungiValore((int?)null, 3));
        }

        [Fact]
        public void SottraiValore_OrigineMancanteValeZero()
        {
            // A missing origin counts as zero, so 0-5=-5. Both missing stay null.
            Assert.Equal(-5m, FunzioniNumeriche.SottraiValore(null, 5m));
            Assert.Null(FunzioniNumeriche.SottraiValore((decimal?)null, null));
            Assert.Equal(980m, FunzioniNumeriche.SottraiValore(1000m, 20m).Value);
            Assert.Equal(2, ((int?)5).SottraiValore(3));
        }

        /// <summary>
        /// Counted as zero: null, numeric zeros, DateTime.MinValue, TimeSpan.Zero, an empty string,
        /// the string "0,00", false and an enum member of value 0. Non-zero numbers, a non-numeric
        /// string and later dates are not.
        /// </summary>
        public static TheoryData<object, bool> Valori => new TheoryData<object, bool>
        {
            { null, true },
            { 0m, true },
            { 0, true },
            { (short)3, false },
            { 0.01m, false },
            { DateTime.MinValue, true },
            { new DateTime(2024, 1, 1), false },
            { TimeSpan.Zero, true },
            { "", true },
            { "0,00", true },
            { "12", false },
            { "abc", false },
            { false, true },
            { DayOfWeek.Sunday, true },
            { DayOfWeek.Monday, false },
        };

        [Theory]
        [MemberData(nameof(Valori))]
        public void IsNullOrZero_ValoreMancanteOZero(object valore, bool atteso)
        {
            Assert.Equal(atteso, FunzioniNumeriche.IsNullOrZero(valore));
        }

        [Fact]
        public void IsNullOrZero_TipiNullabili()
        {
            Assert.True(FunzioniNumeriche.IsNullOrZero<int?>(null));
            Assert.True(FunzioniNumeriche.IsNullOrZero<DateTime?>(null));
            Assert.False(FunzioniNumeriche.IsNullOrZero<decimal?>(1.5m));
        }

        [Fact]
        public void ToDecimalEToInt_MancanteONonNumericoValeZero()
        {
            Assert.Equal(0m, FunzioniNumeriche.ToDecimal(null));
            Assert.Equal(0m, FunzioniNumeriche.ToDecimal("abc"));
            Assert.Equal(12.5m, FunzioniNumeriche.ToDecimal(12.5m));
            Assert.Equal(7m, FunzioniNumeriche.ToDecimal((int?)7));
            Assert.Equal(0, FunzioniNumeriche.ToInt(null));
            // ToInt truncates 3.9 to 3.
            Assert.Equal(3, FunzioniNumeriche.ToInt(3.9m));
            Assert.Equal(4, FunzioniNumeriche.ToInt((byte?)4));
        }

        [Fact]
        public void Confronta_MancanteValeZero()
        {
            // A missing value compares as zero, so -3 against it gives -1.
            Assert.Equal(-1, FunzioniNumeriche.Confronta(-3m, null));
            Assert.Equal(0, FunzioniNumeriche.Confronta(null, 0m));
            Assert.Equal(1, FunzioniNumeriche.Confronta(10m, 2m));
        }

        [Fact]
        public void IsNumeric()
        {
            Assert.True(FunzioniNumeriche.IsNumeric("123"));
            Assert.False(FunzioniNumeriche.IsNumeric("12a"));
            // An empty string is not numeric.
            Assert.False(FunzioniNumeriche.IsNumeric(""));
        }

        [Theory]
        [InlineData(1234.56, "milleduecentotrentaquattro/56")]
        [InlineData(21, "ventuno/00")]
        [InlineData(38, "trentotto/00")]
        [InlineData(180, "centottanta/00")]
        [InlineData(108, "centotto/00")]
        [InlineData(2001, "duemilauno/00")]
        [InlineData(1000000, "unmilione/00")]
        [InlineData(3500000.1, "tremilionicinquecentomila/10")]
        [InlineData(0.5, "zero/50")]
        public void CifreInLettere_ComeSugliAssegni(decimal importo, string atteso)
        {
            Assert.Equal(atteso, FunzioniNumeriche.CifreInLettere(importo));
        }
    }
}
