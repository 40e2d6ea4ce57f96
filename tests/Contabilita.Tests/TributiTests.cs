/*
 * The Modello helper makes the view model without its constructor, loads the given F24 codes, and
 * sets a current payment of 1000 for code 1001, month 3, TipoImporto "D", with no usages. Esegui
 * calls a private method by name. The message tests take MessageBox.Shown's count before the
 * action and read only what came after, under the list's lock, since other tests add to it at the
 * same time. Between tests only that static list is shared.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using Tributi.Model;
using Tributi.VVModel;
using TributoModel = Tributi.Model.Tributi;

namespace Contabilita.Tests
{
    /// <summary>
    /// The taxes paid (174): a payment's residual and required fields, the fields its F24 code
    /// fills in, the amount an offset proposes, the checks before a payment is saved, and the
    /// COVID instalments' rules. The view model's constructor reads the database, so it is made
    /// without it, with the lists that it would load.
    /// </summary>
    public class TributiTests
    {
        private static TributiVVM Modello(params Tabf24[] codici)
        {
            var model = (TributiVVM)RuntimeHelpers.GetUninitializedObject(typeof(TributiVVM));
            model.ListaCodiciF24 = new ObservableCollection<Tabf24>(codici);
            // These defaults make the payment valid as it stands: a nonzero amount, a month and a
            // code.
            model.ItemCorrente = new TributoModel { IdAzienda = 1, Anno = 2024, Mese = 3, Tipo = "E", Codice = "1001", Provenienza = "M", TipoImporto = "D", Importo = 1000, Utilizzi = new ObservableCollection<Tributiutilizzo>() };
            return model;
        }

        private static object Esegui(TributiVVM model, string metodo)
        {
            return typeof(TributiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        /// <summary>
        /// Skip(dopo) keeps only the messages shown after the count was taken.
        /// </summary>
        private static List<string> Messaggi(int dopo)
        {
            lock (MessageBox.Shown) return MessageBox.Shown.Skip(dopo).ToList();
        }

        [Fact]
        public void IlResiduoEIlDebitoMenoGliUtilizzi()
        {
            // Worked figures: 300 + 200 = 500 used, so the residual is 1000 - 500 = 500.
            var tributo = Modello().ItemCorrente;
            tributo.Utilizzi.Add(new Tributiutilizzo { Importo = 300 });
            tributo.Utilizzi.Add(new Tributiutilizzo { Importo = 200 });

            Assert.Equal(500, tributo.Utilizzato);
            Assert.Equal(500, tributo.Residuo);
            Assert.Null(tributo["Codice"]);
            Assert.True(tributo.IsValid);

            // A zero amount is a missing one; the message goes to that field alone.
            tributo.Importo = 0;
            Assert.Null(tributo["Codice"]);
            Assert.False(tributo.IsValid);
            Assert.Equal("Campo obbligatorio", tributo["Importo"]);
        }

        [Fact]
        public void SiAggiornaConResiduoNonNegativoEMeseSalvoIlCreditoIniziale()
        {
            var model = Modello();
            _ = model.ItemCorrente["Importo"];
            Assert.True((bool)Esegui(model, "AbilitaAggiornaCommand"));

            // Month 0 closes the gate, but TipoImporto "CI" opens it again. A usage of 1200 then
            // leaves a residual of -200, which closes it.
            model.ItemCorrente.Mese = 0;
            Assert.False((bool)Esegui(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.TipoImporto = "CI";
            Assert.True((bool)Esegui(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.Utilizzi.Add(new Tributiutilizzo { Importo = 1200 });
            Assert.False((bool)Esegui(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void IlCodiceF24ProponeMeseDiRiferimentoEPeriodo()
        {
            // A code flagged for the reference month proposes NumeroRate from the payment's month
            // (3). PeriodoDa and PeriodoA take the code's format strings.
            var model = Modello(new Tabf24 { Codice = "1001", swMeseRiferimento = true, FormatoInizio = "MMAAAA", FormatoFine = "MMAAAA" });

            Esegui(model, "ControlloMeseRate");
            Assert.Equal(3, model.ItemCorrente.NumeroRate);
            Assert.Equal("MMAAAA", model.ItemCorrente.PeriodoDa);
            Assert.Equal("MMAAAA", model.ItemCorrente.PeriodoA);

            // What is already typed stays; a code missing from the table proposes nothing.
            model.ItemCorrente.NumeroRate = 7;
            model.ItemCorrente.PeriodoDa = "2023";
            Esegui(model, "ControlloMeseRate");
            Assert.Equal(7, model.ItemCorrente.NumeroRate);
            Assert.Equal("2023", model.ItemCorrente.PeriodoDa);
            // Code 9999 is not in ListaCodiciF24, so a null PeriodoA stays null.
            model.ItemCorrente.Codice = "9999";
            model.ItemCorrente.PeriodoA = null;
            Esegui(model, "ControlloMeseRate");
            Assert.Null(model.ItemCorrente.PeriodoA);
        }

        [Fact]
        public void LUtilizzoProponeIlMinoreDeiDueResidui()
        {
            // The current payment's residual is 1000. Tax 5 has 120 left and tax 6 has 2500 - 500
            // = 2000 left, so the proposals are min(1000, 120) = 120 and min(1000, 2000) = 1000.
            var model = Modello();
            model.ListaAltriTributi = new ObservableCollection<TributoModel>
            {
                new TributoModel { Id = 5, Importo = 120 },
                new TributoModel { Id = 6, Importo = 2500, Utilizzi = new ObservableCollection<Tributiutilizzo> { new Tributiutilizzo { Importo = 500 } } },
            };
            model.UtilizzoCorrente = new Tributiutilizzo { Provenienza = "AC", IdTributoProvenienza = 5 };
            Esegui(model, "ImportoUtilizzo");
            Assert.Equal(120, model.UtilizzoCorrente.Importo);

            model.UtilizzoCorrente = new Tributiutilizzo { Provenienza = "AC", IdTributoProvenienza = 6 };
            Esegui(model, "ImportoUtilizzo");
            Assert.Equal(1000, model.UtilizzoCorrente.Importo);

            // Nothing is proposed for a VAT settlement, nor over an amount already typed.
            model.UtilizzoCorrente = new Tributiutilizzo { Provenienza = "LI", IdTributoProvenienza = 5 };
            Esegui(model, "ImportoUtilizzo");
            Assert.Equal(0, model.UtilizzoCorrente.Importo);
            model.UtilizzoCorrente = new Tributiutilizzo { Provenienza = "AC", IdTributoProvenienza = 5, Importo = 80 };
            Esegui(model, "ImportoUtilizzo");
            Assert.Equal(80, model.UtilizzoCorrente.Importo);
        }

        [Theory]
        [InlineData(true, false, null, "Impostare il codice ufficio!")]
        [InlineData(false, true, "T12", "Impostare il codice atto!")]
        public void IlCodiceF24ChiedeUfficioEAtto(bool ufficio, bool atto, string codiceufficio, string messaggio)
        {
            var model = Modello(new Tabf24 { Codice = "1001", swCodiceUfficio = ufficio, swCodiceAtto = atto });
            model.ItemCorrente.CodiceUfficio = codiceufficio;
            int dopo;
            // The count is taken under the lock, as the Messaggi helper reads it.
            lock (MessageBox.Shown) dopo = MessageBox.Shown.Count;

            model.Aggiorna();

            Assert.Contains(messaggio, Messaggi(dopo));
        }

        [Fact]
        public void RateCovidNonAmmesse()
        {
            var model = Modello(new Tabf24 { Codice = "1001" });
            int dopo;
            lock (MessageBox.Shown) dopo = MessageBox.Shown.Count;

            // On the payment: 5 first-part instalments are too many.
            model.ItemCorrente.RateCovid = 500;
            model.Aggiorna();
            // In the instalment list: February 2021 takes no second-part instalments.
            model.MeseCorrente = 2;
            model.AnnoCorrente = 2021;
            model.RateCovid = 204;
            var riga = new TributoModel { Importo = 1000, Selezione = true };
            model.ListaTributiResidui = new ObservableCollection<TributoModel> { riga };
            Esegui(model, "AggiornaRateCovid");

            Assert.Equal(2, Messaggi(dopo).Count(m => m == "Rate COVID non ammesse!"));
            Assert.Null(riga.RateCovid);
        }

        [Fact]
        public void UnaRataCovidSottoI50EuroLasciaIlTributoContrassegnato()
        {
            // The period is August 2020. The unselected row must not be touched.
            var model = Modello();
            model.MeseCorrente = 8;
            model.AnnoCorrente = 2020;
            // 204: the amount is halved, then 2 and 4 instalments: 150 gives 37.50 and 18.75;
            // 400 with 108 gives 200 in one and 25 in 8.
            model.RateCovid = 204;
            var piccolo = new TributoModel { Importo = 150, Selezione = true, CodiceAzienda = 2 };
            var escluso = new TributoModel { Importo = 5000, Selezione = false, CodiceAzienda = 1 };
            model.ListaTributiResidui = new ObservableCollection<TributoModel> { piccolo, escluso };
            int dopo;
            lock (MessageBox.Shown) dopo = MessageBox.Shown.Count;

            // The call is run twice, each time with a different plan and amount. Each run shows
            // the warning once, so two are counted, and the selected row's RateCovid stays null.
            Esegui(model, "AggiornaRateCovid");
            model.RateCovid = 108;
            piccolo.Importo = 400;
            Esegui(model, "AggiornaRateCovid");

            Assert.Null(piccolo.RateCovid);
            Assert.Null(escluso.RateCovid);
            // After the runs the list is expected in a new order: escluso (CodiceAzienda 1) comes
            // before piccolo (2).
            Assert.Equal(new[] { escluso, piccolo }, model.ListaTributiResidui);
            Assert.Equal(2, Messaggi(dopo).Count(m => m == "Controllare la rateazione dei tributi rimasti contrassegnati!"));
        }

        [Fact]
        public void IlResiduoInStampaContaINulliComeZero()
        {
            // The null Utilizzato counts as 0: 1000 - 0 - 250 = 750.
            var dato = new DatoStampa { Importo = 1000, Utilizzato = null, AltroUtilizzo = 250 };
            Assert.Equal(750, dato.Residuo);
        }
    }
}
