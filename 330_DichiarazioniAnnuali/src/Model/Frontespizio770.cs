/*
 * Holds the data of one Frontespizio770 record as a flat set of private backing fields behind
 * public properties. Each setter stores the value and then calls OnPropertyChanged, inherited from
 * ZENRELORModel, passing the property name as a string literal. No setter compares, validates,
 * converts or touches another field, so every flag, code and string is independent and can be
 * assigned in any order. Length and digit limits are declared only through the LunghezzaMax and
 * CifreIntere attributes, and the setters do not check them.
 */
using Libreria;
using System;

namespace DichiarazioniAnnuali.Model;

/// <summary>
/// Derives from ZENRELORModel, which supplies OnPropertyChanged. No constructor is declared, so
/// every nullable property starts as null, and Id, IdAzienda and Anno start at 0.
/// </summary>
public class Frontespizio770 : ZENRELORModel
{
	#region Proprietà
	private int id;
    /// <summary>
    /// Id is a non-nullable int, so an instance whose Id was never assigned reads 0, not null.
    /// </summary>
    public int Id
    {
        get { return id; } 
        set
        {
            // The field is written before OnPropertyChanged runs, so any handler that reads Id in
            // response already sees the new value. The name literal is typed by hand, so renaming
            // the property without changing "Id" would pass a name that no longer matches.
            id = value;
            // The call happens on every assignment, even when the new value equals the old one,
            // because the setter makes no comparison.
            OnPropertyChanged("Id");
        }
    }

    private short idazienda;
    /// <summary>
    /// IdAzienda is a short and holds only -32768 to 32767. A caller holding an int must cast it,
    /// and an unchecked cast wraps, so 40000 becomes -25536 (40000 - 65536).
    /// </summary>
    public short IdAzienda
    {
        get { return idazienda; }
        set
        {
            idazienda = value;
            OnPropertyChanged("IdAzienda");
        }
    }

    private bool? swdichiarazionecompletata;

    /// <summary>
    /// A bool? has three states, and null is kept apart from false. A test such as if
    /// (swDichiarazioneCompletata) does not compile, so readers must use == true or
    /// GetValueOrDefault(). Both treat null like false.
    /// </summary>
    public bool? swDichiarazioneCompletata
    {
        get { return swdichiarazionecompletata; }
        set
        {
            swdichiarazionecompletata = value;
            OnPropertyChanged("swDichiarazioneCompletata");
        }
    }

    private bool? swstampatofrontespizio;

    /// <summary>
    /// Each swStampato flag has its own field, so setting one, for example swStampatoLD, leaves
    /// swStampatoFrontespizio and the other swStampato flags unchanged.
    /// </summary>
    public bool? swStampatoFrontespizio
    {
        get { return swstampatofrontespizio; }
        set
        {
            swstampatofrontespizio = value;
            OnPropertyChanged("swStampatoFrontespizio");
        }
    }

    private bool? swstampatold;

    public bool? swStampatoLD
    {
        get { return swstampatold; }
        set
        {
            swstampatold = value;
            OnPropertyChanged("swStampatoLD");
        }
    }

    private bool? swstampatola;

    public bool? swStampatoLA
    {
        get { return swstampatola; }
        set
        {
            swstampatola = value;
            OnPropertyChanged("swStampatoLA");
        }
    }

    private bool? swstampatost;

    public bool? swStampatoST
    {
        get { return swstampatost; }
        set
        {
            swstampatost = value;
            OnPropertyChanged("swStampatoST");
        }
    }

    private bool? swstampatosv;

    public bool? swStampatoSV
    {
        get { return swstampatosv; }
        set
        {
            swstampatosv = value;
            OnPropertyChanged("swStampatoSV");
        }
    }

    private bool? swstampatosx;

    public bool? swStampatoSX
    {
        get { return swstampatosx; }
        set
        {
            swstampatosx = value;
            OnPropertyChanged("swStampatoSX");
        }
    }

    private bool? swstampatoss;

    public bool? swStampatoSS
    {
        get { return swstampatoss; }
        set
        {
            swstampatoss = value;
            OnPropertyChanged("swStampatoSS");
        }
    }

    private bool? swstampatosy;

    public bool? swStampatoSY
    {
        get { return swstampatosy; }
        set
        {
            swstampatosy = value;
            OnPropertyChanged("swStampatoSY");
        }
    }

