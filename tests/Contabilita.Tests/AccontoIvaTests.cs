/*
 * The tests drive the VAT advance checks (CtrEsonero) and the advance calculation (CalcoloAcconto)
 * on a model built with no constructor by Modello. Each test then changes only the one figure that
 * decides its case, and reads the outcome from swEsonero, ImportoAcconto or the shared
 * MessageBox.Shown list.
 */
using System.Runtime.CompilerServices;
using System.Windows;
using AccontoIva.VVModel;
using LibreriaContabilita.Model;
using Aziende = GestioneAnagrafica.Model.Aziende;
using Aziendeattivitadatiannuali = AccontoIva.Model.Aziendeattivitadatiannuali;

namespace Contabilita.Tests
{
    /// <summary>
    /// The December VAT advance (084): whether it is due (CtrEsonero) and its amount, the
    /// percentage of the base with its minimum (CalcoloAcconto). The view model's constructor and
    /// the reading of last year's settlements go to the database, so the model is made without
    /// them, with the figures the reading would leave (the suite's defaults: 88 per cent, 103.29).
    /// </summary>
    public class AccontoIvaTests
    {
        private static AccontoIvaVVM Modello(string periodicita = "M")
        {
            // GetUninitializedObject runs no constructor and no field initializer, so every
            // property that CtrEsonero or CalcoloAcconto reads has to be set by hand below.
            var model = (AccontoIvaVVM)RuntimeHelpers.GetUninitializedObject(typeof(AccontoIvaVVM));
            model.DgContabilita = new Dgcontabilita { PercentualeAccontoIva = 88, ImportoMinimoAccontoIva = 103.29M };
            model.ImportoBaseAcconto = 117.38M;
            model.AziendaCorrente = new Aziende { DataInizioAttivita = new DateTime(2010, 1, 1) };
            model.AttivitaDatiAnnuali = new Aziendeattivitadatiannuali { Anno = 2025, PeriodicitaIva = periodicita };
            model.EsercizioAcconto = 2025;
            // This date is the deadline that the company's closing date is compared with: 30 June
            // 2025 falls before it and excludes the advance, while 15 December 2025 falls after it
            // and does not.
            model.DataFineAttivita = new DateTime(2025, 11, 30);
            model.DicembreAP = 1000M;
            return model;
        }

        [Fact]
        public void LAccontoEL88PerCentoDellaBaseEsiPuoRegistrare()
        {
            var model = Modello();
            // The flag comes from CtrEsonero first, because CalcoloAcconto can clear it when the
            // amount falls under the minimum.
            model.swEsonero = model.CtrEsonero();
            model.ImportoBase = 1234.56M;

            model.CalcoloAcconto();

            Assert.True(model.swEsonero);
            // 1234.56 × 88% = 1086.4128, rounded to 1086.41.
            Assert.Equal(1086.41M, model.ImportoAcconto);
        }

        [Fact]
        public void UnAccontoSottoIlMinimoNonEDovuto()
        {
            var model = Modello();
            model.swEsonero = true;
            model.ImportoBase = 100M;

            model.CalcoloAcconto();

            // 100 × 88% = 88, which is under the 103.29 minimum, so the amount is still computed
            // but the flag goes false.
            Assert.Equal(88M, model.ImportoAcconto);
            Assert.False(model.swEsonero);
            // Shown is one static list filled by every test, and tests may run in parallel, so the
            // lock is taken and a matching message is searched for instead of reading the last
            // one.
            lock (MessageBox.Shown) Assert.Contains(MessageBox.Shown, m => m.StartsWith("Importo acconto inferiore a "));
        }

        [Theory]
        [InlineData("cessata", "Azienda cessata")]
        [InlineData("inizio", "Inizio attività anno corrente")]
        [InlineData("credito", "Credito imposta anno precedente")]
        [InlineData("debito", "Debito anno precedente inferiore a ")]
        [InlineData("annuale", "Periodicità IVA annuale")]
        public void LAccontoNonEDovuto(string caso, string messaggio)
        {
            var model = Modello(caso == "annuale" ? "A" : "M");
            if (caso == "cessata") model.AziendaCorrente.DataFineAttivita = new DateTime(2025, 6, 30);
            if (caso == "inizio") model.AziendaCorrente.DataInizioAttivita = new DateTime(2025, 2, 1);
            if (caso == "credito") model.CreditoAP = -50M;
            // 117.37 is one cent under the ImportoBaseAcconto of 117.38 set in Modello; the
            // default 1000 stays above it.
            if (caso == "debito") model.DicembreAP = 117.37M;

            Assert.False(model.CtrEsonero());
            lock (MessageBox.Shown) Assert.Contains(MessageBox.Shown, m => m.StartsWith(messaggio));
        }

        [Fact]
        public void UnaChiusuraDopoIlTermineOUnDebitoNulloNonEscludonoLAcconto()
        {
            var model = Modello();
            model.AziendaCorrente.DataFineAttivita = new DateTime(2025, 12, 15);
            // A debt of zero does not trip the below-threshold exclusion that 117.37 trips in the
            // theory above.
            model.DicembreAP = 0M;

            Assert.True(model.CtrEsonero());
        }
    }
}
