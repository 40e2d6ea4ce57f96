/*
 * Checks three private parts of the discount band view model through reflection: the save gate of
 * a band, the save gate of a rule inside it, and the description filter of the band list. Each
 * test builds the model without its constructor, fills only what the checked method reads, then
 * changes one value at a time to show which one flips the result.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using FasceSconto.Model;
using FasceSconto.VVModel;

namespace Magazzino.Tests
{
    /// <summary>
    /// The discount bands (331): the save gates of a band and of its rules, and the list's filter
    /// by description. The constructor reads the database, so the model is made without it.
    /// </summary>
    public class FasceScontoTests
    {
        /// <summary>
        /// GetUninitializedObject runs no constructor and no field initializers, so every
        /// collection and field starts null or zero until a test sets it.
        /// </summary>
        private static FasceScontoVVM Modello() =>
            (FasceScontoVVM)RuntimeHelpers.GetUninitializedObject(typeof(FasceScontoVVM));

        /// <summary>
        /// Finds a non-public instance method by name and casts its result to bool; a misspelt name
        /// leaves GetMethod null and the call throws.
        /// </summary>
        private static bool Chiama(FasceScontoVVM model, string metodo, params object[] argomenti) =>
            (bool)typeof(FasceScontoVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        [Fact]
        public void Fascia_salvata_con_codice_e_descrizione_codice_non_ripetuto_e_listini_diversi()
        {
            var model = Modello();
            // The one saved band, code "AB", is what a new code is checked against for repeats.
            model.ListaListiniVendita = new ObservableCollection<Listinovendita>
            {
                new Listinovendita { Id = 1, Codice = "AB", Descrizione = "Ingrosso" }
            };

            model.ItemCorrente = new Listinovendita { Codice = "CD" };
            Assert.Equal("Campo obbligatorio", model.ItemCorrente["Descrizione"]);
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));

            model.ItemCorrente.Descrizione = "Dettaglio";
            Assert.Null(model.ItemCorrente["Descrizione"]);
            Assert.True(Chiama(model, "AbilitaAggiornaCommand"));

            // The code is compared without case; the band being edited is left out.
            model.ItemCorrente.Codice = "ab";
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));
            Assert.True(model.ItemCorrente.IsDuplicate);
            // With Id 1 the band is the listed one itself, so "ab" no longer counts as a repeat.
            model.ItemCorrente.Id = 1;
            Assert.True(Chiama(model, "AbilitaAggiornaCommand"));

            // The same list as base and alternative is refused.
            model.ItemCorrente.IdListinoBase = 4;
            model.ItemCorrente.IdListinoAlternativo = 4;
            // Code and description are still valid here; only the equal list ids shut the gate.
            Assert.False(Chiama(model, "AbilitaAggiornaCommand"));
        }

        [Fact]
        public void Regola_salvata_solo_a_fascia_salvata_e_senza_ripetere_produttore_categoria_e_unita()
        {
            var model = Modello();
            model.ItemCorrente = new Listinovendita
            {
                Id = 3,
                ListaSconti = new ObservableCollection<Scontimagazzino>
                {
                    new Scontimagazzino { Id = 1, IdListinoVendita = 3, IdProduttore = 2, IdCategoriaSconto = 3, IdUnitaMisura = 4 }
                }
            };
            // Same producer and category as the saved rule, but unit 5 instead of 4.
            model.ItemCorrenteSconti = new Scontimagazzino { IdListinoVendita = 3, IdProduttore = 2, IdCategoriaSconto = 3, IdUnitaMisura = 5 };
            // The rule is no repeat, yet the gate stays shut until swSconti is set.
            Assert.False(Chiama(model, "AbilitaAggiornaScontoCommand"));

            model.swSconti = true;
            Assert.True(Chiama(model, "AbilitaAggiornaScontoCommand"));

            // Now all three ids equal the saved rule's, so it is refused and marked as a repeat.
            model.ItemCorrenteSconti.IdUnitaMisura = 4;
            Assert.False(Chiama(model, "AbilitaAggiornaScontoCommand"));
            Assert.True(model.ItemCorrenteSconti.IsDuplicate);
        }

        [Fact]
        public void Elenco_filtrato_per_descrizione_senza_distinguere_maiuscole()
        {
            var model = Modello();
            var ingrosso = new Listinovendita { Codice = "1", Descrizione = "Ingrosso" };
            // The filter field was never set, so every band passes.
            Assert.True(Chiama(model, "ListaListinoVenditaFiltro", ingrosso));

            // Setting the private field skips any property setter, so only the comparison runs;
            // "GROS" lies inside "Ingrosso" once case is ignored.
            typeof(FasceScontoVVM).GetField("filtrolistinovendita", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, "GROS");
            Assert.True(Chiama(model, "ListaListinoVenditaFiltro", ingrosso));
            Assert.False(Chiama(model, "ListaListinoVenditaFiltro", new Listinovendita { Codice = "2", Descrizione = "Dettaglio" }));
        }
    }
}