    private bool? swcorrettiva;

    /// <summary>
    /// swCorrettiva, swCorrettivaTermini, swIntegrativa and swIntegrativaParziale are stored
    /// separately. Nothing here stops two of them being true at the same time.
    /// </summary>
    public bool? swCorrettiva
    {
        get { return swcorrettiva; }
        set
        {
            swcorrettiva = value;
            OnPropertyChanged("swCorrettiva");
        }
    }

    /// <summary>
    /// Holds a short code, not a flag. Bridator permitted values are not checked here, so any short
    /// value or null is accepted.
    /// </summary>
    private short? eventieccezionali;

    public short? EventiEccezionali
    {
        get { return eventieccezionali; }
        set
        {
            eventieccezionali = value;
            OnPropertyChanged("EventiEccezionali");
        }
    }

    private short? sezione;

    /// <summary>
    /// Sezione accepts any short or null. No attribute or setter check narrows its range.
    /// </summary>
    public short? Sezione
    {
        get { return sezione; }
        set
        {
            sezione = value;
            OnPropertyChanged("Sezione");
        }
    }

    private int? numerold;

    /// <summary>
    /// NumeroLD and NumeroLA are kept apart from swStampatoLD, swStampatoLA, swSeparataLD and
    /// swSeparataLA. Assigning a number sets none of those flags, and a flag can be true while its
    /// number is null.
    /// </summary>
    public int? NumeroLD
    {
        get { return numerold; }
        set
        {
            numerold = value;
            OnPropertyChanged("NumeroLD");
        }
    }

    private int? numerola;

    public int? NumeroLA
    {
        get { return numerola; }
        set
        {
            numerola = value;
            OnPropertyChanged("NumeroLA");
        }
    }

    private bool? swquadross;

    /// <summary>
    /// The swQuadro flags are separate from the swStampato flags that share a letter suffix.
    /// Setting swQuadroST leaves swStampatoST and swTrasmissioneST unchanged.
    /// </summary>
    public bool? swQuadroSS
    {
        get { return swquadross; }
        set
        {
            swquadross = value;
            OnPropertyChanged("swQuadroSS");
        }
    }

    private bool? swquadrost;

    public bool? swQuadroST
    {
        get { return swquadrost; }
        set
        {
            swquadrost = value;
            OnPropertyChanged("swQuadroST");
        }
    }

    private bool? swquadrosv;

    public bool? swQuadroSV
    {
        get { return swquadrosv; }
        set
        {
            swquadrosv = value;
            OnPropertyChanged("swQuadroSV");
        }
    }

    private bool? swquadrosx;

    public bool? swQuadroSX
    {
        get { return swquadrosx; }
        set
        {
            swquadrosx = value;
            OnPropertyChanged("swQuadroSX");
        }
    }

    private bool? swquadrosy;

    public bool? swQuadroSY
    {
        get { return swquadrosy; }
        set
        {
            swquadrosy = value;
            OnPropertyChanged("swQuadroSY");
        }
    }

    private bool? swordinario;

    /// <summary>
    /// swOrdinario is a bool? with no link to the correction or integration flags, so it can be
    /// true while any of them is true.
    /// </summary>
    public bool? swOrdinario
    {
        get { return swordinario; }
        set
        {
            swordinario = value;
            OnPropertyChanged("swOrdinario");
        }
    }

    private string codicefiscalealtrosoggetto;

    [LunghezzaMax(16)]
    public string CodiceFiscaleAltroSoggetto
    {
        get { return codicefiscalealtrosoggetto; }
        set
        {
            codicefiscalealtrosoggetto = value;
            OnPropertyChanged("CodiceFiscaleAltroSoggetto");
        }
    }

    private bool? swfirmadichiarazione;

    /// <summary>
    /// The signature flags are not tied to the tax-code strings. swFirmaDichiarazione,
    /// swFirmaRevisore or swFirmaPresCollegioSind can be true while the matching string is null.
    /// </summary>
    public bool? swFirmaDichiarazione
    {
        get { return swfirmadichiarazione; }
        set
        {
            swfirmadichiarazione = value;
            OnPropertyChanged("swFirmaDichiarazione");
        }
    }

    private bool? swavvisointermediario;

