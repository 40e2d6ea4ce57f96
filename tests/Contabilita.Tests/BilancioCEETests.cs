/*
 * Each test builds a BilancioCEEVVM with its constructor skipped, fills only the lists a step
 * reads, and calls that step directly or through Chiama. Voce keeps three lists in step for one
 * entry: the taxonomy row, its 2023 settings and the balance value, all joined by the same id. The
 * XBRL test writes the header, body and end in that order to one shared StreamWriter, then parses
 * the file back. The other tests check the amounts written into the balance values, the rows of
 * note table 62, or the value the profile's save check returns.
 */
using System.Collections.ObjectModel;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using Libreria.GestioneTabelle;

namespace Contabilita.Tests
{
    /// <summary>
    /// The EEC balance sheet (BilancioCEEVVM): the section tree and its totals (CaricaTreeViewSezione,
    /// CalcoloTotaliBilancio), the XBRL file (IntestaBxrl, corpoxbrl, finexbrl, as Xbrl writes it),
    /// the note tables computed from the balance (CalcoloProspetto062) and the profile's save check.
    /// The view model's constructor reads the database, so it is skipped and the private steps are
    /// reached by name.
    /// </summary>
    public class BilancioCEETests
    {
        /// <summary>
        /// Returns a model with only the year, balance type, quote character and empty lists set;
        /// each test adds its own entries to these lists.
        /// </summary>
        private static BilancioCEEVVM Modello()
        {
            var model = (BilancioCEEVVM)RuntimeHelpers.GetUninitializedObject(typeof(BilancioCEEVVM));
            // The year's setter works out the period from the company's database row.
            typeof(BilancioCEEVVM).GetField("esercizio", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, 2023);
            // "CEEA" is the prefix Voce puts on every CodiceCompleto and the Tassonomia value of
            // every entry it adds.
            model.TipoBilancio = "CEEA";
            // A double quote, the character that the XBRL test's text checks expect around
            // attribute values.
            model.Quote = "\"";
            // The value lists start empty so that Voce and the note tests can add to them; Importo
            // and the note steps look rows up in these lists.
            model.BilancioCorrente = new Ceebilancio
            {
                Esercizio = 2023,
                ListaValori = new ObservableCollection<Ceebilanciovalori>(),
                ListaProspettiNI = new ObservableCollection<Ceebilancioni>()
            };
            model.ListaTassonomia = new ObservableCollection<Tassonomiabilanci>();
            model.ListaTassonomieEsercizi = new ObservableCollection<Tassonomiabilanciesercizi>();
            return model;
        }

