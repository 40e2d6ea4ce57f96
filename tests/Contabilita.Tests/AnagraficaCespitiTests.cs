using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using AnagraficaCespiti.Model;
using AnagraficaCespiti.VVModel;
using LibreriaContabilita.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The fixed-assets registry (AnagraficaCespitiVVM): an asset's totals and net value
    /// (CalcoloTotali), which the depreciation, the prints and the posting read; the checks of the
    /// asset's page; the selection of the list print (SelezioneCespiti); the rounding of the quotas;
    /// the posting lines (ctrTipoMovimentoCespite). The view model's constructor reads
    /// the database, so it is skipped and the steps are reached by name.
    /// </summary>
    public class AnagraficaCespitiTests
    {
        private static AnagraficaCespitiVVM Modello()
        {
            var model = (AnagraficaCespitiVVM)RuntimeHelpers.GetUninitializedObject(typeof(AnagraficaCespitiVVM));
            model.TestoUnico = new DateTime(1987, 12, 31);
            model.ListaCespitiVoci = new ObservableCollection<Cespitivoci>
            {
                new Cespitivoci { Id = 1, Codice = "V1", Riduzione502008 = false },
            };
            return model;
        }

        private static object Chiama(AnagraficaCespitiVVM model, string metodo, params object[] argomenti)
        {
            return typeof(AnagraficaCespitiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        private static int ultimoid;

        private static Cespitimovimenti Mov(string tipo, int anno, decimal valore, int mese = 12, int giorno = 31, bool registro = true)
        {
            return new Cespitimovimenti { Id = ++ultimoid, TipoMovimento = tipo, DataMovimento = new DateTime(anno, mese, giorno), ValoreMovimento = valore, swRegistro = registro };
        }

        private static Cespitianagrafica Cespite(string tipo, params Cespitimovimenti[] movimenti)
        {
            return new Cespitianagrafica { Id = 7, IdVoce = 1, CodiceCespite = "C" + tipo, TipoCespite = tipo, ListaMovimenti = new ObservableCollection<Cespitimovimenti>(movimenti) };
        }

        private static TotaliCespite Totali(AnagraficaCespitiVVM model, Cespitianagrafica cespite, DateTime? fino = null, DateTime? calcolo = null)
        {
            Chiama(model, "CalcoloTotali", fino, calcolo, cespite);
            return model.TotaliCespiti;
        }

        [Fact]
        public void TotaliEValoreNettoDelCespite()
        {
            var acquisto = Mov("AC", 2020, 12000, 3, 10);
            acquisto.ValoreTerreno = 2000;
            acquisto.DataInizioUtilizzo = new DateTime(2020, 5, 1);
            var cespite = Cespite("MB", acquisto, Mov("SI", 2021, 500, 6, 1), Mov("FO", 2020, 1500), Mov("FO", 2021, 1575), Mov("ND", 2021, 100), Mov("VE", 2022, 6000, 6, 30));

            var totali = Totali(Modello(), cespite);

            // The land is left out of the purchase unless it is flagged as included.
            Assert.Equal(10000m, totali.Acquisto);
            Assert.Equal(10500m, totali.ValoreLordo);
            Assert.Equal(3075m, totali.FondoOrdinario);
            Assert.Equal(100m, totali.NonDeducibile);
            Assert.Equal(6000m, totali.Vendite);
            Assert.Equal(10500m - 3075m - 100m - 6000m, totali.ValoreNetto);
            Assert.Equal(new DateTime(2020, 5, 1), totali.DataInizioUtilizzo);
            Assert.Equal(2022, totali.AnnoUltimoAmmortamento);
            Assert.Equal("M", totali.TipoBene);
            Assert.Equal(1, totali.PercentualeAliquota);

            acquisto.swValoreTerrenoIncluso = true;
            Assert.Equal(12000m, Totali(Modello(), cespite).Acquisto);
        }

        [Fact]
        public void TotaliFinoAllaDataEDatiDelBene()
        {
            var model = Modello();
            var cespite = Cespite("FA", Mov("AC", 2020, 1000, 1, 15), Mov("FO", 2020, 100), Mov("SI", 2021, 50, 3, 1), Mov("FO", 2021, 100, registro: false), Mov("PV", 2022, 30));

            // The cut-off leaves out later movements, but the improvements follow their own date.
            var totali = Totali(model, cespite, new DateTime(2020, 12, 31), new DateTime(2021, 12, 31));
            Assert.Equal(1050m, totali.ValoreLordo);
            Assert.Equal(100m, totali.FondoOrdinario);
            Assert.Equal(950m, totali.ValoreNetto);
            // A building ("FA") is not movable; a gain raises the net value.
            Assert.Equal("I", totali.TipoBene);
            Assert.Equal(950m - 100m + 30m, Totali(model, cespite).ValoreNetto);
            // Only a registered quota moves the last depreciation year.
            Assert.Equal(2022, model.TotaliCespiti.AnnoUltimoAmmortamento);
            Assert.Equal(2020, Totali(model, cespite, new DateTime(2021, 12, 31)).AnnoUltimoAmmortamento);

            // A movable asset never depreciated counts its first rate halved (2), except in 2008
            // where the item allows no reduction.
            var nuovo = Cespite("MB", Mov("AC", 2020, 1000, 1, 15));
            Assert.Equal(2, Totali(model, nuovo).PercentualeAliquota);
            model.AnnoCalcolo = 2008;
            Assert.Equal(1, Totali(model, nuovo).PercentualeAliquota);
        }

        [Fact]
        public void ControlliDellAnagrafica()
        {
            var model = Modello();
            model.AttivitaCorrente = new Aziendeattivita { Id = 3 };
            var esistente = new Cespitianagrafica { Id = 1, IdAttivita = 3, CodiceCespite = "A1" };
            model.ListaCespiti = new ObservableCollection<Cespitianagrafica> { esistente, new Cespitianagrafica { Id = 2, IdAttivita = 4, CodiceCespite = "B1" } };

            // An asset code stands once in an activity; the asset itself may be saved again.
            model.CespiteCorrente = new Cespitianagrafica { IdAttivita = 3, CodiceCespite = "A1" };
            Assert.False((bool)Chiama(model, "AbilitaAggiornaCommand"));
            model.CespiteCorrente.CodiceCespite = "B1";
            Assert.True((bool)Chiama(model, "AbilitaAggiornaCommand"));
            model.CespiteCorrente = esistente;
            Assert.True((bool)Chiama(model, "AbilitaAggiornaCommand"));

            // The rate is the latest one not after the year the asset came into use.
            model.ListaCespitiVoci[0].ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>
            {
                new Cespiticoefficienti { Anno = 2015, Aliquota = 12 }, new Cespiticoefficienti { Anno = 2021, Aliquota = 15 },
            };
            esistente.IdVoce = 1;
            model.TotaliCespiti = new TotaliCespite { DataAcquisto = new DateTime(2020, 11, 1), DataInizioUtilizzo = new DateTime(2021, 2, 1) };
            model.LeggiCoefficiente();
            Assert.Equal(15m, model.CoefficienteCorrente.Aliquota);
            model.TotaliCespiti.DataInizioUtilizzo = new DateTime(2020, 11, 1);
            model.LeggiCoefficiente();
            Assert.Equal(12m, model.CoefficienteCorrente.Aliquota);

            // A site that is not the contract's is refused.
            model.ListaCommesse = new ObservableCollection<Aziendeappaltocommessa> { new Aziendeappaltocommessa { Id = 5, Cantiere = 8 } };
            Assert.True((bool)Chiama(model, "ctrCantiere", (int?)5, (int?)8));
            Assert.False((bool)Chiama(model, "ctrCantiere", (int?)5, (int?)9));
            Assert.True((bool)Chiama(model, "ctrCantiere", null, (int?)9));
        }

        [Fact]
        public void SelezioneDellElenco()
        {
            var model = Modello();
            var venduto = Cespite("MB", Mov("AC", 2019, 1000, 2, 1), Mov("VE", 2021, 800, 4, 1));
            var fermo = Cespite("MB", Mov("AC", 2020, 500, 2, 1));
            fermo.swBeneNonUtilizzato = true;
            var altro = Cespite("MB", Mov("AC", 2020, 700, 2, 1));
            altro.IdVoce = 2;
            model.ListaCespitiVoci.Add(new Cespitivoci { Id = 2, Codice = "V2" });
            model.ListaCespiti = new ObservableCollection<Cespitianagrafica> { venduto, fermo, altro };
            ObservableCollection<Cespitianagrafica> Selezione(int? anno, string venduti, string nonutilizzati, int? voce, bool noammortizzati)
            {
                Chiama(model, "SelezioneCespiti", anno, anno, venduti, nonutilizzati, voce, noammortizzati);
                return model.ElencoCespiti;
            }

            Assert.Equal(new[] { venduto, altro }, Selezione(null, null, "E", null, false));
            Assert.Equal(new[] { fermo, altro }, Selezione(2020, null, null, null, false));
            Assert.Equal(new[] { venduto }, Selezione(null, "V", null, null, false));
            Assert.Equal(new[] { fermo }, Selezione(null, "E", "U", 1, false));
            // Assets disposed of in the year asked (or the last movement's year) are left out.
            Assert.Equal(new[] { fermo, altro }, Selezione(null, null, null, null, true));
            // The totals of each asset stay on it for the print.
            Assert.Equal(200m, venduto.TotaliCespite.ValoreNetto);
        }

        [Fact]
        public void ArrotondamentoDelleQuote()
        {
            var model = Modello();
            model.DgContabilita = new Dgcontabilita();
            Assert.Equal(1234.57m, Chiama(model, "ArrotondaValore", 1234.567m));
            model.DgContabilita.CespitiArrotondamentoQuote = "D";
            Assert.Equal(1234.6m, Chiama(model, "ArrotondaValore", 1234.567m));
            model.DgContabilita.CespitiArrotondamentoQuote = "C";
            Assert.Equal(1235m, Chiama(model, "ArrotondaValore", 1234.567m));
        }

        [Fact]
        public void RigheDellaContabilizzazione()
        {
            var model = Modello();
            model.ListaCausali = new ObservableCollection<Causalicontabili> { new Causalicontabili { Id = 9 } };
            var voce = model.ListaCespitiVoci[0];
            var cespite = Cespite("MB");
            cespite.IdCentroCosto = 4;
            var pn = new Primanota { ListaConti = new ObservableCollection<Primanotaconti>() };
            object[] Quota(string tipo, decimal valore, int? causale, int? contodg, int? contovoce, int? fondo) =>
                new object[] { tipo, cespite, voce, valore, causale, contodg, contovoce, null, fondo, pn, new DateTime(2021, 12, 31) };

            // The item's cost account wins over the general one; equal lines add up.
            Chiama(model, "ctrTipoMovimentoCespite", Quota("FO", 1000, 9, 50, 51, 60));
            Chiama(model, "ctrTipoMovimentoCespite", Quota("FO", 400, 9, 50, 51, 60));
            Chiama(model, "ctrTipoMovimentoCespite", Quota("ND", 100, 9, 50, null, 61));
            Assert.Equal(4, pn.ListaConti.Count);
            Assert.Equal(1400m, pn.ListaConti.Single(x => x.IdScheda == 51).ImportoDare);
            Assert.Equal(1400m, pn.ListaConti.Single(x => x.IdScheda == 60 && x.SegnoCausale == "A").ImportoAvere);
            Assert.Equal(100m, pn.ListaConti.Single(x => x.IdScheda == 50).ImportoDare);
            Assert.Equal(new[] { 1, 2, 3, 4 }, pn.ListaConti.Select(x => x.Rigo));
            Assert.All(pn.ListaConti, x => Assert.Equal(4, x.IdCentrocosto));

            // Without the fund account only the cost side is written and a note tells it; without
            // the causal nothing is written.
            Chiama(model, "ctrTipoMovimentoCespite", Quota("FA", 200, 9, 52, null, null));
            Assert.Equal(5, pn.ListaConti.Count);
            Assert.Contains("inesistente : voce V1", model.ContabilizzazioneNote);
            Chiama(model, "ctrTipoMovimentoCespite", Quota("FO", 300, null, 50, 51, 60));
            Assert.Equal(5, pn.ListaConti.Count);
        }
    }
}
