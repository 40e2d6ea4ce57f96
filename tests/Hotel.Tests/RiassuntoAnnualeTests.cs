/*
 * Checks the annual summary view model on uninitialized instances. Setting the year rebuilds the
 * department list with yearly budgets, and two non-public methods are invoked by reflection:
 * charge recording and the percentage difference against the previous year. The extern alias
 * resolves Reparti, Budgethotel and the view model to the assembly referenced as Annuale.
 */
extern alias Annuale;
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Annuale::RiassuntoAnnuale.Model;
using RiassuntoAnnualeVVM = Annuale::RiassuntoAnnuale.VVModel.RiassuntoAnnualeVVM;

namespace Hotel.Tests;

public class RiassuntoAnnualeTests
{
    static RiassuntoAnnualeVVM Vvm() => (RiassuntoAnnualeVVM)RuntimeHelpers.GetUninitializedObject(typeof(RiassuntoAnnualeVVM));

    [Fact]
    public void CambioAnnoRicostruisceRepartiConBudgetAnnuo()
    {
        var vm = Vvm();
        // Trace: CAMERE (type 1) comes before RISTORANTE (type 2). BAR, child of RISTORANTE,
        // follows it with a " - " prefix and level 1. CAUZIONI (type 5) does not appear.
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
            new() { IdReparto = 1, Mese = 4, Valore = 1000 },
            new() { IdReparto = 4, Mese = 3, Valore = 50 },
        };
        // The lists are assigned before the year, because ElencoReparti is read right after the
        // year changes.
        vm.AnnoCorrente = 2024;
        var r = vm.ElencoReparti;
        Assert.Equal(new[] { "CAMERE", "RISTORANTE", " - BAR" }, r.Select(x => x.DescrizioneReparto));
        // The annual budget sums every month: CAMERE 900+1000=1900, BAR 50. RISTORANTE has no
        // budget rows and shows 0, not null.
        Assert.Equal(new decimal?[] { 1900, 0, 50 }, r.Select(x => x.Budget));
        Assert.Equal(1, r[2].Livello);
    }

    [Fact]
    public void AddebitoNettoSulRepartoEDettaglioSoloSulProprio()
    {
        var m = typeof(RiassuntoAnnualeVVM).GetMethod("RegistraValore", BindingFlags.NonPublic | BindingFlags.Instance);
        var lista = new ObservableCollection<AddebitiReparto>();
        // Each call adds (50-5)*2=90. Department 4 is recorded twice, giving 180, and department 2
        // once, giving 90.
        var add = new Addebiti { IdReparto = 4, IdServizi = 7, Valore = 50, Sconto = 5, Quantita = 2, Servizio = new Servizi { htlTipoServizio = "A" } };
        m.Invoke(Vvm(), new object[] { 4, add, lista });
        m.Invoke(Vvm(), new object[] { 2, add, lista });
        m.Invoke(Vvm(), new object[] { 4, add, lista });
        Assert.Equal(180, lista.Single(x => x.IdReparto == 4).Valore);
        Assert.Equal(90, lista.Single(x => x.IdReparto == 2).Valore);
        Assert.Equal(180, lista.Single(x => x.IdReparto == 4).ListaServizi.Single().Valore);
        // The service detail goes only to the entry whose department matches the charge's
        // IdReparto (4). Department 2 gets the amount but no detail.
        Assert.Empty(lista.Single(x => x.IdReparto == 2).ListaServizi);
    }

    [Fact]
    public void DifferenzaPercentualeSuAnnoPrecedente()
    {
        // The two-decimal overload is selected explicitly by its parameter types.
        var m = typeof(RiassuntoAnnualeVVM).GetMethod("RestituisciDifferenza", BindingFlags.NonPublic | BindingFlags.Instance, new[] { typeof(decimal), typeof(decimal) });
        decimal D(decimal a, decimal b) => (decimal)m.Invoke(Vvm(), new object[] { a, b });
        // (150-120)/120*100=25.00. A zero previous value gives 100, a zero current value gives
        // -100, and both zero give 0.
        Assert.Equal(25.00m, D(150, 120));
        Assert.Equal(100, D(5, 0));
        Assert.Equal(-100, D(0, 5));
        Assert.Equal(0, D(0, 0));
    }
}
