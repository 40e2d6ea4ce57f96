/*
 * Drives AcciseVVM's checks on a view model made by RuntimeHelpers.GetUninitializedObject, setting
 * only the properties each path reads. Outcomes are read from the texts in
 * System.Windows.MessageBox.Shown, and from collections and edit flags that stay unchanged when a
 * save is refused. The private CalcoloGiacenze is called by reflection. Lots come from Lotto with
 * fixed type and cut values, so only protocol, series and range vary between cases.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Accise.Model;
using Accise.VVModel;
using Tabella = LibreriaMagazzino.Model.Tabelleaccise;

namespace Magazzino.Tests
{
    /// <summary>
    /// The excise program (018): the checks before a stamp lot or a stamp use is saved, the stamps
    /// used and left in a lot, the stamps of a range, the document date and the product codes of an
    /// excise movement, the checks of the register and of the processing run. The constructor reads
    /// the database, so the model is made without it; every path here stops before the database.
    /// </summary>
    public class AcciseTests
    {
        /// <summary>
        /// No constructor or field initializer runs, so any property a test does not set stays null
        /// or zero.
        /// </summary>
        private static AcciseVVM Modello() =>
            (AcciseVVM)RuntimeHelpers.GetUninitializedObject(typeof(AcciseVVM));

        /// <summary>
        /// Only presence is checked, not when the text was added; the lock guards the list that
        /// AgentiTests also reads.
        /// </summary>
        private static bool Mostrato(string testo)
        {
            lock (System.Windows.MessageBox.Shown)
                return System.Windows.MessageBox.Shown.Contains(testo);
        }

        private static Contrassegni Lotto(int id, string protocollo, string serie, int dal, int al) => new Contrassegni
        {
            Id = id, Protocollo = protocollo, Serie = serie, LottoPartenza = dal, LottoFinale = al,
            TipoContrassegno = "A", TaglioContrassegno = "01",
            ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>(),
        };

        [Fact]
        public void Lotto_incompleto_invertito_o_sovrapposto_non_si_salva()
        {
            var model = Modello();
            // One saved lot, numbers 100 to 200 of protocol P1, series S, for the overlap checks
            // below.
            model.ListaContrasegni = new ObservableCollection<Contrassegni> { Lotto(1, "P1", "S", 100, 200) };
            model.ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();

            // Not in edit mode: nothing happens.
            model.swContrassegno = false;
            model.ContrassegnoCorrente = Lotto(0, "P1", "S", 300, 400);
            model.AggiornaContrassegno();

            model.swContrassegno = true;
            // A missing series counts as incomplete data.
            model.ContrassegnoCorrente = Lotto(0, "P1", null, 300, 400);
            model.AggiornaContrassegno();
            Assert.True(Mostrato("Completare i dati"));

            // Start above end, 400 to 300, is refused.
            model.ContrassegnoCorrente = Lotto(0, "P1", "S", 400, 300);
            model.AggiornaContrassegno();
            Assert.True(Mostrato("Inserire i lotti correttamente"));

            // The start or the end inside a lot of the same protocol and series.
            foreach (var (dal, al) in new[] { (150, 250), (50, 150) })
            {
                // 150 lies inside 100-200 both as the start of (150, 250) and as the end of (50,
                // 150).
                model.ContrassegnoCorrente = Lotto(0, "P1", "S", dal, al);
                model.AggiornaContrassegno();
            }
            Assert.True(Mostrato("Lotti già esistenti"));
            // The list still holds only the saved lot and the edit flag is still on, so nothing
            // was saved.
            Assert.Single(model.ListaContrasegni);
            Assert.True(model.swContrassegno);
        }

        [Fact]
        public void Utilizzo_prima_del_carico_invertito_o_sovrapposto_non_si_salva()
        {
            var model = Modello();
            // Lot 1-100 with a load date and numbers 1-50 already used by a saved movement.
            var lotto = Lotto(1, "P1", "S", 1, 100);
            lotto.DataCarico = new DateTime(2024, 3, 1);
            lotto.ListaMovimenti.Add(new Contrassegnimovimenti { Id = 5, TipoMovimento = "S", Causale = "951", LottoPartenza = 1, LottoFinale = 50 });
            model.ContrassegnoCorrente = lotto;
            model.swContrassegnoMovimento = true;
            Contrassegnimovimenti Uso(DateTime data, string causale, int dal, int al) =>
                new Contrassegnimovimenti { TipoMovimento = "S", DataMovimento = data, Causale = causale, LottoPartenza = dal, LottoFinale = al };

            // A use dated before the load date is refused with the incomplete-data message.
            model.ContrassegnoMovimentoCorrente = Uso(new DateTime(2024, 2, 28), "951", 51, 60);
            model.AggiornaContrassegnoMovimento();
            Assert.True(Mostrato("Completare i dati"));

            model.ContrassegnoMovimentoCorrente = Uso(new DateTime(2024, 3, 5), "951", 60, 51);
            model.AggiornaContrassegnoMovimento();
            Assert.True(Mostrato("Inserire i lotti correttamente"));

            // 40-60 overlaps the saved use 1-50.
            model.ContrassegnoMovimentoCorrente = Uso(new DateTime(2024, 3, 5), "951", 40, 60);
            model.AggiornaContrassegnoMovimento();
            Assert.True(Mostrato("Lotti già esistenti"));
            // Only the saved movement remains and the flag stays on.
            Assert.Single(lotto.ListaMovimenti);
            Assert.True(model.swContrassegnoMovimento);
        }

        [Fact]
        public void Contrassegni_utilizzati_e_rimasti_del_lotto()
        {
            var lotto = Lotto(1, "P1", "S", 1, 100);
            // The load movement C covers the lot; the two S uses cover 50 and 10 numbers.
            lotto.ListaMovimenti.Add(new Contrassegnimovimenti { TipoMovimento = "C", LottoPartenza = 1, LottoFinale = 100 });
            lotto.ListaMovimenti.Add(new Contrassegnimovimenti { TipoMovimento = "S", LottoPartenza = 1, LottoFinale = 50 });
            lotto.ListaMovimenti.Add(new Contrassegnimovimenti { TipoMovimento = "S", LottoPartenza = 51, LottoFinale = 60 });
            // CalcoloGiacenze is private, so it is invoked by reflection on an uninitialized
            // model.
            typeof(AcciseVVM).GetMethod("CalcoloGiacenze", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(Modello(), new object[] { lotto });
            // Used is 50 + 10 = 60, left is 100 - 60 = 40.
            Assert.Equal(60, lotto.ContrassegniUtilizzati);
            Assert.Equal(40, lotto.ContrassegniRimasti);
        }

        [Fact]
        public void Numero_contrassegni_del_movimento_dai_lotti()
        {
            var model = Modello();
            model.InterChargeCorrente = new Utfintercharge { LottoIniziale = 1000, LottoFinale = 1249 };
            // The count includes both ends: 1249 - 1000 + 1 = 250.
            model.CalcoloContrassegni();
            Assert.Equal(250, model.InterChargeCorrente.NumeroContrassegni);

            // While the last lot is still empty the count is left as it is.
            model.InterChargeCorrente = new Utfintercharge { LottoIniziale = 1000, LottoFinale = 0, NumeroContrassegni = 7 };
            model.CalcoloContrassegni();
            Assert.Equal(7, model.InterChargeCorrente.NumeroContrassegni);
        }

        [Fact]
        public void Data_documento_presa_dal_movimento_solo_per_i_record_C_senza_data()
        {
            var model = Modello();
            var giorno = new DateTime(2024, 5, 10);
            model.AcquisizioneTipoRecord = "C";
            model.InterChargeCorrente = new Utfintercharge { DataMovimento = giorno };
            // For record type C with no document date, the movement date is copied in.
            model.CtrDataMovimento();
            Assert.Equal(giorno, model.InterChargeCorrente.DataDocumento);

            model.InterChargeCorrente = new Utfintercharge { DataMovimento = giorno, DataDocumento = giorno.AddDays(-3) };
            // An existing document date is kept.
            model.CtrDataMovimento();
            Assert.Equal(giorno.AddDays(-3), model.InterChargeCorrente.DataDocumento);

            model.AcquisizioneTipoRecord = "G";
            model.InterChargeCorrente = new Utfintercharge { DataMovimento = giorno };
            // For other record types the document date is left empty.
            model.CtrDataMovimento();
            Assert.Null(model.InterChargeCorrente.DataDocumento);
        }

        [Fact]
        public void Codici_prodotto_del_codice_accise_scelto_o_tutti()
        {
            var model = Modello();
            // Two codes with no parent (ids 1 and 2) and a product code under each.
            model.ListaTA20 = new ObservableCollection<Tabella>
            {
                new Tabella { Id = 1, Codice = "1025" },
                new Tabella { Id = 2, Codice = "2208" },
                new Tabella { Id = 3, Codice = "22084", IdParent = 1 },
                new Tabella { Id = 4, Codice = "22085", IdParent = 2 },
            };
            model.UtfArticoliAccise = 1;
            // With code 1 chosen, only the child of id 1 is listed.
            model.CaricaUtfArticoli();
            Assert.Equal(new[] { "22084" }, model.ListaUtfArticoliCodici.Select(x => x.Codice));

            model.UtfArticoliAccise = null;
            // With none chosen, every child code is listed and the parent codes are not.
            model.CaricaUtfArticoli();
            Assert.Equal(new[] { "22084", "22085" }, model.ListaUtfArticoliCodici.Select(x => x.Codice));
        }

        [Fact]
        public void Registro_senza_tipo_ed_esercizio_incompleto_restano_in_modifica()
        {
            var model = Modello();
            model.swRegistro = true;
            model.RegistroCorrente = new Acciseregistri();
            // An empty register stays in edit mode, so it was not saved.
            model.AggiornaRegistro();
            Assert.True(model.swRegistro);

            model.swRegistroAnno = true;
            model.RegistroAnnoCorrente = new Acciseregistrianno { Esercizio = 2024, AnnoRegistro = 2024 };
            // A year with only Esercizio and AnnoRegistro set is still refused.
            model.AggiornaRegistroAnno();
            Assert.True(model.swRegistroAnno);
        }

        [Fact]
        public void Lavorazione_senza_documento_depositi_o_alcole_non_crea_movimenti()
        {
            var model = Modello();
            // Each call stops at the first missing input, in this order: document type, raw
            // material depot, semi-finished depot, alcohol article; the test fills them one at a
            // time.
            model.LavorazioneCrea();
            Assert.True(Mostrato("Inserire il tipo documenti"));

            model.LavorazioneDocumento = new LibreriaMagazzino.Model.Documentimagazzino { Codice = "LAV" };
            model.LavorazioneCrea();
            Assert.True(Mostrato("Inserire deposito materia prima"));

            model.LavorazioneMateriaPrima = new LibreriaMagazzino.Model.Deposito { Id = 1 };
            model.LavorazioneCrea();
            Assert.True(Mostrato("Inserire deposito semilavorati"));

            model.LavorazioneSemilavorati = new LibreriaMagazzino.Model.Deposito { Id = 2 };
            // An empty article still counts as a missing alcohol article.
            model.ArticoloAlcol = new LibreriaMagazzino.Model.Articoli();
            model.LavorazioneCrea();
            Assert.True(Mostrato("Manca articolo alcole"));
            // No warehouse movement was built.
            Assert.Null(model.MovimentoMagazzino);
        }
    }
}
