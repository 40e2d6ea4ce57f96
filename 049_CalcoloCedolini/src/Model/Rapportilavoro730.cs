#region

using Libreria;
using System;

#endregion

// ReSharper disable once CheckNamespace

namespace CalcoloCedolini.Model;

/// <summary>
///     Classe di oggetti i cui dati vengono caricati da tabella "rapportilavoro730"
/// </summary>
/// <remarks>
///     Nota Standard Access per modificare i campi relativi a:
///       - AddizRegionaleDaTrattenere
///       - AddizRegionaleDaTrattenereConiuge
///       - AddizRegionaleDaRimborsare
///       - AddizRegionaleDaRimborsareConiuge
///       - AddizComunaleDaTrattenere
///       - AddizComunaleDaTrattenereConiuge
///       - AddizComunaleDaRimborsare
///       - AddizComunaleDaRimborsareConiuge
///       - AccontoComunaleDaTrattenere
///       - AccontoComunaleDaTrattenereConiuge
///       - ContributoSolidarieta
///       - ContributoSolidarietaConiuge
///     codice punta alla tabella "serviziregionalicomunali"
/// </remarks>
public class Rapportilavoro730 : ZENRELORModel
{
    /// <summary>
    /// Amounts are nullable ints so that "not given" (null) stays distinct from an explicit zero.
    /// </summary>
    private int id;
    private int anno;
    /// <summary>
    /// Each amount comes in a pair: one for the employee and one with the Coniuge suffix for the
    /// dependent spouse. Both halves of a pair share the same constraints.
    /// </summary>
    private int? irpefdatrattenere;
    private int? irpefdatrattenereconiuge;
    private int? irpefdarimborsare;
    private int? irpefdarimborsareconiuge;

    /// <summary>
    /// Regional surcharge codes are two-digit integers, while municipal codes further down are
    /// strings of at most four characters. Each code sits next to the amount it qualifies, so the
    /// two are meant to be read and set together.
    /// </summary>
    private int? codaddizregionaledatrattenere;
    private int? addizregionaledatrattenere;
    private int? codaddizregionaledatrattenereconiuge;
    private int? addizregionaledatrattenereconiuge;
    private int? codaddizregionaledarimborsare;
    private int? addizregionaledarimborsare;
    private int? codaddizregionaledarimborsareconiuge;
    private int? addizregionaledarimborsareconiuge;

    private string codaddizcomunaledatrattenere;
    private int? addizcomunaledatrattenere;
    private string codaddizcomunaledatrattenereconiuge;
    private int? addizcomunaledatrattenereconiuge;
    private string codaddizcomunaledarimborsare;
    private int? addizcomunaledarimborsare;
    private string codaddizcomunaledarimborsareconiuge;
    private int? addizcomunaledarimborsareconiuge;

    private int? primarataacconto;
    private int? primarataaccontoconiuge;
    private int? secondarataacconto;
    private int? secondarataaccontoconiuge;
    private int? accontotassazioneseparata;
    private int? accontotassazioneseparataconiuge;
    private string codaccontocomunaledatrattenere;
    private int? accontocomunaledatrattenere;
    private string codaccontocomunaledatrattenereconiuge;
    private int? accontocomunaledatrattenereconiuge;
    private int? impostasoststraordinario;
    private int? impostasoststraordinarioconiuge;
    private int? idcaaf;
    private DateTime? dataricezionemodello;
    private int? numerorate;
    private int? cedolareseccadatrattenere;
    private int? cedolareseccadatrattenereconiuge;
    private int? cedolareseccadarimborsare;
    private int? cedolareseccadarimborsareconiuge;
    private int? primoaccontocedolaresecca;
    private int? primoaccontocedolareseccaconiuge;
    private int? secondoaccontocedolaresecca;
    private int? secondoaccontocedolareseccaconiuge;
    private int? contributosolidarieta;
    private int? contributosolidarietaconiuge;
    private int? meseiniziale;
    private int idazienda;
    private int idanagrafica;

    /// <summary>
    ///     Id
    /// </summary>
    public int Id
    {
        get => id;
        set
        {
            id = value;
            // Notification names are string literals, not nameof. Renaming a property without
            // updating bridator string leaves bindings to it silent.
            OnPropertyChanged("Id");
        }
    }