        /// <summary>
        /// Finds a non-public instance method by name and returns Invoke's result, which is boxed
        /// for a bool method and null for a void one; an exception thrown inside arrives wrapped in
        /// TargetInvocationException, and a misspelt name makes GetMethod return null.
        /// </summary>
        private static object Chiama(BilancioCEEVVM model, string metodo, params object[] argomenti)
        {
            return typeof(BilancioCEEVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        /// <summary>
        /// Each entry has year 2023, matching the year Modello sets, and Ordine equal to its id.
        /// idtotale is the total it adds into, segno the sign it adds with, and calcolato marks a
        /// total whose stored amount is recomputed.
        /// </summary>
        private static void Voce(BilancioCEEVVM model, int id, int idparent, string tipo, string codice, int? importo,
            int? idtotale = null, int segno = 1, bool calcolato = false, string xbrl = null, string balance = null, int? peso = null)
        {
            model.ListaTassonomia.Add(new Tassonomiabilanci { Id = id, IdParent = idparent, Tipo = tipo, Tassonomia = "CEEA", CodiceCompleto = "CEEA" + codice, Descrizione = codice });
            model.ListaTassonomieEsercizi.Add(new Tassonomiabilanciesercizi
            {
                IdTassonomia = id, Anno = 2023, Ordine = id, IdTotale = idtotale, SegnoTotale = segno, swCalcolato = calcolato,
                TassonomiaXblr = xbrl, Balance = balance, Peso = peso
            });
            model.BilancioCorrente.ListaValori.Add(new Ceebilanciovalori { IdTassonomia = id, Importo = importo });
        }

        /// <summary>
        /// First throws if no value row has that id, so a test can only ask for entries that Voce
        /// added.
        /// </summary>
        private static int? Importo(BilancioCEEVVM model, int id) => model.BilancioCorrente.ListaValori.First(x => x.IdTassonomia == id).Importo;

        [Fact]
        public void ITotaliSommanoIFigliConIlSegnoESostituisconoIlCalcoloPrecedente()
        {
            var model = Modello();
            // Every entry in this test has type AP, the section being loaded.
            model.SezioneBilancio = "AP";
            // 1 is the assets' total; B (12) holds I (13), which holds 1) and 2); stale totals of 999.
            Voce(model, 1, 0, "AP", "AP", 999, calcolato: true);
            Voce(model, 11, 1, "AP", "APA", 500, idtotale: 1);
            Voce(model, 12, 1, "AP", "APB", 999, idtotale: 1, calcolato: true);
            Voce(model, 13, 12, "AP", "APBI", 999, idtotale: 12, calcolato: true);
            Voce(model, 14, 12, "AP", "APBII", 300, idtotale: 12);
            Voce(model, 15, 13, "AP", "APBI1", 1000, idtotale: 13);
            Voce(model, 16, 13, "AP", "APBI2", 200, idtotale: 13, segno: -1);
            // The section rows are every entry except the root 1, ordered by id, so the tree is
            // built under root 1.
            model.ListaSezione = new ObservableCollection<BilancioSezione>(model.ListaTassonomia.Where(x => x.Id != 1)
                .Select(x => new BilancioSezione { Id = x.Id, IdParent = x.IdParent, Ordine = x.Id }));

            model.CaricaTreeViewSezione(1);
            model.CalcoloTotaliBilancio(false);

            // Totals are worked bottom up: I = 1000 − 200 = 800, B = 800 + 300 = 1100, and the
            // root = 500 + 1100 = 1600. None of the stale 999s is carried into the new totals.
            Assert.Equal(800, Importo(model, 13));
            Assert.Equal(1100, Importo(model, 12));
            Assert.Equal(1600, Importo(model, 1));
            // The tag that an edited amount is traced back by: level, then the index at each level.
            Assert.Equal("30100010000", model.ElencoSezione[1].ListaI[0].ListaNum[1].Tag);
        }

        [Fact]
        public void LXbrlScriveContestiFattiDellAnnoNoteEIntroduzione()
        {
            var model = Modello();
            // ReleaseProgramma is static state shared by every test that reads it.
            InfoGlobali.ReleaseProgramma = "1.0";
            // This date is the one at the end of the ci namespace checked below.
            model.DataTassonomia = "2018-11-04";
            model.ListaFormaGiuridica = new ObservableCollection<Tabelle>();
            model.AziendaCorrente = new Aziende
            {
                CameraCommercio = "RM", NumeroIscrizioneRegistro = "123456",
                Anagrafica = new GestioneAnagrafica.Model.Anagrafica
                {
                    RagionprineVane = "Alfa srl", PartitaIva = "01234567890", CodiceFiscale = "01234567890",
                    IndirizzoLegaleCompleto = "Via Roma 1", DescrizioneComuneLegale = "ROMA"
                }
            };
            model.AttivitaCorrente = new Aziendeattivita { Atecofin2007 = "47.11" };
            // Value row 0 belongs to entry 21, because the 2022 row inserted next goes only into
            // the yearly settings list.
            Voce(model, 21, 1, "AP", "APBI", 1500, xbrl: "ImmobilizzazioniImmateriali", balance: "debit");
            // The same entry's element of another year is not this year's.
            model.ListaTassonomieEsercizi.Insert(0, new Tassonomiabilanciesercizi { IdTassonomia = 21, Anno = 2022, TassonomiaXblr = "VecchioNome", Balance = "debit" });
            Voce(model, 22, 2, "E", "EA1", 800, xbrl: "ValoreProduzioneRicavi", balance: "credit");
            Voce(model, 23, 3, "PP", "PPAI", 1000, xbrl: "PatrimonioNettoCapitale", balance: "credit", peso: -1);
            // The previous-year amount gives the p_prec fact of 1200, and the note becomes a
            // footnote linked to the fact's id.
            model.BilancioCorrente.ListaValori[0].ImportoPrecedente = 1200;
            model.BilancioCorrente.ListaValori[0].Annotazioni = "Nota di bilancio";
            // Note table 5 is set to have an introduction in 2023 and is required by the profile.
            // Its taxonomy element 7 is mapped to it for 2023, so its text is written as a
            // NotaIntegrativaIntroduzione fact.
            model.ElencoProspettoNI = new ObservableCollection<Prospettini>
            {
                new Prospettini { Id = 5, ListaProspettiEsercizio = new ObservableCollection<Prospettiniesercizio> { new Prospettiniesercizio { IdProspetto = 5, Esercizio = 2023, swIntroduzione = true } } }
            };
            model.ProfiloNi = new Profilini { ListaProspetti = new ObservableCollection<Profiliniprospetti> { new Profiliniprospetti { IdProspetto = 5, swRichiesto = true } } };
            model.ListaTassonomiaNI = new ObservableCollection<Tassonomiani> { new Tassonomiani { Id = 7, TassonomiaXblr = "NotaIntegrativaIntroduzione", PeriodType = "duration" } };
            model.ListaTassonomiaNIEsercizio = new ObservableCollection<Tassonomianiesercizio> { new Tassonomianiesercizio { Id = 1, IdTassonomiaNi = 7, IdProspetto = 5, Anno = 2023 } };
            // The ampersand must come out escaped as &amp;, which the exact Contains check below
            // requires.
            model.BilancioCorrente.ListaProspettiNI.Add(new Ceebilancioni { IdProspetto = 5, Introduzione = "Utile & riserve", ListaValori = new ObservableCollection<Ceebilancionivalori>() });
            model.RigheXbRL = new ObservableCollection<string>();
            string file = Path.GetTempFileName();
            try
            {
                // The three steps share this writer and run in this order. Close flushes it before
                // the file is read.
                model.Sw = new StreamWriter(file);
                Chiama(model, "IntestaBxrl");
                Chiama(model, "corpoxbrl");
                Chiama(model, "finexbrl");
                model.Sw.Close();
                string xbrl = File.ReadAllText(file);

                // Parse throws on malformed XML, so the written file must be well formed before
                // any fact is checked.
                XDocument documento = XDocument.Parse(xbrl);
                XNamespace ci = "http://www.infocamere.it/itnn/fr/itcc/ci/2018-11-04";
                // The four contexts are written in exactly this order. The AP entry's facts use
                // the p_ contexts and the E entry's fact uses e_att.
                Assert.Equal(new[] { "p_prec", "e_prec", "p_att", "e_att" }, documento.Root.Elements(documento.Root.Name.Namespace + "context").Select(x => (string)x.Attribute("id")));
                var fatti = documento.Root.Elements(ci + "ImmobilizzazioniImmateriali").ToList();
                Assert.Equal("1200", fatti.Single(x => (string)x.Attribute("contextRef") == "p_prec").Value);
                // A fact's id is its element name followed by the year, and the footnote link
                // checked below points at this id.
                Assert.Equal("id_ImmobilizzazioniImmateriali2023", (string)fatti.Single(x => (string)x.Attribute("contextRef") == "p_att").Attribute("id"));
                XElement ricavi = documento.Root.Element(ci + "ValoreProduzioneRicavi");
                Assert.Equal(("e_att", "800"), ((string)ricavi.Attribute("contextRef"), ricavi.Value));
                // A credit element with weight -1 is written with its sign turned.
                Assert.Equal("-1000", documento.Root.Element(ci + "PatrimonioNettoCapitale").Value);
                // Only the 2023 settings row of entry 21 is used, so the 2022 element name never
                // reaches the file.
                Assert.DoesNotContain("VecchioNome", xbrl);
                Assert.Contains("xlink:href=\"#id_ImmobilizzazioniImmateriali2023\"", xbrl);
                Assert.Contains(">Nota di bilancio</link:footnote>", xbrl);
                Assert.Contains("<itcc-ci:NotaIntegrativaIntroduzione contextRef=\"e_att\">Utile &amp; riserve</itcc-ci:NotaIntegrativaIntroduzione>", xbrl);
            }
            finally
            {
                // The temporary file is deleted whether or not an assertion failed.
                File.Delete(file);
            }
        }

        [Fact]
        public void IlProspetto62PrendeEDifferenziaIValoriDelBilancio()
        {
            var model = Modello();
            // Table 62 is found through NumeroProspetto, and its Id matches the IdProspetto of the
            // rows added next.
            model.ListaProspettiNI = new ObservableCollection<Prospettini> { new Prospettini { Id = 62, NumeroProspetto = 62 } };
            var prospetto = new Ceebilancioni { IdProspetto = 62, ListaValori = new ObservableCollection<Ceebilancionivalori>() };
            // All 15 rows start at 999, so a row the calculation recomputes or clears can be told
            // from one it leaves alone.
            for (int i = 1; i <= 15; i++)
                prospetto.ListaValori.Add(new Ceebilancionivalori { Ordine = i, Valore01 = 999 });
            model.BilancioCorrente.ListaProspettiNI.Add(prospetto);
            Voce(model, 31, 0, "PP", "PPAII", 100);
            Voce(model, 32, 0, "PP", "PPAIII", 50);
            Voce(model, 33, 0, "PP", "PPA", 1000);
            Voce(model, 34, 0, "PP", "PPAVIII", 120);
            Voce(model, 35, 0, "PP", "PP", 3000);
            // Only PPA has a previous-year amount; PPAVIII has none, so row 9's second column
            // keeps the whole 900.
            model.BilancioCorrente.ListaValori.First(x => x.IdTassonomia == 33).ImportoPrecedente = 900;

            model.CalcoloProspetto062();

            Func<int, Ceebilancionivalori> rigo = ordine => prospetto.ListaValori.First(x => x.Ordine == ordine);
            // Row 7 is rebuilt from its reserves; rows 9 and 14 are the totals less PPAVIII.
            Assert.Equal(150, rigo(7).Valore01);
            // Row 9 is PPA less PPAVIII: 1000 − 120 = 880 this year, and 900 − nothing = 900 last
            // year.
            Assert.Equal(880, rigo(9).Valore01);
            Assert.Equal(900, rigo(9).Valore02);
            // Row 14 is the PP total less PPAVIII: 3000 − 120 = 2880.
            Assert.Equal(2880, rigo(14).Valore01);
            // A code the taxonomy lacks leaves its row empty.
            Assert.Null(rigo(1).Valore01);
        }

        /// <summary>
        /// The code "abc" clashes with "ABC" in 2023 whatever its case. The same code in 2022 is
        /// allowed, and so is the profile with Id 3, which is the existing one being edited. An
        /// empty code is refused.
        /// </summary>
        [Theory]
        [InlineData("abc", 2023, 0, false)]
        [InlineData("abc", 2022, 0, true)]
        [InlineData("abc", 2023, 3, true)]
        [InlineData("", 2022, 0, false)]
        public void IlProfiloSiSalvaSoloConUnCodiceUnicoNellAnno(string codice, int esercizio, int id, bool atteso)
        {
            var model = Modello();
            model.ListaProfiliNi = new ObservableCollection<Profilini> { new Profilini { Id = 3, Codice = "ABC", Esercizio = 2023, Descrizione = "Base" } };
            model.ProfiloNi = new Profilini { Id = id, Codice = codice, Esercizio = esercizio, Descrizione = "Nuovo" };
            // Reads the Codice error through the indexer before the save check, as a bound view
            // would.
            _ = model.ProfiloNi["Codice"];

            // The check returns its result and also stores it in swAttivaTastiProfilo, which
            // enables the profile's buttons.
            Assert.Equal(atteso, (bool)Chiama(model, "AbilitaAggiornaProfiloCommand"));
            Assert.Equal(atteso, model.swAttivaTastiProfilo);
        }
    }
}
