/*
 * Builds the towns view model over a provider whose constructor was skipped. Its private lists are
 * filled by hand with one region, two provinces and four towns. The tests then check which town
 * codes the province and region filters leave, in list order. The extern alias reaches the towns
 * assembly's types, and Comune names the model class that shares its name with its namespace.
 */
extern alias ComuniPart;
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using ComuniPart::Comuni.DataAccess;
using ComuniPart::Comuni.Model;
using ComuniPart::Comuni.VVModel;
using Comune = ComuniPart::Comuni.Model.Comuni;

namespace Paghe.Tests;

/// <summary>
/// The filters of 137_Comuni's list: its provider reads the towns from SQL Server, which these
/// machines lack, so it is set up as its constructor leaves it.
/// </summary>
public class ComuniTests
{
    private static readonly Regioni Lazio = new() { Id = 12, Descrizione = "LAZIO" };
    private static readonly Province Roma = new() { Id = 58, Descrizione = "ROMA", IdRegione = 12 };
    private static readonly Province Latina = new() { Id = 59, Descrizione = "LATINA", IdRegione = 12 };

    private static ComuniVVM Modello()
    {
        var provider = (ComuniProvider)RuntimeHelpers.GetUninitializedObject(typeof(ComuniProvider));
        // Each list begins with an empty entry. The second test passes such an entry to mean that
        // no region or province is chosen.
        Imposta(provider, "listaRegioni", new List<Regioni> { new(), Lazio });
        Imposta(provider, "listaProvince", new List<Province> { new(), Roma, Latina });
        // Three towns lie in the region, and two of them are in the province of Roma. The town in
        // another region shows what clearing the region brings back. The one with
        // TipoAggiornamento set is the one the active-only switch drops.
        Imposta(provider, "listaComuni", new ObservableCollection<Comune>
        {
            new() { CodiceCatastale = "E472", Descrizione = "LATINA", IdProvincia = 59, IdRegione = 12 },
            new() { CodiceCatastale = "H501", Descrizione = "ROMA", IdProvincia = 58, IdRegione = 12 },
            new() { CodiceCatastale = "H502", Descrizione = "ROMA VECCHIA", IdProvincia = 58, IdRegione = 12, TipoAggiornamento = "AGG" },
            new() { CodiceCatastale = "F205", Descrizione = "MILANO", IdProvincia = 15, IdRegione = 9 }
        });
        // Only the provider skips its constructor; the view model's own constructor runs on it.
        return new ComuniVVM(provider);
    }

    private static void Imposta(ComuniProvider provider, string campo, object valore) =>
        typeof(ComuniProvider).GetField(campo, BindingFlags.Instance | BindingFlags.NonPublic).SetValue(provider, valore);

    /// <summary>
    /// The codes come out in the list's order, so the assertions check order as well as membership.
    /// </summary>
    private static string[] Codici(ComuniVVM m) => m.ListaComuni.Select(c => c.CodiceCatastale).ToArray();

    [Fact]
    public void FiltraPerProvincia_LaProvinciaPrevaleSullaRegioneEGliAttiviEsclusiSenzaAggiornamento()
    {
        ComuniVVM m = Modello();
        // Latina's town lies in the same region but is left out below, so the province decides
        // over the region.
        m.RegioneFiltro = Lazio;
        m.ProvinciaFiltro = Roma;
        m.FiltraPerProvincia();
        Assert.Equal(new[] { "H501", "H502" }, Codici(m));

        // Turning on the switch removes H502, the only town here with TipoAggiornamento set.
        m.swFiltroAttivi = true;
        m.FiltraPerProvincia();
        Assert.Equal(new[] { "H501" }, Codici(m));
    }

    [Fact]
    public void FiltraPerProvincia_ProvinciaZero_TornaAllaRegioneEPoiATutti()
    {
        ComuniVVM m = Modello();
        m.RegioneFiltro = Lazio;
        // A province with default values counts as none, so the region's three towns come back.
        m.ProvinciaFiltro = new Province();
        m.FiltraPerProvincia();
        Assert.Equal(new[] { "E472", "H501", "H502" }, Codici(m));

        m.RegioneFiltro = new Regioni();
        // An empty region in turn lifts the region filter, which brings back the fourth town from
        // outside the region.
        m.FiltraPerRegione();
        Assert.Equal(4, m.ListaComuni.Count);
    }
}
