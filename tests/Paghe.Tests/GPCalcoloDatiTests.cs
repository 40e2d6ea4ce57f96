/*
 * Builds one view model per test with its constructor skipped, fills in only the parameters,
 * attendance codes, justifications and schedule codes the daily calculation reads, and then drives
 * the private daily method through reflection with an employee, a day and a list of punches.
 * Modello sets the tables, Dipendente and Giornata give the default employee and an 08:00–12:00,
 * 13:00–17:00 schedule, and Giorno stores the employee on the parameters before each call. The
 * later tests call the tolerance and variant methods directly on a bare model with hand-made
 * parameters.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GPCalcoloDati.Model;
using GPCalcoloDati.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The attendance calculation (325): one employee's day from the punches, the schedule, the
    /// weekly pattern, holidays, justifications, shifts and alternative schedules, and the
    /// tolerances and rounding of the punches. The view model's constructor reads the database, so
    /// it is made without it and given the tables the calculation reads.
    /// </summary>
    public class GPCalcoloDatiTests
    {
        /// <summary>
        /// Zero days, 23 h 59 min 59 s and 59 ms: the end-of-day value the parameters carry, which
        /// the variant test also expects back for a 23:59 night start.
        /// </summary>
        private static readonly TimeSpan Mezzanotte = new TimeSpan(0, 23, 59, 59, 59);
        private static readonly DateTime Mercoledi = new DateTime(2024, 3, 13);

        /// <summary>
        /// Shorthand for a time of day with minutes defaulting to zero, so H(8) is 08:00 and H(14,
        /// 30) is 14:30.
        /// </summary>
        private static TimeSpan H(int ore, int minuti = 0) => new TimeSpan(ore, minuti, 0);

        /// <summary>
        /// Schedule code 1: two slots giving 8 hours and four expected punches, with overtime
        /// rounded in 15-minute steps; the default employee points to it through IdGPCodiciOrario =
        /// 1.
        /// </summary>
        private static Gpcodiciorario Giornata() => new Gpcodiciorario
        {
            Id = 1, Codice = "G", OraIngresso1 = H(8), OraUscita1 = H(12), OraIngresso2 = H(13), OraUscita2 = H(17),
            OreLavorate = H(8), TotaleTimbrature = 4, StraordinarioMinutiArrotondamento = 15
        };

        /// <summary>
        /// IdentificativoPresenze 100 matches the Badge of every punch built by Timbrature; the
        /// single variant runs from 2020 with no end and weekly type "5", and the argument sets the
        /// alternative-schedule flag, "N" unless a test passes another value.
        /// </summary>
        private static Dipendenti Dipendente(string orarioalternativo = "N") => new Dipendenti
        {
            IdRapportoLavoro = 7, IdentificativoPresenze = 100, IdGPCodiciOrario = 1, Timbratura = "T", OrarioAlternativo = orarioalternativo,
            RagionprineVane = "ROSSI MARIO",
            DipendentiVarianti = new List<DipendentiVarianti> { new DipendentiVarianti { Decorrenza = new DateTime(2020, 1, 1), TipoOrarioSettimanale = "5" } }
        };

        private static GPCalcoloDatiVVM Modello(params Gpcodiciorario[] codici)
        {
            // GetUninitializedObject leaves every field at its default, so anything the
            // calculation reads and is not set here stays null.
            var model = (GPCalcoloDatiVVM)RuntimeHelpers.GetUninitializedObject(typeof(GPCalcoloDatiVVM));
            // The current schedule starts as the first code passed, or null when none is passed,
            // as in the tolerance tests.
            model.ParametriCalcoloCorrente = new ParametriCalcolo { OraMezzanotte = Mezzanotte, CodiceOrario = codici.FirstOrDefault() };
            // Each attendance code gets its own number so an assertion on IdPresenzeCodici tells
            // overtime (10), absence (20), weekly rest (30) and the two holiday codes (40, 41)
            // apart.
            model.DGPresenzeCorrente = new Dgpresenze
            {
                CodPresStraordinario = 10, CodPresAssenza = 20, CodPresPerRiposoSettimanale = 30, CodPresFestivitaGoduta = 40, CodPresFestivitaNonGoduta = 41
            };
            model.ListaGiustificativiAssenze = new ObservableCollection<Giustificativiassenze>();
            // Every code passed also goes into the lookup list, which is where the shift and
            // alternative-schedule tests place their second code.
            model.ListaGPCodiciOrario = new ObservableCollection<Gpcodiciorario>(codici);
            return model;
        }

        /// <summary>
        /// Every punch falls on the same day with the default employee's badge; ToList builds the
        /// list once, and passing no times gives a day without punches.
        /// </summary>
        private static IEnumerable<Gptimbrature> Timbrature(DateTime giorno, params TimeSpan[] ore) =>
            ore.Select(z => new Gptimbrature { Badge = 100, DataTimbratura = giorno, DataEffettiva = giorno, OraTimbratura = z }).ToList();

        // The day as the calculation run makes it (bw_DoWork hands each day to this method).
        private static Gpdatigiornalieri Giorno(GPCalcoloDatiVVM model, Dipendenti dipendente, DateTime giorno, IEnumerable<Gptimbrature> timbrature, ObservableCollection<Gpturni> turni = null)
        {
            // Set again before each call so a model reused for a second call never keeps the
            // previous employee in its parameters.
            model.ParametriCalcoloCorrente.Dipendente = dipendente;
            // The private method is reached by name: a renamed method makes GetMethod return null
            // and the call fail, and an exception inside arrives wrapped in
            // TargetInvocationException. The arguments are employee, day, shifts (null unless
            // given) and punches, in that order.
            return (Gpdatigiornalieri)typeof(GPCalcoloDatiVVM).GetMethod("CalcoloGiornalieroDipendente", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(model, new object[] { dipendente, giorno, turni, timbrature });
        }

        [Fact]
        public void Una_giornata_con_entrata_anticipata_e_uscita_posticipata_da_ore_e_straordinario_arrotondato()
        {
            var model = Modello(Giornata());
            var giorno = Giorno(model, Dipendente(), Mercoledi, Timbrature(Mercoledi, H(7, 50), H(12), H(13), H(17, 40)));
            Assert.Equal(1, giorno.IdGPCodiciOrario);
            // The early and late minutes do not raise the worked hours, which stay at the
            // schedule's 8 hours.
            Assert.Equal(H(8), giorno.OreLavorate);
            // 50 minutes beyond the schedule, down to the 15-minute step.
            Assert.Equal(H(0, 45), giorno.OreStraordinario);
            Assert.False(giorno.swAnomalia);
            var riga = Assert.Single(giorno.ListaGPDatiGiornalieriDettaglio);
            // The only detail row is the overtime one: code 10, type "M", the same rounded 45
            // minutes.
            Assert.Equal((10, "M", H(0, 45)), (riga.IdPresenzeCodici, riga.Tipo, riga.Ore));
        }

        [Fact]
        public void Le_ore_mancanti_vanno_al_codice_di_assenza()
        {
            var model = Modello(Giornata());
            // Exit at 15:00 instead of 17:00: 4 h in the morning plus 2 h in the afternoon.
            var giorno = Giorno(model, Dipendente(), Mercoledi, Timbrature(Mercoledi, H(8), H(12), H(13), H(15)));
            Assert.Equal(H(6), giorno.OreLavorate);
            // The 2 missing hours (8 − 6) count as an absence, not an anomaly, and go to code 20
            // with type "G".
            Assert.Equal(H(2), giorno.OreAssenza);
            Assert.False(giorno.swAnomalia);
            var riga = Assert.Single(giorno.ListaGPDatiGiornalieriDettaglio);
            Assert.Equal((20, "G", H(2)), (riga.IdPresenzeCodici, riga.Tipo, riga.Ore));
        }

        [Fact]
        public void Timbrature_dispari_segnano_anomalia()
        {
            var model = Modello(Giornata());
            // Three punches against the four the schedule expects leave an entry without its exit.
            var giorno = Giorno(model, Dipendente(), Mercoledi, Timbrature(Mercoledi, H(8), H(12), H(13)));
            Assert.True(giorno.swAnomalia);
            // With the anomaly no worked hours are computed, not even a partial figure.
            Assert.Null(giorno.OreLavorate);
        }

        [Fact]
        public void Sabato_senza_timbrature_in_settimana_corta_e_riposo()
        {
            var model = Modello(Giornata());
            // 16 March 2024 is a Saturday; under weekly type "5" and with no punches it becomes a
            // rest day with no schedule code and one row for code 30.
            var giorno = Giorno(model, Dipendente(), new DateTime(2024, 3, 16), Timbrature(new DateTime(2024, 3, 16)));
            Assert.Null(giorno.IdGPCodiciOrario);
            var riga = Assert.Single(giorno.ListaGPDatiGiornalieriDettaglio);
            Assert.Equal((30, "G"), (riga.IdPresenzeCodici, riga.Tipo));
        }

        [Fact]
        public void Festivita_non_lavorata_vale_le_ore_del_codice_orario()
        {
            var natale = new DateTime(2024, 12, 25);
            var model = Modello(Giornata());
            // 25 December 2024 is a Wednesday, a working day of the week, so only the holiday
            // explains the result.
            var giorno = Giorno(model, Dipendente(), natale, Timbrature(natale));
            var riga = Assert.Single(giorno.ListaGPDatiGiornalieriDettaglio);
            // Holiday code 40 is credited with the full 8 hours of schedule code 1 though nobody
            // punched.
            Assert.Equal((40, "G", H(8)), (riga.IdPresenzeCodici, riga.Tipo, riga.Ore));
        }

        [Fact]
        public void Giustificativi_in_ore_e_minuti_e_giornata_intera_con_timbrature_in_anomalia()
        {
            var model = Modello(Giornata());
            // 2.30 is two hours and thirty minutes; with 5 h 30 worked the day is complete.
            model.ListaGiustificativiAssenze.Add(new Giustificativiassenze { IdRapportiLavoro = 7, DataInizio = Mercoledi, DataFine = Mercoledi, IdPresenzeCodici = 50, Ore = 2.30m });
            // Punches 08:00–12:00 and 13:00–14:30 give 4 h + 1 h 30 = 5 h 30, and the 2 h 30
            // justification brings the day to 8 hours, so no absence row is added.
            var giorno = Giorno(model, Dipendente(), Mercoledi, Timbrature(Mercoledi, H(8), H(12), H(13), H(14, 30)));
            Assert.Equal(H(5, 30), giorno.OreLavorate);
            Assert.False(giorno.swAnomalia);
            // The single detail row is code 50, with the decimal 2.30 turned into 2 h 30 min.
            Assert.Equal((50, H(2, 30)), (giorno.ListaGPDatiGiornalieriDettaglio.Single().IdPresenzeCodici, giorno.ListaGPDatiGiornalieriDettaglio.Single().Ore));

            // A justification with no hours covers the whole schedule: punching too is an anomaly.
            model.ListaGiustificativiAssenze[0].Ore = null;
            // Same model and the same justification, now without hours, with just a morning pair
            // of punches.
            giorno = Giorno(model, Dipendente(), Mercoledi, Timbrature(Mercoledi, H(8), H(12)));
            Assert.True(giorno.swAnomalia);
            // Without hours the justification takes the 8 hours of the schedule.
            Assert.Equal(H(8), giorno.ListaGPDatiGiornalieriDettaglio.Single().Ore);
        }

        [Fact]
        public void Il_turno_sceglie_il_codice_orario_del_giorno_di_rotazione()
        {
            // Second schedule, one slot 14:00–22:00 with two punches, reachable here only through
            // the shift rows.
            var pomeriggio = new Gpcodiciorario { Id = 2, OraIngresso1 = H(14), OraUscita1 = H(22), OreLavorate = H(8), TotaleTimbrature = 2 };
            var model = Modello(Giornata(), pomeriggio);
            // The first employee of a run on shifts: no schedule has been set yet.
            model.ParametriCalcoloCorrente.CodiceOrario = null;
            // Both rows belong to shift 50 through IdGPTurni; Rigo orders them and IdCodiciOrario
            // names each row's schedule code.
            var turni = new ObservableCollection<Gpturni>
            {
                new Gpturni { Id = 51, IdGPTurni = 50, Rigo = 1, IdCodiciOrario = 1 },
                new Gpturni { Id = 52, IdGPTurni = 50, Rigo = 2, IdCodiciOrario = 2 }
            };
            var dipendente = Dipendente();
            // Without a fixed schedule the shift alone decides the code.
            dipendente.IdGPCodiciOrario = null;
            dipendente.IdGPTurni = 50;
            dipendente.TurnoDataInizio = new DateTime(2024, 3, 11);
            // Two days after the start: the second row.
            var giorno = Giorno(model, dipendente, Mercoledi, Timbrature(Mercoledi, H(14), H(22)), turni);
            // Code 2 with 8 hours: the 14:00–22:00 punches match the afternoon schedule exactly.
            Assert.Equal(2, giorno.IdGPCodiciOrario);
            Assert.Equal(H(8), giorno.OreLavorate);
            Assert.False(giorno.swAnomalia);
        }

        [Fact]
        public void L_orario_alternativo_che_combacia_con_le_timbrature_sostituisce_quello_assegnato()
        {
            // Evening schedule marked with VerificaOrarioAlternativo "T", whose four times match
            // the test's punches to the minute.
            var sera = new Gpcodiciorario
            {
                Id = 3, OraIngresso1 = H(14), OraUscita1 = H(18), OraIngresso2 = H(18, 30), OraUscita2 = H(22, 30),
                OreLavorate = H(8), TotaleTimbrature = 4, VerificaOrarioAlternativo = "T"
            };
            var model = Modello(Giornata(), sera);
            // Alternative-schedule flag "S", with punches that fit schedule 3 and not schedule 1.
            var giorno = Giorno(model, Dipendente("S"), Mercoledi, Timbrature(Mercoledi, H(14), H(18), H(18, 30), H(22, 30)));
            // The day takes code 3 instead of the assigned 1, and its 8 hours are fully worked.
            Assert.Equal(3, giorno.IdGPCodiciOrario);
            Assert.Equal(H(8), giorno.OreLavorate);
            Assert.False(giorno.swAnomalia);
        }

        /// <summary>
        /// Only the first slot's entry and exit are filled, from the first two times, so at least
        /// two must be passed or indexing throws; the day's punch count is set to 2.
        /// </summary>
        private static ParametriCalcolo Parametri(Gpcodiciorario codice, params TimeSpan[] timbrature) => new ParametriCalcolo
        {
            DataOdierna = Mercoledi, OraMezzanotte = Mezzanotte, CodiceOrario = codice,
            OraIngressoTimbratura1 = timbrature[0], OraUscitaTimbratura1 = timbrature[1], TotaleTimbratureDGDatigiornalieri = 2
        };

        [Fact]
        public void Tolleranze_e_arrotondamenti_di_entrata_e_uscita()
        {
            var model = Modello();
            // Late-entry tolerance of 5 minutes on the first slot, with no rounding.
            var codice = new Gpcodiciorario { OraIngresso1 = H(8), OraUscita1 = H(12), TolleranzaPositivaIngresso1 = 5 };
            // 08:04 is 4 minutes late, inside the 5; 12:20 is 20 minutes past the scheduled exit.
            var parametri = Parametri(codice, H(8, 4), H(12, 20));
            model.CalcolaTolleranzeArrotondamenti(parametri);
            // A late entry within the tolerance is the scheduled one; the exit keeps its punch.
            Assert.Equal((H(8), H(12, 20)), (parametri.OraIngressoCalcolata1, parametri.OraUscitaCalcolata1));

            // Each side rounds by its own step: the entry up to the next 15 minutes, the exit
            // down to the 30 minutes it has fully worked.
            codice = new Gpcodiciorario { OraIngresso1 = H(8), OraUscita1 = H(12), ArrotondamentoIngresso1 = 15, ArrotondamentoUscita1 = 30 };
            parametri = Parametri(codice, H(8, 7), H(12, 20));
            model.CalcolaTolleranzeArrotondamenti(parametri);
            Assert.Equal((H(8, 15), H(12)), (parametri.OraIngressoCalcolata1, parametri.OraUscitaCalcolata1));
        }

        [Fact]
        public void Arrotondamento_per_difetto_non_accredita_oltre_la_timbratura()
        {
            var model = Modello();
            // Exit rounding of 15 minutes with the round-down switch on.
            var codice = new Gpcodiciorario { OraIngresso1 = H(9), OraUscita1 = H(17), ArrotondamentoUscita1 = 15, swArrotondamentoPerDifetto = true };
            var parametri = Parametri(codice, H(9), H(17, 22));
            model.CalcolaTolleranzeArrotondamenti(parametri);
            // 17:22 becomes 17:15, the step at or before the punch, not 17:30.
            Assert.Equal(H(17, 15), parametri.OraUscitaCalcolata1);
        }

        [Fact]
        public void Orario_a_cavallo_di_mezzanotte_non_si_applica_a_timbrature_diurne()
        {
            var model = Modello();
            // Night schedule whose exit 06:00 is earlier than its entry 22:00, so it runs past
            // midnight.
            var notte = new Gpcodiciorario { OraIngresso1 = H(22), OraUscita1 = H(6) };
            var parametri = Parametri(notte, H(8), H(12));
            model.CalcolaTolleranzeArrotondamenti(parametri);
            // The flag stays false and no calculated entry is filled for the daytime punches.
            Assert.False(parametri.swCalcolaTolleranzeArrotondamenti);
            Assert.Null(parametri.OraIngressoCalcolata1);
        }

        [Fact]
        public void La_variante_in_vigore_e_quella_che_finisce_dopo_il_giorno_altrimenti_l_ultima()
        {
            var model = Modello();
            var dipendente = Dipendente();
            // The later variant (from 1 March 2024, no end) is listed first and the older one,
            // ending 29 February 2024, second, so the choice does not follow list position.
            dipendente.DipendentiVarianti = new List<DipendentiVarianti>
            {
                new DipendentiVarianti { Decorrenza = new DateTime(2024, 3, 1), TipoOrarioSettimanale = "6", OraInizioNotturno = new TimeSpan(23, 59, 0) },
                new DipendentiVarianti { Decorrenza = new DateTime(2020, 1, 1), DataFine = new DateTime(2024, 2, 29), TipoOrarioSettimanale = "5" }
            };
            // 10 February 2024 is before the older variant's end, so that variant with type "5"
            // applies.
            Assert.Equal("5", model.CercaDipendentiVarianti(dipendente, new DateTime(2024, 2, 10)).TipoOrarioSettimanale);
            // 13 March 2024 is after every end date, so the open-ended variant from 1 March
            // applies.
            var variante = model.CercaDipendentiVarianti(dipendente, Mercoledi);
            Assert.Equal("6", variante.TipoOrarioSettimanale);
            // A night start at 23:59 becomes the end-of-day sentinel.
            Assert.Equal(Mezzanotte, variante.OraInizioNotturno);
        }
    }
}
