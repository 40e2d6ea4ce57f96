/*
 * Checks which internal clients and fees a billing month selects, how the e-invoicing yearly rows
 * become a billable product, and the period text a maintenance invoice prints. The selection
 * methods of the provider are static and take plain lists, so they run on objects built here; the
 * period is read after calling the private clcPeriodo on a model made without its constructor.
 */
using System.Reflection;
using System.Runtime.CompilerServices;
using Fatturazione.DataAccess;
using Fatturazione.Model;
using Fatturazione.VVModel;
using Libreria.Model;
using LibreriaWS.WSAttivazioni;

namespace Magazzino.Tests
{
    /// <summary>
    /// The periodic billing of the internal clients (130): which clients and fees a month bills,
    /// the e-invoicing year of each licence, and the period printed on a maintenance invoice. The
    /// reading, the invoices and their rows go through the database, so the selection runs on
    /// rows made here and the period on a model made without the database.
    /// </summary>
    public class FatturazioneTests
    {
        /// <summary>
        /// The id serves as both Id and IdClifor; the one product (Id id*10, article 7) has fees
        /// starting in 2023, 2024 and 2025, so the billing date decides which fee is in force.
        /// </summary>
        private static clientiinterno Cliente(int id, short licenza, string tipo, short? rivenditore = null, byte? mese01 = null, byte? mese02 = null)
        {
            var c = new clientiinterno { Id = id, IdClifor = id, LicenzaUso = licenza, LicenzaUsoRivenditore = rivenditore, TipoFatturazione = tipo, MeseFatturazione01 = mese01, MeseFatturazione02 = mese02, anagrafica = new anagrafica { RagionprineVane = "Cliente " + id } };
            var p = new prodottiinterno { Id = id * 10, IdArticoli = 7 };
            p.prodotticanoni.Add(new prodotticanoni { Decorrenza = new DateTime(2023, 1, 1), Importo = 100 });
            p.prodotticanoni.Add(new prodotticanoni { Decorrenza = new DateTime(2024, 1, 1), Importo = 120, Sconto = 20 });
            p.prodotticanoni.Add(new prodotticanoni { Decorrenza = new DateTime(2025, 1, 1), Importo = 150 });
            c.prodottiinterno.Add(p);
            return c;
        }

        [Fact]
        public void Mese_fattura_il_canone_in_vigore_dei_clienti_il_cui_periodo_inizia()
        {
            // Billing types "T", "A" and "P" (own month April), plus a "T" client with reseller
            // 50.
            var clienti = new[]
            {
                Cliente(1, 101, "T"), Cliente(2, 102, "A"), Cliente(3, 103, "P", mese01: 4), Cliente(4, 104, "T", rivenditore: 50),
            };
            var data = new DateTime(2024, 4, 30);
            // April 2024 in mode "D" yields clients 1 and 3; client 2 ("A") and the reseller's
            // client 4 are left out.
            var lista = FatturazioneProvider.ClientiDaFatturare(clienti, "D", data, 4);
            Assert.Equal([1, 3], lista.Select(x => x.Id));
            // On 30 April 2024 only the 2024 fee applies: the 2023 fee is superseded and the 2025
            // one hasn't started.
            var canone = Assert.Single(lista[0].ListaProdotti.Single().ListaCanoni);
            Assert.Equal(120, canone.Importo);
            Assert.Equal(20, canone.Sconto);
            // In agent billing only the clients of a reseller count.
            Assert.Equal([4], FatturazioneProvider.ClientiDaFatturare(clienti, "A", data, 4).Select(x => x.Id));
            // January starts the quarterly and the yearly period, not the client's own April.
            Assert.Equal([1, 2], FatturazioneProvider.ClientiDaFatturare(clienti, "D", new DateTime(2024, 1, 31), 1).Select(x => x.Id));
        }

        [Fact]
        public void Prodotti_dimostrativi_scaduti_e_contratti_scaduti_non_fatturati_licenza_sola_si()
        {
            var demo = Cliente(1, 101, "M");
            demo.prodottiinterno[0].Dimostrativo = true;
            var scaduto = Cliente(2, 102, "M");
            scaduto.prodottiinterno[0].DataScadenza = new DateTime(2024, 3, 31);
            var contratto = Cliente(3, 103, "M");
            contratto.DataScadenzaContratto = new DateTime(2024, 3, 31);
            // The client with licence 9999 is expected nowhere in the result.
            var fittizio = Cliente(4, 9999, "M");
            var licenza = Cliente(5, 105, "A");
            licenza.prodottiinterno[0].ImportoLicenza = 500;
            var fatturata = Cliente(6, 106, "A");
            fatturata.prodottiinterno[0].ImportoLicenza = 500;
            fatturata.prodottiinterno[0].swFatturato = true;
            // Clients 1 to 4 fall out for the demo product, the expired product, the expired
            // contract and licence 9999; client 6 falls out because its licence is already billed.
            var lista = FatturazioneProvider.ClientiDaFatturare([demo, scaduto, contratto, fittizio, licenza, fatturata], "D", new DateTime(2024, 4, 30), 4);
            var c = Assert.Single(lista);
            Assert.Equal(5, c.Id);
            // Client 5 stays only for its unbilled licence amount: an "A" client starts no fee
            // period in April, so no fee is attached.
            Assert.Empty(c.ListaProdotti.Single().ListaCanoni);
        }

