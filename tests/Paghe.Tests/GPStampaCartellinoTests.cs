/*
 * Fills a time card for March 2025 by calling the provider's private day-filling method on an
 * object built without its constructor, after setting by reflection the print divisor and the list
 * of presence codes used to look codes up. Each test then reads the card's per-day fields and its
 * period totals. A divisor of 100 writes hours and minutes as h.mm and a divisor of 60 writes
 * decimal hours, as the totals test shows.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GPStampaCartellino.DataAccess;
using GPStampaCartellino.Model;
using Libreria.Model;

namespace Paghe.Tests
{
    /// <summary>
    /// Time card print (214): the month's day blocks and their period totals, in sexagesimal and
    /// decimal hours. The provider reads the database in its constructor, so it is made without it.
    /// </summary>
    public class GPStampaCartellinoTests
    {
        /// <summary>
        /// Ids 1 and 2 are the only entries in the code list; the tests use id 1 on type "G" rows
        /// and id 2 on type "M" rows.
        /// </summary>
        private static readonly Presenzecodici Ferie = new Presenzecodici { Id = 1, Codice = "FER", Descrizione = "Ferie" };
        private static readonly Presenzecodici Notturno = new Presenzecodici { Id = 2, Codice = "NOT", Descrizione = "Notturno" };

        private static CartellinoTampone Compila(decimal divisore, int? patrono, params gpdatigiornalieri[] giorni)
        {
            var provider = (GPStampaCartellinoProvider)RuntimeHelpers.GetUninitializedObject(typeof(GPStampaCartellinoProvider));
            const BindingFlags f = BindingFlags.NonPublic | BindingFlags.Instance;
            typeof(GPStampaCartellinoProvider).GetProperty("decimalistampa", f).SetValue(provider, divisore);
            typeof(GPStampaCartellinoProvider).GetField("listapresenzecodici", f).SetValue(provider, new ObservableCollection<Presenzecodici> { Ferie, Notturno });
            var ct = new CartellinoTampone();
            // The arguments are the card, the first day of the month, the patron day and the day
            // records.
            typeof(GPStampaCartellinoProvider).GetMethod("CompilaGiorni", f).Invoke(provider, new object[] { ct, new DateTime(2025, 3, 1), patrono, giorni });
            return ct;
        }

        private static gpdatigiornalieri Giorno(int giorno, TimeSpan? lavorate, params (string tipo, int id, TimeSpan ore)[] dettaglio)
        {
            // Each (type, id, hours) triple becomes one detail row of the day.
            var dg = new gpdatigiornalieri { DataOdierna = new DateTime(2025, 3, giorno), OreLavorate = lavorate };
            foreach (var d in dettaglio)
                dg.gpdatigiornalieridettaglio.Add(new gpdatigiornalieridettaglio { Tipo = d.tipo, IdPresenzeCodici = d.id, Ore = d.ore });
            return dg;
        }

        [Fact]
        public void Giorno_con_timbrature_ore_codici_e_festivi()
        {
            // 3 March 2025 is a Monday, with 8 hours worked and one type "M" row of 1 h 30 on code
            // 2.
            var dg = Giorno(3, new TimeSpan(8, 0, 0), ("M", 2, new TimeSpan(1, 30, 0)));
            dg.OraIngressoTimbratura1 = new TimeSpan(8, 5, 0);
            dg.OraUscitaTimbratura1 = new TimeSpan(12, 0, 0);
            dg.OreStraordinario = new TimeSpan(0, 45, 0);
            dg.OreStraordinarioNotturno = new TimeSpan(0, 30, 0);

            // 19 March as patron day of the site.
            var ct = Compila(100, 1903, dg);

            Assert.Equal("03 lun", ct.Giorno03);
            Assert.Equal("08:05", ct.Entrata1_03);
            Assert.Equal("12:00", ct.Uscita1_03);
            Assert.Null(ct.Entrata2_03);
            Assert.Equal("8.00", ct.OreOrdinarie_03);
            // 45 + 30 minutes of overtime and night overtime make 75 minutes, written as 1.15 with
            // divisor 100.
            Assert.Equal("1.15", ct.OreStraordinarie_03);
            Assert.Equal("NOT", ct.CodiceMaggiorazione1_03);
            Assert.Equal("1.30", ct.QuantitaMaggiorazione1_03);
            Assert.Equal(8m, ct.TotaleOrdinarie);
            Assert.Equal(1.15m, ct.TotaleStraordinarie);
            Assert.Equal("NOT", ct.TotaleCodiceMaggiorazioni01);
            Assert.Equal(1.30m, ct.TotaleQuantitaMaggiorazioni01);
            // 2 March 2025 is a Sunday and is marked even though it has no record.
            Assert.True(ct.swDomenica02);   // Sunday
            Assert.True(ct.swDomenica19);   // patron day
            Assert.False(ct.swDomenica03);
            // The block for day 31 is filled too, with its weekday, though no record exists for
            // it.
            Assert.Equal("31 lun", ct.Giorno31);
        }

        [Fact]
        public void Totali_sessagesimali_riportano_l_ora_e_decimali_no()
        {
            // Two days of 7 h 45 each.
            var giorni = new[] { Giorno(3, new TimeSpan(7, 45, 0)), Giorno(4, new TimeSpan(7, 45, 0)) };

            // With divisor 100 the minutes carry: 45 + 45 = 90 minutes adds an hour, giving 15.30;
            // with 60 the values are decimal, 7.75 + 7.75 = 15.50.
            Assert.Equal(15.30m, Compila(100, null, giorni).TotaleOrdinarie);
            Assert.Equal(15.50m, Compila(60, null, giorni).TotaleOrdinarie);
            Assert.Equal("7.75", Compila(60, null, giorni).OreOrdinarie_03);
        }

        [Fact]
        public void Codici_sommati_nel_loro_posto_e_tre_giustificativi_al_giorno_tutti_nei_totali()
        {
            // Day 3 has 4 h on code 1 and 2 h on code 2; day 4 has four 1-hour rows on code 1 and
            // one on id 99, which is not in the code list.
            var ct = Compila(100, null,
                Giorno(3, null, ("G", 1, new TimeSpan(4, 0, 0)), ("M", 2, new TimeSpan(2, 0, 0))),
                Giorno(4, null, ("G", 1, new TimeSpan(1, 0, 0)), ("G", 1, new TimeSpan(1, 0, 0)), ("G", 1, new TimeSpan(1, 0, 0)), ("G", 1, new TimeSpan(1, 0, 0)), ("G", 99, new TimeSpan(1, 0, 0))));

            Assert.Equal("FER", ct.TotaleCodiceGiustificativi01);
            Assert.Equal("Ferie", ct.TotaleDescrizioneGiustificativi01);
            // Every code 1 row from both days lands in one total, 4 + 4 = 8 hours.
            Assert.Equal(8m, ct.TotaleQuantitaGiustificativi01);
            // Id 99 has no code in the list, so no second justification total appears.
            Assert.Null(ct.TotaleCodiceGiustificativi02);
            Assert.Equal("NOT", ct.TotaleCodiceMaggiorazioni01);
            // Day 4's third justification slot still shows FER.
            Assert.Equal("FER", ct.CodiceGiustificativo3_04);
            // A day without worked hours shows an empty string for ordinary hours, while its
            // overtime field stays null.
            Assert.Equal("", ct.OreOrdinarie_03);
            Assert.Null(ct.OreStraordinarie_03);
        }
    }
}
