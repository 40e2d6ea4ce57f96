/*
 * Exercises the static helpers of the telematic-checks view model on files in a private temporary
 * folder. It covers the parsing of telematic file names and the search of the check folders, and
 * the XML request and outcome of the Uniemens validator through XmlSerializer. It also covers an
 * Entratel check run through a script that java's path points to, and the reading of the JSON list
 * of check programs. xUnit builds a new instance for each test, so each test gets a fresh folder
 * from the constructor, which Dispose removes with everything in it.
 */
using System.Xml.Serialization;
using ControlliTelematici.Model;
using ControlliTelematici.VVModel;

namespace Telematici.Tests;

/// <summary>
/// The telematic checks: the files found in the check folders, the request the Uniemens validator
/// reads and the outcome it writes, and the published list of check programs.
/// </summary>
public class ControlliTelematiciTests : IDisposable
{
    /// <summary>
    /// A Guid keeps each test instance's folder apart from the others.
    /// </summary>
    private readonly string cartella = Path.Combine(Path.GetTempPath(), "Telematici.Tests." + Guid.NewGuid().ToString("N"));

    public ControlliTelematiciTests() { Directory.CreateDirectory(cartella); }

    public void Dispose() { Directory.Delete(cartella, true); }

    [Fact]
    public void CercaFiles_lists_documents_checked_files_outcomes_and_receipts_of_a_program()
    {
        Directory.CreateDirectory(Path.Combine(cartella, "Controllati"));
        Directory.CreateDirectory(Path.Combine(cartella, "Esito"));
        Directory.CreateDirectory(Path.Combine(cartella, "Ricevute"));
        // The name reads as company 0012, year 2024, period type M, month 03 and the rest,
        // NOCOLLAB, as asserted below.
        File.WriteAllText(Path.Combine(cartella, "00122024M03NOCOLLAB.xml"), "");
        // Files in Controllati, Esito and Ricevute come out typed C, E and R, and a file in the
        // program folder itself is a document, D.
        File.WriteAllText(Path.Combine(cartella, "Controllati", "00122024M03.UniEM"), "");
        File.WriteAllText(Path.Combine(cartella, "Esito", "00122024M03.html"), "");
        File.WriteAllText(Path.Combine(cartella, "Ricevute", "00122024M03.rel"), "");
        File.WriteAllText(Path.Combine(cartella, "valida.xml"), "");   // not a telematic file name

        var files = ControlliTelematiciVVM.CercaFiles(cartella, "UNIEMENS");

        // Sorted, so the check does not depend on the order in which the folders are read.
        Assert.Equal(new[] { "C", "D", "E", "R" }, files.Select(f => f.Tipo).OrderBy(t => t));
        var documento = files.Single(f => f.Tipo == "D");
        Assert.Equal("UNIEMENS", documento.CodiceModello);
        Assert.Equal(12, documento.CodiceAzienda);
        Assert.Equal(2024, documento.Anno);
        Assert.Equal("M", documento.TipoPeriodo);
        Assert.Equal(3, documento.Mese);
        Assert.Equal("NOCOLLAB", documento.Altro);
        Assert.Equal("Documento", documento.DescrizioneTipo);
    }

    [Theory]
    [InlineData("00002024A00.txt", null, 2024, null)]    // zeros stand for no company and no month
    [InlineData("01232023T12.f24", 123, 2023, 12)]
    public void LeggiNomeFile_reads_zeros_as_missing_values(string nome, int? azienda, int? anno, int? mese)
    {
        // In 00002024A00, company 0000 and month 00 come back null while the year stays. In
        // 01232023T12, company 0123 reads as 123.
        var dato = ControlliTelematiciVVM.LeggiNomeFile(Path.Combine(cartella, nome), "X", "D");

        Assert.Equal(azienda, dato.CodiceAzienda);
        Assert.Equal(anno, dato.Anno);
        Assert.Equal(mese, dato.Mese);
    }

    [Theory]
    [InlineData("0012.xml")]          // too short
    [InlineData("ABCD2024M03.xml")]   // company is not a number
    public void LeggiNomeFile_skips_names_that_are_not_telematic_files(string nome)
    {
        // A name that does not parse gives null rather than an exception.
        Assert.Null(ControlliTelematiciVVM.LeggiNomeFile(Path.Combine(cartella, nome), "X", "D"));
    }

