/*
 * Checks when the VAT statement's two commands are enabled by calling the view model's private
 * enabling methods through reflection, on a model built without running its constructor. Modello
 * fills in the year, company and period, and Abilita runs one rule and reads its bool.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using EstrattoContoIva.Model;
using EstrattoContoIva.VVModel;
using GestioneAnagrafica.Model;

namespace Contabilita.Tests
{
    /// <summary>
    /// The VAT statement (EstrattoContoIvaVVM): Visualizza and Stampa are enabled by
    /// AbilitaVisualizzaCommand and AbilitaStampaCommand. The constructor and the year's setter read
    /// the database, so the model is made without them and the year is set in its field.
    /// </summary>
    public class EstrattoContoIvaTests
    {
        /// <summary>
        /// Looks up the non-public, parameterless instance method by name and casts its result; a
        /// misspelt name makes GetMethod return null, and the call then throws.
        /// </summary>
        private static bool Abilita(EstrattoContoIvaVVM model, string comando)
        {
            return (bool)typeof(EstrattoContoIvaVVM).GetMethod(comando, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, null);
        }

        private static EstrattoContoIvaVVM Modello(int esercizio, DateTime inizio, DateTime fine)
        {
            // No constructor or field initializer runs, so anything not set below keeps its
            // default, including a null ListaECIva.
            var model = (EstrattoContoIvaVVM)RuntimeHelpers.GetUninitializedObject(typeof(EstrattoContoIvaVVM));
            typeof(EstrattoContoIvaVVM).GetField("esercizio", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(model, esercizio);
            model.AziendaCorrente = new Aziende { Id = 1 };
            model.DataInizio = inizio;
            model.DataFine = fine;
            return model;
        }

        [Fact]
        public void VisualizzaDal2002ConPeriodoValidoStampaConRighe()
        {
            var model = Modello(2002, new DateTime(2002, 1, 1), new DateTime(2002, 12, 31));
            Assert.True(Abilita(model, "AbilitaVisualizzaCommand"));
            Assert.False(Abilita(model, "AbilitaStampaCommand"));

            model.ListaECIva = new ObservableCollection<ListaECIva> { new ListaECIva { Imponibile = 100, Imposta = 22 } };
            Assert.True(Abilita(model, "AbilitaStampaCommand"));

            // The year 2001 is refused where 2002 passes.
            Assert.False(Abilita(Modello(2001, new DateTime(2001, 1, 1), new DateTime(2001, 12, 31)), "AbilitaVisualizzaCommand"));
            // The period starts on 1 February and ends on 31 January, and a period that ends
            // before it starts is refused.
            Assert.False(Abilita(Modello(2024, new DateTime(2024, 2, 1), new DateTime(2024, 1, 31)), "AbilitaVisualizzaCommand"));
            model.AziendaCorrente = null;
            Assert.False(Abilita(model, "AbilitaVisualizzaCommand"));
        }
    }
}
