/*
 * Tests TabelleAnfProvider.RicalcolaValore, which reads one column of a table level for a
 * household of parents and children, together with the header lookup and the level validation
 * around it. Testata and Livello build one fixed five-column table, and each test overrides a
 * single value of it, so every expected number can be traced from those defaults.
 */
using LibreriaPaghe.TabelleAnf.DataAccess;
using LibreriaPaghe.TabelleAnf.Model;

namespace LibreriaPaghe.Tests
{
    /// <summary>
    /// The family allowance from the tables: the value of a household column as the TabelleAnf
    /// screen recomputes it (column "Altro" and the adapted columns).
    /// </summary>
    public class TabelleAnfTests
    {
        /// <summary>
        /// Defaults: 5 stored columns, growth of 10% plus 5 for each extra column, and the two
        /// amounts 30 and 50 that the child deductions use; passing 0 switches the percentage off.
        /// </summary>
        private static Anftestata Testata(int? incrementopercentuale = 10) => new Anftestata
        {
            Tabella = "11",
            NumeroColonne = 5,
            IncrementoPercentuale = incrementopercentuale,
            IncrementoImporto = 5,
            Valoreadetrarre1 = 30,
            Valoreadetrarre2 = 50
        };

        /// <summary>
        /// Column values run from 300 to 1000, and columns 3 and 5 can be overridden, so a test can
        /// empty a cell (null) or make the last column small enough to go below zero.
        /// </summary>
        private static Anflivelli Livello(decimal? valore3 = 500, decimal? valore5 = 1000) => new Anflivelli
        {
            Tabella = "11",
            Livello = 1,
            Reddito = 15000,
            Valore1 = 300,
            Valore2 = 400,
            Valore3 = valore3,
            Valore4 = 700,
            Valore5 = valore5
        };

        [Fact]
        public void ColonnaDelNucleo_ValoreDellaTabella()
        {
            // 2 parents and 1 child read column 3 as stored.
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(), Livello(), 3, 2, 1);
            Assert.Equal(500m, valore);
        }

        [Fact]
        public void OltreLeColonne_UltimaColonnaConIncrementi()
        {
            // 5 columns stored; column 7 grows the last one twice by 10% of 100 plus 5.
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(), Livello(valore5: 100), 7, 4, 3);
            Assert.Equal(130m, valore);
        }

        [Fact]
        public void OltreLeColonne_SenzaPercentuale_NessunIncremento()
        {
            // With the percentage at 0 the fixed 5 is not added either: the expected 100 is the
            // last column unchanged, not 110.
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(0), Livello(valore5: 100), 7, 4, 3);
            Assert.Equal(100m, valore);
        }

        /// <summary>
        /// The household is 2 + figli against column 5, so in the three cases 2, 1 and 3 columns
        /// lie beyond it.
        /// </summary>
        [Theory]
        // One child: 1000 - 2 x 50 + (50 - 30).
        [InlineData(2, 1, 920)]
        // Two children: one column past the household, no single-child give-back.
        [InlineData(2, 2, 950)]
        // No children: nothing is taken off.
        [InlineData(2, 0, 1000)]
        public void ColonnePiuAmpieDelNucleo_DetrazioniPerFigli(int genitori, int figli, decimal atteso)
        {
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(), Livello(), 5, genitori, figli);
            Assert.Equal(atteso, valore);
        }

        [Fact]
        public void ValoreNegativo_Zero()
        {
            // 60 - 2 x 50 + (50 - 30) = -20, and the expected 0 shows the result is floored at
            // zero.
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(), Livello(valore5: 60), 5, 2, 1);
            Assert.Equal(0m, valore);
        }

        [Fact]
        public void CellaVuota_Zero()
        {
            decimal? valore = new TabelleAnfProvider().RicalcolaValore(Testata(), Livello(valore3: null), 3, 2, 1);
            Assert.Equal(0m, valore);
        }

        [Fact]
        public void SenzaGenitori_NessunaTabella()
        {
            // A household without parents gets a null header rather than an exception, so callers
            // must check it before reading columns.
            Anftestata testata = new TabelleAnfProvider().GetTestataTabella(new DateTime(2024, 7, 1), 0, false, 2, 0, 0, false);
            Assert.Null(testata);
        }

        [Fact]
        public void LivelloSenzaReddito_NonValido()
        {
            Anflivelli livello = Livello();
            livello.Id = 1;
            livello.Decorrenza = new DateTime(2024, 7, 1);
            livello.Reddito = 0;
            // The string indexer returns the message for the named property, and a zero income
            // counts as missing.
            Assert.Equal("Campo obbligatorio", livello["Reddito"]);
            Assert.False(livello.IsValid);
        }
    }
}
