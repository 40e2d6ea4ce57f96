/*
 * Tests the condominium view model and records. The search finds a condominium by the start of its
 * name, its code or its town, and a list filter matches by content, narrowed by studio. A new
 * table gets one thousandths row per stairwell, and a new unit gets one row per table. A
 * stairwell's units are listed, and a unit's quotes and annual data are filtered by year. The
 * records' required-field checks are covered as well.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows;
using Condomini.Model;
using Condomini.VVModel;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using Aziende = Condomini.Model.Aziende;
using Condomino = Condomini.Model.Condomini;

namespace Contabilita.Tests
{
    /// <summary>
    /// The condominiums (164_Condomini): the search of the list, the thousandths rows that a table
    /// and a unit get, the units of a stairwell, a unit's year, and the checks of the records. The
    /// view model's constructor reads the database, so it is skipped, and its provider stays unset:
    /// a save reached would throw.
    /// </summary>
    public class CondominiTests
    {
        /// <summary>
        /// Only the current condominium is set. It defaults to null for tests that need none, such
        /// as the search and the year data.
        /// </summary>
        private static CondominiVVM Modello(Aziende condominio = null)
        {
            var model = (CondominiVVM)RuntimeHelpers.GetUninitializedObject(typeof(CondominiVVM));
            // Set past the property, which would make the condominium the current company.
            typeof(CondominiVVM).GetField("condominiocorrente", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, condominio);
            return model;
        }

        /// <summary>
        /// Fills just the fields the search reads: code, RagionprineVane, town and studio.
        /// </summary>
        private static Aziende Condominio(int id, short codice, string nome, string comune, int? studio)
        {
            return new Aziende { Id = id, Codice = codice, RagionprineVane = nome, DescrizioneComune = comune, IdStudio = studio };
        }

        /// <summary>
        /// Three condominiums, two of them in studio 2. The search type is set by the code of a
        /// Tabelle row, and the text by StringaVaiA.
        /// </summary>
        private static CondominiVVM Elenco(string tipo, string testo, Studio studio = null)
        {
            var model = Modello();
            model.ListaCondominiCompleta = new ObservableCollection<Aziende>
            {
                Condominio(1, 10, "Condominio Aurora", "Milano", 1),
                Condominio(2, 20, "Residenza Le Rose", "Monza", 2),
                Condominio(3, 30, "Condominio Roseto", "Milano", 2),
            };
            model.StudioFiltro = studio;
            model.TipoRicercaAnagrafica = new Tabelle { Codice = tipo };
            model.StringaVaiA = testo;
            return model;
        }

        [Fact]
        public void Ricerca_PrimoPerInizioEFiltroPerContenuto()
        {
            // "R" matches the start of the name whatever its case. "condominio r" fits Roseto (Id
            // 3), while Aurora starts "condominio a".
            Assert.Equal(3, Elenco("R", "condominio r").GetCondominio().Id);
            // "C" matches the code: 20 is Le Rose's.
            Assert.Equal(2, Elenco("C", "20").GetCondominio().Id);
            // A text that is not a number finds no code.
            Assert.Null(Elenco("C", "venti").GetCondominio());
            // "L" matches the start of the town: "mon" fits Monza only.
            Assert.Equal(2, Elenco("L", "mon").GetCondominio().Id);

            var model = Elenco("R", "ROS");
            // The filter keeps names containing the text: "ROS" is in Roseto and Le Rose. The
            // expected order is Roseto, then Le Rose, which is not the full list's order.
            model.FiltraCondomini();
            Assert.Equal(new[] { 3, 2 }, model.ListaCondomini.Select(x => x.Id));
        }

        [Fact]
        public void Ricerca_LoStudioRestringeLElenco()
        {
            var studio = new Studio { Id = 2 };
            // Studio 2 drops Aurora (studio 1). "Condominio A" then finds nothing, though Aurora
            // starts with it.
            Assert.Null(Elenco("R", "Condominio A", studio).GetCondominio());
            var model = Elenco("R", null, studio);
            // With no text, the studio alone still narrows the list.
            Assert.Equal(new[] { 2, 3 }, model.GetCondominiFiltrati().Select(x => x.Id));
        }

        /// <summary>
        /// The stairwell ids 11/12 and table ids 21/22 are the ones the following tests expect on
        /// the generated rows.
        /// </summary>
        private static Aziende CondominioConScaleETabelle()
        {
            var condominio = Condominio(5, 50, "Condominio Aurora", "Milano", null);
            condominio.ListaScale.Add(new Condominiscale { Id = 11, Codice = "A", Descrizione = "Scala A" });
            condominio.ListaScale.Add(new Condominiscale { Id = 12, Codice = "B", Descrizione = "Scala B" });
            condominio.ListaTabelle.Add(new Condominitabelle { Id = 21, Codice = "A", Descrizione = "Proprietà" });
            condominio.ListaTabelle.Add(new Condominitabelle { Id = 22, Codice = "B", Descrizione = "Scale" });
            return condominio;
        }

        [Fact]
        public void Tabella_UnaRigaPerScalaSenzaDoppioni()
        {
            var model = Modello(CondominioConScaleETabelle());
            // The new table belongs to the current condominium (IdAzienda 5) and opens the fields
            // for editing.
            model.AggiungiTabelle();
            Assert.Equal(5, model.TabellaCorrente.IdAzienda);
            Assert.True(model.AbilitaCampi);

            var tabella = model.TabellaCorrente;
            tabella.ListaScale[0].Millesimi = 600m;
            // After a value is set on stair A's row, the table still has one row per stair. A
            // keeps 600 and B is 0, with no rows added.
            model.ModificaTabelle(tabella);
            Assert.Equal(new[] { (11, "A", 600m), (12, "B", 0m) }, tabella.ListaScale.Select(x => (x.IdScala, x.Scala, x.Millesimi)));
        }

        [Fact]
        public void Condomino_MillesimiPerOgniTabellaEInterniDellaScala()
        {
            var condominio = CondominioConScaleETabelle();
            var model = Modello(condominio);
            // With no current stairwell, no unit is created.
            model.AggiungiCondomini();
            Assert.Null(model.CondominoCorrente);

            model.ScalaCorrente = condominio.ListaScale[0];
            model.AggiungiCondomini();
            Assert.Equal(11, model.CondominoCorrente.IdScala);
            // There is one thousandths row per table, named by the table's code, each with no
            // value yet.
            Assert.Equal(new[] { (21, "A"), (22, "B") }, model.CondominoCorrente.ListaMillesimi.Select(x => (x.IdTabella, x.Tabella)));
            Assert.All(model.CondominoCorrente.ListaMillesimi, x => Assert.Null(x.Millesimi));

            condominio.ListaCondomini.Add(new Condomino { Id = 1, IdScala = 11, Interno = "2" });
            condominio.ListaCondomini.Add(new Condomino { Id = 2, IdScala = 12, Interno = "1" });
            condominio.ListaCondomini.Add(new Condomino { Id = 3, IdScala = 11, Interno = "10" });
            // Only units of stair 11 are kept; Id 2 is on stair 12. The list comes out as "10"
            // then "2", not in the order added, and its first unit (Id 3) becomes the current one.
            model.FiltraCondominiScala();
            Assert.Equal(new[] { "10", "2" }, model.ListaCondominiScala.Select(x => x.Interno));
            Assert.Equal(3, model.CondominoCorrente.Id);
        }

        [Fact]
        public void Condomino_InternoGiaPresenteNonSiSalva()
        {
            var condominio = CondominioConScaleETabelle();
            condominio.ListaCondomini.Add(new Condomino { Id = 1, IdScala = 11, Interno = "2", IdAnagraficaProprietario = 7 });
            var model = Modello(condominio);
            model.ScalaCorrente = condominio.ListaScale[0];
            model.AggiungiCondomini();
            // Same stairwell and same interno as Id 1, but a different owner: the owner does not
            // avoid the clash.
            model.CondominoCorrente.Interno = "2";
            model.CondominoCorrente.IdAnagraficaProprietario = 8;
            int prima;
            lock (MessageBox.Shown) prima = MessageBox.Shown.Count;

            // The check stops the save. A message is shown, no unit is added and the fields stay
            // open; reaching the save would throw, as no provider is set.
            model.AggiornaCondomini();

            lock (MessageBox.Shown) Assert.Contains("Interno già presente!", MessageBox.Shown.Skip(prima));
            Assert.Single(condominio.ListaCondomini);
            Assert.True(model.AbilitaCampi);
        }

        [Fact]
        public void DatiAnno_QuotePerCodiceEMeseECampiSoloConIDatiDellAnno()
        {
            var condomino = new Condomino();
            condomino.ListaQuote.Add(new Condominiquotecondomini { Id = 1, Anno = 2024, Quota = 2, Mese = 1 });
            condomino.ListaQuote.Add(new Condominiquotecondomini { Id = 2, Anno = 2024, Quota = 1, Mese = 6 });
            condomino.ListaQuote.Add(new Condominiquotecondomini { Id = 3, Anno = 2023, Quota = 1, Mese = 1 });
            condomino.ListaQuote.Add(new Condominiquotecondomini { Id = 4, Anno = 2024, Quota = 1, Mese = 3 });
            condomino.ListaDatiAnnuali.Add(new Condominidatiannuali { Id = 9, Anno = 2023 });
            var model = Modello();
            model.CondominoCorrente = condomino;

            // The 2024 quotes are ordered by quota code, then month: code 1 in months 3 and 6 (Ids
            // 4, 2), then code 2 (Id 1). Id 3, from 2023, is dropped.
            model.AnnoCorrente = 2024;
            model.FiltraDatiAnno();
            Assert.Equal(new[] { 4, 2, 1 }, model.ListaQuoteAnno.Select(x => x.Id));
            // 2024 has no annual data, so none is current and the fields stay closed. 2023 has Id
            // 9, which opens them.
            Assert.Null(model.DatiAnnualiCorrente);
            Assert.False(model.AbilitaCampi);

            model.AnnoCorrente = 2023;
            model.FiltraDatiAnno();
            Assert.Equal(9, model.DatiAnnualiCorrente.Id);
            Assert.True(model.AbilitaCampi);
        }

        [Fact]
        public void Condomino_TooltipDeiRecapitiPresenti()
        {
            var condomino = new Condomino { AnagraficaProprietario = new Anagrafica { NumeroCellulare = "333 1234567", IndirizzoEmail = "rossi@example.it" } };
            // Each contact present gives one labelled line, joined by Environment.NewLine.
            Assert.Equal("Cellulare: 333 1234567" + Environment.NewLine + "Email: rossi@example.it", condomino.TestoTooltipProprietario);
            condomino.AnagraficaConduttore = new Anagrafica();
            // A registry with no contacts gives null, not an empty text.
            Assert.Null(condomino.TestoTooltipConduttore);
        }

        [Fact]
        public void Controlli_CampiObbligatori()
        {
            var condomino = new Condomino { IdScala = 11, Interno = "2" };
            Assert.Equal("Campo obbligatorio", condomino["IdAnagraficaProprietario"]);
            Assert.False(condomino.IsValid);
            condomino.IdAnagraficaProprietario = 7;
            // The conductor is optional: the owner was the only missing field of the unit.
            Assert.Null(condomino["IdAnagraficaConduttore"]);
            Assert.True(condomino.IsValid);

            var quota = new Condominiquotecondomini { IdCondomino = 1, Anno = 2024, Mese = 3, IdQuota = 4 };
            // The quote's amount is required even when every other field is set.
            Assert.Equal("Campo obbligatorio", quota["Importo"]);
            var ripartizione = new Condominitabellescale { IdTabella = 1, IdScala = 2 };
            Assert.Equal("Campo obbligatorio", ripartizione["Millesimi"]);
            var tabella = new Condominitabelle { IdAzienda = 5, Codice = "A", Descrizione = "Proprietà", TotaleMillesimi = 1000m };
            // A table with code, description and a total is valid.
            Assert.Null(tabella["TotaleMillesimi"]);
            Assert.True(tabella.IsValid);
        }
    }
}
