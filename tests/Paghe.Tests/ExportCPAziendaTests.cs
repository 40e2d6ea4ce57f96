/*
 * Runs the company export's balance and due-date calculations on in-memory data. SommaSaldi folds
 * ledger rows into one balance per account, stamped with the given year and account type.
 * CalcoloTotaliScadenze sets each due date's paid and open amounts and its last operation date,
 * then totals them on the open item.
 */
using System.Collections.ObjectModel;
using ExportCPAzienda.DataAccess;
using static Libreria.PartiteAperte;

namespace Paghe.Tests
{
    /// <summary>
    /// The companies' export (103): the year's balances of the accounts written to the balance
    /// files, and the open due dates that go to the due-date file.
    /// </summary>
    public class ExportCPAziendaTests
    {
        [Fact]
        public void I_saldi_si_sommano_per_conto_secondo_il_modello_della_causale()
        {
            // Each tuple holds account id, update sign, entry model, debit and credit.
            var righe = new List<(int, string, string, decimal?, decimal?)>
            {
                (5, "+", "BA", 100, 30),   // opening: debit less credit into Apertura
                (5, "+", "FV", 50, null),
                (8, "-", "FV", null, 20),  // a "-" model turns the amounts round
                (5, "+", "BC", 999, 0),    // closing and profit-and-loss entries move nothing
                (5, "+", "PP", 999, 0),
                (8, null, "FV", 999, 0),   // no update sign, nothing
                (8, "+", "FV", 10, 5)
            };
            var saldi = new ExportCPAziendaProvider().SommaSaldi(righe, 2024, "C");
            Assert.Equal(new[] { 5, 8 }, saldi.Select(x => x.IdConto));
            // Account 5: opening 100 − 30 = 70, debit 50, credit 0, balance 70 + 50 − 0 = 120.
            Assert.Equal((70m, 50m, 0m, 120m), (saldi[0].Apertura, saldi[0].Dare, saldi[0].Avere, saldi[0].Saldo));
            // Account 8: the "-" row adds −20 to credit and the "+" row adds 10 and 5. That gives
            // debit 10, credit 5 − 20 = −15 and balance 10 − (−15) = 25.
            Assert.Equal((10m, -15m, 25m), (saldi[1].Dare, saldi[1].Avere, saldi[1].Saldo));
            Assert.All(saldi, x => Assert.Equal((2024, "C"), (x.Esercizio, x.TipoConto)));
        }

        [Fact]
        public void Una_scadenza_resta_aperta_per_quanto_non_pagato_e_le_insolute_non_contano()
        {
            var pagata = new Partitescadenze { Importo = 100, ListaIncassi = new ObservableCollection<Partiteincassi>
            {
                new() { Tipo = "D", Importo = 100, Abbuono = 2, Data = new DateTime(2024, 3, 1) },
                new() { Tipo = "I", Importo = 30, Abbuono = 0, Data = new DateTime(2024, 4, 1) }
            } };
            var aperta = new Partitescadenze { Importo = 50, ListaIncassi = new ObservableCollection<Partiteincassi>() };
            var insoluta = new Partitescadenze { Importo = 70, swInsoluta = true, ListaIncassi = new ObservableCollection<Partiteincassi>() };
            var partita = new ExportCPAziendaProvider().CalcoloTotaliScadenze(new Partite { ListaScadenze = new() { pagata, aperta, insoluta } });

            Assert.Equal(72, pagata.Srenrilor);
            Assert.Equal(28, pagata.DaSaldare);
            Assert.Equal(new DateTime(2024, 4, 1), pagata.DataUltimaOperazione);
            Assert.Equal(50, aperta.DaSaldare);
            Assert.Null(aperta.DataUltimaOperazione);
            Assert.Equal(72, partita.Srenrilor);
            // The item's totals skip the due date flagged swInsoluta: 72 comes from the first, and
            // 28 + 50 = 78 is still open.
            Assert.Equal(78, partita.DaSaldare);
        }
    }
}