    /// <summary>
    /// swAvvisoIntermediario and swRicezioneAvviso are separate fields. Setting one does not set
    /// the other.
    /// </summary>
    public bool? swAvvisoIntermediario
    {
        get { return swavvisointermediario; }
        set
        {
            swavvisointermediario = value;
            OnPropertyChanged("swAvvisoIntermediario");
        }
    }

    private string codicefiscalerevisore;

    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore
    {
        get { return codicefiscalerevisore; }
        set
        {
            codicefiscalerevisore = value;
            OnPropertyChanged("CodiceFiscaleRevisore");
        }
    }

    private string codicefiscaleprescollegiosind;

    [LunghezzaMax(16)]
    public string CodiceFiscalePresCollegioSind
    {
        get { return codicefiscaleprescollegiosind; }
        set
        {
            codicefiscaleprescollegiosind = value;
            OnPropertyChanged("CodiceFiscalePresCollegioSind");
        }
    }

    private bool? swfirmarevisore;

    public bool? swFirmaRevisore
    {
        get { return swfirmarevisore; }
        set
        {
            swfirmarevisore = value;
            OnPropertyChanged("swFirmaRevisore");
        }
    }

    private bool? swfirmaprescollegiosind;

    public bool? swFirmaPresCollegioSind
    {
        get { return swfirmaprescollegiosind; }
        set
        {
            swfirmaprescollegiosind = value;
            OnPropertyChanged("swFirmaPresCollegioSind");
        }
    }

    private string tipotrasmissione;

    [LunghezzaMax(1)]
    public string TipoTrasmissione
    {
        get { return tipotrasmissione; }
        set
        {
            tipotrasmissione = value;
            OnPropertyChanged("TipoTrasmissione");
        }
    }

    private bool? swinvioeffettuato;

    /// <summary>
    /// swInvioEffettuato is stored on its own. Setting it does not require IdentificativoInvio or
    /// ProgressivoInvio to have a value.
    /// </summary>
    public bool? swInvioEffettuato
    {
        get { return swinvioeffettuato; }
        set
        {
            swinvioeffettuato = value;
            OnPropertyChanged("swInvioEffettuato");
        }
    }

    private string codicefiscaleintermediario;

    [LunghezzaMax(16)]
    public string CodiceFiscaleIntermediario
    {
        get { return codicefiscaleintermediario; }
        set
        {
            codicefiscaleintermediario = value;
            OnPropertyChanged("CodiceFiscaleIntermediario");
        }
    }

    private int? idcaf;

    /// <summary>
    /// IdCaf is an int?, so 0 and null are different values. The setter does not check that the
    /// number refers to anything.
    /// </summary>
    public int? IdCaf
    {
        get { return idcaf; }
        set
        {
            idcaf = value;
            OnPropertyChanged("IdCaf");
        }
    }

    private string codicefiscaleprofessionistavisto;

    [LunghezzaMax(16)]
    public string CodiceFiscaleProfessionistaVisto
    {
        get { return codicefiscaleprofessionistavisto; }
        set
        {
            codicefiscaleprofessionistavisto = value;
            OnPropertyChanged("CodiceFiscaleProfessionistaVisto");
        }
    }

    private bool? swvisto;

    /// <summary>
    /// swVisto and CodiceFiscaleProfessionistaVisto are unrelated in code. Either can be set
    /// without the other.
    /// </summary>
    public bool? swVisto
    {
        get { return swvisto; }
        set
        {
            swvisto = value;
            OnPropertyChanged("swVisto");
        }
    }

    private bool? swfirmacaf;

    public bool? swFirmaCaf
    {
        get { return swfirmacaf; }
        set
        {
            swfirmacaf = value;
            OnPropertyChanged("swFirmaCaf");
        }
    }

    private int anno;

    /// <summary>
    /// Anno is a non-nullable int with no range check. It reads 0 until assigned, and 0 or negative
    /// years are accepted as given.
    /// </summary>
    public int Anno
    {
        get { return anno; }
        set
        {
            anno = value;
            OnPropertyChanged("Anno");
        }
    }

    private string soggetto;

    [LunghezzaMax(1)]
    public string Soggetto
    {
        get { return soggetto; }
        set
        {
            soggetto = value;
            OnPropertyChanged("Soggetto");
        }
    }

    private short? impegnoatrasmettere;

