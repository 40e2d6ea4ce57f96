/*
 * Calls the payslip view model's steps on an instance built without its constructor, with year,
 * month and payslip type put into private fields, and checks their results on objects built in
 * memory. Private methods are reached through Invoca by name and argument count. The sick-pay
 * top-up tests share a June 2024 model with one event and a fixed list of three bands, which
 * AggiungiIntegrazione splits and fills from the contract's profiles. The 730 checks call the
 * provider directly.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;

namespace Paghe.Tests
{
    /// <summary>
    /// The pay-slip calculation (049): the slip's totals and net pay, the tax credit, the month
    /// split of an absence event, the sick-pay top-up bands, the history of the bodies, and the 730
    /// check and scaling. The view model reads the database in its constructor, so it is made
    /// without it.
    /// </summary>
    [Collection("Errore validazione")]
    public class CalcoloCedoliniTests
    {
        /// <summary>
        /// The empty Cedolinitipi gives the steps a payslip type object to read; year and month
        /// default to March 2024.
        /// </summary>
        private static CalcoloCedoliniVVM Modello(int anno = 2024, int mese = 3)
        {
            var model = (CalcoloCedoliniVVM)RuntimeHelpers.GetUninitializedObject(typeof(CalcoloCedoliniVVM));
            Campo(model, "annocorrente", anno);
            Campo(model, "mesecorrente", mese);
            Campo(model, "cedolinitipicorrente", new Cedolinitipi());
            return model;
        }

        /// <summary>
        /// Looks the field up on CalcoloCedoliniVVM, whatever the runtime type of the object.
        /// </summary>
        private static void Campo(object oggetto, string nome, object valore) =>
            typeof(CalcoloCedoliniVVM).GetField(nome, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(oggetto, valore);

        /// <summary>
        /// Takes the first method, public or not, instance or static, with this name and argument
        /// count, so the two ControlloDateEventi overloads, with none and with two arguments, are
        /// told apart; a static method ignores the object passed.
        /// </summary>
        private static object Invoca(object oggetto, string metodo, params object[] argomenti) =>
            oggetto.GetType().GetMethods(BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance | BindingFlags.Static)
                .First(m => m.Name == metodo && m.GetParameters().Length == argomenti.Length).Invoke(oggetto, argomenti);

        /// <summary>
        /// A body row whose pay item has competence type C, counted as earnings, or T, counted as
        /// deductions.
        /// </summary>
        private static Cedolinicorpo Riga(string tipo, decimal prodotto) => new Cedolinicorpo { Voce = new Vocipaga { TipoCompetenza = tipo }, Prodotto = prodotto };

        [Fact]
        public void Netto_competenze_meno_trattenute_contributi_imposta_e_arrotondamento()
        {
            var model = Modello();
            model.DipendenteCorrente = new Dipendenti();
            model.CedolinoCorrente = new Cedolini
            {
                Vocicorpo = new ObservableCollection<Cedolinicorpo> { Riga("C", 2000m), Riga("C", 150m), Riga("T", 50m), new Cedolinicorpo { Descrizione = "nota" } },
                Enti = new ObservableCollection<Cedolinienti> { new Cedolinienti { ContributoDipendente1 = 183.80m, ContributoDipendente2 = 10m } },
                Piede = new Cedolinipiede { ImpostaNetta = 300m, RitenuteSindacali = 20m, ArrotondamentoAttuale = 0.40m, AnfCorrente = 100m, AnfArretrati = 30m }
            };

            // Earnings 2000 + 150 plus the current allowance of 100 give 2250, and the row without
            // an item adds nothing. Employee contributions are 183.80 + 10 = 193.80, and
            // deductions add the tax of 300 and the T row of 50 for 543.80. Net is 2250 − 543.80 +
            // 0.40 rounding = 1706.60.
            model.CalcoloCompetenzeTrattenute(false);
            var piede = model.CedolinoCorrente.Piede;
            Assert.Equal(2250m, piede.Competenze);               // arrears of the allowance only with swImportiAnf
            Assert.Equal(193.80m, piede.RitenutprineVani);
            Assert.Equal(543.80m, piede.Trattenute);
            Assert.Equal(1706.60m, piede.Netto);

            model.DipendenteCorrente.swImportiAnf = true;
            // The 30 of allowance arrears now joins earnings, 2280, and the 20 of dues joins
            // deductions, 563.80, so net is 2280 − 563.80 + 0.40 = 1716.60.
            model.CalcoloCompetenzeTrattenute(true);             // union dues as well
            Assert.Equal(2280m, piede.Competenze);
            Assert.Equal(1716.60m, piede.Netto);
        }

        [Fact]
        public void Ritenute_negative_diventano_credito()
        {
            var model = Modello();
            model.CedolinoCorrente = new Cedolini { Piede = new Cedolinipiede { RitenuteFiscali = -35.20m, ImpostaNetta = 10m } };
            // A withholding of −35.20 becomes a credit of 35.20 and clears the net tax; a positive
            // one sets the net tax and clears the credit.
            Invoca(model, "ImpostaImpostaNetta");
            Assert.Equal(35.20m, model.CedolinoCorrente.Piede.ConguaglioCredito);
            Assert.Null(model.CedolinoCorrente.Piede.ImpostaNetta);

            model.CedolinoCorrente.Piede.RitenuteFiscali = 120m;
            Invoca(model, "ImpostaImpostaNetta");
            Assert.Equal(120m, model.CedolinoCorrente.Piede.ImpostaNetta);
            Assert.Null(model.CedolinoCorrente.Piede.ConguaglioCredito);
        }

        [Fact]
        public void Evento_a_cavallo_dell_anno_diviso_per_mese()
        {
            var model = Modello(2024, 1);
            model.EventoCorrente = new Cedolinieventi
            {
                DataInizio = new DateTime(2023, 11, 20), DataFine = new DateTime(2024, 1, 10),
                DataInizioCalcolo = new DateTime(2023, 11, 25), DataFineCalcolo = new DateTime(2024, 1, 5)
            };

            // With calculation dates the range from 25 November to 5 January is cut at each month
            // end, giving three periods across the year change.
            var periodi = (ObservableCollection<PeriodiEventiCalcoli>)Invoca(model, "ControlloDateEventi");
            Assert.Equal(new[] { (new DateTime(2023, 11, 25), new DateTime(2023, 11, 30)), (new DateTime(2023, 12, 1), new DateTime(2023, 12, 31)), (new DateTime(2024, 1, 1), new DateTime(2024, 1, 5)) },
                periodi.Select(p => (p.DataInizio, p.DataFine)));

            // Without calculation dates the event is clipped to the payroll month.
            model.EventoCorrente = new Cedolinieventi { DataInizio = new DateTime(2023, 12, 28), DataFine = new DateTime(2024, 1, 10) };
            periodi = (ObservableCollection<PeriodiEventiCalcoli>)Invoca(model, "ControlloDateEventi");
            Assert.Equal((new DateTime(2024, 1, 1), new DateTime(2024, 1, 10)), (periodi.Single().DataInizio, periodi.Single().DataFine));
        }

        [Fact]
        public void Date_di_calcolo_incoerenti_nessun_periodo()
        {
            var model = Modello();
            model.EventoCorrente = new Cedolinieventi { DataInizio = new DateTime(2024, 3, 10), DataFine = new DateTime(2024, 3, 20), DataInizioCalcolo = new DateTime(2024, 3, 5), DataFineCalcolo = new DateTime(2024, 3, 15) };
            // The calculation start, 5 March, falls before the event start, 10 March, so no period
            // is produced.
            Assert.Empty((ObservableCollection<PeriodiEventiCalcoli>)Invoca(model, "ControlloDateEventi"));
            // The two-argument overload returns false for minimum dates.
            Assert.False((bool)Invoca(model, "ControlloDateEventi", DateTime.MinValue, DateTime.MinValue));
        }

        /// <summary>
        /// A June 2024 model whose worker's contract has an integration profile of type N with the
        /// given profiles, and whose event starts on 3 June.
        /// </summary>
        private static CalcoloCedoliniVVM ModelloIntegrazione(DateTime assunzione, DateTime? fine, params Integrazioniprofili[] profili)
        {
            var model = Modello(2024, 6);
            model.DipendenteCorrente = new Dipendenti
            {
                DataAssunzione = assunzione,
                Contratto = new Contratti { ProfiloIntegrazione = new Integrazioni { Tipo = "N", Profili = new ObservableCollection<Integrazioniprofili>(profili) } }
            };
            model.EventoCorrente = new Cedolinieventi { DataInizio = new DateTime(2024, 6, 3), DataFine = fine };
            return model;
        }

        /// <summary>
        /// Bands ending at day 3, 20 and 180; the last two carry the INPS share and an indemnity
        /// code, and none has a company percentage.
        /// </summary>
        private static List<PeriodoEvento> Fasce() => new List<PeriodoEvento>
        {
            new PeriodoEvento { FinoA = 3, CodiceIntegrazione = 10 },
            new PeriodoEvento { FinoA = 20, PercentualeEnte = 50, CodiceIndennita = 1 },
            new PeriodoEvento { FinoA = 180, PercentualeEnte = 66.66m, CodiceIndennita = 3 }
        };

        /// <summary>
        /// Runs AggiungiIntegrazione for type M and reads the list back from the argument array,
        /// which reflection refreshes when that parameter is passed by reference.
        /// </summary>
        private static List<PeriodoEvento> Integra(CalcoloCedoliniVVM model)
        {
            var argomenti = new object[] { "M", Fasce() };
            Invoca(model, "AggiungiIntegrazione", argomenti);
            return (List<PeriodoEvento>)argomenti[1];
        }

        [Fact]
        public void Integrazione_malattia_fasce_del_profilo_per_anzianita()
        {
            // Hired June 2019: in June 2024 the seniority is 6, so the 10-year profile applies.
            var model = ModelloIntegrazione(new DateTime(2019, 6, 1), null,
                new Integrazioniprofili { Tipo = "M", Anzianita = 5, PercentualePeriodo1 = 10 },
                new Integrazioniprofili { Tipo = "M", Anzianita = 10, GiorniPeriodo1 = 60, PercentualePeriodo1 = 100, PercentualePeriodo2 = 50 },
                new Integrazioniprofili { Tipo = "I", Anzianita = 10, PercentualePeriodo1 = 100 });

            var fasce = Integra(model);
            // A new band ends at day 60, copied from the band it splits; the second slot, with no
            // day limit, runs to day 999 at 50%.
            Assert.Equal(new[] { 3, 20, 60, 180, 999 }, fasce.Select(f => f.FinoA));
            // The first 60 days get 100%, and the days after them get 50%.
            Assert.Equal(new[] { 100m, 100m, 100m, 50m, 50m }, fasce.Select(f => f.PercentualeAzienda));
            Assert.Equal(66.66m, fasce[2].PercentualeEnte);
        }

        [Fact]
        public void Integrazione_carenza_e_profilo_mancante()
        {
            // A five-day sickness under the seven-day limit loses the top-up of the first band.
            var model = ModelloIntegrazione(new DateTime(2019, 6, 1), new DateTime(2024, 6, 7),
                new Integrazioniprofili { Tipo = "M", Anzianita = 10, GiorniPeriodo1 = 20, PercentualePeriodo1 = 100, GiorniLimiteCarenza = 7 });
            // The event runs from 3 to 7 June; the expected shares are 0 for the band to day 3,
            // 100 for the band to day 20, and 0 beyond it, where the profile gives no second
            // percentage.
            Assert.Equal(new[] { 0m, 100m, 0m }, Integra(model).Select(f => f.PercentualeAzienda));

            // No profile reaches the seniority: the bands stay as they were.
            model = ModelloIntegrazione(new DateTime(2000, 1, 1), null, new Integrazioniprofili { Tipo = "M", Anzianita = 10, PercentualePeriodo1 = 100 });
            Assert.All(Integra(model), f => Assert.Equal(0m, f.PercentualeAzienda));
        }

        [Fact]
        public void Storico_enti_per_tipo_e_ente()
        {
            var model = Modello();
            Cedolini Cedolino(params Cedolinienti[] enti) => new Cedolini { Enti = new ObservableCollection<Cedolinienti>(enti) };
            model.StoricoCedolini = new ObservableCollection<Cedolini>
            {
                Cedolino(new Cedolinienti { Tipo = "I", IdEnte = 1, Imponibile1 = 1000m }, new Cedolinienti { Tipo = "E", IdEnte = 2, Imponibile1 = 70m }),
                Cedolino(new Cedolinienti { Tipo = "I", IdEnte = 3, Imponibile1 = 500m, ContributoDipendente1 = 46m }, new Cedolinienti { Tipo = "I", IdEnte = 1 })
            };
            // IdEnte 0 sums the field over every entity of the type across the history, 1000 + 500
            // = 1500; IdEnte 1 takes 1000, since its other row has no amount; an unknown type
            // gives 0.
            Assert.Equal(1500m, (decimal)Invoca(model, "DatoStoricoEnti", "I", 0, "Imponibile1"));
            Assert.Equal(1000m, (decimal)Invoca(model, "DatoStoricoEnti", "I", 1, "Imponibile1"));
            Assert.Equal(46m, (decimal)Invoca(model, "DatoStoricoEnti", "I", 0, "ContributoDipendente1"));
            Assert.Equal(0m, (decimal)Invoca(model, "DatoStoricoEnti", "X", 0, "Imponibile1"));
        }

        [Fact]
        public void Verifica730_crediti_oltre_le_ritenute_e_correzione_troncata()
        {
            var piedi = new ObservableCollection<Cedolinipiede>
            {
                new Cedolinipiede { Id = 1, AFCreditoIrpef = 600m, AFCreditoIrpefRegionale = 100m },
                new Cedolinipiede { Id = 2, AFCreditoCedolareSeccaConiuge = 300m }
            };
            // The credits 600 + 100 + 300 total 1000, above the 400 of withholdings, so two
            // entries come back, the first with 1000, 1000 and 400; with 1000 of withholdings none
            // do.
            var esito = CalcoloCedoliniProvider.Verifica730(piedi, 400m);
            Assert.Equal(2, esito.Count);
            Assert.Equal((1000m, 1000m, 400m), (esito[0].Competenze.Value, esito[0].CompetenzeLorde.Value, esito[0].Trattenute.Value));
            Assert.Empty(CalcoloCedoliniProvider.Verifica730(piedi, 1000m));   // the withholdings cover the credits

            // Each credit is scaled by withholdings over credits and truncated to the cent.
            var provider = (CalcoloCedoliniProvider)RuntimeHelpers.GetUninitializedObject(typeof(CalcoloCedoliniProvider));
            // 123.456 × 0.5 = 61.728, truncated to 61.72; a null value gives 0.
            Assert.Equal(61.72m, (decimal?)Invoca(provider, "CorreggiValore730", (decimal?)123.456m, 0.5m));
            Assert.Equal(0m, (decimal?)Invoca(provider, "CorreggiValore730", null, 0.5m));
        }
    }
}
