using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using GestioneAnagrafica.Model;
using Provvigioni.Model;
using Provvigioni.VVModel;
using PartitaAperta = Libreria.PartiteAperte.Partite;

namespace Contabilita.Tests
{
    /// <summary>
    /// The agents' commission print (ProvvigioniVVM.PreparaRigo, one commission row into the
    /// report's rows for the print type) and the budget's differences. The view model's
    /// constructor reads the database, so it is skipped; the agent's address is already the one
    /// in hand (CodiceAgente), so no row is read.
    /// </summary>
    public class ProvvigioniAgentiTests
    {
        private static ProvvigioniVVM Stampa(string tipostampa, params PartitaAperta[] partite)
        {
            var model = (ProvvigioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(ProvvigioniVVM));
            model.TipoStampa = tipostampa;
            model.ListaAgenti = new ObservableCollection<ListaAgenti> { new ListaAgenti { Id = 1, Codice = 5 } };
            model.ListaClienti = new ObservableCollection<Clienti> { new Clienti { Id = 10, Codice = 100, RagionprineVane = "Rossi" }, new Clienti { Id = 11, Codice = 101, RagionprineVane = "Bianchi" } };
            model.ListaPartite = new ObservableCollection<PartitaAperta>(partite);
            model.ElencoProvvigioniStampa = new ObservableCollection<ProvvigioniStampa>();
            model.ElencoComparativa = new ObservableCollection<ProvvigioniComparativa>();
            model.CodiceAgente = 5;
            model.AgenteStampa = new AnagraficaStampe { RagionprineVane = "Verdi agente" };
            return model;
        }

        private static ElencoProvvigioni Provvigione(int idmovimento, decimal imponibile, decimal provvigione, int idcliente = 10, int mese = 3)
        {
            return new ElencoProvvigioni { IdAgente = 1, CodiceAgente = 5, IdCliente = idcliente, IdMovimentoMagazzino = idmovimento, DataDocumento = new DateTime(2024, mese, 15), NumeroDocumento = idmovimento.ToString(), Imponibile = imponibile, Provvigione = provvigione };
        }

        private static PartitaAperta Partita(int idmovimento, decimal importo, decimal incassato)
        {
            return new PartitaAperta { Id = idmovimento, IdMovimentimagazzino = idmovimento, Importo = importo, Srenrilor = incassato, DaSaldare = importo - incassato };
        }

        private static void Prepara(ProvvigioniVVM model, ElencoProvvigioni item, string tipoincasso = "D", string anno = "")
        {
            typeof(ProvvigioniVVM).GetMethod("PreparaRigo", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, new object[] { item, tipoincasso, anno });
        }

        [Fact]
        public void StampaPerDataDocumento()
        {
            var model = Stampa("D", Partita(7, 1220, 1220));
            Prepara(model, Provvigione(7, 1000, 30));

            var rigo = Assert.Single(model.ElencoProvvigioniStampa);
            Assert.Equal(5, rigo.CodiceAgente);
            Assert.Equal("Verdi agente", rigo.RagionprineVaneAgente);
            Assert.Equal(100, rigo.CodiceCliente);
            Assert.Equal(1220, rigo.TotaleDocumento);
            Assert.Equal(30, rigo.Provvigioni);
            Assert.Equal(3.00m, rigo.Aliquota);
            Assert.Equal(string.Empty, rigo.TipoSaldo);
            Assert.Equal("+", rigo.SegnoDocumento);
        }

