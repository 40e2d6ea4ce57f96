/*
 * Checks the payroll deadlines the agenda derives from one employment record over March 2025. Each
 * event is a date and a text made of the event's word and the person's name, and the four flags
 * choose which kinds are asked for.
 */
using Agenda.DataAccess;
using Libreria.Model;

namespace Sistema.Tests
{
    public class AgendaTests
    {
        /// <summary>
        /// The month the events are looked for in; the apprentice event is dated on its last day.
        /// </summary>
        static readonly DateTime Inizio = new DateTime(2025, 3, 1), Fine = new DateTime(2025, 3, 31);

        static rapportilavoro Rapporto(DateTime assunzione, DateTime? licenziamento, params rapportilavorovarianti[] varianti) => new rapportilavoro
        {
            DataAssunzione = assunzione, DataLicenziamento = licenziamento,
            anagrafica = new anagrafica { RagionprineVane = "ROSSI MARIO" }, rapportilavorovarianti = varianti.ToList()
        };

        [Fact]
        public void ScadenzePaghe_HiringDismissalAndChangeOfTheMonth()
        {
            var rapporto = Rapporto(new DateTime(2025, 3, 3), new DateTime(2025, 3, 28),
                new rapportilavorovarianti { Decorrenza = new DateTime(2025, 3, 3) },
                new rapportilavorovarianti { Decorrenza = new DateTime(2025, 3, 15) });
            var eventi = AgendaProvider.EventiPaghe(rapporto, Inizio, Fine, true, true, true, true);
            // The expected order is hire, dismissal, then change. The change dated on the hire day
            // gives no event; only the one on 15 March is reported.
            Assert.Equal(new[] { (new DateTime(2025, 3, 3), "Assunzione ROSSI MARIO"), (new DateTime(2025, 3, 28), "Cessazione ROSSI MARIO"),
                (new DateTime(2025, 3, 15), "Variazione ROSSI MARIO") }, eventi);
        }

        [Fact]
        public void ScadenzePaghe_OutsideTheMonthOrNotAskedGivesNothing()
        {
            var rapporto = Rapporto(new DateTime(2025, 2, 3), null, new rapportilavorovarianti { Decorrenza = new DateTime(2025, 3, 10) });
            // The hire falls in February and there is no dismissal. With the third flag false, the
            // 10 March change is not reported either.
            Assert.Empty(AgendaProvider.EventiPaghe(rapporto, Inizio, Fine, true, true, false, true));
        }

        [Fact]
        public void ScadenzePaghe_ApprenticeInForceAtTheMonthsEnd()
        {
            var rapporto = Rapporto(new DateTime(2024, 1, 8), null,
                new rapportilavorovarianti { Decorrenza = new DateTime(2024, 1, 8), IdApprendistato = 2, DataFine = new DateTime(2025, 2, 28) });
            // The apprenticeship ended on 28 February, before the month, so nothing is due. Once
            // it has no end date, it is reported on the month's last day.
            Assert.Empty(AgendaProvider.EventiPaghe(rapporto, Inizio, Fine, false, false, false, true));
            rapporto.rapportilavorovarianti[0].DataFine = null;
            Assert.Equal(new[] { (Fine, "Apprendista ROSSI MARIO") }, AgendaProvider.EventiPaghe(rapporto, Inizio, Fine, false, false, false, true));
        }
    }
}