    [CifreIntere(1)]
    public short? ImpegnoATrasmettere
    {
        get { return impegnoatrasmettere; }
        set
        {
            impegnoatrasmettere = value;
            OnPropertyChanged("ImpegnoATrasmettere");
        }
    }

    private DateTime? dataimpegno;

    /// <summary>
    /// DataImpegno is independent of ImpegnoATrasmettere, so either can be set while the other is
    /// null. The whole DateTime, time of day included, is stored exactly as given.
    /// </summary>
    public DateTime? DataImpegno
    {
        get { return dataimpegno; }
        set
        {
            dataimpegno = value;
            OnPropertyChanged("DataImpegno");
        }
    }

    private bool? swfirmaintermediario;

    public bool? swFirmaIntermediario
    {
        get { return swfirmaintermediario; }
        set
        {
            swfirmaintermediario = value;
            OnPropertyChanged("swFirmaIntermediario");
        }
    }

    private bool? swricezioneavviso;

    public bool? swRicezioneAvviso
    {
        get { return swricezioneavviso; }
        set
        {
            swricezioneavviso = value;
            OnPropertyChanged("swRicezioneAvviso");
        }
    }

    private short? situazioniparticolari;

    /// <summary>
    /// SituazioniParticolari is a short code with no declared limit. Any short or null is stored.
    /// </summary>
    public short? SituazioniParticolari
    {
        get { return situazioniparticolari; }
        set
        {
            situazioniparticolari = value;
            OnPropertyChanged("SituazioniParticolari");
        }
    }

    private bool? swcorrettivatermini;

    public bool? swCorrettivaTermini
    {
        get { return swcorrettivatermini; }
        set
        {
            swcorrettivatermini = value;
            OnPropertyChanged("swCorrettivaTermini");
        }
    }

    private bool? swintegrativa;

    public bool? swIntegrativa
    {
        get { return swintegrativa; }
        set
        {
            swintegrativa = value;
            OnPropertyChanged("swIntegrativa");
        }
    }

    private bool? swintegrativaparziale;

    public bool? swIntegrativaParziale
    {
        get { return swintegrativaparziale; }
        set
        {
            swintegrativaparziale = value;
            OnPropertyChanged("swIntegrativaParziale");
        }
    }

    private short? soggettorevisore1;

    /// <summary>
    /// SoggettoRevisore1 to SoggettoRevisore5 share number suffixes with CodiceFiscaleRevisore1 to
    /// CodiceFiscaleRevisore5, but the link exists only in the names. Slot 3 can be filled while
    /// slots 1 and 2 are null, and nothing keeps a slot and its tax code in step.
    /// </summary>
    public short? SoggettoRevisore1
    {
        get { return soggettorevisore1; }
        set
        {
            soggettorevisore1 = value;
            OnPropertyChanged("SoggettoRevisore1");
        }
    }

    private short? soggettorevisore2;

    public short? SoggettoRevisore2
    {
        get { return soggettorevisore2; }
        set
        {
            soggettorevisore2 = value;
            OnPropertyChanged("SoggettoRevisore2");
        }
    }

    private short? soggettorevisore3;

    public short? SoggettoRevisore3
    {
        get { return soggettorevisore3; }
        set
        {
            soggettorevisore3 = value;
            OnPropertyChanged("SoggettoRevisore3");
        }
    }

    private short? soggettorevisore4;

    public short? SoggettoRevisore4
    {
        get { return soggettorevisore4; }
        set
        {
            soggettorevisore4 = value;
            OnPropertyChanged("SoggettoRevisore4");
        }
    }

    private short? soggettorevisore5;

    public short? SoggettoRevisore5
    {
        get { return soggettorevisore5; }
        set
        {
            soggettorevisore5 = value;
            OnPropertyChanged("SoggettoRevisore5");
        }
    }

    private string codicefiscalerevisore1;

    /// <summary>
    /// Each numbered reviewer tax code carries bridator own 16-character cap, separate from
    /// CodiceFiscaleRevisore.
    /// </summary>
    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore1
    {
        get { return codicefiscalerevisore1; }
        set
        {
            codicefiscalerevisore1 = value;
            OnPropertyChanged("CodiceFiscaleRevisore1");
        }
    }

