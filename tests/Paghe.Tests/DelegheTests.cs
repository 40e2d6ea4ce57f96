/*
 * Drives the view model's private file and print methods on an instance made without its
 * constructor. That instance is filled by hand with the tax codes, the studio, the payment type,
 * the period and the payment date. The test constructor points the static server, share and
 * database settings at a server name of this test's own, and loads two towns into the static town
 * lists. The collection runs these tests one at a time because they change those statics. Each
 * test builds companies, forms and taxes, runs one method through Esegui, and reads the written
 * records back by position.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;
using Deleghe.Model;
using Deleghe.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using UglyToad.PdfPig;
using DelegaF24 = Deleghe.Model.Deleghe;
using AziendaDelega = Deleghe.Model.Aziende;
using TributoDelega = Deleghe.Model.Tributi;

namespace Paghe.Tests;

/// <summary>
/// 186_Deleghe: the F24 files (the telematic one of types U, Y and F, the bank's CBI one of types
/// A and R) and the PDF of the forms, written by the view model's own writers as its print and
/// file buttons run them once the forms are read. Relative to the working folder, the server's
/// share is a folder whose name begins with two backslashes; each test uses a server of its own
/// and removes what it wrote.
/// </summary>
[Collection("Deleghe F24")]
public class DelegheTests : IDisposable
{
    /// <summary>
    /// xUnit builds a new instance for each test, so each test gets its own eight hex characters
    /// and its own files under that prefix.
    /// </summary>
    private readonly string server = "F24TEST" + Guid.NewGuid().ToString("N").Substring(0, 8);

    public DelegheTests()
    {
        // These settings are static, so they stay set until the next test's constructor overwrites
        // them.
        InfoGlobali.NomeServer = server;
        InfoGlobali.NomeCartellaCondivisa = "ZENRELOR";
        InfoGlobali.DatabaseCorrente = "DB";
        // The towns' codes match the ComuneLegale of the companies and of the studio. Milano's CAP
        // is the one the F test finds in the supplier record.
        Comuni roma = new Comuni { CodiceCatastale = "H501", Descrizione = "ROMA", CodiceAuto = "RM", CodiceIstat = 91, Cap = 186 };
        Comuni milano = new Comuni { CodiceCatastale = "F205", Descrizione = "MILANO", CodiceAuto = "MI", CodiceIstat = 146, Cap = 20121 };
        RicercaComuneProvider.ListaComuni = new ObservableCollection<Comuni> { roma, milano };
        RicercaComuneProvider.ListaComuniNascita = new ObservableCollection<Comuni> { roma, milano };
    }

    public void Dispose()
    {
        // Anything in the working folder whose name starts with the prefix is removed, whether it
        // is a file or a folder; folders go with their contents.
        string prefisso = "\\\\" + server;
        foreach (string f in Directory.GetFiles(Environment.CurrentDirectory).Where(f => Path.GetFileName(f).StartsWith(prefisso))) File.Delete(f);
        foreach (string d in Directory.GetDirectories(Environment.CurrentDirectory).Where(d => Path.GetFileName(d).StartsWith(prefisso))) Directory.Delete(d, true);
    }

    private static DelegheVVM Modello(string tipoversamento)
    {
        DelegheVVM vm = (DelegheVVM)RuntimeHelpers.GetUninitializedObject(typeof(DelegheVVM));
        // These flags decide the month and instalment fields. 1001 carries the period month, 1627
        // is marked compensabile, 3802 takes instalments, and 8918 asks for an office and a deed.
        vm.ListaCodiciF24 = new ObservableCollection<Tabf24>
        {
            new Tabf24 { Codice = "1001", swMeseRiferimento = true },
            new Tabf24 { Codice = "1627", swCompensabile = true },
            new Tabf24 { Codice = "DM10" },
            new Tabf24 { Codice = "3802", swRateizzabile = true },
            new Tabf24 { Codice = "8918", swCodiceUfficio = true, swCodiceAtto = true },
        };
        Anagrafica studio = new Anagrafica { TipoSoggetto = "20", RagionprineVane = "STUDIO ROSSI SRL", CodiceFiscale = "01234567890", ComuneLegale = "F205", IndirizzoLegaleCompleto = "VIA DANTE 1", NumeroTelefono1 = "02123456", IndirizzoEmail = "studio@example.it", CodiceSia = "AB123" };
        // The same studio serves as both filter and supplier. Its SIA code and IBAN are what the A
        // file uses for the debit.
        vm.StudioFiltro = vm.StudioFornitore = new Studio { Id = 1, CodiceFiscale = "01234567890", RagionprineVane = "STUDIO ROSSI SRL", Iban = "IT60X0542811101000000123456", Anagrafica = studio };
        vm.TipoVersamentoFiltro = tipoversamento;
        vm.AnnoCorrente = 2024;
        vm.MeseCorrente = 5;
        vm.DataVersamento = new DateTime(2024, 6, 17);
        return vm;
    }

    private static AziendaDelega Azienda(short codice, string codicefiscale, string iban)
    {
        Anagrafica anagrafica = new Anagrafica { TipoSoggetto = "20", RagionprineVane = "ALFA SPA " + codice, CodiceFiscale = codicefiscale, ComuneLegale = "H501", IndirizzoLegaleCompleto = "VIA ROMA 10", CapLegale = "00186", NumeroTelefono1 = "06987654", CodiceSia = "CD456" };
        // The company's name ends with its code, so the output shows which company a record
        // belongs to.
        return new AziendaDelega { Id = codice, Codice = codice, CodiceFiscale = codicefiscale, RagionprineVane = anagrafica.RagionprineVane, Iban = iban, AnagraficaAzienda = anagrafica };
    }

    private static TributoDelega Tributo(string tipo, string codice, string tipoimporto, decimal importo, string periododa, string sede = null, string matricola = null)
    {
        // Every tax carries the same month and year as the view model's period; only the type,
        // code, amount side, amount and period start vary.
        return new TributoDelega { Tipo = tipo, Codice = codice, TipoImporto = tipoimporto, Importo = importo, Mese = 5, Anno = 2024, PeriodoDa = periododa, SedeRegione = sede, Matricola = matricola };
    }

    private static DelegaF24 Delega(AziendaDelega azienda, int numero, string iban, params TributoDelega[] tributi)
    {
        DelegaF24 delega = new DelegaF24 { Id = numero, IdAzienda = azienda.Codice, Anno = 2024, Mese = 5, Numero = numero, TipoVersamento = "U", Iban = iban, Azienda = azienda, Tributi = new ObservableCollection<TributoDelega>(tributi) };
        // The balance comes from the tax lines' Debito and Credito. In the first test it is 1000 +
        // 2500 − 150.50 = 3349.50, the figure the payer record shows.
        delega.Saldo = delega.Tributi.Sum(t => t.Debito - t.Credito);
        return delega;
    }

    private static void Esegui(DelegheVVM vm, string metodo, params DelegaF24[] deleghe)
    {
        MethodInfo m = typeof(DelegheVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance);
        // Unwrapping the TargetInvocationException lets a failure inside the writer surface as its
        // own exception type.
        try { m.Invoke(vm, new object[] { new ObservableCollection<DelegaF24>(deleghe) }); }
        catch (TargetInvocationException e) { throw e.InnerException; }
    }

    private static string[] FileTelematico(DelegheVVM vm)
    {
        // The writer keeps the path of the file it wrote in this private field.
        string nome = (string)typeof(DelegheVVM).GetField("nomefiledacontrollare", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(vm);
        return File.ReadAllLines(nome, Encoding.UTF8);
    }

    [Fact]
    public void File_U_writes_the_supplier_the_payer_its_sections_and_the_totals_in_records_of_1898_characters()
    {
        DelegheVVM vm = Modello("U");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        DelegaF24 delega = Delega(alfa, 1, alfa.Iban,
            Tributo("E", "1001", "D", 1000.00m, "2024"),
            Tributo("E", "1627", "C", 150.50m, "2023"),
            Tributo("I", "DM10", "D", 2500.00m, "052024", "5100", "5100123456"));

        Esegui(vm, "FileDeleghe", delega);

        string[] righe = FileTelematico(vm);
        // One supplier record, one payer record, one tax record and the closing record.
        Assert.Equal(new[] { 'A', 'M', 'V', 'Z' }, righe.Select(r => r[0]));
        Assert.All(righe, r => { Assert.Equal(1898, r.Length); Assert.EndsWith("A", r); });
        string a = righe[0];
        // The supplier record begins with its type padded to 15 characters, then fixed codes, then
        // the studio's tax code padded to 16.
        Assert.StartsWith("A".PadRight(15) + "F24A0" + "14" + "01234567890     ", a);
        Assert.Contains("STUDIO ROSSI SRL", a);
        string m = righe[1];
        Assert.StartsWith("M" + "09876543210     " + "00000001", m);
        // The bank account that pays the balance: ABI, CAB and account, then the check character.
        Assert.Contains("14" + "09876543210     " + "0542811101000000654321" + "X", m);
        // The amount is formatted with the current culture on both sides, so the assertion holds
        // in any culture.
        Assert.EndsWith("EURO" + 3349.50m.ToString("###,###,##0.00").PadRight(15) + "17-06-2024" + "A", m.TrimEnd());
        string v = righe[2];
        Assert.StartsWith("V" + "09876543210     " + "00000001", v);
        // Amounts are written in cents as 15 digits, so 1000.00 becomes 100000. Code 1001 takes
        // month 0005, and 1627 takes 0000.
        Assert.Contains("1001" + "".PadRight(16) + "0005" + "2024" + "000000000100000" + "000000000000000", v);
        Assert.Contains("1627" + "".PadRight(16) + "0000" + "2023" + "000000000000000" + "000000000015050", v);
        // The Erario section's totals: debit, credit, sign and balance.
        Assert.Contains("000000000100000" + "000000000015050" + "P" + "000000000084950", v);
        // The INPS line carries the office, the code, the registration number padded to 17, the
        // period, and then the 2500.00 debit in cents.
        Assert.Contains("5100" + "DM10" + "5100123456".PadRight(17) + "052024" + "000000" + "000000000250000", v);
        // The form's balance, 849.50 from the Erario section plus 2500.00, is written as 334950
        // and followed by the payment date in digits.
        Assert.Contains("000000000334950" + "17062024", v);
        // The closing record counts one tax record and one payer record.
        Assert.StartsWith("Z".PadRight(15) + "000000001" + "000000001", righe[3]);
    }

    [Fact]
    public void File_U_gives_one_payer_record_to_each_company_committente_and_IBAN_and_flags_a_missing_IBAN()
    {
        DelegheVVM vm = Modello("U");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        DelegaF24 prima = Delega(alfa, 1, alfa.Iban, Tributo("E", "1001", "D", 100m, "2024"));
        DelegaF24 seconda = Delega(alfa, 2, alfa.Iban, Tributo("E", "1001", "D", 200m, "2024"));
        DelegaF24 committente = Delega(alfa, 3, alfa.Iban, Tributo("E", "1001", "D", 300m, "2024"));
        committente.CodiceFiscaleCommittente = "RSSMRA80A01H501U";
        DelegaF24 senzaiban = Delega(Azienda(2, "11223344556", null), 1, null, Tributo("E", "1001", "D", 50m, "2024"));
        DelegaF24 atto = Delega(Azienda(3, "66554433221", "IT60X0542811101000000111111"), 1, "IT60X0542811101000000111111", Tributo("E", "8918", "D", 80m, "2022"));
        atto.CodiceUfficio = "TK1";
        atto.CodiceAtto = "123456789";

        Esegui(vm, "FileDeleghe", prima, seconda, committente, senzaiban, atto);

        string[] righe = FileTelematico(vm);
        // Forms 1 and 2 share a company and an IBAN and have no committente, so they fall under
        // one payer record. The committente's form, the company without an IBAN and the third
        // company each get their own, which gives four M and five V records.
        Assert.Equal("AMVVMVMVMVZ", string.Concat(righe.Select(r => r[0])));
        // The supplier record counts the payer records: four groups in one send.
        Assert.Contains("001" + "004", righe[0]);
        // The first payer record totals forms 1 and 2: 100 + 200 = 300.
        Assert.Contains("EURO" + 300m.ToString("###,###,##0.00").PadRight(15), righe[1]);
        // righe[4] is the committente's payer record, and it carries the committente's tax code.
        Assert.Contains("09RSSMRA80A01H501U", righe[4]);
        Assert.Contains("Manca IBAN azienda ALFA SPA 2 delega nr. 1", vm.Resoconto);
        // With no IBAN, the account field is left as 23 blanks after the tax code. The file is
        // still written, and the missing IBAN is noted in Resoconto.
        Assert.Contains("14" + "11223344556     " + "".PadRight(23), righe[6]);
        // A code that asks for the office and the deed carries them, the deed padded to 11 digits.
        Assert.Contains("A" + "TK100123456789" + "8918", righe[9]);
        // Five tax records and four payer records.
        Assert.StartsWith("Z".PadRight(15) + "000000005" + "000000004", righe[10]);
    }

    [Fact]
    public void File_F_leaves_out_the_payment_account_and_the_supplier_contacts()
    {
        DelegheVVM vm = Modello("F");
        AziendaDelega alfa = Azienda(1, "09876543210", null);
        Esegui(vm, "FileDeleghe", Delega(alfa, 1, null, Tributo("E", "1001", "D", 100m, "2024")));

        string[] righe = FileTelematico(vm);
        // After the studio's CAP, the contact fields are blank, and the two counts follow.
        Assert.Contains("20121" + " " + "".PadRight(81) + "001" + "001", righe[0]);
        Assert.DoesNotContain("Manca IBAN", vm.Resoconto);
        // In the F payer record, the 1278 characters before EURO are blank; this is where type U
        // puts the paying account.
        Assert.Equal("".PadRight(1278) + "EURO", righe[1].Substring(righe[1].IndexOf("EURO") - 1278, 1282));
    }

    /// <summary>
    /// CBI files go to the share's Telematici\F24 folder, named by year, two-digit month and IBAN.
    /// </summary>
    private string[] FileCbi(string iban) =>
        File.ReadAllLines("\\\\" + server + "\\ZENRELOR\\Telematici\\F24\\202405" + iban + ".F24");

    [Fact]
    public void File_R_writes_one_CBI_file_for_each_IBAN_in_records_of_120_characters()
    {
        DelegheVVM vm = Modello("R");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        AziendaDelega beta = Azienda(2, "11223344556", "IT02A0306909606100000012345");
        DelegaF24 delega = Delega(alfa, 1, alfa.Iban,
            Tributo("E", "1001", "D", 1000m, "2024"),
            Tributo("I", "DM10", "D", 500m, "052024", "5100", "5100123456"));

        Esegui(vm, "FileDeleghe", delega, Delega(beta, 1, beta.Iban, Tributo("E", "1001", "D", 40m, "2024")));

        string[] righe = FileCbi(alfa.Iban);
        // This file holds one form: a header, two company records, four 40 records (the Erario
        // line and its section total, then the INPS line and the record after it), two 50 payment
        // records, and the EF closing record.
        Assert.Equal(new[] { " F4", " 10", " 20", " 40", " 40", " 40", " 40", " 50", " 50", " EF" }, righe.Select(r => r.Substring(0, 3)));
        Assert.All(righe, r => Assert.Equal(120, r.Length));
        // The header joins the company's SIA code with a bank code taken from the IBAN. The second
        // company's file, below, takes the code from its own IBAN.
        Assert.StartsWith(" F4" + "CD456" + "05428", righe[0]);
        Assert.EndsWith("X0542811101000000654321 " + "".PadRight(59) + "2$05428  E", righe[0].TrimEnd());
        Assert.StartsWith(" 10" + "0000001" + "09876543210     " + "ALFA SPA 1".PadRight(44), righe[1]);
        Assert.StartsWith(" 20" + "0000001" + "ROMA".PadRight(25) + "RM" + "VIA ROMA 10".PadRight(35) + "20240617" + "0", righe[2]);
        Assert.StartsWith(" 40" + "0000001" + "01" + "01" + "1001" + "0005" + "2024" + "000000000100000" + "000000000000000", righe[3]);
        Assert.StartsWith(" 40" + "0000001" + "02" + "000000000100000" + "000000000000000" + "P" + "000000000100000", righe[4]);
        Assert.StartsWith(" 40" + "0000001" + "0301" + "5100" + "DM10", righe[5]);
        // The payment record carries the account, the form total 1000 + 500 = 1500.00 written as
        // 150000, and the company's tax code.
        Assert.StartsWith(" 50" + "0000001" + "01" + "0542811101000000654321" + "X" + "000000000150000" + "0  " + "09876543210     " + "2" + "20240617", righe[7]);
        Assert.StartsWith(" 50" + "0000001" + "02" + "09876543210     " + "    " + "0542811101" + "".PadRight(20) + "1" + "ALFA SPA 1", righe[8]);
        Assert.StartsWith(" EF" + "CD456" + "05428", righe[9]);
        // The closing record counts one form, gives the debit and credit totals, and counts ten
        // records, matching the ten lines of the file.
        Assert.Contains(" " + "0000001" + "000000000150000" + "000000000000000" + "0000010", righe[9]);
        // The second company's form went to a file of its own, named by its IBAN.
        Assert.Equal(" F4CD45603069", FileCbi(beta.Iban)[0].Substring(0, 13));
    }

    [Fact]
    public void File_A_debits_the_studio_with_its_SIA_code_tax_code_and_name()
    {
        DelegheVVM vm = Modello("A");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        // The form is paid from the studio's IBAN, so the file is named by that IBAN.
        string iban = vm.StudioFiltro.Iban;

        Esegui(vm, "FileDeleghe", Delega(alfa, 1, iban, Tributo("E", "1001", "D", 100m, "2024")));

        string[] righe = FileCbi(iban);
        // For type A, the header takes the studio's SIA code instead of the company's.
        Assert.StartsWith(" F4" + "AB123", righe[0]);
        Assert.Contains("01234567890     " + "3" + "20240617", righe[5]);
        // With a single tax line the file has only two 40 records, so the two 50 records sit at
        // indexes 5 and 6.
        Assert.StartsWith(" 50" + "0000001" + "02" + "01234567890     " + "    " + "0542811101" + "".PadRight(20) + "1" + "STUDIO ROSSI SRL", righe[6]);
    }

    private string StampaPdf(DelegheVVM vm, params DelegaF24[] deleghe)
    {
        // ClonePdf loads the forms from the LibreriaPDF.dll that it finds at the working folder
        // joined with a backslash and LibreriaPDF.dll: on this machine a file of that name beside it.
        string libreria = Environment.CurrentDirectory + "\\LibreriaPDF.dll";
        // The assembly that holds ClonePdf is copied under that name only when no such file is
        // present yet.
        if (!File.Exists(libreria)) File.Copy(typeof(LibreriaPDF.ClonePdf).Assembly.Location, libreria);
        vm.swCalcoloEsterno = true;
        // The print folder's name takes the current company's code padded to four digits, and this
        // private field supplies that company.
        typeof(DelegheVVM).GetField("aziendacorrente", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(vm, new GestioneAnagrafica.Model.Aziende { Id = 1, Codice = 1 });
        Esegui(vm, "StampaDeleghe", deleghe);
        return "\\\\" + server + "\\ZENRELOR\\StampeExport\\Azienda 0001\\202405\\DELEGHE.PDF";
    }

    [Fact]
    public void Print_fills_the_F24_form_for_each_form_and_three_copies_for_type_C()
    {
        DelegheVVM vm = Modello("C");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        DelegaF24 delega = Delega(alfa, 1, alfa.Iban, Tributo("E", "1001", "D", 1234.56m, "2024"), Tributo("E", "1627", "C", 34.56m, "2023"));
        delega.TipoVersamento = "C";

        string file = StampaPdf(vm, delega);

        using PdfDocument pdf = PdfDocument.Open(file);
        // Type C gives three copies of the form, one per page.
        Assert.Equal(3, pdf.NumberOfPages);
        string testo = pdf.GetPage(1).Text;
        Assert.Contains("MODELLO F24", testo);
        // The tax code is printed with a space between its digits.
        Assert.Contains("0 9 8 7 6 5 4 3 2 1 0", testo);
        Assert.Contains("ALFA SPA 1", testo);
        // Amounts print without separators: 1234.56 appears as 123456, and the balance 1234.56 −
        // 34.56 = 1200.00 appears as 120000.
        Assert.Contains("123456", testo);
        Assert.Contains("120000", testo);
        Assert.Contains("1° COPIA PER LA BANCA", testo);
        Assert.Contains("COPIA PER IL SOGGETTO CHE EFFETTUA IL VERSAMENTO", pdf.GetPage(3).Text);
    }

    [Fact]
    public void Print_of_type_U_gives_one_page_marked_as_paid_by_IBAN()
    {
        DelegheVVM vm = Modello("U");
        AziendaDelega alfa = Azienda(1, "09876543210", "IT60X0542811101000000654321");
        DelegaF24 delega = Delega(alfa, 1, alfa.Iban, Tributo("E", "1001", "D", 100m, "2024"));

        string file = StampaPdf(vm, delega);

        using PdfDocument pdf = PdfDocument.Open(file);
        Assert.Equal(1, pdf.NumberOfPages);
        // Type U prints a single copy, marked with the paying IBAN.
        Assert.Contains("CON IBAN: IT60X0542811101000000654321", pdf.GetPage(1).Text);
    }

    [Fact]
    public void The_instalment_field_follows_the_code_the_month_the_instalments_and_the_region()
    {
        DelegheVVM vm = Modello("U");
        // A zero amount leaves the field empty.
        Assert.Equal("", vm.RataRegione(Tributo("E", "1001", "D", 0m, "2024")));
        // Code 1001 carries the period month, padded to four digits.
        Assert.Equal("0005", vm.RataRegione(Tributo("E", "1001", "D", 10m, "2024")));
        Assert.Equal("0000", vm.RataRegione(Tributo("E", "1627", "C", 10m, "2024")));
        // An instalment code with no instalment numbers set counts as 01 of 01; instalment 2 of 3
        // gives 0203.
        Assert.Equal("0101", vm.RataRegione(Tributo("R", "3802", "D", 10m, "2024")));
        TributoDelega rata = Tributo("R", "3802", "D", 10m, "2024");
        rata.NumeroRata = 2;
        rata.NumeroRate = 3;
        Assert.Equal("0203", vm.RataRegione(rata));
        // A region code, passed as the sixth argument, takes the field ahead of the month, so 12
        // becomes 0012.
        Assert.Equal("0012", vm.RataRegione(Tributo("E", "1001", "D", 10m, "2024", "12")));
    }

    private static DelegheTributi Riga(string tipo, decimal debito, decimal credito, string committente = null) =>
        new DelegheTributi { Tipo = tipo, Codice = debito > 0 ? "1001" : "1627", Debito = debito, Credito = credito, CodiceFiscaleCommittente = committente, Tributi = new ObservableCollection<TributoDelega>() };

    /// <summary>Places the lines as the month's calculation does: the debits, then each credit.</summary>
    private static void Distribuisci(DelegheVVM vm, params DelegheTributi[] righe)
    {
        vm.ListaTributi = new ObservableCollection<DelegheTributi>(righe);
        MethodInfo cerca = typeof(DelegheVVM).GetMethod("CercaRigoDelega", BindingFlags.NonPublic | BindingFlags.Instance);
        // ToList takes the debit lines before placing starts, so lines that the placing adds are
        // not walked here.
        foreach (DelegheTributi riga in vm.ListaTributi.Where(x => x.Debito > 0).ToList()) cerca.Invoke(vm, new object[] { riga, false });
        // The count is read on each pass, so credit lines that placing appends are placed in their
        // turn.
        for (int u = 0; u < vm.ListaTributi.Count; u++)
            if (vm.ListaTributi[u].Credito > 0) cerca.Invoke(vm, new object[] { vm.ListaTributi[u], true });
    }

    [Fact]
    public void Calculation_fills_each_section_up_to_its_rows_skips_kept_forms_and_parts_committenti()
    {
        DelegheVVM vm = Modello("U");
        // Form 1 already exists, so placing starts from form 2.
        vm.ListaDeleghe = new ObservableCollection<DelegaF24> { new DelegaF24 { Numero = 1 } };
        DelegheTributi[] erario = Enumerable.Range(0, 7).Select(i => Riga("E", 10m, 0m)).ToArray();
        DelegheTributi[] inail = Enumerable.Range(0, 4).Select(i => Riga("IN", 10m, 0m)).ToArray();
        DelegheTributi altro = Riga("E", 10m, 0m, "RSSMRA80A01H501U");
        DelegheTributi fissata = Riga("I", 10m, 0m);
        fissata.NumeroDelega = 7;

        Distribuisci(vm, erario.Concat(inail).Append(altro).Append(fissata).ToArray());

        // The Erario section of a form holds six lines, so the seventh line opens form 3.
        Assert.Equal(new[] { 2, 2, 2, 2, 2, 2, 3 }, erario.Select(x => x.NrDelega));
        Assert.Equal(new[] { 1, 2, 3, 4, 5, 6, 1 }, erario.Select(x => x.NrRigo));
        // The INAIL section holds three lines per form, so the fourth line moves to form 3.
        Assert.Equal(new[] { 2, 2, 2, 3 }, inail.Select(x => x.NrDelega));
        // A line with a committente goes on a form of its own, after the forms already in use.
        Assert.Equal(4, altro.NrDelega);
        // A line that already has a form number keeps it.
        Assert.Equal(7, fissata.NrDelega);
    }

    [Fact]
    public void Calculation_splits_a_credit_larger_than_the_form_and_keeps_what_no_form_can_take()
    {
        DelegheVVM vm = Modello("U");
        vm.ListaDeleghe = new ObservableCollection<DelegaF24>();
        DelegheTributi debito = Riga("E", 400m, 0m);
        DelegheTributi inps = Riga("I", 300m, 0m);
        DelegheTributi committente = Riga("E", 200m, 0m, "RSSMRA80A01H501U");
        DelegheTributi credito = Riga("E", 0m, 1000m);

        Distribuisci(vm, debito, inps, committente, credito);

        // Form 1 owes 400 + 300 = 700, so the credit placed there is cut to 700.
        Assert.Equal(1, credito.NrDelega);
        Assert.Equal(700m, credito.Credito);
        DelegheTributi resto = Assert.Single(vm.ListaTributi.Skip(4));
        // The other 300 becomes a new line, appended after the four lines given.
        Assert.Equal(300m, resto.Credito);
        // Form 2, kept for the committente, takes none of the remainder, so that line is left
        // without a form.
        Assert.Equal(0, resto.NrDelega);
        Assert.Equal(2, committente.NrDelega);
    }
}
