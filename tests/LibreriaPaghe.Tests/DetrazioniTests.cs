/*
 * Checks the income-tax deductions that NucleoFamiliare.CalcoloDetrazioni computes for the worker,
 * the spouse and the children, and also CalcoloImposte.DetrazioneTfr. Each test builds a
 * NucleoFamiliare without running a constructor, sets its private fields by reflection and its
 * public settings directly, then calls CalcoloDetrazioni and reads the result properties. Expected
 * values come from the 2023 table in Tabella, with ratios truncated to four decimals and amounts
 * rounded to cents.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Libreria.Model;

namespace LibreriaPaghe.Tests
{
    /// <summary>
    /// The income tax deductions of NucleoFamiliare, on a deduction table given here: its
    /// constructors read the employee and the table from SQL Server, which these machines lack,
    /// so the object is set up as CaricaDati leaves it for an employee with no family records.
    /// </summary>
    public class DetrazioniTests
    {
        /// <summary>
        /// Fields not set here keep their default of zero or null.
        /// </summary>
        private static irpefdetrazioni Tabella() => new irpefdetrazioni
        {
            Anno = 2023,
            PersonaleLimite1 = 15000,
            PersonaleValore1 = 1880,
            PersonaleValoreMinimo = 690,
            PersonaleLimite2 = 28000,
            PersonaleValore2 = 1910,
            PersonaleCorrettivo = 1190,
            PersonaleDivisore2 = 13000,
            PersonaleLimite3 = 50000,
            PersonaleDivisore3 = 22000,
            PersonaleLimiteCorrettivo1 = 25000,
            PersonaleLimiteCorrettivo2 = 35000,
            PersonaleValoreCorrettivo2 = 65,
            ConiugeLimite1 = 15000,
            ConiugeValore1 = 800,
            ConiugeCorrettivo = 110,
            ConiugeLimite2 = 40000,
            ConiugeValore2 = 690,
            ConiugeLimite3 = 80000,
            ConiugeLimiteCorrettivi = 29000,
            FigliLimite1 = 95000,
            FigliLimiteAggiuntivo = 15000,
            FigliValoreNormale = 950,
            FigliValoreMinore3anni = 1220,
            PensioneLimite1 = 8500,
            PensioneValore1 = 1955,
            PensioneValoreMinimo = 713
        };

        private static NucleoFamiliare Nucleo(int anno, TipoCalcoloDetrazioni tipo, decimal reddito, int giorni, int mese = 12)
        {
            // GetUninitializedObject skips every constructor and field initialiser, so anything
            // CalcoloDetrazioni reads must be set below.
            NucleoFamiliare nucleo = (NucleoFamiliare)RuntimeHelpers.GetUninitializedObject(typeof(NucleoFamiliare));
            Imposta(nucleo, "anno", anno);
            Imposta(nucleo, "annofiscale", anno);
            Imposta(nucleo, "tabelladetrazioni", Tabella());
            // The list is typed with LibreriaPaghe.Familiare, found by name through reflection,
            // and left empty, so there are no family records.
            Imposta(nucleo, "familiari", Activator.CreateInstance(typeof(ObservableCollection<>).MakeGenericType(typeof(NucleoFamiliare).Assembly.GetType("LibreriaPaghe.Familiare"))));
            nucleo.swMeseLavorato = new bool[13];
            nucleo.MeseConguaglio = 12;
            nucleo.TipoAssunzione = "I";
            nucleo.TipoCalcoloDetrazioni = tipo;
            nucleo.Reddito = reddito;
            nucleo.NumeroGiorni = giorni;
            nucleo.Mese = mese;
            return nucleo;
        }

        /// <summary>
        /// GetField returns null for a missing name, so a renamed private field makes SetValue
        /// throw NullReferenceException.
        /// </summary>
        private static void Imposta(NucleoFamiliare nucleo, string campo, object valore) =>
            typeof(NucleoFamiliare).GetField(campo, BindingFlags.Instance | BindingFlags.NonPublic).SetValue(nucleo, valore);

        [Fact]
        public void Annuale_DetrazionePersonaleDelSecondoScaglione()
        {
            // (28,000 - 20,000) / 13,000 = 0.6153 (truncated): 1,910 + 1,190 x 0.6153.
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 20000, 365);
            nucleo.CalcoloDetrazioni();
            // 1,190 × 0.6153 = 732.21, plus 1,910 gives 2,642.21; with no family members the total
            // equals the personal deduction.
            Assert.Equal(2642.21m, nucleo.DetrazionePersonale);
            Assert.Equal(2642.21m, nucleo.DetrazioneTotale);
        }

        [Fact]
        public void Annuale_TerzoScaglioneConCorrettivo()
        {
            // (50,000 - 30,000) / 22,000 = 0.909 -> 1,736.19, plus 65 between 25,000 and 35,000.
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 30000, 365);
            nucleo.CalcoloDetrazioni();
            Assert.Equal(1801.19m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void Annuale_PrimoScaglione_Minimo()
        {
            // 1,880 x 100 / 365 = 515.07 is raised to the minimum of 690.
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 5000, 100);
            nucleo.CalcoloDetrazioni();
            Assert.Equal(690m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void Annuale_PrimoScaglione_TempoDeterminato_MinimoDoppio()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 5000, 100);
            // A fixed-term hire ("D") doubles the minimum: 2 × 690 = 1,380.
            nucleo.TipoAssunzione = "D";
            nucleo.CalcoloDetrazioni();
            Assert.Equal(1380m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void Annuale_EsclusioneMinimo_RestaIlRapporto()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 5000, 100);
            nucleo.swEsclusioneDetrazioneMinima = true;
            nucleo.CalcoloDetrazioni();
            // Without the minimum, the pro-rated amount from the case above is kept.
            Assert.Equal(515.07m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void MensileGiorni_RapportoAiGiorniDelMese()
        {
            // The yearly 2,642.21 for 31 days of 365, without minimum.
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.MensileGiorni, 20000, 31, 1);
            nucleo.CalcoloDetrazioni();
            // 2,642.21 × 31 / 365 = 224.406, rounded to 224.41.
            Assert.Equal(224.41m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void MensileDodicesimi_MeseIntero_UnDodicesimo()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.MensileDodicesimi, 20000, 31, 1);
            nucleo.CalcoloDetrazioni();
            // Here a whole month counts as one twelfth whatever its days: 2,642.21 / 12 = 220.18.
            Assert.Equal(220.18m, nucleo.DetrazionePersonale);
        }

        [Fact]
        public void Annuale_ConiugeACarico()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 20000, 365);
            nucleo.StatoCivile = StatoCivile.Coniugato;
            nucleo.swConiuge = true;
            nucleo.CalcoloDetrazioni();
            // At 20,000 the spouse deduction equals the table's ConiugeValore2 of 690.
            Assert.Equal(690m, nucleo.DetrazioneConiuge);
        }

        [Theory]
        // Spouse in carico: 2 x 950 x (110,000 - 20,000) / 110,000 = 1,900 x 0.8181.
        [InlineData(true, 1554.39)]
        // No spouse in carico: the children count for half.
        [InlineData(false, 777.20)]
        public void Annuale_DueFigli(bool coniuge, decimal atteso)
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 20000, 365);
            nucleo.StatoCivile = StatoCivile.Coniugato;
            nucleo.swConiuge = coniuge;
            nucleo.NumeroFigli = 2;
            nucleo.CalcoloDetrazioni();
            // 110,000 is FigliLimite1 (95,000) plus FigliLimiteAggiuntivo (15,000) for the second
            // child; half of 1,554.39 rounds to 777.20.
            Assert.Equal(atteso, nucleo.DetrazioneFigli);
        }

        [Fact]
        public void Annuale_GenitoreSoloConUnFiglio_DetrazioneConiuge()
        {
            // A lone parent's only child takes the spouse deduction instead of the child one.
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 20000, 365);
            nucleo.StatoCivile = StatoCivile.CelibeNubile;
            nucleo.NumeroFigli = 1;
            nucleo.CalcoloDetrazioni();
            Assert.Equal(690m, nucleo.DetrazioneConiuge);
            Assert.Equal(0m, nucleo.DetrazioneFigli);
        }

        [Fact]
        public void RedditoZero_NessunaDetrazioneConiuge()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 0, 365);
            nucleo.StatoCivile = StatoCivile.Coniugato;
            nucleo.swConiuge = true;
            nucleo.CalcoloDetrazioni();
            // A zero income gives no spouse deduction, even with the spouse flagged as dependent.
            Assert.Equal(0m, nucleo.DetrazioneConiuge);
        }

        [Fact]
        public void Pensionato_DetrazionePensione()
        {
            NucleoFamiliare nucleo = Nucleo(2023, TipoCalcoloDetrazioni.Annuale, 8000, 365);
            nucleo.swPensione = true;
            nucleo.CalcoloDetrazioni();
            // 8,000 is below PensioneLimite1 of 8,500, so the full PensioneValore1 of 1,955 is
            // given.
            Assert.Equal(1955m, nucleo.DetrazionePersonale);
        }

        [Theory]
        // Up to 7,500 the amount given is used.
        [InlineData(80, 7000, 1000, 80)]
        // 7,500-28,000: 50 + 20 x (28,000 - 17,750) / 20,500.
        [InlineData(80, 17750, 1000, 60)]
        // 28,000-30,000: 50 x (30,000 - 29,000) / 2,000.
        [InlineData(80, 29000, 1000, 25)]
        // From 30,000 nothing.
        [InlineData(80, 30000, 1000, 0)]
        // Never more than the tax.
        [InlineData(80, 7000, 40, 40)]
        public void DetrazioneTfr_PerFasceDiReddito(decimal detrazione, decimal reddito, decimal imposta, decimal atteso)
        {
            // DetrazioneTfr is static and needs no setup: 17,750 gives 50 + 20 × 10,250 / 20,500 =
            // 60, and 29,000 gives 50 × 1,000 / 2,000 = 25.
            Assert.Equal(atteso, CalcoloImposte.DetrazioneTfr(detrazione, reddito, imposta));
        }
    }
}
