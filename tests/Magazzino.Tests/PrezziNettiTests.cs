/*
 * Each test builds the net price view model with no constructor run, sets the public properties
 * that a check reads, and then calls the check itself. CalcoloArrotodamento is called directly.
 * The private gates are reached by reflection after setting the current list, period or article
 * row. The collections set here (ListaListini, ListaPeriodi, ListaArticoli) are what the duplicate
 * checks compare the current row with.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using PrezziNetti.Model;
using PrezziNetti.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The net price lists (236): the round-up of the prices (Arrotondamento) and the save gates of
    /// a list, a period and an article row. The constructor reads the database, so the model is made
    /// without it.
    /// </summary>
    public class PrezziNettiTests
    {
        /// <summary>
        /// GetUninitializedObject skips the constructor and every field initializer, so each
        /// collection a check reads is null until the test sets it.
        /// </summary>
        private static PrezziNettiVVM Modello() =>
            (PrezziNettiVVM)RuntimeHelpers.GetUninitializedObject(typeof(PrezziNettiVVM));

        /// <summary>
        /// The gate is looked up by name among the non-public instance methods and its result cast
        /// to bool; a misspelt name makes GetMethod return null and Invoke throw.
        /// </summary>
        private static bool Abilita(PrezziNettiVVM model, string comando) =>
            (bool)typeof(PrezziNettiVVM).GetMethod(comando, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);

        [Fact]
        public void Arrotondamento_al_multiplo_superiore_della_base_in_centesimi()
        {
            var model = Modello();

            // With a base of 5 cents, 12.37 rises to the next multiple of 0.05, which is 12.40,
            // and 12.31 rises to 12.35.
            Assert.Equal(12.40m, model.CalcoloArrotodamento(12.37m, 5));
            Assert.Equal(12.35m, model.CalcoloArrotodamento(12.31m, 5));
            // A price already on a multiple of the base stays as it is.
            Assert.Equal(12.35m, model.CalcoloArrotodamento(12.35m, 5));
            // With a base of 10 cents, 12.36 rises to 12.40.
            Assert.Equal(12.40m, model.CalcoloArrotodamento(12.36m, 10));
            // A third decimal leaves a remainder with no case: the price passes unchanged.
            Assert.Equal(12.371m, model.CalcoloArrotodamento(12.371m, 5));
        }

        [Fact]
        public void Listino_salvato_solo_con_descrizione_e_codice_o_fornitore_non_ripetuti()
        {
            var model = Modello();
            // One stored list is keyed by code and the other by supplier 7, so both kinds of
            // repetition can be tried.
            model.ListaListini = new ObservableCollection<Listininetti>
            {
                new Listininetti { Id = 1, CodiceListino = "BASE" },
                new Listininetti { Id = 2, IdFornitore = 7 }
            };
            model.TipoListinoNetto = "C";
            model.ItemCorrente = new Prezzinetti { CodiceListino = "base" };
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.Descrizione = "Listino";
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            Assert.True(model.ItemCorrente.IsDuplicate);

            // Taking the stored list's own Id makes the row match itself, which is not counted as
            // a repetition.
            model.ItemCorrente.Id = 1;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            // Under type "F" the supplier is compared instead: 7 repeats the stored list and 8
            // does not.
            model.TipoListinoNetto = "F";
            model.ItemCorrente = new Prezzinetti { IdFornitore = 7, Descrizione = "Fornitore" };
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente.IdFornitore = 8;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void Periodo_salvato_solo_se_inizio_prima_della_fine_e_non_ripetuto()
        {
            var model = Modello();
            var esistente = new Prezzinettiperiodi { Id = 1, DataInizioValidita = new DateTime(2025, 1, 1), DataFineValidita = new DateTime(2025, 12, 31) };
            model.ItemCorrente = new Prezzinetti { ListaPeriodi = new ObservableCollection<Prezzinettiperiodi> { esistente } };

            // Dates equal to those of the stored period count as a repetition, and the row has no
            // Id to match it.
            model.ItemCorrentePeriodo = new Prezzinettiperiodi { DataInizioValidita = new DateTime(2025, 1, 1), DataFineValidita = new DateTime(2025, 12, 31) };
            Assert.False(Abilita(model, "AbilitaAggiornaPeriodoCommand"));

            // A different end date is accepted even though the period still overlaps the stored
            // one.
            model.ItemCorrentePeriodo.DataFineValidita = new DateTime(2025, 6, 30);
            Assert.True(Abilita(model, "AbilitaAggiornaPeriodoCommand"));

            // Start equal to end is refused, so the start must fall strictly before the end.
            model.ItemCorrentePeriodo.DataFineValidita = new DateTime(2025, 1, 1);
            Assert.False(Abilita(model, "AbilitaAggiornaPeriodoCommand"));
        }

        [Fact]
        public void Articolo_salvato_solo_se_non_gia_nel_periodo_con_la_stessa_unita()
        {
            var model = Modello();
            var vino = new PrezziNetti.Model.Articoli { Id = 5, Codice = "V1" };
            model.ItemCorrentePeriodo = new Prezzinettiperiodi
            {
                ListaArticoli = new ObservableCollection<Prezzinettiarticoli> { new Prezzinettiarticoli { Id = 1, IdArticolo = 5, Articolo = vino, IdUnitaMisura = 3 } }
            };

            model.ItemCorrenteArticolo = new Prezzinettiarticoli();
            Assert.Equal("Campo obbligatorio", model.ItemCorrenteArticolo["IdArticolo"]);
            Assert.False(Abilita(model, "AbilitaAggiornaArticoloCommand"));

            // Same article and same unit as the stored row, with no Id, makes a duplicate.
            model.ItemCorrenteArticolo = new Prezzinettiarticoli { IdArticolo = 5, Articolo = vino, IdUnitaMisura = 3 };
            Assert.Null(model.ItemCorrenteArticolo["IdArticolo"]);
            Assert.False(Abilita(model, "AbilitaAggiornaArticoloCommand"));
            Assert.True(model.ItemCorrenteArticolo.IsDuplicate);

            // The same article with another unit is accepted.
            model.ItemCorrenteArticolo.IdUnitaMisura = 4;
            Assert.True(Abilita(model, "AbilitaAggiornaArticoloCommand"));
        }
    }
}
