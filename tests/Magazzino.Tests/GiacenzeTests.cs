/*
 * Checks the stock view model's save and delete gates for an article's depot row and for the
 * yearly stock rows under it, and its article list filter. The model is built without its
 * constructor; the yearly rows are checked against the ListaGiacenze of the current depot row, and
 * the depot rows against ListaArticoliDepositi. Private filter fields are set by reflection and
 * the private filter is called on single articles.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Giacenze.Model;
using Giacenze.VVModel;
using Libreria.GestioneTabelle;

namespace Magazzino.Tests
{
    /// <summary>
    /// Stock on hand (197): the save gates of an article's depot row and of its yearly stock rows,
    /// and the filter of the article list. The constructor reads the database, so the model is made
    /// without it.
    /// </summary>
    public class GiacenzeTests
    {
        /// <summary>
        /// No constructor or field initializer runs, so each test fills the lists the gates read.
        /// </summary>
        private static GiacenzeVVM Modello() =>
            (GiacenzeVVM)RuntimeHelpers.GetUninitializedObject(typeof(GiacenzeVVM));

        /// <summary>
        /// Finds a non-public instance method by name and casts its result to bool.
        /// </summary>
        private static bool Chiama(GiacenzeVVM model, string metodo, params object[] argomenti) =>
            (bool)typeof(GiacenzeVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        /// <summary>
        /// Always article 5; Id 0 stands for a row not yet saved, which the delete gate refuses.
        /// </summary>
        private static Articolideposito Riga(int id, int? taglia, int? variante, int? colore, int deposito) => new Articolideposito
        {
            Id = id, IdArticolo = 5, IdTaglia = taglia, IdVariante = variante, IdColore = colore,
            Deposito = new Deposito { Id = deposito }
        };

        [Fact]
        public void Esercizio_salvato_una_volta_per_sezionale_e_con_anno_e_sezionale()
        {
            // The saved yearly row has a year but no Sezionale.
            var salvata = new Giacenze.Model.Giacenze { Id = 1, IdArticoloDeposito = 7, Esercizio = 2024 };
            var model = Modello();
            model.ItemCorrenteArticoloDeposito = new Articolideposito { Id = 7, ListaGiacenze = new ObservableCollection<Giacenze.Model.Giacenze> { salvata } };
            var nuova = new Giacenze.Model.Giacenze { IdArticoloDeposito = 7, Esercizio = 2024 };
            model.ItemCorrenteGiacenze = nuova;
            // The year is filled, yet the gate is shut: 2024 with no Sezionale matches the saved
            // row.
            Assert.Null(nuova["Esercizio"]);
            Assert.False(Chiama(model, "AbilitaAggiornaGiacenzeCommand"));
            Assert.True(nuova.IsDuplicate);
            Assert.False(Chiama(model, "AbilitaCancellaGiacenzeCommand"));

            // Sezionale 2 differs from the saved row's empty one, so the new row is no repeat.
            nuova.Sezionale = 2;
            Assert.True(Chiama(model, "AbilitaAggiornaGiacenzeCommand"));
            // The saved row itself may be saved again, and deleted.
            model.ItemCorrenteGiacenze = salvata;
            Assert.Null(salvata["Sezionale"]);
            // A saved row matches only itself, and its Id 1 opens the delete gate.
            Assert.True(Chiama(model, "AbilitaAggiornaGiacenzeCommand"));
            Assert.True(Chiama(model, "AbilitaCancellaGiacenzeCommand"));

            // A year of 0 counts as missing.
            nuova.Esercizio = 0;
            Assert.Equal("Campo obbligatorio", nuova["Esercizio"]);
            model.ItemCorrenteGiacenze = nuova;
            Assert.False(Chiama(model, "AbilitaAggiornaGiacenzeCommand"));
        }

        [Fact]
        public void Riga_deposito_non_ripete_taglia_variante_colore_nel_deposito_e_vuole_il_deposito()
        {
            var model = Modello();
            model.ListaArticoliDepositi = new ObservableCollection<Articolideposito> { Riga(1, 1, 2, 3, 10) };
            // Same size, variant, colour and depot as the listed row: no field message, refused
            // only as a repeat.
            model.ItemCorrenteArticoloDeposito = Riga(0, 1, 2, 3, 10);
            Assert.Null(model.ItemCorrenteArticoloDeposito["IdArticolo"]);
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));
            Assert.True(model.ItemCorrenteArticoloDeposito.IsDuplicate);

            // Depot 11 instead of 10 ends the repeat.
            model.ItemCorrenteArticoloDeposito.Deposito = new Deposito { Id = 11 };
            Assert.True(Chiama(model, "AbilitaAggiornaCommand"));
            // Without a size the row never counts as a repeat.
            model.ItemCorrenteArticoloDeposito = Riga(0, null, 2, 3, 10);
            Assert.Null(model.ItemCorrenteArticoloDeposito["IdArticolo"]);
            Assert.True(Chiama(model, "AbilitaAggiornaCommand"));

            // A new row whose depot is not chosen yet can't be saved.
            model.ItemCorrenteArticoloDeposito = Riga(0, 1, 2, 3, 10);
            model.ItemCorrenteArticoloDeposito.Deposito = null;
            // No field message appears for IdArticolo, but without a depot the save gate is shut,
            // and Id 0 keeps delete shut too.
            Assert.Null(model.ItemCorrenteArticoloDeposito["IdArticolo"]);
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));
            Assert.False(Chiama(model, "AbilitaCancellaCommand"));
        }

        [Fact]
        public void Lista_articoli_filtrata_per_codice_o_descrizione_produttore_e_gruppo()
        {
            var model = Modello();
            // Sets the private filter fields directly, skipping any setter.
            void Filtro(string campo, object valore) =>
                typeof(GiacenzeVVM).GetField(campo, BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, valore);
            var articolo = new ListaArticoli { Codice = "VINO01", Descrizione = "Vino rosso", IdProduttore = 3, IdGruppoMerce = 8 };
            var senzaProduttore = new ListaArticoli { Codice = "ACQ", Descrizione = "Acqua" };

            // Search "D" looks in the description, ignoring case: "ROSSO" matches "Vino rosso";
            // the article without a producer doesn't contain it.
            Filtro("tipoRicercaAnagrafica", new Tabelle { Codice = "D" });
            Filtro("filtroArticolo", "ROSSO");
            Assert.True(Chiama(model, "ListaArticoliViewFiltro", articolo));
            Assert.False(Chiama(model, "ListaArticoliViewFiltro", senzaProduttore));
            // Search "C" matches "vino" against the code "VINO01" but not "rosso", which is only
            // in the description.
            Filtro("tipoRicercaAnagrafica", new Tabelle { Codice = "C" });
            Filtro("filtroArticolo", "vino");
            Assert.True(Chiama(model, "ListaArticoliViewFiltro", articolo));
            Filtro("filtroArticolo", "rosso");
            Assert.False(Chiama(model, "ListaArticoliViewFiltro", articolo));

            Filtro("filtroArticolo", "");
            // With no text, producer 3 lets the article through and rejects the one with no
            // producer.
            Filtro("filtroProduttore", new Produttori { Id = 3 });
            Assert.True(Chiama(model, "ListaArticoliViewFiltro", articolo));
            Assert.False(Chiama(model, "ListaArticoliViewFiltro", senzaProduttore));
            // Group 9 against the article's group 8 rejects it though the producer still matches,
            // so the filters must all hold.
            Filtro("filtroGruppi", (int?)9);
            Assert.False(Chiama(model, "ListaArticoliViewFiltro", articolo));
        }
    }
}
