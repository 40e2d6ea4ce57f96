/*
 * Builds the production forecast view model without running its constructor and checks two things:
 * the shares it writes onto channel rows, and the messages its two analyses raise before any
 * booking is read. The helper sets only the working date, the date-type filter and the period on
 * an uninitialized instance. The share calculation is non-public, so it is reached through
 * reflection. Message checks count entries in the shared MessageBox.Shown list, so every read of
 * that list is taken under a lock on it.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using PrevisioneProduzione.Model;
using PrevisioneProduzione.VVModel;

namespace Hotel.Tests
{
    /// <summary>
    /// 338_PrevisioneProduzione: the shares of the production analysis, and the checks that stop the
    /// analysis and the turnover analysis before they read a booking.
    /// </summary>
    public class PrevisioneProduzioneTests
    {
        /// <summary>
        /// Every model built here gets this working date. The share helper also uses it as both
        /// ends of the period.
        /// </summary>
        static readonly DateTime DataLavoro = new DateTime(2025, 3, 15);

        static PrevisioneProduzioneVVM Modello(string tipodate, DateTime dal, DateTime al)
        {
            // GetUninitializedObject runs no constructor and no field initializer. Anything the
            // tested methods read beyond the four properties set below stays at its default, null
            // or zero.
            var model = (PrevisioneProduzioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(PrevisioneProduzioneVVM));
            model.DatiGeneraliHotel = new Obvitix { DataLavoro = DataLavoro };
            model.TipoDateFiltro = new Tabelle { Codice = tipodate };
            model.DataInizio = dal;
            model.DataFine = al;
            return model;
        }

        /// <summary>
        /// Calls AggiornaPercentuali by name with the rows, the channel id and the product, room
        /// and presence totals, plus a trailing 0m. A model with date type "P" is enough.
        /// </summary>
        static void Percentuali(ObservableCollection<StampaCanale> righe, int idcanale, decimal prodotto, decimal camere, decimal presenze) =>
            typeof(PrevisioneProduzioneVVM).GetMethod("AggiornaPercentuali", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(Modello("P", DataLavoro, DataLavoro), new object[] { righe, idcanale, prodotto, camere, presenze, 0m });

        [Fact]
        public void Le_quote_sono_sul_totale_e_sul_totale_del_canale()
        {
            // Trace for channel 1: product 300 of 6000 is 5%, and of the channel's 300+900=1200 is
            // 25%. Rooms 5 of 50 is 10%, and of 5+15=20 is 25%. Presences 10 of 100 is 10%, and of
            // 10+30=40 is 25%.
            var riga = new StampaCanale { IdCanale = 1, Prodotto = 300, Camere = 5, Presenze = 10 };
            var righe = new ObservableCollection<StampaCanale>
            {
                riga,
                new StampaCanale { IdCanale = 1, Prodotto = 900, Camere = 15, Presenze = 30 },
                new StampaCanale { IdCanale = 2, Prodotto = 4800, Camere = 30, Presenze = 60 }
            };

            Percentuali(righe, 1, 6000, 50, 100);

            Assert.Equal(5.00m, riga.ProdottoPercentuale);
            Assert.Equal(25.00m, riga.ProdottoPercentualeRelativa);
            Assert.Equal(10.00m, riga.CamerePercentuale);
            Assert.Equal(25.00m, riga.CamerePercentualeRelativa);
            Assert.Equal(10.00m, riga.PresenzePercentuale);
            Assert.Equal(25.00m, riga.PresenzePercentualeRelativa);
            // The row of channel 2 keeps its zero share, because only channel 1 was passed.
            Assert.Equal(0m, righe[2].ProdottoPercentuale);
        }

        [Fact]
        public void Un_totale_a_zero_lascia_la_quota_com_e()
        {
            // Product and presences total zero, so their shares stay 0 and no division happens.
            // Rooms 3 of 3 give 100%.
            var riga = new StampaCanale { IdCanale = 0, Prodotto = 0, Camere = 3, Presenze = 0 };

            Percentuali(new ObservableCollection<StampaCanale> { riga }, 0, 0, 3, 0);

            Assert.Equal(0m, riga.ProdottoPercentuale);
            Assert.Equal(0m, riga.ProdottoPercentualeRelativa);
            Assert.Equal(100.00m, riga.CamerePercentuale);
            Assert.Equal(0m, riga.PresenzePercentualeRelativa);
        }

        /// <summary>
        /// The first period starts one day before the 15 March working date. The second ends on 1
        /// April, before its 10 April start.
        /// </summary>
        [Theory]
        [InlineData(2025, 3, 14, 2025, 3, 31)]
        [InlineData(2025, 4, 10, 2025, 4, 1)]
        public void L_analisi_delle_presenze_rifiuta_un_periodo_non_valido(int a1, int m1, int g1, int a2, int m2, int g2)
        {
            var model = Modello("P", new DateTime(a1, m1, g1), new DateTime(a2, m2, g2));
            int prima;
            // Counting before and after, instead of checking presence, keeps the assertion exact
            // even when other tests have already recorded the same message. The lock guards the
            // shared list against tests running in parallel.
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count(x => x == "Periodo non valido!");

            model.Analisi();

            lock (System.Windows.MessageBox.Shown)
                Assert.Equal(prima + 1, System.Windows.MessageBox.Shown.Count(x => x == "Periodo non valido!"));
        }

        [Fact]
        public void L_analisi_del_fatturato_chiede_il_soggetto()
        {
            // Date type "A" and no subject set on the uninitialized model: AnalisiFatturato must
            // stop at the request for a subject.
            var model = Modello("A", DataLavoro, DataLavoro);

            model.AnalisiFatturato();

            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Inserire il soggetto per il quale effettuare l'analisi!", System.Windows.MessageBox.Shown);
        }
    }
}
