/*
 * Runs the return calculations of DichiarazioneRedditiVVM on hand-built ledger balances and links.
 * Modello sets the year, period, company and empty collections on a view model created without its
 * constructor. Voce builds a line with one 2023 year row, which fixes where the line's amount and
 * tax sit in the record and makes each field 11 digits wide. CalcoloValoriRedditi and
 * CalcoloAcquistiVendite fill values from the balances and VAT totals, and CreaRedditi and
 * AggiornaValoriRedditi write them into fixed-width records as right-aligned whole units.
 */
using System.Collections.ObjectModel;
using System.Reflection;
using System.Runtime.CompilerServices;
using DichiarazioneRedditi.Model;
using DichiarazioneRedditi.VVModel;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;

namespace Dichiarazioni.Tests;

/// <summary>
/// The income and VAT returns: the lines worked out from the ledger's balances through the links
/// of each line (account, sector, CEE item), the record of the 750 file, and the VAT purchases
/// by rate and by VAT code. The view model is built without its constructor, which reads the
/// company and the tables from the database.
/// </summary>
public class DichiarazioneRedditiTests
{
    private static DichiarazioneRedditiVVM Modello(params Vociredditi[] voci)
    {
        var vvm = (DichiarazioneRedditiVVM)RuntimeHelpers.GetUninitializedObject(typeof(DichiarazioneRedditiVVM));
        // The private year field is written by reflection; 2023 matches the Esercizio of every
        // year row that Voce builds.
        typeof(DichiarazioneRedditiVVM).GetField("esercizio", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(vvm, 2023);
        vvm.DataInizio = new DateTime(2023, 1, 1);
        vvm.DataFine = new DateTime(2023, 12, 31);
        // This company tax code is the one the 750 record carries at offset 3.
        vvm.AziendaCorrente = new DichiarazioneRedditi.Model.Aziende { Anagrafica = new Anagrafica { CodiceFiscale = "01234567890" } };
        vvm.ListaAttivita = new ObservableCollection<Aziendeattivita> { new Aziendeattivita { Id = 5, ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>() } };
        vvm.ListaVociRedditi = new ObservableCollection<Vociredditi>(voci);
        vvm.ListaRaccordi = new ObservableCollection<Raccordoredditi>();
        vvm.DatiRedditi = new ObservableCollection<DatiRedditi>();
        // A line whose own Sezioneirap differs from this section is left out of the IRAP panel.
        vvm.SezioneIrap = "I";
        return vvm;
    }

    private static Vociredditi Voce(int id, string quadro, string codice, int posizione, int? posizioneimposta = null, string quadroanno = null)
    {
        // Positions are 1-based in the record: position 100 is read at offset 99, 11 characters
        // wide as set by NumeroCifre.
        return new Vociredditi
        {
            Id = id, Quadro = quadro, Codice = codice, NumeroCifre = 11,
            ListaEsercizi = new ObservableCollection<Vociredditiesercizio> { new Vociredditiesercizio { IdVoceReddito = id, Esercizio = 2023, Quadro = quadroanno, PosizioneRigoImporto = posizione, PosizioneRigoImposta = posizioneimposta } }
        };
    }

    private static object Chiama(DichiarazioneRedditiVVM vvm, string metodo, params object[] argomenti)
    {
        return typeof(DichiarazioneRedditiVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(vvm, argomenti);
    }

    /// <summary>
    /// Single throws unless exactly one value sits at that position, so a line that is left out has
    /// to be checked with DoesNotContain.
    /// </summary>
    private static decimal Valore(DichiarazioneRedditiVVM vvm, int posizione) => vvm.DatiRedditi.Single(x => x.Posizione == posizione).Valore;

    [Fact]
    public void Il_750_scrive_le_righe_dai_saldi_raccordati()
    {
        var vvm = Modello(Voce(1, "750F", "RF2", 100), Voce(2, "750F", "RF20", 120));
        vvm.NumeroTabControl = 2;
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 1, IdSchedaContabile = 10, TipoImportoPianoconti = "A", TipoOperazione = "+" });
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 1, IdSettoreAttivita = 3, TipoImportoPianoconti = "+", TipoOperazione = "+" });
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 2, IdTassonomiaBilanci = 40, TipoImportoPianoconti = "S", TipoOperazione = "+" });
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 2, IdSchedaContabile = 11, TipoImportoPianoconti = "D", TipoOperazione = "-" });
        vvm.SaldiConti = new ObservableCollection<SaldiContabili>
        {
            new SaldiContabili { TipoConto = "G", IdConto = 10, Avere = 5000 },
            new SaldiContabili { TipoConto = "C", IdConto = 7, Dare = 1200 },
            new SaldiContabili { TipoConto = "G", IdConto = 11, Dare = 300 }
        };
        vvm.ListaClifor = new ObservableCollection<ClientiFornitori> { new ClientiFornitori { Id = 7, IdSettoreAttivita = 3 } };
        vvm.ListaValoriCEE = new ObservableCollection<Ceebilanciovalori> { new Ceebilanciovalori { IdTassonomia = 40, Importo = 800 } };

        Chiama(vvm, "CalcoloValoriRedditi", "750F");
        var memoria = new MemoryStream();
        using (var sw = new StreamWriter(memoria))
            Chiama(vvm, "CreaRedditi", "750", "F", null, null, sw);
        string record = System.Text.Encoding.UTF8.GetString(memoria.ToArray()).TrimEnd('\r', '\n');

        // The 750 record is 4051 characters long; at offset 15 come the start and end of the
        // period as ddMMyyyy.
        Assert.Equal(4051, record.Length);
        Assert.Equal("01234567890", record.Substring(3, 11));
        Assert.Equal("0101202331122023", record.Substring(15, 16));
        Assert.Equal("       6200", record.Substring(99, 11));
        Assert.Equal("        500", record.Substring(119, 11));
    }

    [Fact]
    public void Il_raccordo_per_settore_prende_solo_i_saldi_di_clienti_fornitori_e_soci_del_settore()
    {
        var vvm = Modello(Voce(1, "750F", "RF2", 100));
        // S takes debit minus credit: supplier 7 gives −400 and member 8 gives +50, for a total of
        // −350.
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 1, IdSettoreAttivita = 3, TipoImportoPianoconti = "S", TipoOperazione = "+" });
        vvm.SaldiConti = new ObservableCollection<SaldiContabili>
        {
            new SaldiContabili { TipoConto = "F", IdConto = 7, Avere = 400 },
            new SaldiContabili { TipoConto = "S", IdConto = 8, Dare = 50 },
            new SaldiContabili { TipoConto = "C", IdConto = 9, Dare = 1000 },
            new SaldiContabili { TipoConto = "G", IdConto = 7, Dare = 999 }
        };
        vvm.ListaClifor = new ObservableCollection<ClientiFornitori>
        {
            new ClientiFornitori { Id = 7, IdSettoreAttivita = 3 }, new ClientiFornitori { Id = 8, IdSettoreAttivita = 3 }, new ClientiFornitori { Id = 9, IdSettoreAttivita = 4 }
        };

        // Customer 9 is in sector 4, and the G balance with id 7 doesn't count even though 7 is a
        // sector-3 customer id.
        Chiama(vvm, "CalcoloValoriRedditi", "750F");

        Assert.Equal(-350, Valore(vvm, 100));
    }

    [Fact]
    public void Nell_irap_una_riga_di_altra_sezione_resta_fuori()
    {
        var altra = Voce(1, "750IRAP", "IC1", 100);
        // Section e differs from the view model's I, while the line with no section is kept.
        altra.Sezioneirap = "e";
        var senza = Voce(2, "750IRAP", "IC2", 120);
        var vvm = Modello(altra, senza);
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 1, IdSchedaContabile = 10, TipoImportoPianoconti = "D", TipoOperazione = "+" });
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 2, IdSchedaContabile = 10, TipoImportoPianoconti = "D", TipoOperazione = "+" });
        vvm.SaldiConti = new ObservableCollection<SaldiContabili> { new SaldiContabili { TipoConto = "G", IdConto = 10, Dare = 70 } };

        Chiama(vvm, "CalcoloValoriRedditi", "750IRAP");

        Assert.Equal(70, Valore(vvm, 120));
        Assert.DoesNotContain(vvm.DatiRedditi, x => x.Posizione == 100);
    }

    [Fact]
    public void L_iva_porta_gli_acquisti_per_aliquota_per_codice_e_l_indetraibile()
    {
        // Line VF1a takes purchases on register A at 22%, with the amount at position 50 and the
        // tax at position 61.
        var aliquota = Voce(1, "VF", "VF1a", 50, 61);
        aliquota.Registro = "A";
        aliquota.Aliquota = 22;
        aliquota.TipoImportoIva = "I";
        // The year row of VA2 names the MODIVA panel, and its link selects the purchases of VAT
        // code 22.
        var raccordata = Voce(2, "VA", "VA2", 80, quadroanno: "MODIVA");
        raccordata.Registro = "A";
        var vvm = Modello(aliquota, raccordata, Voce(3, "VF", "VF21", 95));
        vvm.ListaRaccordi.Add(new Raccordoredditi { IdVoceReddito = 2, CodiceIva = "22" });
        vvm.ListaCodiceIva = new ObservableCollection<Codiciiva> { new Codiciiva { Codice = "22", Aliquota = 22 } };
        vvm.ListaSezionaliIva = new ObservableCollection<Sezionaliiva>();
        // Taxable 1000.40 minus the non-deductible 100 is 900.40, written as 900; tax 220.09 minus
        // 22 is 198.09, written as 198.
        vvm.TotaliIvaAttivita = new ObservableCollection<TotaliIva>
        {
            new TotaliIva { Registro = "A", Sezionale = 1, CodiceIva = "22", Imponibile = 1000.40m, Imposta = 220.09m, ImponibileIndetraibile = 100, ImpostaIndetraibile = 22 }
        };
        var attivita = vvm.ListaAttivita[0];

        Chiama(vvm, "CalcoloAcquistiVendite", attivita);
        // AggiornaValoriRedditi returns the 110-space record with each value written at its line's
        // position.
        string record = (string)Chiama(vvm, "AggiornaValoriRedditi", attivita, new string(' ', 110));

        Assert.Equal("        900", record.Substring(49, 11));
        Assert.Equal("        198", record.Substring(60, 11));
        Assert.Equal("        900", record.Substring(79, 11));
        // VF21 at position 95 carries the non-deductible taxable amount, 100.
        Assert.Equal("        100", record.Substring(94, 11));
    }
}
