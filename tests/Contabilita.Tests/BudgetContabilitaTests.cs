/*
 * Each test builds a BudgetContabilitaVVM with its constructor skipped and only the list of levels
 * set. Levels are linked by Id and IdParent, and each holds yearly value rows. The private roll-up
 * steps, SommaLivelli and SommaValoriStampa, are called by name and add a leaf's values into the
 * rows of its parents. Budgetcontabvalori works out its differences and brushes from its own
 * monthly fields, so it is tested on its own.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Media;
using BudgetContabilita.Model;
using BudgetContabilita.VVModel;

namespace Contabilita.Tests
{
    /// <summary>
    /// Accounting budgets (262): budget against actual month by month, and the roll-up of the leaf
    /// levels into their parents on load and on print. The view model's constructor reads the
    /// database, so it is made without it.
    /// </summary>
    public class BudgetContabilitaTests
    {
        /// <summary>
        /// The levels are kept in the order given, so a test can pick one by its index.
        /// </summary>
        private static BudgetContabilitaVVM Modello(params Budgetcontab[] livelli)
        {
            var model = (BudgetContabilitaVVM)RuntimeHelpers.GetUninitializedObject(typeof(BudgetContabilitaVVM));
            model.ListaTabellaBudget = new ObservableCollection<Budgetcontab>(livelli);
            return model;
        }

        /// <summary>
        /// Calls a non-public instance method by name; an exception thrown inside arrives wrapped
        /// in TargetInvocationException.
        /// </summary>
        private static void Chiama(BudgetContabilitaVVM model, string metodo, params object[] argomenti)
        {
            typeof(BudgetContabilitaVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        // The colours are WPF brushes: read as objects, against the test runtime's brushes.
        private static object Colore(Budgetcontabvalori v, string nome) => typeof(Budgetcontabvalori).GetProperty(nome).GetValue(v);

        [Fact]
        public void LaDifferenzaEConsuntivoMenoBudgetERossaSeNegativa()
        {
            var v = new Budgetcontabvalori { Budget01 = 1000, Consuntivo01 = 1200, Budget02 = 1000, Consuntivo02 = 800, Consuntivo03 = 50 };

            // Each difference is actual less budget, and a missing budget counts as zero: 1200 −
            // 1000 = 200, 800 − 1000 = −200, 50 − 0 = 50. The totals are 2000 budget against 2050
            // actual, a difference of 50.
            Assert.Equal(200m, v.Differenza01);
            Assert.Equal(-200m, v.Differenza02);
            Assert.Equal(50m, v.Differenza03);
            Assert.Equal(2000m, v.BudgetTotale);
            Assert.Equal(2050m, v.ConsuntivoTotale);
            Assert.Equal(50m, v.DifferenzaTotale);
            // White for a difference of zero or more, red for a negative one.
            Assert.Same(Brushes.White, Colore(v, "ColoreBack01"));
            Assert.Same(Brushes.Red, Colore(v, "ColoreBack02"));
            Assert.Same(Brushes.White, Colore(v, "ColoreBackTotale"));

            // The values are worked out again when read: month 1 becomes 900 − 1000 = −100, and
            // the total becomes 1750 − 2000 = −250.
            v.Consuntivo01 = 900;
            Assert.Equal(-250m, v.DifferenzaTotale);
            Assert.Same(Brushes.Red, Colore(v, "ColoreBack01"));
            Assert.Same(Brushes.Red, Colore(v, "ColoreBackTotale"));
        }

        [Fact]
        public void IlFoglioSommaOgniFogliaInTuttiGliAvi()
        {
            // The root has no rows, and the group has a 2025 row with a budget of 10. The leaf's
            // values are in no list, and their IdAzienda of 3 is what a new row takes.
            var radice = new Budgetcontab { Id = 1, Tipo = "C", ListaValori = new ObservableCollection<Budgetcontabvalori>() };
            var gruppo = new Budgetcontab { Id = 2, IdParent = 1, ListaValori = new ObservableCollection<Budgetcontabvalori>
            {
                new Budgetcontabvalori { Esercizio = 2025, IdBudgetContab = 2, Budget01 = 10 }
            } };
            var foglia = new Budgetcontabvalori { IdAzienda = 3, Esercizio = 2025, Budget01 = 100, Consuntivo01 = 80 };
            var model = Modello(radice, gruppo, new Budgetcontab { Id = 3, IdParent = 2 });

            // Starting from the leaf level, at index 2, the values are added into every level
            // above it.
            Chiama(model, "SommaLivelli", model.ListaTabellaBudget[2], foglia);

            // 10 + 100 = 110 for the budget; the actual, which was empty, becomes 80.
            Assert.Equal(110m, gruppo.ListaValori[0].Budget01);
            Assert.Equal(80m, gruppo.ListaValori[0].Consuntivo01);
            // The root had no row for the year: one is made for it, with the leaf's values only.
            var totale = Assert.Single(radice.ListaValori);
            Assert.Equal((2025, 1, (short)3), (totale.Esercizio, totale.IdBudgetContab, totale.IdAzienda));
            Assert.Equal(100m, totale.Budget01);
            // 80 − 100 = −20.
            Assert.Equal(-20m, totale.DifferenzaTotale);
        }

        [Fact]
        public void LaStampaSommaLaFogliaNellAnnoStampatoFinoAllaRadice()
        {
            // The root's only row is for 2024, a year other than the one printed.
            var radice = new Budgetcontab { Id = 1, ListaValori = new ObservableCollection<Budgetcontabvalori>
            {
                new Budgetcontabvalori { Esercizio = 2024, Budget01 = 999 }
            } };
            var gruppo = new Budgetcontab { Id = 2, IdParent = 1, ListaValori = new ObservableCollection<Budgetcontabvalori>() };
            var model = Modello(radice, gruppo);
            // The company's Id 7 is stamped on the rows made for the printed year.
            model.AziendaCorrente = new GestioneAnagrafica.Model.Aziende { Id = 7 };
            model.EsercizioStampa = 2025;

            // The sum starts at level 2 and goes up to the root, using the year EsercizioStampa.
            Chiama(model, "SommaValoriStampa", new Budgetcontabvalori { Budget03 = 40, Consuntivo03 = 45 }, (int?)2);

            Assert.Equal(40m, Assert.Single(gruppo.ListaValori).Budget03);
            var anno = radice.ListaValori.Single(x => x.Esercizio == 2025);
            Assert.Equal((short)7, anno.IdAzienda);
            // 45 − 40 = 5. The 2024 row keeps no month-3 value because it is not touched.
            Assert.Equal(5m, anno.DifferenzaTotale);
            Assert.Null(radice.ListaValori[0].Budget03);
        }
    }
}
