/*
 * Each test builds the promotions view model with no constructor run, fills ListaPromozioni, and
 * calls private methods by reflection. These are the save and delete gates of a promotion and of
 * its lines, and the list's filter. The duplicate checks read the list set by Modello for
 * promotions and the current promotion's ListaDettaglio for lines. The search text is written
 * straight into a private field.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Promozioni.Model;
using Promozioni.VVModel;
using Promozione = Promozioni.Model.Promozioni;

namespace Magazzino.Tests
{
    /// <summary>
    /// The promotions (278): the checks behind the save and delete buttons of a promotion and of
    /// its lines, and the list's search by description. The constructor reads the database, so
    /// the model is made without it.
    /// </summary>
    public class PromozioniTests
    {
        /// <summary>
        /// The promotions passed in become the list that a new code is compared with; with none the
        /// list is empty.
        /// </summary>
        private static PromozioniVVM Modello(params Promozione[] promozioni)
        {
            var model = (PromozioniVVM)RuntimeHelpers.GetUninitializedObject(typeof(PromozioniVVM));
            model.ListaPromozioni = new ObservableCollection<Promozione>(promozioni);
            return model;
        }

        /// <summary>
        /// The arguments are passed through to Invoke, so the filter gets its item, and the gates,
        /// which take none, get an empty array.
        /// </summary>
        private static bool Privato(PromozioniVVM model, string nome, params object[] argomenti)
        {
            return (bool)typeof(PromozioniVVM).GetMethod(nome, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        private static Promozione Nuova(string codice)
        {
            // Every mandatory field is filled and the validity runs through January 2025, so a
            // test can break one field at a time.
            return new Promozione
            {
                CodicePromozione = codice, Descrizione = "Promozione " + codice,
                DataInizioValidita = new DateTime(2025, 1, 1), DataFineValidita = new DateTime(2025, 1, 31)
            };
        }

        [Fact]
        public void Promozione_salvata_con_campi_obbligatori_e_codice_non_ripetuto()
        {
            var model = Modello(new Promozione { Id = 1, CodicePromozione = "NATALE" });
            model.ItemCorrente = Nuova("PASQUA");
            // DateTime.MinValue counts as an end date not given.
            model.ItemCorrente.DataFineValidita = DateTime.MinValue;
            // The view asks each field for its error, which sets IsValid for the whole record.
            Assert.Null(model.ItemCorrente["CodicePromozione"]);
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["DataFineValidita"]);
            Assert.False(Privato(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.DataFineValidita = new DateTime(2025, 4, 30);
            Assert.Null(model.ItemCorrente["DataFineValidita"]);
            Assert.True(Privato(model, "AbilitaAggiornaCommand"));
            Assert.False(model.ItemCorrente.IsDuplicate);
            // Not yet saved: nothing to delete.
            Assert.False(Privato(model, "AbilitaCancellaCommand"));

            // Another promotion's code, in any case, is refused; the promotion's own is not.
            model.ItemCorrente.CodicePromozione = "natale";
            Assert.False(Privato(model, "AbilitaAggiornaCommand"));
            Assert.True(model.ItemCorrente.IsDuplicate);
            // Giving the stored promotion's Id makes the code its own, and it also opens delete
            // because the promotion is now saved.
            model.ItemCorrente.Id = 1;
            Assert.True(Privato(model, "AbilitaAggiornaCommand"));
            Assert.True(Privato(model, "AbilitaCancellaCommand"));
        }

        [Fact]
        public void Rigo_uguale_a_un_altro_della_promozione_rifiutato()
        {
            var model = Modello();
            model.ItemCorrente = Nuova("PASQUA");
            model.ItemCorrente.Id = 7;
            model.ItemCorrente.ListaDettaglio = new ObservableCollection<Promozioniarticoli>
            {
                new Promozioniarticoli { Id = 1, IdPromozioni = 7, IdCliente = 3, IdListinoVendita = 2, IdArticolo = 10, IdGruppoMerceologico = 4 },
            };
            // All five ids equal the stored line and there is no Id, so the line is refused and
            // cannot be deleted.
            model.DettaglioCorrente = new Promozioniarticoli { IdPromozioni = 7, IdCliente = 3, IdListinoVendita = 2, IdArticolo = 10, IdGruppoMerceologico = 4 };
            Assert.False(Privato(model, "AbilitaAggiornaCommandDettaglio"));
            Assert.True(model.DettaglioCorrente.IsDuplicate);
            Assert.False(Privato(model, "AbilitaCancellaCommandDettaglio"));

            // The line itself, or one for another article, is saved.
            model.DettaglioCorrente.Id = 1;
            Assert.True(Privato(model, "AbilitaAggiornaCommandDettaglio"));
            Assert.True(Privato(model, "AbilitaCancellaCommandDettaglio"));
            // Only the article differs (11 against 10), and that is enough for the line to be new.
            model.DettaglioCorrente = new Promozioniarticoli { IdPromozioni = 7, IdCliente = 3, IdListinoVendita = 2, IdArticolo = 11, IdGruppoMerceologico = 4 };
            Assert.True(Privato(model, "AbilitaAggiornaCommandDettaglio"));
            Assert.False(model.DettaglioCorrente.IsDuplicate);
        }

        [Fact]
        public void Ricerca_per_descrizione_senza_maiuscole()
        {
            var model = Modello();
            var natale = Nuova("NATALE");
            // Setting the private field leaves out any setter logic. "Promozione NATALE" contains
            // "promozione nat" once case is ignored.
            typeof(PromozioniVVM).GetField("filtropromozioni", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, "promozione nat");
            Assert.True(Privato(model, "ListaPromozioniViewFiltro", natale));
            Assert.False(Privato(model, "ListaPromozioniViewFiltro", Nuova("PASQUA")));
            // A null item is refused rather than throwing, and it goes inside an object array so
            // that Invoke gets one null argument.
            Assert.False(Privato(model, "ListaPromozioniViewFiltro", new object[] { null }));
        }
    }
}
