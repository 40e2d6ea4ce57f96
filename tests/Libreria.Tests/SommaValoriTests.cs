/*
 * Checks the nullable sums of SommaValori. Missing values are skipped, a collection with no values
 * sums to null, and Sottrai subtracts all the others from the first element.
 */
using System.Collections.ObjectModel;

namespace Libreria.Tests
{
    public class SommaValoriTests
    {
        [Fact]
        public void Somma_IgnoraIValoriMancanti()
        {
            Assert.Equal(15, SommaValori.Somma(new ObservableCollection<int?>() { 10, null, 5 }));
            Assert.Equal(2.75M, SommaValori.Somma(new ObservableCollection<decimal?>() { 1.5M, null, 1.25M }));
        }

        [Fact]
        public void Somma_SenzaValoriDaNull()
        {
            Assert.Null(SommaValori.Somma(new ObservableCollection<int?>() { null, null }));
            Assert.Null(SommaValori.Somma(new ObservableCollection<decimal?>()));
        }

        [Fact]
        public void Sottrai_ToglieDalPrimoLaSommaDegliAltri()
        {
            // 10 - 3 - 2 = 5, with the null skipped.
            Assert.Equal(5, SommaValori.Sottrai(new ObservableCollection<int?>() { 10, 3, null, 2 }));
            // A null first element counts as zero: 0 - 3 - 2.5 = -5.5.
            Assert.Equal(-5.5M, SommaValori.Sottrai(new ObservableCollection<decimal?>() { null, 3M, 2.5M }));
        }

        [Fact]
        public void Sottrai_ListaVuotaNonHaPrimoValore()
        {
            // With no first element the call throws InvalidOperationException rather than
            // returning null.
            Assert.Throws<InvalidOperationException>(() => SommaValori.Sottrai(new ObservableCollection<int?>()));
        }
    }
}