        [Fact]
        public void SoloDocumentiSaldati()
        {
            // Settled only: a document still open, even in part, is left out.
            var model = Stampa("D", Partita(7, 1000, 400), Partita(8, 500, 500));
            model.swSoloFtSaldate = true;
            Prepara(model, Provvigione(7, 800, 100));
            Prepara(model, Provvigione(8, 400, 20));
            Assert.Equal(new[] { 20m }, model.ElencoProvvigioniStampa.Select(x => x.Provvigioni));

            // Partly settled too: the commission is scaled to the share collected (400 of 1000),
            // a document with nothing collected is left out, one with no partita is kept.
            model = Stampa("D", Partita(7, 1000, 400), Partita(8, 500, 0));
            model.swSoloFtSaldate = true;
            model.swSoloFtSaldateParziale = true;
            Prepara(model, Provvigione(7, 800, 100));
            Prepara(model, Provvigione(8, 400, 20));
            Prepara(model, Provvigione(9, 300, 9));
            Assert.Equal(new[] { 40m, 9m }, model.ElencoProvvigioniStampa.Select(x => x.Provvigioni));
            Assert.Equal("P", model.ElencoProvvigioniStampa[0].TipoSaldo);
        }

        [Fact]
        public void FattureAgenteEIncassiStornati()
        {
            // What the agent has already invoiced is taken off the commission; a payment of type
            // "I" (a reversal) prints with a minus sign and negated amounts.
            var model = Stampa("I", Partita(7, 1000, 0));
            model.swEscludiFtAgente = true;
            var item = Provvigione(7, 1000, 50);
            item.ImportoFtAgente = 20;
            Prepara(model, item, "I");

            var rigo = Assert.Single(model.ElencoProvvigioniStampa);
            Assert.Equal(-30, rigo.Provvigioni);
            Assert.Equal(-1000, rigo.TotaleImponibile);
            Assert.Equal("-", rigo.SegnoDocumento);
            Assert.Equal("T", rigo.TipoSaldo);
        }

        [Fact]
        public void SinteticheClienteEAgente()
        {
            // One row per agent and customer, its rate worked out from the totals.
            var model = Stampa("S");
            Prepara(model, Provvigione(7, 1000, 30));
            Prepara(model, Provvigione(8, 1000, 50));
            Prepara(model, Provvigione(9, 500, 10, idcliente: 11));
            Assert.Equal(2, model.ElencoProvvigioniStampa.Count);
            Assert.Equal(80, model.ElencoProvvigioniStampa[0].Provvigioni);
            Assert.Equal(2000, model.ElencoProvvigioniStampa[0].TotaleImponibile);
            Assert.Equal(4.00m, model.ElencoProvvigioniStampa[0].Aliquota);

            // One row per agent, whose code and name stand in the customer's columns.
            model = Stampa("A");
            Prepara(model, Provvigione(7, 1000, 30));
            Prepara(model, Provvigione(9, 500, 10, idcliente: 11));
            var rigo = Assert.Single(model.ElencoProvvigioniStampa);
            Assert.Equal(5, rigo.CodiceCliente);
            Assert.Equal("Verdi agente", rigo.RagionprineVaneCliente);
            Assert.Equal(40, rigo.Provvigioni);
        }

        [Fact]
        public void ComparativaPerMese()
        {
            // The document's month picks the column; "AP" sends it to the previous year's ones.
            var model = Stampa("R");
            Prepara(model, Provvigione(7, 1000, 30, mese: 3));
            Prepara(model, Provvigione(8, 1000, 12, mese: 3));
            Prepara(model, Provvigione(9, 1000, 25, mese: 11), anno: "AP");

            var rigo = Assert.Single(model.ElencoComparativa);
            Assert.Equal(42, rigo.Provvigioni03);
            Assert.Equal(25, rigo.ProvvigioniAP11);
            Assert.Equal(0, rigo.Provvigioni11);
        }

        [Fact]
        public void BudgetDifferenzaEPercentuale()
        {
            var mese = new Agentibudget { ImportoBudget = 1000, Fatturato = 1200 };
            Assert.Equal(200, mese.DeltaImporto);
            Assert.Equal(20.00m, mese.DeltaPercentuale);

            // Turnover with no budget shows 100; neither shows nothing.
            Assert.Equal(100, new Agentibudget { Fatturato = 300 }.DeltaPercentuale);
            Assert.Null(new Agentibudget().DeltaPercentuale);
        }
    }
}