        [Fact]
        public void Fatturazione_elettronica_dall_anno_della_licenza()
        {
            var fe = new[] { new FE { Id = 1, LicenzaUso = 101, Descrizione = "Rossi srl" }, new FE { Id = 2, LicenzaUso = 102, Descrizione = "Bianchi" } };
            var anni = new[]
            {
                new FEAnno { IdFE = 1, Esercizio = 2024, NumeroDocumenti = 300, ImportoFatturaZENRELOR = 90, PagamentoZENRELOR = "RB30" },
                new FEAnno { IdFE = 1, Esercizio = 2023, NumeroDocumenti = 200, ImportoFatturaZENRELOR = 80 },
                new FEAnno { IdFE = 2, Esercizio = 2024, NumeroDocumenti = 100 },
            };
            // Year 2024 and article 33 are passed in; FE records are matched to clients by licence
            // number, and only client 1 comes back.
            var lista = FatturazioneProvider.ClientiFe([Cliente(1, 101, "A"), Cliente(2, 102, "A")], fe, anni, "D", new DateTime(2024, 12, 31), 2024, 33);
            var c = Assert.Single(lista);
            Assert.Equal("RB30", c.PagamentoFe);
            var p = Assert.Single(c.ListaProdotti);
            Assert.Equal((33, "Rossi srl"), (p.IdArticoli, p.DescrizioneArticolo));
            var canone = Assert.Single(p.ListaCanoni);
            // The 2024 row gives the price (90) and the number of documents as quantity (300); the
            // 2023 row is ignored.
            Assert.Equal((90m, 300), (canone.Importo, canone.Quantita));
        }

        /// <summary>
        /// Builds the model without its constructor, sets month and year, and runs clcPeriodo on a
        /// client carrying only the billing type and its months.
        /// </summary>
        private static string Periodo(string tipo, int mese, int anno, byte? mese01 = null, byte? mese02 = null, byte? mese03 = null)
        {
            var model = (FatturazioneVVM)RuntimeHelpers.GetUninitializedObject(typeof(FatturazioneVVM));
            model.MeseFatturazione = mese;
            model.AnnoFatturazione = anno;
            typeof(FatturazioneVVM).GetMethod("clcPeriodo", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(model, [new Clientiinterno { TipoFatturazione = tipo, MeseFatturazione01 = mese01, MeseFatturazione02 = mese02, MeseFatturazione03 = mese03 }]);
            return model.PeriodoStampa;
        }

        /// <summary>
        /// ToShortDateString follows the current culture, so building the expected text the same
        /// way keeps the tests independent of it.
        /// </summary>
        private static string Da(int anno, int mese, int giorno) => new DateTime(anno, mese, giorno).ToShortDateString();

        [Fact]
        public void Periodo_stampato_dalla_frequenza_e_dal_mese()
        {
            Assert.Equal("Periodo " + Da(2024, 4, 1) + " - " + Da(2024, 6, 30), Periodo("T", 4, 2024));
            // Two-monthly from January 2024 ends on 29 February, 2024 being a leap year; the 2023
            // case below ends on the 28th.
            Assert.Equal("Periodo " + Da(2024, 1, 1) + " - " + Da(2024, 2, 29), Periodo("B", 1, 2024));
            Assert.Equal("Periodo " + Da(2023, 2, 1) + " - " + Da(2023, 2, 28), Periodo("M", 2, 2023));
            // With months 3 and 10 the October period spans six months, July to December; with
            // months 2, 6 and 11 the June period spans four, May to August.
            Assert.Equal("Periodo " + Da(2024, 7, 1) + " - " + Da(2024, 12, 31), Periodo("P", 10, 2024, 3, 10));
            Assert.Equal("Periodo " + Da(2024, 5, 1) + " - " + Da(2024, 8, 31), Periodo("P", 6, 2024, 2, 6, 11));
            // A month that starts no period leaves the text bare.
            Assert.Equal("Periodo ", Periodo("S", 3, 2024));
        }
    }
}