    [Fact]
    public void The_validator_request_names_the_mode_and_the_folders_and_carries_the_forcings()
    {
        // The mode, the folders and one forcing are set. VersioneProtocolloInterfaccia is not set
        // here, yet it is written as 1.0.
        var xml = new UniEMensIndivAutoInterface
        {
            Ambiente = new UniEMensIndivAutoInterfaceAmbiente { PercorsoOutput = "C:\\out", NomeFileLog = "LogUniemensInd" },
            FileDaElaborare = new UniEMensIndivAutoInterfaceFileDaElaborare { Modalita = ModalitaEsecuzione.Prova, Percorso = "C:\\in" },
            ForzaturaElaborazioni = new[]
            {
                new UniEMensIndivAutoInterfaceForzatura
                {
                    NomeFile = "a.xml", VersCtrlPrimaEsecuzione = 7,
                    EsitoControlliEstesi = new UniEMensIndivAutoInterfaceForzaturaEsitoControlliEstesi { Inizio = "i", Fine = "f" },
                },
            },
        };
        var serializer = new XmlSerializer(typeof(UniEMensIndivAutoInterface));
        var sw = new StringWriter();

        serializer.Serialize(sw, xml);

        var doc = System.Xml.Linq.XDocument.Parse(sw.ToString());
        // Modalita is written as an attribute holding the enum member's name.
        Assert.Equal("Prova", doc.Root.Element("FileDaElaborare").Attribute("Modalita").Value);
        Assert.Equal("1.0", doc.Root.Element("Ambiente").Element("VersioneProtocolloInterfaccia").Value);
        var forzatura = doc.Root.Element("ForzaturaElaborazioni").Element("Forzatura");
        Assert.Equal("a.xml", forzatura.Attribute("NomeFile").Value);
        // The forcing's number 7 is written as the text of an attribute.
        Assert.Equal("7", forzatura.Attribute("VersCtrlPrimaEsecuzione").Value);
    }

    [Fact]
    public void The_validator_outcome_gives_messages_forcible_results_and_extended_errors()
    {
        // An outcome in the validator's format, with one message and one result marked
        // ErroriForzabili. That result holds one ExINPDAP registry error and one extended-check
        // error with its key and argument.
        const string esito = """
            <UniEMensIndivAutoInterface>
              <AreaMessaggi><Messaggio NomeFile="a.xml"><Testo>Elaborazione terminata</Testo></Messaggio></AreaMessaggi>
              <EsitiElaborazione>
                <EsitoElaborazione RC="ErroriForzabili" NomeFile="a.xml">
                  <VersCtrl>7</VersCtrl>
                  <ErroriVerificaAnagraficaExINPDAP><RigaErrore><MotivoErrore>CF non trovato</MotivoErrore></RigaErrore></ErroriVerificaAnagraficaExINPDAP>
                  <EsitoControlliEstesi>
                    <Inizio>i</Inizio>
                    <Errore gravita="2" contesto="Denuncia 202403">
                      <Msg>Imponibile incongruente</Msg>
                      <Chiave Nome="Matricola">1234567890</Chiave>
                      <Argomento DatoErrato="Imponibile"></Argomento>
                    </Errore>
                    <Fine>f</Fine>
                  </EsitoControlliEstesi>
                </EsitoElaborazione>
              </EsitiElaborazione>
            </UniEMensIndivAutoInterface>
            """;
        var serializer = new XmlSerializer(typeof(UniEMensIndivAutoInterface));

        // Messages and results are read as sequences, RC as the ErroriForzabili enum member,
        // gravita as text, and the text of Msg and Chiave through Value.
        var letto = (UniEMensIndivAutoInterface)serializer.Deserialize(new StringReader(esito));

        Assert.Equal("Elaborazione terminata", letto.AreaMessaggi.Single().Testo);
        var elaborazione = letto.EsitiElaborazione.Single();
        Assert.Equal(ValoriEsitoElaborazione.ErroriForzabili, elaborazione.RC);
        Assert.Equal(7, elaborazione.VersCtrl);
        Assert.Equal("CF non trovato", elaborazione.ErroriVerificaAnagraficaExINPDAP.Single().MotivoErrore);
        var errore = elaborazione.EsitoControlliEstesi.Errore.Single();
        Assert.Equal("2", errore.gravita);
        Assert.Equal("Imponibile incongruente", errore.Msg.Value);
        Assert.Equal("Matricola", errore.Chiave.Single().Nome);
        Assert.Equal("1234567890", errore.Chiave.Single().Value);
        Assert.Equal("Imponibile", errore.Argomento.Single().DatoErrato);
    }

