/*
 * Checks which account cards, taxonomy links and notes links may be saved by calling the private
 * Abilita predicates directly. The model is built without a constructor. Modello sets only the
 * card list, the current card and the year those predicates read. Each test then changes the
 * current item, its fields or the year and asks the predicate again.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using SchedeContabili.Model;
using SchedeContabili.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Account cards (322): the checks that let a card, its balance-sheet links and its notes links
    /// be saved. The view model's constructor reads the database, so it is made without it.
    /// </summary>
    public class SchedeContabiliTests
    {
        private static SchedeContabiliVVM Modello(Schedecontabili corrente, params Schedecontabili[] schede)
        {
            var model = (SchedeContabiliVVM)RuntimeHelpers.GetUninitializedObject(typeof(SchedeContabiliVVM));
            model.ListaSchedecontabili = new ObservableCollection<Schedecontabili>(schede);
            model.ItemCorrente = corrente;
            // The CEE link check weighs the stored links against this year.
            model.Esercizio = 2024;
            return model;
        }

        private static bool Abilita(SchedeContabiliVVM model, string metodo)
        {
            // Invoke with null passes no arguments; each predicate called here takes none and
            // returns bool.
            return (bool)typeof(SchedeContabiliVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        [Fact]
        public void LaSchedaSiSalvaCompletaConCodiceUnicoENonPrecaricata()
        {
            var cassa = new Schedecontabili { Id = 1, Codice = 100, Descrizione = "Cassa", Tipo = "P" };
            var nuova = new Schedecontabili { Codice = 101, Descrizione = "Banca", Tipo = "P" };
            var model = Modello(nuova, cassa);
            // Code 101 is free and the card has a description and a type, so it can be saved.
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            nuova.Codice = 100;
            // Code 100 already belongs to cassa, a different card.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            // The card itself, already in the list, is no duplicate of itself.
            model.ItemCorrente = cassa;
            Assert.True(Abilita(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente = new Schedecontabili { Codice = 102, Descrizione = "Banca" };
            // Without a Tipo the card is refused.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
            model.ItemCorrente = new Schedecontabili { Codice = 102, Descrizione = "Banca", Tipo = "P", Precaricato = true };
            // A preloaded card is refused even when complete.
            Assert.False(Abilita(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void IlRaccordoCeeNonSiRipeteNellEsercizioEVuoleUnLato()
        {
            var scheda = new Schedecontabili { Id = 1, Codice = 100, Descrizione = "Cassa", Tipo = "P" };
            scheda.ListaCEE.Add(new Raccorditassonomia { Id = 5, IdTassonomia = 1, IdTassonomiaPositivo = 10, Esercizio = 2024 });
            var model = Modello(scheda, scheda);

            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomia = 1, IdTassonomiaPositivo = 10, Esercizio = 2024 };
            // Same taxonomy, positive side and year 2024 as stored link 5: a duplicate.
            Assert.False(Abilita(model, "AbilitaAggiornaCEECommand"));
            model.Esercizio = 2025;
            // Only the model's year changed, yet the same link is now accepted, so stored links
            // are compared within the model's year.
            Assert.True(Abilita(model, "AbilitaAggiornaCEECommand"));
            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomia = 1, IdTassonomiaPositivo = 0 };
            // A positive side of 0 and no negative side leave the link with no side.
            Assert.False(Abilita(model, "AbilitaAggiornaCEECommand"));
        }

        [Fact]
        public void IlRaccordoNotaIntegrativaNonSiRipeteInNessunEsercizio()
        {
            var scheda = new Schedecontabili { Id = 1, Codice = 100, Descrizione = "Cassa", Tipo = "P" };
            scheda.ListaNI.Add(new Raccorditassonomia { Id = 7, IdTassonomiaNi = 20, Esercizio = 2023 });
            var model = Modello(scheda, scheda);

            model.ItemCeeCorrente = new Raccorditassonomia { IdTassonomiaNi = 20 };
            // Taxonomy 20 is stored for 2023 while the model is in 2024, and it is still refused.
            Assert.False(Abilita(model, "AbilitaAggiornaNICommand"));
            model.ItemCeeCorrente.IdTassonomiaNi = 21;
            Assert.True(Abilita(model, "AbilitaAggiornaNICommand"));
            model.ItemCeeCorrente.IdTassonomiaNi = null;
            // With no notes taxonomy the link is refused.
            Assert.False(Abilita(model, "AbilitaAggiornaNICommand"));
        }
    }
}
