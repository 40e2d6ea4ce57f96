/*
 * Drives the private writers and checks of ComunicazionePolivalenteVVM through reflection, on a
 * view model whose properties are set by hand. Scrivi calls the writers for the A, C, D, E and Z
 * records in that order on one StreamWriter. Campi cuts a record into 24-character fields, each an
 * 8-character code of panel, row and column followed by a 16-character value. The tests pin which
 * panels go to C or D records, how values are aligned, truncated and upper-cased, when a full
 * record spills into another, and the counts in the Z record.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using ComunicazionePolivalente.Model;
using ComunicazionePolivalente.VVModel;
using GestioneAnagrafica.Model;
using ClientiFornitori = ComunicazionePolivalente.Model.ClientiFornitori;

namespace Dichiarazioni.Tests;

/// <summary>
/// The multi-purpose communication: the records of the telematic file (A, C, D, E, Z) as the part
/// writes them, the checks on the counterparts' codes and the rule that allows saving a front page.
/// The view model is built without its constructor, which reads the company from the database.
/// </summary>
public class ComunicazionePolivalenteTests
{
    private static ComunicazionePolivalenteVVM Modello()
    {
        // GetUninitializedObject skips the constructor and all field initializers, so every
        // property the writers read must be set here; the codes are lower-case so the tests can
        // see that the writers upper-case them.
        var vvm = (ComunicazionePolivalenteVVM)RuntimeHelpers.GetUninitializedObject(typeof(ComunicazionePolivalenteVVM));
        vvm.AziendaCorrente = new GestioneAnagrafica.Model.Aziende { CodiceFiscale = "rssmra80a01h501u" };
        vvm.TipoFornitore = "10";
        vvm.TipoTelematico = "O";
        // Customer 1 has only a VAT number and customer 2 only a tax code; FE puts the tax code in
        // field 2 when there is no VAT number, while SA and DF write it in field 1.
        vvm.ListaClientiFornitori = new ObservableCollection<ClientiFornitori>
        {
            new ClientiFornitori { Id = 1, Codice = 1, PartitaIva = "01234567897" },
            new ClientiFornitori { Id = 2, Codice = 2, CodiceFiscale = "vrdlgu70b02f205x" }
        };
        vvm.SpesometroCorrente = new Spesometro
        {
            Anno = 2015, TipoSpesometro = "U",
            ListaQuadroFA = new ObservableCollection<Spesometrofa>(), ListaQuadroSA = new ObservableCollection<Spesometrosa>(),
            ListaQuadroBL = new ObservableCollection<Spesometrobl>(), ListaQuadroFE = new ObservableCollection<Spesometrofe>(),
            ListaQuadroFR = new ObservableCollection<Spesometrofr>(), ListaQuadroNE = new ObservableCollection<Spesometrone>(),
            ListaQuadroNR = new ObservableCollection<Spesometronr>(), ListaQuadroDF = new ObservableCollection<Spesometrodf>(),
            ListaQuadroFN = new ObservableCollection<Spesometrofn>(), ListaQuadroSE = new ObservableCollection<Spesometrose>(),
            ListaQuadroTU = new ObservableCollection<Spesometrotu>(), QuadroTA = new Spesometrota()
        };
        return vvm;
    }

    private static object Chiama(ComunicazionePolivalenteVVM vvm, string metodo, params object[] argomenti)
    {
        // Looks up a non-public instance method by name; a misspelt name yields null and a
        // NullReferenceException, and an exception thrown inside the method arrives wrapped in a
        // TargetInvocationException.
        return typeof(ComunicazionePolivalenteVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vvm, argomenti);
    }

    /// <summary>The records written by the steps named, in their order, as InizioCreaTelematico writes them.</summary>
    private static string[] Scrivi(ComunicazionePolivalenteVVM vvm, int moduli)
    {
        var memoria = new MemoryStream();
        // Disposing the writer flushes it and closes the stream; ToArray still works on the closed
        // MemoryStream.
        using (var sw = new StreamWriter(memoria))
        {
            Chiama(vvm, "ScriviRecA", sw, new Studio { CodiceFiscale = "bnclcu60c03l219k" });
            Chiama(vvm, "ScriviRecC", sw, moduli);
            Chiama(vvm, "ScriviRecD", sw, moduli);
            Chiama(vvm, "ScriviRecE", sw);
            Chiama(vvm, "ScriviRecZ", sw);
        }
        // Splitting on '\n' and trimming '\r' accepts either line ending, and dropping empty
        // entries discards the final break.
        return System.Text.Encoding.UTF8.GetString(memoria.ToArray()).Split('\n', StringSplitOptions.RemoveEmptyEntries).Select(r => r.TrimEnd('\r')).ToArray();
    }

    /// <summary>The fields of a C, D or E record: 24 characters each after the 89 of the header, blank ones left out.</summary>
    private static List<string> Campi(string record)
    {
        var campi = new List<string>();
        // Fields start at 89, 113, … up to 1865, and the last one ends at 1889, leaving 9
        // characters before the record's 1898-character end.
        for (int i = 89; i + 24 <= 89 + 75 * 24; i += 24)
            if (!string.IsNullOrWhiteSpace(record.Substring(i, 24)))
                campi.Add(record.Substring(i, 24));
        return campi;
    }

    [Fact]
    public void Il_telematico_scrive_testata_quadri_riepilogo_e_coda()
    {
        var vvm = Modello();
        // Unset fields are left out, so FA row 1 shows only fields 1, 4, 6, 7 and 8.
        vvm.SpesometroCorrente.ListaQuadroFA.Add(new Spesometrofa { IdClifor = 1, NumeroModulo = 1, NumeroOperazioniAttive = 3, NoleggioLeasing = "A", AttiveTotaleOperazioni = 1234.99m, AttiveTotaleImposta = 271.5m });
        // The document date 5 March 2015 is written as 05032015, right-aligned in its 16
        // characters.
        vvm.SpesometroCorrente.ListaQuadroFE.Add(new Spesometrofe { IdClifor = 2, NumeroModulo = 1, DataDocumento = new DateTime(2015, 3, 5), NumeroFattura = "12/a", Importo = 1000000.4m, Imposta = 220000m });
        // The E record's TA001001 and TA004001 fields carry these two hand-set counts.
        vvm.SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA = 1;
        vvm.SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE = 1;

        string[] file = Scrivi(vvm, 1);

        Assert.Equal("ACDEZ", string.Concat(file.Select(r => r[0])));
        Assert.All(file, r => { Assert.Equal(1898, r.Length); Assert.EndsWith("A", r); });
        // The studio's lower-case tax code comes out upper-cased at offset 22.
        Assert.StartsWith("A" + new string(' ', 14) + "NSP0010BNCLCU60C03L219K", file[0]);
        // The C record opens with the company's upper-cased tax code, followed by the module
        // number 00000001 at offset 17.
        Assert.StartsWith("CRSSMRA80A01H501U00000001", file[1]);
        // Amounts are truncated to whole units and right-aligned; text is left-aligned.
        Assert.Equal(new[] { "FA001001" + "01234567897     ", "FA001004" + "3".PadLeft(16), "FA001006" + "A".PadRight(16),
                             "FA001007" + "1234".PadLeft(16), "FA001008" + "271".PadLeft(16) }, Campi(file[1]));
        // No VAT number, so the tax code goes in field 2; above 999999 field 12 is set.
        Assert.Equal(new[] { "FE001002" + "VRDLGU70B02F205X", "FE001007" + "        05032015", "FE001009" + "12/A".PadRight(16),
                             "FE001010" + "1000000".PadLeft(16), "FE001011" + "220000".PadLeft(16), "FE001012" + "1".PadLeft(16) }, Campi(file[2]));
        Assert.Equal(new[] { "TA001001" + "1".PadLeft(16), "TA004001" + "1".PadLeft(16) }, Campi(file[3]));
        // The last three counts match the single C, D and E records of this file.
        Assert.StartsWith("Z" + new string(' ', 14) + "000000001" + "000000001" + "000000001" + "000000001", file[4]);
    }

    [Fact]
    public void Un_record_tiene_75_campi_poi_ne_apre_un_altro_con_la_stessa_testata()
    {
        var vvm = Modello();
        // Three FA rows of 14 fields and ten SA rows of 4: 82 fields in form 1.
        for (int i = 0; i < 3; i++)
            vvm.SpesometroCorrente.ListaQuadroFA.Add(new Spesometrofa
            {
                IdClifor = 1, NumeroModulo = 1, NumeroOperazioniAttive = 1, NumeroOperazioniPassive = 1, NoleggioLeasing = "B",
                AttiveTotaleOperazioni = 1, AttiveTotaleImposta = 1, AttiveOperazioniIvaNonEsposta = 1, AttiveNoteVariazioneDebito = 1, AttiveImpostaNoteVariazioneDebito = 1,
                PassiveTotaleOperazioni = 1, PassiveTotaleImposta = 1, PassiveOperazioniIvaNonEsposta = 1, PassiveNoteVariazioneCredito = 1, PassiveImpostaNoteVariazioneCredito = 1
            });
        for (int i = 0; i < 10; i++)
            vvm.SpesometroCorrente.ListaQuadroSA.Add(new Spesometrosa { IdClifor = 2, NumeroModulo = 1, NumeroOperazioni = 2, ImportoComplessivo = 4000, NoleggioLeasing = "A" });
        vvm.SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA = 3;
        vvm.SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA = 10;

        string[] file = Scrivi(vvm, 1);

        Assert.Equal("ACCEZ", string.Concat(file.Select(r => r[0])));
        // 42 FA fields plus eight SA rows of four make 74, so the first record ends with SA009001
        // and the second C record takes the other seven fields.
        Assert.Equal(75, Campi(file[1]).Count);
        // The overflow record repeats the 89-character header, module number included.
        Assert.Equal(file[1][..89], file[2][..89]);
        Assert.Equal(new[] { "SA009002" + "2".PadLeft(16), "SA009003" + "4000".PadLeft(16), "SA009004" + "A".PadRight(16),
                             "SA010001" + "VRDLGU70B02F205X", "SA010002" + "2".PadLeft(16), "SA010003" + "4000".PadLeft(16), "SA010004" + "A".PadRight(16) }, Campi(file[2]));
        // The Z record now counts two C records and no D record.
        Assert.StartsWith("Z" + new string(' ', 14) + "000000001" + "000000002" + "000000000" + "000000001", file[4]);
    }

    [Fact]
    public void Ogni_modulo_ha_il_suo_record_e_numera_i_righi_da_uno()
    {
        var vvm = Modello();
        // NE row 1 has a registration date (field 4) and row 2 a document date (field 3), so each
        // date lands in its own field.
        vvm.SpesometroCorrente.ListaQuadroNE.Add(new Spesometrone { IdClifor = 1, NumeroModulo = 1, DataRegistrazione = new DateTime(2015, 1, 2), NumeroDocumento = "1", Importo = -100 });
        // A value longer than 16 characters goes on in further fields, each opened by "+".
        vvm.SpesometroCorrente.ListaQuadroNE.Add(new Spesometrone { IdClifor = 1, NumeroModulo = 2, DataDocumento = new DateTime(2015, 2, 3), NumeroDocumento = "nc-2015/000123/sezione-b", Importo = -50, Imposta = -11 });
        // The DF row belongs to module 2, so it lands in the second D record after that module's
        // NE row.
        vvm.SpesometroCorrente.ListaQuadroDF.Add(new Spesometrodf { IdClifor = 2, NumeroModulo = 2, DataOperazione = new DateTime(2015, 6, 7), Importo = 3600, NoleggioLeasing = "A" });
        vvm.SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE = 2;
        vvm.SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF = 1;

        // With two modules, one D record is written for each module, and with no FA or SA rows
        // there is no C record.
        string[] file = Scrivi(vvm, 2);

        Assert.Equal("ADDEZ", string.Concat(file.Select(r => r[0])));
        // Offset 17 holds the module number: 00000001 here and 00000002 in the next record.
        Assert.Equal("00000001", file[1].Substring(17, 8));
        Assert.Equal(new[] { "NE001001" + "01234567897     ", "NE001004" + "        02012015", "NE001005" + "1".PadRight(16), "NE001006" + "-100".PadLeft(16) }, Campi(file[1]));
        Assert.Equal("00000002", file[2].Substring(17, 8));
        // The upper-cased 24-character number splits into NC-2015/000123/S and, after the +,
        // EZIONE-B, both under NE001005.
        Assert.Equal(new[] { "NE001001" + "01234567897     ", "NE001003" + "        03022015", "NE001005" + "NC-2015/000123/S", "NE001005" + "+EZIONE-B".PadRight(16),
                             "NE001006" + "-50".PadLeft(16), "NE001007" + "-11".PadLeft(16),
                             "DF001001" + "VRDLGU70B02F205X", "DF001002" + "        07062015", "DF001003" + "3600".PadLeft(16), "DF001004" + "A".PadRight(16) }, Campi(file[2]));
    }

    [Theory]
    [InlineData("01234567897", "")]
    [InlineData("0123456789", "FA - Soggetto 000001 Partita IVA: lunghezza errati")]
    [InlineData("0123456789X", "FA - Soggetto 000001 Partita IVA: caratteri errati")]
    public void La_partita_iva_vuole_undici_cifre(string partitaiva, string messaggio)
    {
        var vvm = Modello();
        // The message names the subject by CliforCorrente.Codice padded to six digits, so the
        // current counterpart must be chosen first.
        vvm.CliforCorrente = vvm.ListaClientiFornitori[0];
        // Resoconto is null on an uninitialized object and the check adds to it, so it is reset
        // here; TrimEnd drops any trailing separator after the message.
        vvm.Resoconto = string.Empty;

        Chiama(vvm, "ctrPartitaIvaItalia", "FA", partitaiva, "Partita IVA");

        Assert.Equal(messaggio, vvm.Resoconto.TrimEnd());
    }

    [Theory]
    [InlineData("VRDLGU70B02F205X", "")]
    [InlineData("VRDLGU70B02F205", "SA - Soggetto 000002 Codice fiscale: lunghezza errati")]
    [InlineData("VRD1GU70B02F205X", "SA - Soggetto 000002 Codice fiscale: caratteri errati")]
    [InlineData("VRDLGU70B02F20-X", "SA - Soggetto 000002 Codice fiscale: caratteri errati")]
    public void Il_codice_fiscale_vuole_sei_lettere_e_sedici_caratteri(string codicefiscale, string messaggio)
    {
        var vvm = Modello();
        vvm.CliforCorrente = vvm.ListaClientiFornitori[1];
        // ctrCodiceFiscaleItalia receives only the panel name, so the code under test is put on
        // the current counterpart.
        vvm.CliforCorrente.CodiceFiscale = codicefiscale;
        vvm.Resoconto = string.Empty;

        Chiama(vvm, "ctrCodiceFiscaleItalia", "SA");

        Assert.Equal(messaggio, vvm.Resoconto.TrimEnd());
    }

    [Theory]
    [InlineData("U", 2013, null, false)]   // before 2014
    [InlineData("U", 2015, null, false)]   // a second aggregate communication for 2015
    [InlineData("A", 2016, null, true)]
    [InlineData("S", 2015, "03", false)]   // San Marino, same month
    [InlineData("S", 2015, "04", true)]
    public void Il_frontespizio_si_salva_una_volta_per_anno_e_tipo(string tipo, int anno, string periodo, bool abilitato)
    {
        var vvm = Modello();
        // Two front pages already exist, an aggregate U for 2015 and a San Marino S for 2015
        // period 03; a new page with the same year and type, and for S also the same period, is
        // refused.
        vvm.ListaSpesometro = new ObservableCollection<Spesometro>
        {
            new Spesometro { Id = 1, Anno = 2015, TipoSpesometro = "U" },
            new Spesometro { Id = 2, Anno = 2015, TipoSpesometro = "S", Periodo = "03" }
        };
        vvm.SpesometroCorrente = new Spesometro { Anno = anno, TipoSpesometro = tipo, Periodo = periodo };

        Assert.Equal(abilitato, (bool)Chiama(vvm, "AbilitaAggiornaFrontespizioCommand"));
    }
}