    [Fact]
    public void An_Entratel_check_starts_java_with_the_control_classes_in_the_prog_folder_and_returns_the_report()
    {
        // The registry values (JavaHome, Entratel's InstallLocation), which Regedit can't read here, are
        // handed as ControlloEntratel's caller hands them; the java it completes from JavaHome is a
        // script that logs its folder and arguments and writes what each step writes.
        string entratel = Path.Combine(cartella, "Entratel"), javahome = Path.Combine(cartella, "jre"), log = Path.Combine(cartella, "log");
        // The prog folder is where java is started, as the logged working folder shows.
        Directory.CreateDirectory(Path.Combine(entratel, "prog"));
        // The script logs its working folder and arguments. With eight arguments (the control
        // step: two memory options, -cp, classpath, class, file, report, checked copy), it writes
        // d and c into the last two. Otherwise, in the diagnostic step, it writes esito into the
        // file named by the sixth argument with .dgn changed to .wri.
        File.WriteAllText(javahome + @"\bin\java.exe", "#!/bin/sh\nprintf '%s|%s\\n' \"$(pwd -P)\" \"$*\" >> " + log
            + "\nif [ $# = 8 ]; then printf d > \"$7\"; printf c > \"$8\"; else printf esito > \"${6%.dgn}.wri\"; fi\n");
        // On Unix the backslashes are part of the name, so this is one executable file in the test
        // folder, at the path completed from JavaHome.
        File.SetUnixFileMode(javahome + @"\bin\java.exe", UnixFileMode.UserRead | UnixFileMode.UserWrite | UnixFileMode.UserExecute);
        string file = Path.Combine(cartella, "00122024A00.cur"), corrente = Directory.GetCurrentDirectory();
        File.WriteAllText(file, "");
        var controllo = new ControlliTelematici.Model.ControlliTelematici { ClasseControllo = "a.Ctrl", ClasseDiagnostico = "a.Visual" };

        string esito = ControlliTelematiciVVM.ControlloEntratel(controllo, file, false, javahome, entratel);

        // The report takes the checked file's name with .dgn under documenti\esito, and the
        // checked copy takes .dcm under documenti\controllati. Both runs start in prog.
        string dgn = entratel + @"\documenti\esito\00122024A00.dgn", java = Path.Combine(entratel, "prog") + "|-ms30M -mx800M -cp .;" + entratel + "/prog/; ";
        Assert.Equal(new[] { java + "a.Ctrl " + file + " " + dgn + " " + entratel + @"\documenti\controllati\00122024A00.dcm", java + "a.Visual " + dgn }, File.ReadAllLines(log));
        // The returned path is the diagnostic step's .wri file, holding what that step wrote.
        Assert.Equal(entratel + @"\documenti\esito\00122024A00.wri", esito);
        Assert.Equal("esito", File.ReadAllText(esito));
        // The current folder is the same after the call as before it.
        Assert.Equal(corrente, Directory.GetCurrentDirectory());
    }

    [Fact]
    public void LeggiJson_reads_the_published_list_of_check_programs()
    {
        const string json = """
            [{"codiceFornitura":"CUR25","descrizione":"Certificazione unica 2025","link":"x.zip","mainControllo":"a.Ctrl","mainDiagnostico":"a.Visual"}]
            """;

        // The JSON keys match the names of the item's properties as written.
        var lista = ControlliTelematiciVVM.LeggiJson(json);

        var item = Assert.Single(lista);
        Assert.Equal("CUR25", item.codiceFornitura);
        Assert.Equal("a.Ctrl", item.mainControllo);
        Assert.Equal("a.Visual", item.mainDiagnostico);
    }
}