    private string codicefiscalerevisore2;

    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore2
    {
        get { return codicefiscalerevisore2; }
        set
        {
            codicefiscalerevisore2 = value;
            OnPropertyChanged("CodiceFiscaleRevisore2");
        }
    }

    private string codicefiscalerevisore3;

    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore3
    {
        get { return codicefiscalerevisore3; }
        set
        {
            codicefiscalerevisore3 = value;
            OnPropertyChanged("CodiceFiscaleRevisore3");
        }
    }

    private string codicefiscalerevisore4;

    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore4
    {
        get { return codicefiscalerevisore4; }
        set
        {
            codicefiscalerevisore4 = value;
            OnPropertyChanged("CodiceFiscaleRevisore4");
        }
    }

    private string codicefiscalerevisore5;

    [LunghezzaMax(16)]
    public string CodiceFiscaleRevisore5
    {
        get { return codicefiscalerevisore5; }
        set
        {
            codicefiscalerevisore5 = value;
            OnPropertyChanged("CodiceFiscaleRevisore5");
        }
    }

    private bool? swtrasmissionest;

    /// <summary>
    /// swTrasmissioneST is separate from swQuadroST and swStampatoST, although all three share the
    /// ST suffix.
    /// </summary>
    public bool? swTrasmissioneST
    {
        get { return swtrasmissionest; }
        set
        {
            swtrasmissionest = value;
            OnPropertyChanged("swTrasmissioneST");
        }
    }

    private bool? swattestazione;

    /// <summary>
    /// swAttestazione has no link to any signature or tax-code field.
    /// </summary>
    public bool? swAttestazione
    {
        get { return swattestazione; }
        set
        {
            swattestazione = value;
            OnPropertyChanged("swAttestazione");
        }
    }

    private bool? swseparatald;

    /// <summary>
    /// swSeparataLD, swSeparataLA, swSeparataAltre, swSeparataCapitali and swSeparataLocazioni are
    /// separate fields. Any combination of them, including all true, is accepted.
    /// </summary>
    public bool? swSeparataLD
    {
        get { return swseparatald; }
        set
        {
            swseparatald = value;
            OnPropertyChanged("swSeparataLD");
        }
    }

    private bool? swseparatala;

    public bool? swSeparataLA
    {
        get { return swseparatala; }
        set
        {
            swseparatala = value;
            OnPropertyChanged("swSeparataLA");
        }
    }

    [LunghezzaMax(1)]
    private string tipologiasostituto;

    /// <summary>
    /// Any string is stored here, null and empty included. The setter checks no length.
    /// </summary>
    public string TipologiaSostituto
    {
        get { return tipologiasostituto; }
        set
        {
            tipologiasostituto = value;
            OnPropertyChanged("TipologiaSostituto");
        }
    }

    private bool? swseparataaltre;

    public bool? swSeparataAltre
    {
        get { return swseparataaltre; }
        set
        {
            swseparataaltre = value;
            OnPropertyChanged("swSeparataAltre");
        }
    }

    private short? nontrasmissionequadri;

    /// <summary>
    /// NonTrasmissioneQuadri is a short code that is not derived from the swQuadro flags. It has to
    /// be set on its own.
    /// </summary>
    public short? NonTrasmissioneQuadri
    {
        get { return nontrasmissionequadri; }
        set
        {
            nontrasmissionequadri = value;
            OnPropertyChanged("NonTrasmissioneQuadri");
        }
    }

    private string codicefiscalealtrosoggetto2;

    /// <summary>
    /// Unlike CodiceFiscaleAltroSoggetto, this property carries no LunghezzaMax attribute, so no
    /// cap is declared for it.
    /// </summary>
    public string CodiceFiscaleAltroSoggetto2
    {
        get { return codicefiscalealtrosoggetto2; }
        set
        {
            codicefiscalealtrosoggetto2 = value;
            OnPropertyChanged("CodiceFiscaleAltroSoggetto2");
        }
    }

    private bool? swseparatald2;

    /// <summary>
    /// The properties ending in 2 mirror the separate-submission flags without a suffix. The two
    /// groups are independent, and setting one does not change bridator counterpart.
    /// </summary>
    public bool? swSeparataLD2
    {
        get { return swseparatald2; }
        set
        {
            swseparatald2 = value;
            OnPropertyChanged("swSeparataLD2");
        }
    }

    private bool? swseparatala2;

