/*
 * Drives private writers of the Uniemens view model by reflection and reads back the file they
 * append to. The view model is built without its constructor; each test sets the output path, an
 * indent depth of 2 and an empty company totals record, and gets its own temporary file, deleted
 * on dispose. The tests check indentation, upper-casing, number and date formats, blocks skipped
 * when empty, totals added to the current company record, and errors collected for missing data.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using Uniemens.Model;
using Uniemens.VVModel;
using Uniemenspaposizione = CalcoliMensili.Model.Uniemenspaposizione;
using Uniemenspadipendenti = CalcoliMensili.Model.Uniemenspadipendenti;
using Uniemenspadipendentiretribuzione = CalcoliMensili.Model.Uniemenspadipendentiretribuzione;
using Uniemenspadipendentiretribuzioneeventi = CalcoliMensili.Model.Uniemenspadipendentiretribuzioneeventi;

namespace Paghe.Tests;

/// <summary>
/// 323_Uniemens: the Uniemens XML as the view model writes it, block by block, into the file it
/// appends to (NomeFileUniemens), at the depth it keeps (SpaziFileUniemens).
/// </summary>
public class UniemensTests : IDisposable
{
    /// <summary>
    /// xUnit makes a new instance per test, so each test writes its own uniquely named file.
    /// </summary>
    private readonly string file = Path.Combine(Path.GetTempPath(), $"uniemens-{Guid.NewGuid():N}.xml");
    private readonly UniemensVVM vm;

    public UniemensTests()
    {
        vm = (UniemensVVM)RuntimeHelpers.GetUninitializedObject(typeof(UniemensVVM));
        vm.NomeFileUniemens = file;
        // Each test checks that this depth is unchanged after the writer runs, so a block must
        // undo its own nesting when it closes.
        vm.SpaziFileUniemens = 2;
        vm.UniemensAziendeFileCorrente = new UniemensAziendeFile();
    }

    public void Dispose() => File.Delete(file);

    /// <summary>
    /// Picks the private overload whose parameter types match the runtime types of the arguments,
    /// so a null argument cannot go through here; the empty-field test looks the method up by hand.
    /// </summary>
    private void Esegui(string metodo, params object[] argomenti) =>
        typeof(UniemensVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance, argomenti.Select(a => a.GetType()).ToArray())
            .Invoke(vm, argomenti);

    /// <summary>
    /// The tax id is given in lower case so the test can see it written in upper case.
    /// </summary>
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
        // 1234.99 is written as 1234 without its decimals, and the rate 33 is padded to four
        // digits.
        Assert.Contains("      <Imponibile>1234</Imponibile>", righe);
        Assert.Contains("      <Aliquota>0033</Aliquota>", righe);
        Assert.Contains("      <Dal>2024-05-01</Dal>", righe);
        Assert.Contains("      <Al>2024-05-31</Al>", righe);
        // Fields this collaborator has no value for are left out of the block entirely.
        Assert.DoesNotContain(righe, r => r.Contains("CodiceAttivita") || r.Contains("CodCalamita"));
        Assert.Equal("   </Collaboratore>", righe[^1]);
        Assert.Equal(2, vm.SpaziFileUniemens);
        // Writing the block also counts the collaborator and adds the whole-number taxable amount
        // to the company record.
        Assert.Equal(1, vm.UniemensAziendeFileCorrente.NumeroDipendenti);
        Assert.Equal(1234, vm.UniemensAziendeFileCorrente.Imponibile);
    }

    [Fact]
    public void Collaboratore_senza_imponibile_non_viene_scritto()
    {
        Esegui("CorpoFileUniemensCollaboratori", Collaboratore(0m));

        // A zero taxable amount writes nothing, so the file is never created, and nothing is
        // counted.
        Assert.False(File.Exists(file));
        Assert.Equal(0, vm.UniemensAziendeFileCorrente.NumeroDipendenti);
    }

    [Fact]
    public void Campi_in_maiuscolo_tranne_la_ragione_sociale_e_date_con_attributo_DATA()
    {
        // All four calls share one writer, so the expected lines come in call order.
        using (StreamWriter sw = new(file))
        {
            // The sender's company name keeps its case, while other values such as the municipal
            // code are upper-cased.
            Esegui("ScriviCampoUniemens", sw, "RagSocMittente", "Studio Alfa srl");
            Esegui("ScriviCampoUniemens", sw, "CodiceComune", "h501");
            // A null value needs the explicit signature because Esegui takes the types from the
            // arguments; it still yields an empty element.
            typeof(UniemensVVM).GetMethod("ScriviCampoUniemens", BindingFlags.NonPublic | BindingFlags.Instance, new[] { typeof(StreamWriter), typeof(string), typeof(string) })
                .Invoke(vm, new object[] { sw, "CodiceAttivita", null });
            // The extra name and value become an attribute, and with Tipo DATA the yyyyMMdd value
            // is written as yyyy-MM-dd.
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

    /// <summary>
    /// The contract is a parameter so the test can leave it null on one line and trigger the error
    /// checked below.
    /// </summary>
    private static Uniemenspadipendentiretribuzione Retribuzione(string codice, string contratto) => new()
    {
        CodiceRetribuzione = codice, CodiceContratto = contratto, ZonaTariffaria = 3, NumeroGiornate = 22,
        CodiceIstatFondo = "H501", DataAssunzione = new DateTime(2020, 3, 2), CategoriaContrattuale = 1, Area = 2, Livello = "B",
        ListaUniemenspadipendentiretribuzioneeventi = new ObservableCollection<Uniemenspadipendentiretribuzioneeventi>(),
    };

    [Fact]
    public void Operaio_agricolo_con_evento_CISOA_e_retribuzione_particolare()
    {
        // The year and a fresh error list must be set by hand, as the constructor did not run.
        vm.AnnoCorrente = 2024;
        vm.ListaUniemensErrori = new ObservableCollection<UniemensErrori>();
        Uniemenspadipendentiretribuzione ordinaria = Retribuzione("O", "113");
        // The event's CISOA fields must come out as one GestioneCISOA block in the order asserted
        // below.
        ordinaria.ListaUniemenspadipendentiretribuzioneeventi.Add(new Uniemenspadipendentiretribuzioneeventi
        {
            DataInizio = new DateTime(2024, 5, 6), DataFine = new DateTime(2024, 5, 10), Giorni = 5, Importo = 300,
            CISOANumProt = "P123", CISOANumAut = "A9", CISOARetrGiornMP = 61m, CISOANumGiornLavMP = 20, CISOATipoRetrLav = "G",
        });
        Uniemenspaposizione posizione = new()
        {
            TipoManodopera = "1",
            ListaUniemenspadipendenti = new ObservableCollection<Uniemenspadipendenti>
            {
                new()
                {
                    CodiceFiscale = "RSSMRA80A01H501U", Cognome = "Rossi", Nome = "Mario",
                    ListaUniemenspadipendentiretribuzione = new ObservableCollection<Uniemenspadipendentiretribuzione> { ordinaria, Retribuzione("7", null) },
                },
            },
        };

        Esegui("CorpoFileUniemensDipendentiPosAgri", posizione);

        // Lines are trimmed so the assertions ignore the indent.
        string[] righe = File.ReadAllLines(file).Select(r => r.Trim()).ToArray();
        Assert.Equal("<DenunciaAgriIndividuale>", righe[0]);
        Assert.Contains("<Cognome>ROSSI</Cognome>", righe);
        Assert.Contains("<DichApprLiv23>S</DichApprLiv23>", righe);
        Assert.Equal(new[] { "<GestioneCISOA>", "<NumProtCisoa>P123</NumProtCisoa>", "<NumAutCisoa>A9</NumAutCisoa>",
            "<RetrGiornMP>61</RetrGiornMP>", "<NumGiornLavMP>20</NumGiornLavMP>", "<TipoRetrLav>G</TipoRetrLav>", "</GestioneCISOA>" },
            righe.SkipWhile(r => r != "<GestioneCISOA>").Take(7));
        // The code 7 line is written as an ordinary one with its particular pay type, and its
        // missing contract is listed among the errors.
        Assert.Contains("<TipoRetribParticolare>7</TipoRetribParticolare>", righe);
        // The ordinary line and the code 7 line are both written with CodiceRetribuzione O.
        Assert.Equal(2, righe.Count(r => r == "<CodiceRetribuzione>O</CodiceRetribuzione>"));
        // Only the code 7 line lacks a contract, so exactly one error is listed.
        Assert.Equal("Manca CodiceContratto", Assert.Single(vm.ListaUniemensErrori).Errore);
        Assert.Equal("</DenunciaAgriIndividuale>", righe[^1]);
        Assert.Equal(2, vm.SpaziFileUniemens);
    }
}
