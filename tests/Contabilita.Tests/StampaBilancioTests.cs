/*
 * The Modello helper makes a view model without its constructor and fills in the lists the print
 * steps write into. Its one ledger and one account line up with the balances the Conto helper
 * builds. Sezioni runs the balance-sheet pass (section 1) and then the profit-and-loss pass
 * (section 2) over the same balances. Each test calls a private step by name through Chiama and
 * checks the rows left in ListaSezioniContrapposte, ListaSezioniContrapposteClifor or the balances
 * themselves.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using LibreriaContabilita.Model;
using StampaBilancio.Model;
using StampaBilancio.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The balance-sheet print (StampaBilancioVVM.Stampa): once the balances are read
    /// (CalcoloSaldi, from the database), it merges the paired accounts (AccorpaSottoconti), posts
    /// the depreciation quotas as adjustment rows (ctrTipoMovimentoCespite, ScriviPNC) and builds
    /// the two-column statement (PreparaSezioniContrapposte) and the clients/suppliers list. The
    /// view model's constructor reads the database, so it is skipped and the steps are reached by
    /// name.
    /// </summary>
    public class StampaBilancioTests
    {
        /// <summary>
        /// StampaTipoTotali defaults to "S"; one test passes "A" for analytic totals. Percentages
        /// are turned on so the percentage columns get filled.
        /// </summary>
        private static StampaBilancioVVM Modello(string totali = "S")
        {
            var model = (StampaBilancioVVM)RuntimeHelpers.GetUninitializedObject(typeof(StampaBilancioVVM));
            model.StampaTipoTotali = totali;
            model.swStampaPercentuale = true;
            model.AttivitaDatiAnnuali = new Aziendeattivitadatiannuali();
            model.ListaSezioniContrapposte = new ObservableCollection<SezioneContrapposte>();
            model.ListaSezioniContrapposteClifor = new ObservableCollection<SezioneContrapposte>();
            // Ledger code 10 and account code 1 with Id 11 match Mastro = 10, Conto = 1 and
            // IdParent = 11 in every balance the Conto helper makes.
            model.ListaMastri = new ObservableCollection<Pianoconti> { new Pianoconti { Id = 1, Codice = 10, Descrizione = "Attivo" } };
            model.ListaConti = new ObservableCollection<Pianoconti> { new Pianoconti { Id = 11, Codice = 1, IdParent = 1, Descrizione = "Crediti" } };
            return model;
        }

        private static object Chiama(StampaBilancioVVM model, string metodo, params object[] argomenti)
        {
            return typeof(StampaBilancioVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        /// <summary>
        /// TipoConto defaults to "G"; the analytic-totals test passes "C" for a client row.
        /// </summary>
        private static SaldiConti Conto(string tipobilancio, int sottoconto, string descrizione, decimal saldo, string tipoconto = "G")
        {
            return new SaldiConti { TipoBilancio = tipobilancio, TipoConto = tipoconto, Mastro = 10, Conto = 1, SottoConto = sottoconto, IdParent = 11, Descrizione = descrizione, Saldo = saldo };
        }

        private static void Sezioni(StampaBilancioVVM model, ObservableCollection<SaldiConti> saldi)
        {
            // The last two arguments pick the TipoBilancio of the rows to take ("P" here, "E"
            // next) from the same collection.
            Chiama(model, "PreparaSezioniContrapposte", "PATRIMONIALE", "ATTIVITA", "PASSIVITA", "P", saldi);
            Chiama(model, "PreparaSezioniContrapposte", "PROFITTI E PERDITE", "COSTI", "RICAVI", "E", saldi);
        }

        [Fact]
        public void SezioniContrapposteConUtileEPareggio()
        {
            // Worked figures: assets are 1000 + 500 = 1500 and liabilities 1200, so a 300 profit
            // goes on the right. Impianti is 1000 / 1500 = 66.67% and Fornitori 1200 / 1200 =
            // 100%. In the second section, costs are 900 against revenues of 1200, so the same 300
            // goes on the left.
            var model = Modello();
            Sezioni(model, new ObservableCollection<SaldiConti>
            {
                Conto("P", 100101, "Impianti", 1000), Conto("P", 100102, "Cassa", 500), Conto("P", 100103, "Fornitori", -1200),
                Conto("E", 600101, "Acquisti", 900), Conto("E", 700101, "Vendite", -1200),
            });

            var patrimonio = model.ListaSezioniContrapposte.Where(x => x.Sezione == 1).ToList();
            // Title, headings and a blank row; the right side fills the first free left row.
            Assert.Equal("Impianti", patrimonio[3].DescrizioneContoSx);
            Assert.Equal("Fornitori", patrimonio[3].DescrizioneContoDx);
            Assert.Equal(66.67m, patrimonio[3].PercentualeSx);
            Assert.Equal(100m, patrimonio[3].PercentualeDx);
            var totale = patrimonio.Single(x => x.DescrizioneContoSx == "T O T A L E  ATTIVITA");
            Assert.Equal(1500m, totale.ImportoSx);
            Assert.Equal(1200m, totale.ImportoDx);
            var utile = patrimonio.Single(x => x.DescrizioneContoDx == "U T I L E  D'  E S E R C I Z I O");
            Assert.Equal(300m, utile.ImportoDx);
            // The closing row balances the right side: 1200 + 300 profit = 1500.
            Assert.Equal(1500m, patrimonio.Last().ImportoDx);

            var economico = model.ListaSezioniContrapposte.Where(x => x.Sezione == 2).ToList();
            Assert.Equal(300m, economico.Single(x => x.DescrizioneContoSx == "U T I L E  D'  E S E R C I Z I O").ImportoSx);
            // The profit of both sections matches: no difference to report.
            Assert.Equal(0m, model.Sbilancio);
        }

        [Fact]
        public void AvanzoStampatoAccantoAlSuoImporto()
        {
            var model = Modello();
            // With RegimeIVA set to "S", the result row is expected under the AVANZO label instead
            // of UTILE. The result is 800 - 500 = 300 in the first section and 400 - 100 = 300 in
            // the second.
            model.AttivitaDatiAnnuali.RegimeIVA = "S";
            Sezioni(model, new ObservableCollection<SaldiConti>
            {
                Conto("P", 100101, "Cassa", 800), Conto("P", 100103, "Debiti", -500),
                Conto("E", 600101, "Spese", 100), Conto("E", 700101, "Quote", -400),
            });

            const string avanzo = "A V A N Z O  D'  E S E R C I Z I O";
            Assert.Equal(300m, model.ListaSezioniContrapposte.Single(x => x.Sezione == 1 && x.DescrizioneContoDx == avanzo).ImportoDx);
            Assert.Equal(300m, model.ListaSezioniContrapposte.Single(x => x.Sezione == 2 && x.DescrizioneContoSx == avanzo).ImportoSx);
        }

        [Fact]
        public void TotaliAnaliticiRaccolgonoClientiNelConto()
        {
            // Analytic totals: the ledger and the account each total 200 + 300 = 500. The client
            // row with subaccount 1001 counts in those totals but gets no line of its own.
            var model = Modello("A");
            Chiama(model, "PreparaSezioniContrapposte", "PATRIMONIALE", "ATTIVITA", "PASSIVITA", "P", new ObservableCollection<SaldiConti>
            {
                Conto("P", 1001, "Crediti", 200, "C"), Conto("P", 100101, "Cassa", 300),
            });

            var sezione = model.ListaSezioniContrapposte;
            // The ledger total is the row with ContoSx 0 that carries an amount; the heading rows
            // have a null amount.
            Assert.Equal(500m, sezione.Single(x => x.MastroSx == 10 && x.ContoSx == 0 && x.ImportoSx != null).ImportoSx);
            Assert.Equal(500m, sezione.Single(x => x.ContoSx == 1 && x.SottoContoSx == 0).ImportoSx);
            // Clients not asked for in detail print only inside their control account.
            Assert.DoesNotContain(sezione, x => x.SottoContoSx == 1001);
            Assert.Equal(300m, sezione.Single(x => x.SottoContoSx == 100101).ImportoSx);
        }

        [Fact]
        public void ElencoClientiEFornitori()
        {
            var model = Modello();
            // Clients go on the left and suppliers on the right. Bianchi, passed second, is
            // expected at index 2, ahead of Rossi.
            Chiama(model, "PreparaSezioniContrapposteClifor", new ObservableCollection<SaldiConti>
            {
                new SaldiConti { TipoConto = "C", SottoConto = 2, Descrizione = "Rossi", Saldo = 300 },
                new SaldiConti { TipoConto = "C", SottoConto = 1, Descrizione = "Bianchi", Saldo = 100 },
                new SaldiConti { TipoConto = "F", SottoConto = 3, Descrizione = "Verdi", Saldo = -250 },
            });

            var lista = model.ListaSezioniContrapposteClifor;
            Assert.Equal("Bianchi", lista[2].DescrizioneContoSx);
            Assert.Equal("Verdi", lista[2].DescrizioneContoDx);
            // The supplier's -250 balance is printed as a positive 250. Rossi's percentage is 300
            // / 400 = 75, and the closing row totals 400 and 250.
            Assert.Equal(250m, lista[2].ImportoDx);
            Assert.Equal(75m, lista[3].PercentualeSx);
            Assert.Equal(400m, lista.Last().ImportoSx);
            Assert.Equal(250m, lista.Last().ImportoDx);
        }

        [Fact]
        public void AccorpaIlContoDiGirocontoNelMaggiore()
        {
            // Sottoconto 5's card names 6 as its transfer account. The "G" row for 5 is folded
            // into the row for 6 and removed, which takes the count from 3 to 2.
            var model = Modello();
            model.ListaSottoconti = new ObservableCollection<Pianoconti>
            {
                new Pianoconti { Id = 5, SchedaContabile = new Schedecontabili { ContoGirocontoBilancio = 6 } },
                new Pianoconti { Id = 6, SchedaContabile = new Schedecontabili() },
            };
            var saldi = new ObservableCollection<SaldiContabili>
            {
                new SaldiContabili { TipoConto = "G", IdConto = 5, Dare = 200 },
                new SaldiContabili { TipoConto = "G", IdConto = 6, Apertura = 50, Avere = 550 },
                new SaldiContabili { TipoConto = "C", IdConto = 5, Dare = 70 },
            };

            Chiama(model, "AccorpaSottoconti", saldi);

            Assert.Equal(2, saldi.Count);
            var giro = saldi.Single(x => x.TipoConto == "G");
            Assert.Equal(6, giro.IdConto);
            // The merged balance is 50 opening + 200 debit - 550 credit = -300. The client row
            // that has the same IdConto 5 is left as it was.
            Assert.Equal(-300m, giro.Saldo);
            Assert.Equal(70m, saldi.Single(x => x.TipoConto == "C").Dare);
        }

        [Fact]
        public void QuoteAmmortamentoComeRigheDiRettifica()
        {
            var model = Modello();
            // The arguments are the quota, the general cost account, the item's cost account and
            // the fund account. TipoSottoconto is expected to be copied from the matching
            // ListaSottoconti entry.
            model.AziendaCorrente = new GestioneAnagrafica.Model.Aziende { Id = 1 };
            model.ListaSottoconti = new ObservableCollection<Pianoconti>
            {
                new Pianoconti { Id = 70, Tipo = "E" }, new Pianoconti { Id = 71, Tipo = "E" }, new Pianoconti { Id = 80, Tipo = "P" },
            };
            model.Saldi = new ObservableCollection<SaldiContabili> { new SaldiContabili { TipoConto = "G", IdConto = 71, Dare = 5 } };

            // The item's cost account wins over the general one; the fund takes the credit.
            Chiama(model, "ctrTipoMovimentoCespite", 1000m, (int?)70, (int?)71, (int?)80);
            // The two quotas of 1000 and 400 add up on one adjustment row per account: 1400 debit
            // on 71 and 1400 credit on 80.
            Chiama(model, "ctrTipoMovimentoCespite", 400m, (int?)70, (int?)71, (int?)80);
            // Without the item's accounts: the general cost account, and no fund side.
            Chiama(model, "ctrTipoMovimentoCespite", 300m, (int?)70, null, null);

            // There are three "R" rows: 71, 80 and 70 (300 debit). The earlier row for 71 with
            // Dare 5 and no Rilevazione stays separate.
            var rettifiche = model.Saldi.Where(x => x.Rilevazione == "R").ToList();
            Assert.Equal(3, rettifiche.Count);
            Assert.Equal(1400m, rettifiche.Single(x => x.IdConto == 71).Dare);
            Assert.Equal("E", rettifiche.Single(x => x.IdConto == 71).TipoSottoconto);
            Assert.Equal(1400m, rettifiche.Single(x => x.IdConto == 80).Avere);
            Assert.Equal(300m, rettifiche.Single(x => x.IdConto == 70).Dare);
            Assert.Equal(5m, model.Saldi.Single(x => x.IdConto == 71 && x.Rilevazione == null).Dare);
        }
    }
}
