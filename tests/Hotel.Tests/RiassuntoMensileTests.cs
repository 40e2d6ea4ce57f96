/*
 * Checks the monthly summary view model on uninitialized instances. Changing the month rebuilds
 * the department list with that month's budget, in the same order and nesting as the annual
 * summary. The non-public percentage difference, called by reflection, gives the same four results
 * as the annual version.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using RiassuntoMensile.Model;
using RiassuntoMensile.VVModel;

namespace Hotel.Tests;

public class RiassuntoMensileTests
{
    static RiassuntoMensileVVM Vvm() => (RiassuntoMensileVVM)RuntimeHelpers.GetUninitializedObject(typeof(RiassuntoMensileVVM));

    [Fact]
    public void CambioMeseRicostruisceRepartiConBudgetDelMese()
    {
        var vm = Vvm();
        vm.ListaReparti = new ObservableCollection<Reparti>
        {
            new() { Id = 2, Descrizione = "RISTORANTE", TipoProduzione = 2 },
            new() { Id = 1, Descrizione = "CAMERE", TipoProduzione = 1 },
            new() { Id = 3, Descrizione = "CAUZIONI", TipoProduzione = 5 },
            new() { Id = 4, Descrizione = "BAR", TipoProduzione = 2, IdParent = 2 },
        };
        vm.ListaBudget = new ObservableCollection<Budgethotel>
        {
            new() { IdReparto = 1, Mese = 3, Valore = 900 },
            new() { IdReparto = 4, Mese = 3, Valore = 50 },
            new() { IdReparto = 1, Mese = 4, Valore = 1000 },
        };
        // For month 3: CAMERE 900 and BAR 50. RISTORANTE has no row for the month and stays null,
        // unlike the annual 0.
        vm.MeseCorrente = 3;
        var r = vm.ElencoReparti;
        Assert.Equal(new[] { "CAMERE", "RISTORANTE", " - BAR" }, r.Select(x => x.DescrizioneReparto));
        Assert.Equal(new decimal?[] { 900, null, 50 }, r.Select(x => x.Budget));
        Assert.Equal(1, r[2].Livello);
        // Switching to month 4 recomputes ElencoReparti, so CAMERE now takes the 1000 of April.
        vm.MeseCorrente = 4;
        Assert.Equal(1000, vm.ElencoReparti[0].Budget);
    }

    [Fact]
    public void DifferenzaPercentualeSuAnnoPrecedente()
    {
        // The two-decimal overload, with the same four cases as the annual summary: 25.00, 100,
        // -100 and 0.
        var m = typeof(RiassuntoMensileVVM).GetMethod("RestituisciDifferenza", BindingFlags.NonPublic | BindingFlags.Instance, new[] { typeof(decimal), typeof(decimal) });
        decimal D(decimal a, decimal b) => (decimal)m.Invoke(Vvm(), new object[] { a, b });
        Assert.Equal(25.00m, D(150, 120));
        Assert.Equal(100, D(5, 0));
        Assert.Equal(-100, D(0, 5));
        Assert.Equal(0, D(0, 0));
    }
}
