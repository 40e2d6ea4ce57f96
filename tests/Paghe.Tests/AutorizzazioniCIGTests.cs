/*
 * Calls three static calculations of AutorizzazioniCIGProvider with literal inputs and compares
 * their results field by field, with no database involved. The relief test traces the arithmetic
 * from hours to amount. The ticket test feeds tuples of hours grouped by authorization. The
 * part-time test covers missing, zero and over-full months.
 */
using AutorizzazioniCIG.DataAccess;
using AutorizzazioniCIG.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// The CIG authorizations (111): the relief on the CIG hours, the tickets' check against the
    /// authorizations and the half year of the CIGO request.
    /// </summary>
    public class AutorizzazioniCIGTests
    {
        [Fact]
        public void Lo_sgravio_applica_l_aliquota_dell_azienda_alla_retribuzione_doppia_delle_ore()
        {
            // 16 hours at 12.5 give 200, doubled to 400; 580 on 2000 is a 29 percent rate, and 29
            // percent of 400 gives 116.
            var record = AutorizzazioniCIGProvider.CalcolaSgravio(new SgravioCig { Ore = 16m }, 12.5m, 580m, 2000m);
            Assert.Equal(200m, record.Retribuzione);
            Assert.Equal(400m, record.RetribuzioneDoppia);
            Assert.Equal(29m, record.Aliquota);                 // 580 on 2000
            Assert.Equal(116m, record.Importo);

            // A zero base gives a 0 rate instead of a division error.
            record = AutorizzazioniCIGProvider.CalcolaSgravio(new SgravioCig { Ore = 8m }, 10m, 0m, 0m);
            Assert.Equal(0m, record.Aliquota);                  // a payslip with no contribution base
            Assert.Equal(0m, record.Importo);
        }

        [Fact]
        public void Il_controllo_dei_ticket_somma_per_ticket_e_autorizzazione_e_conta_un_evento_una_volta()
        {
            // Each tuple holds a ticket, its hours, its ticket hours and the authorizations as
            // (code, authorized, not authorized).
            var righe = new List<(string, decimal, decimal, List<(string, decimal, decimal)>)>
            {
                ("T1", 40m, 40m, new List<(string, decimal, decimal)> { ("A1", 30m, 10m) }),
                ("T1", 16m, 8m, new List<(string, decimal, decimal)> { ("A1", 4m, 0m), ("A2", 4m, 0m) }),
                ("T2", 8m, 8m, new List<(string, decimal, decimal)>()),
            };
            var lista = AutorizzazioniCIGProvider.ControllaTicket(righe);

            Assert.Equal(3, lista.Count);
            var a1 = lista.Single(x => x.Ticket == "T1" && x.Autorizzazione == "A1");
            // The hours of both T1 rows, 40 and 16, add to 56 under A1, the first authorization of
            // each row; ticket hours add to 40 plus 8, 48.
            Assert.Equal(56m, a1.Ore);
            Assert.Equal(48m, a1.OreTicket);
            Assert.Equal(34m, a1.OreAutorizzate);
            Assert.Equal(10m, a1.OreNonAutorizzate);
            var a2 = lista.Single(x => x.Autorizzazione == "A2");
            // A2 receives only its authorized 4, since the row's hours already stand under A1.
            Assert.Equal(0m, a2.Ore);                           // its event's hours stand under A1
            Assert.Equal(4m, a2.OreAutorizzate);
            var senza = lista.Single(x => x.Ticket == "T2");
            // A ticket with no authorizations still gives one row, with an empty code.
            Assert.Equal(string.Empty, senza.Autorizzazione);
            Assert.Equal(8m, senza.Ore);
            Assert.Equal(0m, senza.OreAutorizzate);
        }

        [Fact]
        public void Il_part_time_del_semestre_e_la_media_dei_mesi_e_il_tempo_pieno_vale_cento()
        {
            // Null and 0 both count as full time, 100: 50 and 100 average 75, and 50, 100 and 60
            // average 70; no months give 100.
            Assert.Equal(75, AutorizzazioniCIGProvider.MediaPartTime(new decimal?[] { 50m, null }));      // a month with none is full time
            Assert.Equal(70, AutorizzazioniCIGProvider.MediaPartTime(new decimal?[] { 50m, 0m, 60m }));
            Assert.Equal(100, AutorizzazioniCIGProvider.MediaPartTime(new decimal?[0]));
            // 20 hours of 40 give 50; missing hours give 100, and 45 over 40 is capped at 100.
            Assert.Equal(50, AutorizzazioniCIGProvider.PercentualePartTime(20m, 40m));
            Assert.Equal(100, AutorizzazioniCIGProvider.PercentualePartTime(null, 40m));
            Assert.Equal(100, AutorizzazioniCIGProvider.PercentualePartTime(45m, 40m));
        }
    }
}
