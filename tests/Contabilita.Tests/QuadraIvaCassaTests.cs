/*
 * Tests the sales and collection totals of the cash-basis VAT check on a view model built without
 * its constructor. Modello fills the lists that the two calculations read: the entries and their
 * sales-register subset, the causals, one VAT code, one cash-VAT invoice register, the customer,
 * the year's period and two settlement months. Movimento makes a single-line journal entry with
 * code 22. Sezionale 1 carries invoices and 101 carries collections. Calcola runs CalcoloVendite
 * and then CalcoloIncassi. The tests read the totals, the open invoices, the open items and the
 * settlements' VP2 figures.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using LibreriaContabilita.Model;
using QuadraIvaCassa.Model;
using QuadraIvaCassa.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// The cash-basis VAT check (292, QuadraIvaCassaVVM): Calcola adds up the sales register
    /// (CalcoloVendite) and the collections (CalcoloIncassi), with the invoices still open. The
    /// constructor reads the database, so the model is made without it, with the year's entries in
    /// place. The reconciliations (QuadraturaVendite, QuadraturaAcquisti, which every purchase sum
    /// ends in) colour the screen's fields, so they need WPF and are not run here.
    /// </summary>
    public class QuadraIvaCassaTests
    {
        private static QuadraIvaCassaVVM Modello(string periodicita = "M", params Primanota[] movimenti)
        {
            // No constructor or initializer runs, so any list the calculations touch must be set
            // below.
            var model = (QuadraIvaCassaVVM)RuntimeHelpers.GetUninitializedObject(typeof(QuadraIvaCassaVVM));
            // The field, as Esercizio's setter reads the company's period from the database.
            typeof(QuadraIvaCassaVVM).GetField("esercizio", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, 2025);
            // These numbers decide each entry's role through Movimento's sezionale argument: 1 is
            // a sale, 101 a collection. No entry uses 2.
            model.SezionaleVendite = 1;
            model.SezionaleIncassi = 101;
            model.SezionaleNCE = 2;
            model.ListaPn = new ObservableCollection<Primanota>(movimenti);
            // Every test entry is in register "V", so this list holds the same entries as ListaPn.
            model.ListaPnIVA = new ObservableCollection<Primanota>(movimenti.Where(x => x.RegistroIva == "V"));
            // Causal 3 is TD01 marked as simplified; the quarterly test expects its invoice to add
            // nothing to the sales total.
            model.ListaCausali = new ObservableCollection<Causalicontabili>
            {
                new Causalicontabili { Id = 1, TipoDocumento = "TD01" },
                new Causalicontabili { Id = 2, TipoDocumento = "TD04" },
                new Causalicontabili { Id = 3, TipoDocumento = "TD01", swCausaleSemplificati = true }
            };
            model.ListaCodiciIva = new ObservableCollection<Codiciiva> { new Codiciiva { Codice = "22", Aliquota = 22, ComunicazioneDatiIvaVendite = 1 } };
            // The cash-VAT flag and type "FT" are what make register 1 count. The quarterly test
            // switches the type to "IN" and gets 0.
            model.ListaSezionaliIva = new ObservableCollection<Sezionaliiva> { new Sezionaliiva { RegistroIVA = "V", Sezionale = 1, swIvaPerCassa = true, IvaCassaTipoSezionale = "FT" } };
            model.ListaClientiFornitori = new ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> { new GestioneAnagrafica.Model.ClientiFornitori { Id = 7, RagionprineVane = "Rossi Srl" } };
            // "M" is monthly; with "T", the quarterly test expects March's sales on settlement
            // month 1.
            model.AttivitaDatiAnnuali = new Aziendeattivitadatiannuali { Anno = 2025, PeriodicitaIva = periodicita };
            // These are the declared VP2 figures the computed ones are compared with, e.g.
            // January's 1000 against 1000 of sales.
            model.ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>
            {
                new Liquidazioneiva { Esercizio = 2025, Mese = 1, VP2OperazioniAttive = 1000 },
                new Liquidazioneiva { Esercizio = 2025, Mese = 3, VP2OperazioniAttive = 1500 }
            };
            // Output lists start empty; the tests replace ElencoFTSospese before each rerun, and
            // Assert.Single then expects exactly one row.
            model.ElencoFTSospese = new ObservableCollection<FTSospese>();
            model.ListaSospesi = new ObservableCollection<Sospesi>();
            return model;
        }

        private static Primanota Movimento(int id, string registro, int sezionale, string numero, DateTime data, decimal imponibile, decimal imposta, int causale = 1)
        {
            // TotaleRegistrazione is taxable plus tax, e.g. 1000 + 220 = 1220.
            return new Primanota
            {
                Id = id, RegistroIva = registro, SezionaleIVA = sezionale, IdCausaleContabile = causale, Contropartita = 7,
                NumeroDocumento = numero, DataDocumento = data, DataCompetenza = data, TotaleRegistrazione = imponibile + imposta,
                ListaIva = new ObservableCollection<Primanotaiva> { new Primanotaiva { CodiceIva = "22", Imponibile = imponibile, Imposta = imposta } }
            };
        }

        private static void Chiama(QuadraIvaCassaVVM model, string metodo)
        {
            typeof(QuadraIvaCassaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        // As the job does, less the steps that read the database (the unpaid items and the credit notes).
        private static void Calcola(QuadraIvaCassaVVM model)
        {
            Chiama(model, "CalcoloVendite");
            Chiama(model, "CalcoloIncassi");
        }

        [Fact]
        public void VenditeIncassateQuadrano()
        {
            // Entry 1 is January's invoice and entry 2 its full collection. Entry 3 collects
            // invoice 90 from December 2024, so it counts as a previous-year collection.
            var model = Modello("M",
                Movimento(1, "V", 1, "1", new DateTime(2025, 1, 10), 1000, 220),
                Movimento(2, "V", 101, "1", new DateTime(2025, 1, 10), 1000, 220),
                Movimento(3, "V", 101, "90", new DateTime(2024, 12, 20), 500, 110));

            Calcola(model);

            Assert.Equal(1000m, model.ImponibileVendite);
            Assert.Equal(1000m, model.ImponibileAttualeIncassi);
            Assert.Equal(500m, model.ImponibilePrecedenteIncassi);
            // 1830 = 1000 + 220 from this year's collection plus 500 + 110 from last year's.
            Assert.Equal(1830m, model.TotaleIncassi);
            Assert.Equal(220m, model.ImpostaAttualeIncassi);
            Assert.Empty(model.ListaPartiteSospese);
            // Invoice 1 is fully collected: its balance is 0 and no open item is left.
            Assert.Equal(0m, Assert.Single(model.ElencoFTSospese).Saldo);
            // 1000 of computed sales against 1000 declared for January gives a difference of 0.
            Assert.Equal(0m, model.ListaLiquidazioniIva.Single(x => x.Mese == 1).VP2Differenza);
        }

        [Fact]
        public void IncassoParzialeLasciaLaFatturaSospesa()
        {
            var model = Modello("M",
                Movimento(1, "V", 1, "5", new DateTime(2025, 2, 3), 1000, 220),
                Movimento(2, "V", 101, "5", new DateTime(2025, 2, 3), 400, 88));

            Calcola(model);

            // Only 400 of the 1000 taxable is collected, so the invoice keeps a 600 balance.
            Assert.Equal(400m, model.ImponibileAttualeIncassi);
            var ft = Assert.Single(model.ElencoFTSospese);
            Assert.Equal(400m, ft.ImportoIncassato);
            Assert.Equal(600m, ft.Saldo);
            // 1220 total minus 488 collected (400 + 88) leaves 732 open.
            Assert.Equal(732m, Assert.Single(model.ListaPartiteSospese).TotaleSospeso);

            // The same balance already among the unpaid items is not counted twice.
            model.ListaSospesi.Add(new Sospesi { RagionprineVane = "Rossi Srl", DataDocumento = new DateTime(2025, 2, 3), NumeroDocumento = "5", Saldo = 732 });
            model.ElencoFTSospese = new ObservableCollection<FTSospese>();
            Calcola(model);
            // The unpaid record matching customer name, date, number and balance 732 brings the
            // open total to 0.
            Assert.Equal(0m, Assert.Single(model.ListaPartiteSospese).TotaleSospeso);
        }

        [Fact]
        public void VenditeSegnoRegistroETrimestri()
        {
            // A simplified-accounts causal counts nothing; a quarterly filer's March is quarter 1.
            var model = Modello("T",
                Movimento(1, "V", 1, "1", new DateTime(2025, 3, 10), 1500, 330),
                Movimento(2, "V", 1, "2", new DateTime(2025, 3, 11), 800, 176, causale: 3));

            // Only the sales step runs; the checks below read nothing from collections.
            Chiama(model, "CalcoloVendite");

            // 1500 comes from invoice 1 alone; invoice 2 uses the simplified causal 3.
            Assert.Equal(1500m, model.ImponibileVendite);
            Assert.Equal(1500m, model.ListaLiquidazioniIva.Single(x => x.Mese == 1).VP2Calcolato);
            // For the quarterly filer, month 3 gets no computed figure and stays null.
            Assert.Null(model.ListaLiquidazioniIva.Single(x => x.Mese == 3).VP2Calcolato);
            // The simplified invoice is still listed among the open items, but with nothing open.
            Assert.Equal(0m, model.ListaPartiteSospese.Single(x => x.NumeroDocumento == "2").TotaleSospeso);

            // A cash-VAT register that holds no invoices counts nothing at all.
            model.ListaSezionaliIva[0].IvaCassaTipoSezionale = "IN";
            model.ElencoFTSospese = new ObservableCollection<FTSospese>();
            Chiama(model, "CalcoloVendite");
            // With the register's type set to "IN", not even invoice 1's 1500 is counted.
            Assert.Equal(0m, model.ImponibileVendite);
        }
    }
}