    /// <summary>
    ///     Anno di contabilizazione come intero (AAAA)
    /// </summary>
    public int Anno
    {
        get => anno;
        set
        {
            anno = value;
            // The year is a plain four-digit integer here, unlike the packed AAAAMM month fields
            // used in Cedolinitipi.
            OnPropertyChanged("Anno");
        }
    }

    /// <summary>
    ///     Irpef da trattenere
    /// </summary>
    [CifreIntere(5)]
    public int? IrpefDaTrattenere
    {
        get => irpefdatrattenere;
        set
        {
            irpefdatrattenere = value;
            OnPropertyChanged("IrpefDaTrattenere");
        }
    }

    /// <summary>
    ///     irpef da trattenere al coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? IrpefDaTrattenereConiuge
    {
        get => irpefdatrattenereconiuge;
        set
        {
            irpefdatrattenereconiuge = value;
            OnPropertyChanged("IrpefDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Irpef da rimborsare
    /// </summary>
    [CifreIntere(5)]
    public int? IrpefDaRimborsare
    {
        get => irpefdarimborsare;
        set
        {
            irpefdarimborsare = value;
            OnPropertyChanged("IrpefDaRimborsare");
        }
    }

    /// <summary>
    ///     Irpef da rimborsare al coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? IrpefDaRimborsareConiuge
    {
        get => irpefdarimborsareconiuge;
        set
        {
            irpefdarimborsareconiuge = value;
            OnPropertyChanged("IrpefDaRimborsareConiuge");
        }
    }

    //addizionali regionali
    /// <summary>
    ///     Regionale: Codice regione di trattenimento add.reg.
    /// </summary>
    [CifreIntere(2)]
    public int? CodAddizRegionaleDaTrattenere
    {
        get => codaddizregionaledatrattenere;
        set
        {
            codaddizregionaledatrattenere = value;
            OnPropertyChanged("CodAddizRegionaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Regionale: Add.Reg. da trattenere (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizRegionaleDaTrattenere
    {
        get => addizregionaledatrattenere;
        set
        {
            addizregionaledatrattenere = value;
            OnPropertyChanged("AddizRegionaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Regionale: Codice regione di trattenimento add.reg. x coniuge a carico
    /// </summary>
    [CifreIntere(2)]
    public int? CodAddizRegionaleDaTrattenereConiuge
    {
        get => codaddizregionaledatrattenereconiuge;
        set
        {
            codaddizregionaledatrattenereconiuge = value;
            OnPropertyChanged("CodAddizRegionaleDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Regionale Add.Reg. da trattenere x coniuge a carico  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizRegionaleDaTrattenereConiuge
    {
        get => addizregionaledatrattenereconiuge;
        set
        {
            addizregionaledatrattenereconiuge = value;
            OnPropertyChanged("AddizRegionaleDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Regionale: Codice regione di rimborso add.reg.
    /// </summary>
    [CifreIntere(2)]
    public int? CodAddizRegionaleDaRimborsare
    {
        get => codaddizregionaledarimborsare;
        set
        {
            codaddizregionaledarimborsare = value;
            OnPropertyChanged("CodAddizRegionaleDaRimborsare");
        }
    }

    /// <summary>
    ///     Regionale: Add.Reg. da rimborsare  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizRegionaleDaRimborsare
    {
        get => addizregionaledarimborsare;
        set
        {
            addizregionaledarimborsare = value;
            OnPropertyChanged("AddizRegionaleDaRimborsare");
        }
    }

    /// <summary>
    ///     Regionale: Codice regione di rimborso add.reg. x coniuge
    /// </summary>
    [CifreIntere(2)]
    public int? CodAddizRegionaleDaRimborsareConiuge
    {
        get => codaddizregionaledarimborsareconiuge;
        set
        {
            codaddizregionaledarimborsareconiuge = value;
            OnPropertyChanged("CodAddizRegionaleDaRimborsareConiuge");
        }
    }

    /// <summary>
    ///     Regionale: Add.Reg. da rimborsare x coniuge  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizRegionaleDaRimborsareConiuge
    {
        get => addizregionaledarimborsareconiuge;
        set
        {
            addizregionaledarimborsareconiuge = value;
            OnPropertyChanged("AddizRegionaleDaRimborsareConiuge");
        }
    }

    /// <summary>
    ///     Comunale: Codice catastale del comune di trattenimento
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAddizComunaleDaTrattenere
    {
        get => codaddizcomunaledatrattenere;
        set
        {
            codaddizcomunaledatrattenere = value;
            OnPropertyChanged("CodAddizComunaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Comunale: Add.Com. da trattenere  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizComunaleDaTrattenere
    {
        get => addizcomunaledatrattenere;
        set
        {
            addizcomunaledatrattenere = value;
            OnPropertyChanged("AddizComunaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Comunale: Codice catastale del comune di trattenimento x coniuge
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAddizComunaleDaTrattenereConiuge
    {
        get => codaddizcomunaledatrattenereconiuge;
        set
        {
            codaddizcomunaledatrattenereconiuge = value;
            OnPropertyChanged("CodAddizComunaleDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Comunale: Add.Com. da trattenere  (in centesimi di euro) x coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? AddizComunaleDaTrattenereConiuge
    {
        get => addizcomunaledatrattenereconiuge;
        set
        {
            addizcomunaledatrattenereconiuge = value;
            OnPropertyChanged("AddizComunaleDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Comunale: Codice catastale del comune di rimborso
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAddizComunaleDaRimborsare
    {
        get => codaddizcomunaledarimborsare;
        set
        {
            codaddizcomunaledarimborsare = value;
            OnPropertyChanged("CodAddizComunaleDaRimborsare");
        }
    }

    /// <summary>
    ///     Comunale: Add.Com. da rimborsare  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizComunaleDaRimborsare
    {
        get => addizcomunaledarimborsare;
        set
        {
            addizcomunaledarimborsare = value;
            OnPropertyChanged("AddizComunaleDaRimborsare");
        }
    }

    /// <summary>
    ///     Comunale: Codice catastale del comune di rimborso (x coniuge)
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAddizComunaleDaRimborsareConiuge
    {
        get => codaddizcomunaledarimborsareconiuge;
        set
        {
            codaddizcomunaledarimborsareconiuge = value;
            OnPropertyChanged("CodAddizComunaleDaRimborsareConiuge");
        }
    }

    /// <summary>
    ///     Comunale: Add.Com. da rimborsare (x coniuge)  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AddizComunaleDaRimborsareConiuge
    {
        get => addizcomunaledarimborsareconiuge;
        set
        {
            addizcomunaledarimborsareconiuge = value;
            OnPropertyChanged("AddizComunaleDaRimborsareConiuge");
        }
    }

    //accontoirpef+add.comunali
    /// <summary>
    ///     Prima rata acconto Irpef da trattenere
    /// </summary>
    [CifreIntere(5)]
    public int? PrimaRataAcconto
    {
        get => primarataacconto;
        set
        {
            primarataacconto = value;
            OnPropertyChanged("PrimaRataAcconto");
        }
    }

    /// <summary>
    ///     Prima rata acconto Irpef da trattenere per coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? PrimaRataAccontoConiuge
    {
        get => primarataaccontoconiuge;
        set
        {
            primarataaccontoconiuge = value;
            OnPropertyChanged("PrimaRataAccontoConiuge");
        }
    }

    /// <summary>
    ///     Seconda rata acconto Irpef
    /// </summary>
    [CifreIntere(5)]
    public int? SecondaRataAcconto
    {
        get => secondarataacconto;
        set
        {
            secondarataacconto = value;
            OnPropertyChanged("SecondaRataAcconto");
        }
    }

    /// <summary>
    ///     Seconda rata acconto Irpef per coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? SecondaRataAccontoConiuge
    {
        get => secondarataaccontoconiuge;
        set
        {
            secondarataaccontoconiuge = value;
            OnPropertyChanged("SecondaRataAccontoConiuge");
        }
    }

    /// <summary>
    ///     Acconto Irpef da trattenere per tassazione separata
    /// </summary>
    [CifreIntere(5)]
    public int? AccontoTassazioneSeparata
    {
        get => accontotassazioneseparata;
        set
        {
            accontotassazioneseparata = value;
            OnPropertyChanged("AccontoTassazioneSeparata");
        }
    }

    /// <summary>
    ///     Acconto Irpef da trattenere per tassazione separata (per coniuge)
    /// </summary>
    [CifreIntere(5)]
    public int? AccontoTassazioneSeparataConiuge
    {
        get => accontotassazioneseparataconiuge;
        set
        {
            accontotassazioneseparataconiuge = value;
            OnPropertyChanged("AccontoTassazioneSeparataConiuge");
        }
    }

    /// <summary>
    ///     Acconto Comunale: Codice catastale del comune di trattenimento
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAccontoComunaleDaTrattenere
    {
        get => codaccontocomunaledatrattenere;
        set
        {
            codaccontocomunaledatrattenere = value;
            OnPropertyChanged("CodAccontoComunaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Acconto addizionale comunale da trattenere  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AccontoComunaleDaTrattenere
    {
        get => accontocomunaledatrattenere;
        set
        {
            accontocomunaledatrattenere = value;
            OnPropertyChanged("AccontoComunaleDaTrattenere");
        }
    }

    /// <summary>
    ///     Acconto Comunale: Codice catastale del comune di trattenimento per coniuge
    /// </summary>
    [LunghezzaMax(4)]
    public string CodAccontoComunaleDaTrattenereConiuge
    {
        get => codaccontocomunaledatrattenereconiuge;
        set
        {
            codaccontocomunaledatrattenereconiuge = value;
            OnPropertyChanged("CodAccontoComunaleDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Acconto addizionale comunale da trattenere per coniuge  (in centesimi di euro)
    /// </summary>
    [CifreIntere(5)]
    public int? AccontoComunaleDaTrattenereConiuge
    {
        get => accontocomunaledatrattenereconiuge;
        set
        {
            accontocomunaledatrattenereconiuge = value;
            OnPropertyChanged("AccontoComunaleDaTrattenereConiuge");
        }
    }

    //ulteriori campi
    /// <summary>
    ///     Imposta sostitutiva prestazione di lavoro straordinario
    /// </summary>
    [CifreIntere(5)]
    public int? ImpostaSostStraordinario
    {
        get => impostasoststraordinario;
        set
        {
            impostasoststraordinario = value;
            OnPropertyChanged("ImpostaSostStraordinario");
        }
    }

    /// <summary>
    ///     Imposta sostitutiva prestazione di lavoro straordinario per coniuge
    /// </summary>
    [CifreIntere(5)]
    public int? ImpostaSostStraordinarioConiuge
    {
        get => impostasoststraordinarioconiuge;
        set
        {
            impostasoststraordinarioconiuge = value;
            OnPropertyChanged("ImpostaSostStraordinarioConiuge");
        }
    }

    /// <summary>
    ///     CAAF che ha fornito l'assistenza
    /// </summary>
    public int? IdCaaf
    {
        get => idcaaf;
        set
        {
            idcaaf = value;
            OnPropertyChanged("IdCaaf");
        }
    }

    /// <summary>
    ///     Data della ricezione del mod. 730 da parte del CAAF
    /// </summary>
    public DateTime? DataRicezioneModello
    {
        get => dataricezionemodello;
        set
        {
            dataricezionemodello = value;
            OnPropertyChanged("DataRicezioneModello");
        }
    }

    /// <summary>
    ///     Le rate sono:
    ///     - 1 rata     (per importi trattenuti o rimborsati fino a 49,99 euro);
    ///     - 2 rate     (per importi trattenuti o rimborsati da 50 a 299,99 euro);
    ///     - 3 rate     (per importi trattenuti o rimborsati da 300 a 499,99 euro);
    ///     - 4 rate     (per importi trattenuti o rimborsati da 500 a 799,99 euro);
    ///     - 5 rate     (per importi trattenuti o rimborsati superiori a 800 euro).
    /// </summary>
    public int? NumeroRate
    {
        get => numerorate;
        set
        {
            numerorate = value;
            OnPropertyChanged("NumeroRate");
        }
    }

    /// <summary>
    ///     Cedolare secca Irpef da trattenere (in centesimi di euro)
    /// </summary>
    public int? CedolareSeccaDaTrattenere
    {
        get => cedolareseccadatrattenere;
        set
        {
            cedolareseccadatrattenere = value;
            OnPropertyChanged("CedolareSeccaDaTrattenere");
        }
    }

    /// <summary>
    ///     Cedolare secca Irpef da trattenere al coniuge a carico (in centesimi di euro)
    /// </summary>
    public int? CedolareSeccaDaTrattenereConiuge
    {
        get => cedolareseccadatrattenereconiuge;
        set
        {
            cedolareseccadatrattenereconiuge = value;
            OnPropertyChanged("CedolareSeccaDaTrattenereConiuge");
        }
    }

    /// <summary>
    ///     Cedolare secca Irpef da rimborsare (in centesimi di euro)
    /// </summary>
    public int? CedolareSeccaDaRimborsare
    {
        get => cedolareseccadarimborsare;
        set
        {
            cedolareseccadarimborsare = value;
            OnPropertyChanged("CedolareSeccaDaRimborsare");
        }
    }

    /// <summary>
    ///     Cedolare secca Irpef da rimborsare al coniuge a carico (in centesimi di euro)
    /// </summary>
    public int? CedolareSeccaDaRimborsareConiuge
    {
        get => cedolareseccadarimborsareconiuge;
        set
        {
            cedolareseccadarimborsareconiuge = value;
            OnPropertyChanged("CedolareSeccaDaRimborsareConiuge");
        }
    }

    /// <summary>
    ///     Primo acconto cedolare secca IRPEF (in centesimi di euro)
    /// </summary>
    public int? PrimoAccontoCedolareSecca
    {
        get => primoaccontocedolaresecca;
        set
        {
            primoaccontocedolaresecca = value;
            OnPropertyChanged("PrimoAccontoCedolareSecca");
        }
    }

    /// <summary>
    ///     Primo acconto cedolare secca IRPEF al coniuge a carico (in centesimi di euro)
    /// </summary>
    public int? PrimoAccontoCedolareSeccaConiuge
    {
        get => primoaccontocedolareseccaconiuge;
        set
        {
            primoaccontocedolareseccaconiuge = value;
            OnPropertyChanged("PrimoAccontoCedolareSeccaConiuge");
        }
    }

    /// <summary>
    ///     Secondo acconto cedolare secca IRPEF (in centesimi di euro)
    /// </summary>
    public int? SecondoAccontoCedolareSecca
    {
        get => secondoaccontocedolaresecca;
        set
        {
            secondoaccontocedolaresecca = value;
            OnPropertyChanged("SecondoAccontoCedolareSecca");
        }
    }

    /// <summary>
    ///     SecondoAcconto cedolare secca IRPEF al coniuge a carico (in centesimi di euro)
    /// </summary>
    public int? SecondoAccontoCedolareSeccaConiuge
    {
        get => secondoaccontocedolareseccaconiuge;
        set
        {
            secondoaccontocedolareseccaconiuge = value;
            OnPropertyChanged("SecondoAccontoCedolareSeccaConiuge");
        }
    }

    /// <summary>
    ///     Contributo di Solidarietà da trattenere  (in centesimi di euro)
    /// </summary>
    public int? ContributoSolidarieta
    {
        get => contributosolidarieta;
        set
        {
            contributosolidarieta = value;
            OnPropertyChanged("ContributoSolidarieta");
        }
    }

    /// <summary>
    ///     Contributo di Solidarietà da riportare per coniuge (in centesimi di euro)
    /// </summary>
    public int? ContributoSolidarietaConiuge
    {
        get => contributosolidarietaconiuge;
        set
        {
            contributosolidarietaconiuge = value;
            OnPropertyChanged("ContributoSolidarietaConiuge");
        }
    }

    /// <summary>
    ///     Mese iniziale
    /// </summary>
    public int? MeseIniziale
    {
        get => meseiniziale;
        set
        {
            meseiniziale = value;
            OnPropertyChanged("MeseIniziale");
        }
    }

    /// <summary>
    ///     Azienda interessata dal 730
    /// </summary>
    public int IdAzienda
    {
        get => idazienda;
        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }

    /// <summary>
    ///     Dipendente interessato dal 730
    /// </summary>
    public int IdAnagrafica
    {
        get => idanagrafica;
        set
        {
            idanagrafica = value;
            OnPropertyChanged("IdAnagrafica");
        }
    }
}
