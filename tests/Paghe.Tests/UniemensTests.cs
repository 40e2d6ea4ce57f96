using System.Reflection;
using System.Runtime.CompilerServices;
using Uniemens.Model;
using Uniemens.VVModel;

namespace Paghe.Tests;

/// <summary>
/// 323_Uniemens: the Uniemens XML as the view model writes it, block by block, into the file it
/// appends to (NomeFileUniemens), at the depth it keeps (SpaziFileUniemens).
/// </summary>
public class UniemensTests : IDisposable
{
    private readonly string file = Path.Combine(Path.GetTempPath(), $"uniemens-{Guid.NewGuid():N}.xml");
    private readonly UniemensVVM vm;

    public UniemensTests()
    {
        vm = (UniemensVVM)RuntimeHelpers.GetUninitializedObject(typeof(UniemensVVM));
        vm.NomeFileUniemens = file;
        vm.SpaziFileUniemens = 2;
        vm.UniemensAziendeFileCorrente = new UniemensAziendeFile();
    }

    public void Dispose() => File.Delete(file);

    private void Esegui(string metodo, params object[] argomenti) =>
        typeof(UniemensVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance, argomenti.Select(a => a.GetType()).ToArray())
            .Invoke(vm, argomenti);

    private static Uniemenscollaboratori Collaboratore(decimal imponibile) => new()
    {
        CodiceFiscale = "rssmra80a01h501u", Cognome = "Rossi", Nome = "Mario", CodiceComune = "H501",
        TipoRapporto = "2", Imponibile = imponibile, Aliquota = 33,
        DataDal = new DateTime(2024, 5, 1), DataAl = new DateTime(2024, 5, 31),
    };

    [Fact]
    public void Collaboratore_scrive_il_blocco_e_somma_i_totali_della_posizione()
    {
        Esegui("CorpoFileUniemensCollaboratori", Collaboratore(1234.99m));

        string[] righe = File.ReadAllLines(file);
        Assert.Equal("   <Collaboratore>", righe[0]);
        Assert.Contains("      <CFCollaboratore>RSSMRA80A01H501U</CFCollaboratore>", righe);
        Assert.Contains("      <Cognome>ROSSI</Cognome>", righe);
        Assert.Contains("      <Imponibile>1234</Imponibile>", righe);
        Assert.Contains("      <Aliquota>0033</Aliquota>", righe);
        Assert.Contains("      <Dal>2024-05-01</Dal>", righe);
        Assert.Contains("      <Al>2024-05-31</Al>", righe);
        Assert.DoesNotContain(righe, r => r.Contains("CodiceAttivita") || r.Contains("CodCalamita"));
        Assert.Equal("   </Collaboratore>", righe[^1]);
        Assert.Equal(2, vm.SpaziFileUniemens);
        Assert.Equal(1, vm.UniemensAziendeFileCorrente.NumeroDipendenti);
        Assert.Equal(1234, vm.UniemensAziendeFileCorrente.Imponibile);
    }

    [Fact]
    public void Collaboratore_senza_imponibile_non_viene_scritto()
    {
        Esegui("CorpoFileUniemensCollaboratori", Collaboratore(0m));

        Assert.False(File.Exists(file));
        Assert.Equal(0, vm.UniemensAziendeFileCorrente.NumeroDipendenti);
    }

    [Fact]
    public void Campi_in_maiuscolo_tranne_la_ragione_sociale_e_date_con_attributo_DATA()
    {
        using (StreamWriter sw = new(file))
        {
            Esegui("ScriviCampoUniemens", sw, "RagSocMittente", "Studio Alfa srl");
            Esegui("ScriviCampoUniemens", sw, "CodiceComune", "h501");
            typeof(UniemensVVM).GetMethod("ScriviCampoUniemens", BindingFlags.NonPublic | BindingFlags.Instance, new[] { typeof(StreamWriter), typeof(string), typeof(string) })
                .Invoke(vm, new object[] { sw, "CodiceAttivita", null });
            Esegui("ScriviCampoUniemens", sw, "DataInizio", "20240131", "Tipo", "DATA");
        }

        Assert.Equal(new[]
        {
            "   <RagSocMittente>Studio Alfa srl</RagSocMittente>",
            "   <CodiceComune>H501</CodiceComune>",
            "   <CodiceAttivita></CodiceAttivita>",
            "   <DataInizio Tipo=\"DATA\">2024-01-31</DataInizio>",
        }, File.ReadAllLines(file));
    }
}
