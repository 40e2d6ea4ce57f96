/*
 * Tests the document-type screen model without running its constructor. Modello creates the model
 * uninitialized and seeds ListaDocumentiMagazzino, the saved list that the duplicate-code and
 * reference checks run against. The private enable predicates behind the buttons are called by
 * name through reflection, so each test can set ItemCorrente and read the gate directly. Duplica
 * and ctrOrdinePrezzo are public and change ItemCorrente and the model's flags in place.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using DocumentiMagazzino.VVModel;
using Documento = DocumentiMagazzino.Model.Documentimagazzino;

namespace Magazzino.Tests
{
    /// <summary>
    /// The warehouse document types (029): the gates of the save (AggiornaCommand) and delete
    /// (CancellaCommand) buttons, the copy (DuplicaCommand) and the price-order rule of the
    /// indicators. The constructor reads the database, so the model is made without it.
    /// </summary>
    public class DocumentiMagazzinoTests
    {
        /// <summary>
        /// The params array becomes the saved list; with no arguments the list is empty but not
        /// null.
        /// </summary>
        private static DocumentiMagazzinoVVM Modello(params Documento[] salvati)
        {
            var model = (DocumentiMagazzinoVVM)RuntimeHelpers.GetUninitializedObject(typeof(DocumentiMagazzinoVVM));
            model.ListaDocumentiMagazzino = new ObservableCollection<Documento>(salvati);
            return model;
        }

        /// <summary>
        /// GetMethod looks only for non-public instance methods here, so a renamed or public
        /// predicate makes it return null and Invoke then throws.
        /// </summary>
        private static bool Abilita(DocumentiMagazzinoVVM model, string comando) =>
            (bool)typeof(DocumentiMagazzinoVVM).GetMethod(comando, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void Salvataggio_solo_con_campi_obbligatori_e_codice_non_ripetuto()
        {
            var model = Modello(new Documento { Id = 1, Codice = "DDT", Descrizione = "DDT vendita", TipoDocumento = "INT" });
            model.ItemCorrente = new Documento { Codice = "FAT", TipoDocumento = "INT" };
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.Descrizione = "Fattura";
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            // Another type's code blocks the save; the record's own code (same Id) does not.
            model.ItemCorrente.Codice = "DDT";
            // Codice DDT now matches saved record 1 while the current Id is still 0, so
            // IsDuplicate is true and the save stays closed.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.True(model.ItemCorrente.IsDuplicate);
            model.ItemCorrente.Id = 1;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.False(model.ItemCorrente.IsDuplicate);
        }

        [Fact]
        public void Cancellazione_solo_di_un_tipo_salvato_che_nessun_altro_richiama()
        {
            // Types 1, 4 and 6 are referenced by 2, 3 and 5 through DocumentoCollegato,
            // IdCausaleCaricoDistintaBase and IdCausaleScaricoDistintaBase; type 2 is referenced
            // by none.
            var model = Modello(new Documento { Id = 1 }, new Documento { Id = 2, DocumentoCollegato = 1 },
                new Documento { Id = 3, IdCausaleCaricoDistintaBase = 4 }, new Documento { Id = 4 },
                new Documento { Id = 5, IdCausaleScaricoDistintaBase = 6 }, new Documento { Id = 6 });

            // A new type has Id 0, so there is no saved record to delete.
            model.ItemCorrente = new Documento();
            Assert.False(Abilita(model, "AbilitaCancellaCommand"));
            model.ItemCorrente = new Documento { Id = 2 };
            Assert.True(Abilita(model, "AbilitaCancellaCommand"));
            foreach (int richiamato in new[] { 1, 4, 6 })
            {
                model.ItemCorrente = new Documento { Id = richiamato };
                Assert.False(Abilita(model, "AbilitaCancellaCommand"));
            }
        }

        [Fact]
        public void Duplica_copia_le_impostazioni_in_un_nuovo_tipo_senza_codice()
        {
            var originale = new Documento { Id = 3, Codice = "DDT", Descrizione = "DDT vendita", TipoDocumento = "INT", CarichiQuantita = "+" };
            var model = Modello(originale);
            // Clone gives ItemCorrente its own object, so the later check that originale still has
            // code DDT shows that Duplica changed only the copy.
            model.ItemCorrente = (Documento)originale.Clone();
            Assert.True(Abilita(model, "AbilitaDuplicaCommand"));

            model.Duplica();

            Assert.NotSame(originale, model.ItemCorrente);
            // Id and code are reset, while Descrizione and CarichiQuantita carry over from the
            // clone.
            Assert.Equal(0, model.ItemCorrente.Id);
            Assert.Equal("", model.ItemCorrente.Codice);
            Assert.Equal("DDT vendita", model.ItemCorrente.Descrizione);
            Assert.Equal("+", model.ItemCorrente.CarichiQuantita);
            Assert.True(model.NuovoItem);
            Assert.Equal("DDT", originale.Codice);
            // The copy can't be saved, nor copied again, until it has its own code and is saved.
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Codice"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.False(Abilita(model, "AbilitaDuplicaCommand"));
        }

        [Fact]
        public void Ordine_calcolo_prezzo_tolto_ai_documenti_dei_clienti()
        {
            var model = Modello();
            // With TipoRichiesta F the price order stays 3 and swOrdine is true; switching to C
            // clears the value to null and sets swOrdine false.
            model.ItemCorrente = new Documento { TipoRichiesta = "F", OrdineCalcoloPrezzo = "3" };
            model.ctrOrdinePrezzo();
            Assert.True(model.swOrdine);
            Assert.Equal("3", model.ItemCorrente.OrdineCalcoloPrezzo);

            model.ItemCorrente.TipoRichiesta = "C";
            model.ctrOrdinePrezzo();
            Assert.False(model.swOrdine);
            Assert.Null(model.ItemCorrente.OrdineCalcoloPrezzo);
        }
    }
}
