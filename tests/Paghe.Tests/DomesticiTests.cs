/*
 * Builds one employment relationship with a single variant holding the given payslips, then checks
 * two provider calls on it. Certificazione totals one year's payslips into the wage statement,
 * with its day count and text that depends on the worker's sex. AggiungiContributi appends one
 * contribution row per month to the caller's collection. Each payslip carries fixed amounts, so
 * every expected total is a count of payslips times those amounts.
 */
using Domestici.DataAccess;
using Domestici.Model;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The domestic workers (176): the certification of the year's wages (Stampa) and the month
    /// rows of the contributions (Contributi), from the relationship's payslips.
    /// </summary>
    public class DomesticiTests
    {
        /// <summary>
        /// Every payslip has 10 paid hours and one footer row. That row's two taxable fields equal
        /// importo, its withholding is 1 and its TFR fields are 2 and 3. There is also one
        /// contribution row of 4 for the employer and 1 for the employee.
        /// </summary>
        private static cedolini Cedolino(int mesecertificazione, int mesecompetenza, decimal importo) => new cedolini
        {
            OreRetribuite = 10,
            cedolinitipi = new cedolinitipi { MeseCertificazione = mesecertificazione, MeseCompetenza = mesecompetenza },
            cedolinipiede = new List<cedolinipiede> { new cedolinipiede { ImponibileFiscale = importo, ImponibilprineVane = importo, RitenutprineVani = 1, SaldoTfr = 2, AccontiTfr = 3 } },
            cedolinienti = new List<cedolinienti> { new cedolinienti { ContributoAzienda1 = 4, ContributoDipendente1 = 1 } }
        };

        private static rapportilavoro Rapporto(string sesso, DateTime assunzione, DateTime? licenziamento, params cedolini[] cedolini)
        {
            var variante = new rapportilavorovarianti();
            variante.cedolini.AddRange(cedolini);
            var r = new rapportilavoro
            {
                Id = 7, DataAssunzione = assunzione, DataLicenziamento = licenziamento,
                anagrafica = new anagrafica { RagionprineVane = "ROSSI ANNA", Sesso = sesso, LuogoNascita = "ROMA", CodiceFiscale = "RSSNNA" }
            };
            r.rapportilavorovarianti.Add(variante);
            return r;
        }

        private static readonly anagrafica Azienda = new anagrafica { RagionprineVane = "BIANCHI MARIO", CodiceFiscale = "BNCMRA", IndirizzoLegale = "VIA ROMA", NumeroCivicoLegale = "1" };

        [Fact]
        public void Certificazione_SumsThePayslipsOfTheYearAndCountsItsDays()
        {
            var r = Rapporto("M", new DateTime(2023, 3, 1), null,
                Cedolino(202212, 202212, 1000), Cedolino(202303, 202303, 500), Cedolino(202312, 202312, 700), Cedolino(202401, 202401, 900));

            DomesticiCertificazione c = DomesticiProvider.Certificazione(r, Azienda, 2023);

            // Only the 202303 and 202312 payslips fall in 2023, giving 500 + 700 = 1200. The
            // withholding is 1 on each of the two, and TFR is (2 + 3) × 2 = 10.
            Assert.Equal(1200m, c.ImponibileFiscale);
            Assert.Equal(1200m, c.ImponibilprineVane);
            Assert.Equal(2m, c.RitenutprineVani);
            Assert.Equal(10m, c.TFRErogato);
            // 306 days: from the hiring on 1 March through 31 December 2023, both ends counted.
            Assert.Equal(306m, c.GiorniDetrazioni);
            Assert.Equal("VIA ROMA 1", c.IndirizzoLegaleAzienda);
            Assert.StartsWith("dichiara che al lavoratore ROSSI ANNA", c.CorpoRiga2);
            // With no termination date, the period text must not close with a date built from an
            // empty value.
            Assert.DoesNotContain(" al 0", c.CorpoRiga4);
        }

        [Fact]
        public void Certificazione_EndsAtTheTerminationAndIsNoneWithoutPayslipsInTheYear()
        {
            var r = Rapporto("F", new DateTime(2020, 5, 1), new DateTime(2023, 1, 31), Cedolino(202301, 202301, 100));

            DomesticiCertificazione c = DomesticiProvider.Certificazione(r, Azienda, 2023);

            // The count starts at 1 January and stops at the termination on 31 January, giving 31
            // days. The period text still shows the whole relationship from hiring to termination.
            Assert.Equal(31m, c.GiorniDetrazioni);
            Assert.EndsWith("alla lavoratrice domestica", c.Oggetto);
            Assert.StartsWith("nata a ROMA,", c.CorpoRiga3);
            Assert.Contains("dal 01/05/2020 al 31/01/2023", c.CorpoRiga4);
            // The relationship was open in 2022 but has no payslip dated then, so no statement is
            // made.
            Assert.Null(DomesticiProvider.Certificazione(r, Azienda, 2022));
        }

        [Fact]
        public void Contributi_FoldTheMonthsFromOctoberBeforeToSeptember()
        {
            var r = Rapporto("F", new DateTime(2020, 1, 1), null,
                Cedolino(202209, 202209, 0), Cedolino(202211, 202211, 0), Cedolino(202211, 202211, 0),
                Cedolino(202302, 202302, 0), Cedolino(202310, 202310, 0));
            var righe = new ObservableCollection<DomesticiContributi>();

            DomesticiProvider.AggiungiContributi(righe, r, 2023);

            // The window runs from October of the year before through September, so 202209 and
            // 202310 fall outside. The two November payslips become one row, ordered before
            // February.
            Assert.Equal(new[] { 11, 2 }, righe.Select(x => x.Mese));
            DomesticiContributi novembre = righe[0];
            Assert.Equal("4/2022", novembre.Trimestre);
            // Merged November: hours 10 + 10, employer 4 + 4, employee 1 + 1, total 8 + 2 = 10.
            // The quarter is written as number/year.
            Assert.Equal(20m, novembre.OreRetribuite);
            Assert.Equal(8m, novembre.ContributiAzienda);
            Assert.Equal(2m, novembre.ContributiDipendente);
            Assert.Equal(10m, novembre.ContributiTotali);
            Assert.Equal("1/2023", righe[1].Trimestre);
        }
    }
}
