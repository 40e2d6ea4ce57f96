/*
 * Checks how AnticipoPrenotazioniProvider takes service department shares off sold values in the
 * sold-to-date, analysis and daily analysis rows, and how its day grid grows. Provider builds the
 * provider without a constructor and fills its private lists by reflection: service 5 with the
 * given shares, subject 7 with code 1201, and channel 3 named Web. Quota builds a share set valid
 * from a date, and Addebiti builds two charges on service 5, of which only the first has
 * ScorporaQuote.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using AnticipoPrenotazioni.DataAccess;
using AnticipoPrenotazioni.Model;
using Addebito = Prenotazioni.Model.Prenotazioniaddebiti;

namespace Hotel.Tests
{
    /// <summary>
    /// 133_AnticipoPrenotazioni: the department shares taken out of the sold value (scorporo
    /// quote) in the sold-to-date, analysis and daily analysis prints, and the day grid of the
    /// management export.
    /// </summary>
    public class AnticipoPrenotazioniTests
    {
        const int IdServizio = 5;

        static AnticipoPrenotazioniProvider Provider(params Serviziquote[] quote)
        {
            var provider = (AnticipoPrenotazioniProvider)RuntimeHelpers.GetUninitializedObject(typeof(AnticipoPrenotazioniProvider));
            void Imposta(string campo, object valore) =>
                typeof(AnticipoPrenotazioniProvider).GetField(campo, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(provider, valore);
            // The service Id equals the charges' IdServizio, which is how a charge reaches these
            // shares.
            Imposta("listaservizi", new ObservableCollection<Servizi> { new Servizi { Id = IdServizio, ListaQuote = new ObservableCollection<Serviziquote>(quote) } });
            Imposta("listaclifor", new ObservableCollection<Clifor> { new Clifor { Id = 7, Codice = 1201, RagionprineVane = "Agenzia Sole" } });
            Imposta("listacanali", new ObservableCollection<Canali> { new Canali { Id = 3, Descrizione = "Web", Tipo = "C" } });
            return provider;
        }

        /// <summary>
        /// Unset departments are 0. A set weighs the sum of its four departments, so 10, 5, 0 and 2
        /// give 17 a night per guest.
        /// </summary>
        static Serviziquote Quota(DateTime dal, decimal q1, decimal q2 = 0, decimal q3 = 0, decimal q4 = 0) =>
            new Serviziquote { DataValidita = dal, QuotaReparto01 = q1, QuotaReparto02 = q2, QuotaReparto03 = q3, QuotaReparto04 = q4 };

        static ObservableCollection<Addebito> Addebiti(DateTime dal, DateTime? al = null) => new ObservableCollection<Addebito>
        {
            new Addebito { IdServizio = IdServizio, DataInizio = dal, DataFine = al, ScorporaQuote = true },
            // A charge not marked ScorporaQuote takes nothing out.
            new Addebito { IdServizio = IdServizio, DataInizio = dal, DataFine = al }
        };

        [Fact]
        public void Il_venduto_perde_ogni_notte_le_quote_in_vigore_per_ospite()
        {
            var provider = Provider(Quota(new DateTime(2025, 7, 11), 10, 5, 0, 2), Quota(new DateTime(2025, 7, 13), 20));
            var lista = new ObservableCollection<StampaVenduto> { new StampaVenduto { Data = new DateTime(2025, 7, 10), ValoreAC = 100 } };
            DateTime arrivo = new DateTime(2025, 7, 10);

            // The call passes two guests and false for the previous-year flag. Each night's total
            // is multiplied by the guests and written negative into ValoreAC, so 17 gives -34 and
            // 20 gives -40. Each amount goes on a new row because the list held only the 10th,
            // whose 100 is left as it was.
            provider.ScorporoQuoteVenduto(new DateTime(2025, 7, 1), new DateTime(2025, 7, 31), arrivo, arrivo.AddDays(4), Addebiti(arrivo), lista, 2, false);

            // The 10th is before every share, the 11th and 12th take 17 a guest, the 13th 20; the
            // departure day is not a night.
            Assert.Equal(new decimal?[] { 100, -34, -34, -40 }, lista.OrderBy(x => x.Data).Select(x => x.ValoreAC));
            Assert.Equal(arrivo.AddDays(3), lista.Max(x => x.Data));
            // With the flag false, ValoreAP stays null on every row, old and new.
            Assert.All(lista, x => Assert.Null(x.ValoreAP));
        }

        [Fact]
        public void Lanno_precedente_va_sulla_riga_di_questanno_con_le_quote_di_allora()
        {
            // A 2024 stay must take the 17 in force on its own nights, not the 50 in force on the
            // dates of the rows it lands on.
            var provider = Provider(Quota(new DateTime(2024, 7, 1), 17), Quota(new DateTime(2025, 7, 1), 50));
            var lista = new ObservableCollection<StampaVenduto>();
            DateTime arrivo = new DateTime(2024, 7, 10);

            // true marks the previous year. One guest over two nights writes -17 into ValoreAP of
            // rows dated a year later, 10 and 11 July 2025, and leaves ValoreAC null.
            provider.ScorporoQuoteVenduto(new DateTime(2024, 7, 1), new DateTime(2024, 7, 31), arrivo, arrivo.AddDays(2), Addebiti(arrivo), lista, 1, true);

            Assert.Equal(new[] { new DateTime(2025, 7, 10), new DateTime(2025, 7, 11) }, lista.Select(x => x.Data));
            Assert.All(lista, x => Assert.Equal(-17m, x.ValoreAP));
            Assert.All(lista, x => Assert.Null(x.ValoreAC));
        }

        [Fact]
        public void Lanalisi_toglie_le_quote_dei_soli_giorni_delladdebito_dalla_riga_del_canale_e_soggetto()
        {
            var provider = Provider(Quota(new DateTime(2025, 1, 1), 10, 5, 0, 2));
            // Both rows belong to subject 7. Only the one on channel 3, matching the channel and
            // subject given as the last arguments, may change, so the channel 4 row keeps its 300.
            var altra = new StampaAnalisi { IdCanale = 4, IdSoggetto = 7, ProdottoAC = 300 };
            var riga = new StampaAnalisi { IdCanale = 3, IdSoggetto = 7, ProdottoAC = 500 };
            var lista = new ObservableCollection<StampaAnalisi> { altra, riga };
            DateTime arrivo = new DateTime(2025, 7, 10);

            // The charge runs from the 11th to the 12th of a stay from the 10th to the 14th.
            provider.ScorporoQuoteAnalisi(new DateTime(2025, 7, 1), new DateTime(2025, 7, 31), arrivo, arrivo.AddDays(4),
                Addebiti(arrivo.AddDays(1), arrivo.AddDays(2)), lista, 1, false, 3, 7);

            // The stay has four nights, but only the charge's 11th and 12th count, with the end
            // date included. That gives 2 × 17 × 1 guest = 34 off 500; ProdottoAP reads 0 and no
            // row is added.
            Assert.Equal(500 - 2 * 17m, riga.ProdottoAC);
            Assert.Equal(0m, riga.ProdottoAP);
            Assert.Equal(300m, altra.ProdottoAC);
            Assert.Equal(2, lista.Count);
        }

        [Fact]
        public void Lanalisi_giornaliera_apre_la_riga_del_giorno_col_soggetto_e_il_canale()
        {
            var provider = Provider(Quota(new DateTime(2025, 1, 1), 8));
            var lista = new ObservableCollection<StampaAnalisi>();
            DateTime arrivo = new DateTime(2025, 7, 10), giorno = new DateTime(2025, 6, 2);

            // With an empty list, a row is opened dated giorno, 2 June, rather than on a stay
            // date, and named after subject 7 and channel 3 from the provider's lists. true sends
            // 3 nights × 2 guests × 8 = 48 off into ProdottoAP.
            provider.ScorporoQuoteAnalisiGiornaliera(new DateTime(2025, 7, 1), new DateTime(2025, 7, 31), arrivo, arrivo.AddDays(3), Addebiti(arrivo), lista, 2, true, 3, 7, giorno);

            var riga = Assert.Single(lista);
            Assert.Equal(giorno, riga.Data);
            Assert.Equal(1201, riga.CodiceSoggetto);
            Assert.Equal("Agenzia Sole", riga.DescrizioneSoggetto);
            Assert.Equal("Web", riga.DescrizioneCanale);
            Assert.Equal(-3 * 16m, riga.ProdottoAP);
            Assert.Equal(0m, riga.ProdottoAC);
        }

        [Fact]
        public void La_griglia_dei_giorni_cresce_solo_in_avanti_con_una_voce_per_tipologia_e_canale()
        {
            var provider = Provider();
            // ControlloDataMax is private. Its second parameter is passed by reference, and Invoke
            // copies the updated date back into the argument array, which the test reads
            // afterwards.
            MethodInfo controllo = typeof(AnticipoPrenotazioniProvider).GetMethod("ControlloDataMax", BindingFlags.NonPublic | BindingFlags.Instance);
            var giorni = new ObservableCollection<DatiGiornoGT>();
            var tipologie = new ObservableCollection<Tipologierisorse> { new Tipologierisorse { Id = 1, Codice = "DBL" }, new Tipologierisorse { Id = 2, Codice = "SGL" } };
            var canali = new ObservableCollection<Canali> { new Canali { Id = 3 } };
            DateTime inizio = new DateTime(2025, 3, 1);
            // The grid starts empty with the last date set to the day before 1 March, so the first
            // call up to the 3rd adds the 1st to the 3rd.
            object[] argomenti = { giorni, inizio.AddDays(-1), inizio.AddDays(2), tipologie, canali };

            controllo.Invoke(provider, argomenti);
            // A target before the last date adds nothing. The 4th then adds only itself, so the
            // days stay consecutive without repeats.
            argomenti[2] = inizio.AddDays(1);
            controllo.Invoke(provider, argomenti);
            argomenti[2] = inizio.AddDays(3);
            controllo.Invoke(provider, argomenti);

            Assert.Equal(Enumerable.Range(0, 4).Select(i => inizio.AddDays(i)), giorni.Select(x => x.Data));
            Assert.Equal(inizio.AddDays(3), argomenti[1]);
            Assert.All(giorni, g => Assert.Equal(new[] { "DBL", "SGL" }, g.ListaTipologie.Select(t => t.Codice)));
            Assert.All(giorni, g => Assert.Equal(3, Assert.Single(g.ListaCanali).Id));
        }
    }
}