    public bool? swSeparataLA2
    {
        get { return swseparatala2; }
        set
        {
            swseparatala2 = value;
            OnPropertyChanged("swSeparataLA2");
        }
    }

    private bool? swseparataaltre2;

    public bool? swSeparataAltre2
    {
        get { return swseparataaltre2; }
        set
        {
            swseparataaltre2 = value;
            OnPropertyChanged("swSeparataAltre2");
        }
    }

    private short? tipologiainvio;

    /// <summary>
    /// TipologiaInvio is a short?, while TipoTrasmissione is a string. The two are stored
    /// separately, and neither is converted into the other.
    /// </summary>
    public short? TipologiaInvio
    {
        get { return tipologiainvio; }
        set
        {
            tipologiainvio = value;
            OnPropertyChanged("TipologiaInvio");
        }
    }

    private bool? swseparatacapitali;

    public bool? swSeparataCapitali
    {
        get { return swseparatacapitali; }
        set
        {
            swseparatacapitali = value;
            OnPropertyChanged("swSeparataCapitali");
        }
    }

    private bool? swseparatacapitali2;

    public bool? swSeparataCapitali2
    {
        get { return swseparatacapitali2; }
        set
        {
            swseparatacapitali2 = value;
            OnPropertyChanged("swSeparataCapitali2");
        }
    }

    private bool? swseparatalocazioni;

    public bool? swSeparataLocazioni
    {
        get { return swseparatalocazioni; }
        set
        {
            swseparatalocazioni = value;
            OnPropertyChanged("swSeparataLocazioni");
        }
    }

    private bool? swseparatalocazioni2;

    public bool? swSeparataLocazioni2
    {
        get { return swseparatalocazioni2; }
        set
        {
            swseparatalocazioni2 = value;
            OnPropertyChanged("swSeparataLocazioni2");
        }
    }

    private bool? swdipendente;

    /// <summary>
    /// swDipendente and swAutonomo are separate fields, so both can be true, or both null, at once.
    /// </summary>
    public bool? swDipendente
    {
        get { return swdipendente; }
        set
        {
            swdipendente = value;
            OnPropertyChanged("swDipendente");
        }
    }

    private bool? swautonomo;

    public bool? swAutonomo
    {
        get { return swautonomo; }
        set
        {
            swautonomo = value;
            OnPropertyChanged("swAutonomo");
        }
    }

    private string identificativoinvio;

    /// <summary>
    /// IdentificativoInvio is a string with no declared cap, so it is stored exactly as assigned.
    /// </summary>
    public string IdentificativoInvio
    {
        get { return identificativoinvio; }
        set
        {
            identificativoinvio = value;
            OnPropertyChanged("IdentificativoInvio");
        }
    }

    private string progressivoinvio;

    /// <summary>
    /// ProgressivoInvio is held as text, so a value such as "0001" keeps its leading zeros. If
    /// these strings are compared, they compare as text, and "10" sorts before "9".
    /// </summary>
    public string ProgressivoInvio
    {
        get { return progressivoinvio; }
        set
        {
            progressivoinvio = value;
            OnPropertyChanged("ProgressivoInvio");
        }
    }

    private bool? swincaricatogestioneseparata;

    /// <summary>
    /// swIncaricatoGestioneSeparata, swSostitutoGestioneSeparata1 and swSostitutoGestioneSeparata2
    /// are stored independently. Any of them can be true together.
    /// </summary>
    public bool? swIncaricatoGestioneSeparata
    {
        get { return swincaricatogestioneseparata; }
        set
        {
            swincaricatogestioneseparata = value;
            OnPropertyChanged("swIncaricatoGestioneSeparata");
        }
    }

    private bool? swsostitutogestioneseparata1;

    public bool? swSostitutoGestioneSeparata1
    {
        get { return swsostitutogestioneseparata1; }
        set
        {
            swsostitutogestioneseparata1 = value;
            OnPropertyChanged("swSostitutoGestioneSeparata1");
        }
    }

    private bool? swsostitutogestioneseparata2;

    public bool? swSostitutoGestioneSeparata2
    {
        get { return swsostitutogestioneseparata2; }
        set
        {
            swsostitutogestioneseparata2 = value;
            OnPropertyChanged("swSostitutoGestioneSeparata2");
        }
    }

    #endregion

}
