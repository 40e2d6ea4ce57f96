using Libreria;
using Microsoft.EntityFrameworkCore;

namespace ModificaCedolini.Model;

/// <summary>
/// Footer record of one payslip. Each amount is a nullable decimal, so null ("not filled in") is
/// kept apart from zero. Each setter stores the value as given and then raises OnPropertyChanged
/// with the property's own name, so a bound editing screen sees every correction. The setters do no
/// rounding, range check or equality test, so assigning the same value again still raises the
/// notification. The CifreIntere and CifreDecimali attributes only declare the allowed width;
/// nothing in this class enforces it.
/// </summary>
public class Cedolinipiede : ZENRELORModel
{
    /// <summary>
    /// Key of this footer row. It is a non-nullable int, so a new instance holds 0 until a value is
    /// assigned.
    /// </summary>
    private int id;
    public int Id
    {
        get => id;
        // Renaming a property means renaming bridator nameof argument as well, or bound controls stop
        // refreshing; nameof keeps the two in step at compile time.
        set { id = value; OnPropertyChanged(nameof(Id)); }
    }

    /// <summary>
    /// Key of the payslip this footer belongs to, with one footer per payslip. Like Id it defaults
    /// to 0, so a new footer must have it set before it is tied to a payslip.
    /// </summary>
    private int idcedolini;
    public int IdCedolini
    {
        get => idcedolini;
        set { idcedolini = value; OnPropertyChanged(nameof(IdCedolini)); }
    }

    private decimal? anfcorrente;
    /// <summary>
    /// campo per stampa AnfCorrente
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AnfCorrente
    {
        get => anfcorrente;
        set { anfcorrente = value; OnPropertyChanged(nameof(AnfCorrente)); }
    }

    private decimal? anfarretrati;
    /// <summary>
    /// campo per stampa AnfArretrati
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AnfArretrati
    {
        get => anfarretrati;
        set { anfarretrati = value; OnPropertyChanged(nameof(AnfArretrati)); }
    }

    private decimal? anfrecupero;
    /// <summary>
    /// campo per stampa AnfRecupero
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AnfRecupero
    {
        get => anfrecupero;
        set { anfrecupero = value; OnPropertyChanged(nameof(AnfRecupero)); }
    }

    private decimal? anticipomalattia;
    /// <summary>
    /// campo per stampa AnticipoMalattia
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AnticipoMalattia
    {
        get => anticipomalattia;
        set { anticipomalattia = value; OnPropertyChanged(nameof(AnticipoMalattia)); }
    }

    private decimal? imponibilprinevane;
    /// <summary>
    /// campo per stampa ImponibilprineVane
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibilprineVane
    {
        get => imponibilprinevane;
        set { imponibilprinevane = value; OnPropertyChanged(nameof(ImponibilprineVane)); }
    }

    private decimal? ritenutprinevani;
    /// <summary>
    /// campo per stampa RitenutprineVani
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenutprineVani
    {
        get => ritenutprinevani;
        set { ritenutprinevani = value; OnPropertyChanged(nameof(RitenutprineVani)); }
    }

    private decimal? imponibileivsaggiuntivo;
    /// <summary>
    /// campo per stampa ImponibileIvsAggiuntivo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileIvsAggiuntivo
    {
        get => imponibileivsaggiuntivo;
        set { imponibileivsaggiuntivo = value; OnPropertyChanged(nameof(ImponibileIvsAggiuntivo)); }
    }

    private decimal? ritenuteivsaggiuntivo;
    /// <summary>
    /// campo per stampa RitenuteIvsAggiuntivo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteIvsAggiuntivo
    {
        get => ritenuteivsaggiuntivo;
        set { ritenuteivsaggiuntivo = value; OnPropertyChanged(nameof(RitenuteIvsAggiuntivo)); }
    }

    private decimal? imponibilefiscale;
    /// <summary>
    /// campo per stampa ImponibileFiscale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileFiscale
    {
        get => imponibilefiscale;
        set { imponibilefiscale = value; OnPropertyChanged(nameof(ImponibileFiscale)); }
    }

    private decimal? detrazionimese;
    /// <summary>
    /// campo per stampa DetrazioniMese
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? DetrazioniMese
    {
        get => detrazionimese;
        set { detrazionimese = value; OnPropertyChanged(nameof(DetrazioniMese)); }
    }

    private decimal? ritenutefiscali;
    /// <summary>
    /// campo per stampa RitenuteFiscali
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteFiscali
    {
        get => ritenutefiscali;
        set { ritenutefiscali = value; OnPropertyChanged(nameof(RitenuteFiscali)); }
    }

    private decimal? ritenutesindacali;
    /// <summary>
    /// campo per stampa RitenuteSindacali
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteSindacali
    {
        get => ritenutesindacali;
        set { ritenutesindacali = value; OnPropertyChanged(nameof(RitenuteSindacali)); }
    }

    /// <summary>
    /// Net amount stored as given. It is not recomputed here from the other totals, so a correction
    /// to any total leaves Netto unchanged unless Netto is set as well.
    /// </summary>
    private decimal? netto;
    /// <summary>
    /// campo per stampa Netto
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? Netto
    {
        get => netto;
        set { netto = value; OnPropertyChanged(nameof(Netto)); }
    }

    private decimal? ammontarepremi;
    /// <summary>
    /// campo per stampa AmmontarePremi
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AmmontarePremi
    {
        get => ammontarepremi;
        set { ammontarepremi = value; OnPropertyChanged(nameof(AmmontarePremi)); }
    }

    private decimal? contributipremi;
    /// <summary>
    /// campo per stampa ContributiPremi
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributiPremi
    {
        get => contributipremi;
        set { contributipremi = value; OnPropertyChanged(nameof(ContributiPremi)); }
    }

    private decimal? imponibilepremi;
    /// <summary>
    /// campo per stampa ImponibilePremi
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibilePremi
    {
        get => imponibilepremi;
        set { imponibilepremi = value; OnPropertyChanged(nameof(ImponibilePremi)); }
    }

    private decimal? ritenutepremi;
    /// <summary>
    /// campo per stampa RitenutePremi
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenutePremi
    {
        get => ritenutepremi;
        set { ritenutepremi = value; OnPropertyChanged(nameof(RitenutePremi)); }
    }

    private decimal? contributiarretrati;
    /// <summary>
    /// campo per stampa ContributiArretrati
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributiArretrati
    {
        get => contributiarretrati;
        set { contributiarretrati = value; OnPropertyChanged(nameof(ContributiArretrati)); }
    }

    private decimal? imponibilearretrati;
    /// <summary>
    /// campo per stampa ImponibileArretrati
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileArretrati
    {
        get => imponibilearretrati;
        set { imponibilearretrati = value; OnPropertyChanged(nameof(ImponibileArretrati)); }
    }

    private decimal? ritenutearretrati;
    /// <summary>
    /// campo per stampa RitenuteArretrati
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteArretrati
    {
        get => ritenutearretrati;
        set { ritenutearretrati = value; OnPropertyChanged(nameof(RitenuteArretrati)); }
    }

    private decimal? contributipreavviso;
    /// <summary>
    /// campo per stampa ContributiPreavviso
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributiPreavviso
    {
        get => contributipreavviso;
        set { contributipreavviso = value; OnPropertyChanged(nameof(ContributiPreavviso)); }
    }

    private decimal? imponibilepreavviso;
    /// <summary>
    /// campo per stampa ImponibilePreavviso
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibilePreavviso
    {
        get => imponibilepreavviso;
        set { imponibilepreavviso = value; OnPropertyChanged(nameof(ImponibilePreavviso)); }
    }

    private decimal? ritenutepreavviso;
    /// <summary>
    /// campo per stampa RitenutePreavviso
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenutePreavviso
    {
        get => ritenutepreavviso;
        set { ritenutepreavviso = value; OnPropertyChanged(nameof(RitenutePreavviso)); }
    }

    private decimal? imponibileincentivoesodo;
    /// <summary>
    /// campo per stampa ImponibileIncentivoEsodo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileIncentivoEsodo
    {
        get => imponibileincentivoesodo;
        set { imponibileincentivoesodo = value; OnPropertyChanged(nameof(ImponibileIncentivoEsodo)); }
    }

    private decimal? ritenuteincentivoesodo;
    /// <summary>
    /// campo per stampa RitenuteIncentivoEsodo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteIncentivoEsodo
    {
        get => ritenuteincentivoesodo;
        set { ritenuteincentivoesodo = value; OnPropertyChanged(nameof(RitenuteIncentivoEsodo)); }
    }

    private decimal? conguaglioivsaggiuntivo;
    /// <summary>
    /// campo per stampa ConguaglioIvsAggiuntivo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ConguaglioIvsAggiuntivo
    {
        get => conguaglioivsaggiuntivo;
        set { conguaglioivsaggiuntivo = value; OnPropertyChanged(nameof(ConguaglioIvsAggiuntivo)); }
    }

    private decimal? aliquotaarretrati;
    /// <summary>
    /// campo per stampa AliquotaArretrati
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaArretrati
    {
        get => aliquotaarretrati;
        set { aliquotaarretrati = value; OnPropertyChanged(nameof(AliquotaArretrati)); }
    }

    private decimal? aliquotapreavviso;
    /// <summary>
    /// campo per stampa AliquotaPreavviso
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaPreavviso
    {
        get => aliquotapreavviso;
        set { aliquotapreavviso = value; OnPropertyChanged(nameof(AliquotaPreavviso)); }
    }

    /// <summary>
    /// TFR advances, payments on account and balance each have their own withholding field
    /// (Ritenute*Tfr). These are stored independently of the amounts they refer to.
    /// </summary>
    private decimal? anticipitfr;
    /// <summary>
    /// campo per stampa AnticipiTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AnticipiTfr
    {
        get => anticipitfr;
        set { anticipitfr = value; OnPropertyChanged(nameof(AnticipiTfr)); }
    }

    private decimal? ritenuteanticipitfr;
    /// <summary>
    /// campo per stampa RitenuteAnticipiTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteAnticipiTfr
    {
        get => ritenuteanticipitfr;
        set { ritenuteanticipitfr = value; OnPropertyChanged(nameof(RitenuteAnticipiTfr)); }
    }

    private decimal? accontitfr;
    /// <summary>
    /// campo per stampa AccontiTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccontiTfr
    {
        get => accontitfr;
        set { accontitfr = value; OnPropertyChanged(nameof(AccontiTfr)); }
    }

    private decimal? ritenuteaccontitfr;
    /// <summary>
    /// campo per stampa RitenuteAccontiTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteAccontiTfr
    {
        get => ritenuteaccontitfr;
        set { ritenuteaccontitfr = value; OnPropertyChanged(nameof(RitenuteAccontiTfr)); }
    }

    private decimal? saldotfr;
    /// <summary>
    /// campo per stampa SaldoTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? SaldoTfr
    {
        get => saldotfr;
        set { saldotfr = value; OnPropertyChanged(nameof(SaldoTfr)); }
    }

    private decimal? ritenutesaldotfr;
    /// <summary>
    /// campo per stampa RitenuteSaldoTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteSaldoTfr
    {
        get => ritenutesaldotfr;
        set { ritenutesaldotfr = value; OnPropertyChanged(nameof(RitenuteSaldoTfr)); }
    }

    private decimal? recuperotesoreria;
    /// <summary>
    /// campo per stampa RecuperoTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RecuperoTesoreria
    {
        get => recuperotesoreria;
        set { recuperotesoreria = value; OnPropertyChanged(nameof(RecuperoTesoreria)); }
    }

    private decimal? rivalutazionetesoreria;
    /// <summary>
    /// campo per stampa RivalutazioneTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RivalutazioneTesoreria
    {
        get => rivalutazionetesoreria;
        set { rivalutazionetesoreria = value; OnPropertyChanged(nameof(RivalutazioneTesoreria)); }
    }

    private decimal? imponibiletfr;
    /// <summary>
    /// campo per stampa ImponibileTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileTfr
    {
        get => imponibiletfr;
        set { imponibiletfr = value; OnPropertyChanged(nameof(ImponibileTfr)); }
    }

    /// <summary>
    /// Provisions for severance pay are split by destination (company, fund, treasury, and further
    /// down solidarity and cassa edile). The split fields are independent values, and no total is
    /// kept here.
    /// </summary>
    private decimal? accantonamentotfrazienda;
    /// <summary>
    /// campo per stampa AccantonamentoTfrAzienda
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccantonamentoTfrAzienda
    {
        get => accantonamentotfrazienda;
        set { accantonamentotfrazienda = value; OnPropertyChanged(nameof(AccantonamentoTfrAzienda)); }
    }

    private decimal? accantonamentotfrfondo;
    /// <summary>
    /// campo per stampa AccantonamentoTfrFondo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccantonamentoTfrFondo
    {
        get => accantonamentotfrfondo;
        set { accantonamentotfrfondo = value; OnPropertyChanged(nameof(AccantonamentoTfrFondo)); }
    }

    private decimal? accantonamentotfrtesoreria;
    /// <summary>
    /// campo per stampa AccantonamentoTfrTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccantonamentoTfrTesoreria
    {
        get => accantonamentotfrtesoreria;
        set { accantonamentotfrtesoreria = value; OnPropertyChanged(nameof(AccantonamentoTfrTesoreria)); }
    }

    private decimal? riduzionecontributotfr;
    /// <summary>
    /// campo per stampa RiduzioneContributoTfr
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneContributoTfr
    {
        get => riduzionecontributotfr;
        set { riduzionecontributotfr = value; OnPropertyChanged(nameof(RiduzioneContributoTfr)); }
    }

    private decimal? riduzionedl2032005;
    /// <summary>
    /// campo per stampa RiduzioneDL2032005
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneDL2032005
    {
        get => riduzionedl2032005;
        set { riduzionedl2032005 = value; OnPropertyChanged(nameof(RiduzioneDL2032005)); }
    }

    private decimal? contributoivstfrazienda;
    /// <summary>
    /// campo per stampa ContributoIvsTfrAzienda
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoIvsTfrAzienda
    {
        get => contributoivstfrazienda;
        set { contributoivstfrazienda = value; OnPropertyChanged(nameof(ContributoIvsTfrAzienda)); }
    }

    private decimal? contributoivstfrfondo;
    /// <summary>
    /// campo per stampa ContributoIvsTfrFondo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoIvsTfrFondo
    {
        get => contributoivstfrfondo;
        set { contributoivstfrfondo = value; OnPropertyChanged(nameof(ContributoIvsTfrFondo)); }
    }

    private decimal? quotarecuperatatesoreria;
    /// <summary>
    /// campo per stampa QuotaRecuperataTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? QuotaRecuperataTesoreria
    {
        get => quotarecuperatatesoreria;
        set { quotarecuperatatesoreria = value; OnPropertyChanged(nameof(QuotaRecuperataTesoreria)); }
    }

    private decimal? aliquotatfr;
    /// <summary>
    /// campo per stampa AliquotaTfr
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaTfr
    {
        get => aliquotatfr;
        set { aliquotatfr = value; OnPropertyChanged(nameof(AliquotaTfr)); }
    }

    private decimal? ritenuteacconto;
    /// <summary>
    /// campo per stampa RitenuteAcconto
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteAcconto
    {
        get => ritenuteacconto;
        set { ritenuteacconto = value; OnPropertyChanged(nameof(RitenuteAcconto)); }
    }

    private decimal? impostalorda;
    /// <summary>
    /// campo per stampa ImpostaLorda
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaLorda
    {
        get => impostalorda;
        set { impostalorda = value; OnPropertyChanged(nameof(ImpostaLorda)); }
    }

    private decimal? detrazionepersonale;
    /// <summary>
    /// campo per stampa DetrazionePersonale
    /// </summary>
    [CifreIntere(4)] [CifreDecimali(2)]
    public decimal? DetrazionePersonale
    {
        get => detrazionepersonale;
        set { detrazionepersonale = value; OnPropertyChanged(nameof(DetrazionePersonale)); }
    }

    private decimal? detrazioneconiuge;
    /// <summary>
    /// campo per stampa DetrazioneConiuge
    /// </summary>
    [CifreIntere(4)] [CifreDecimali(2)]
    public decimal? DetrazioneConiuge
    {
        get => detrazioneconiuge;
        set { detrazioneconiuge = value; OnPropertyChanged(nameof(DetrazioneConiuge)); }
    }

    private decimal? detrazionefigli;
    /// <summary>
    /// campo per stampa DetrazioneFigli
    /// </summary>
    [CifreIntere(4)] [CifreDecimali(2)]
    public decimal? DetrazioneFigli
    {
        get => detrazionefigli;
        set { detrazionefigli = value; OnPropertyChanged(nameof(DetrazioneFigli)); }
    }

    private decimal? detrazionealtre;
    /// <summary>
    /// campo per stampa DetrazioneAltre
    /// </summary>
    [CifreIntere(4)] [CifreDecimali(2)]
    public decimal? DetrazioneAltre
    {
        get => detrazionealtre;
        set { detrazionealtre = value; OnPropertyChanged(nameof(DetrazioneAltre)); }
    }

    private decimal? detrazioneoneri;
    /// <summary>
    /// campo per stampa DetrazioneOneri
    /// </summary>
    [CifreIntere(4)] [CifreDecimali(2)]
    public decimal? DetrazioneOneri
    {
        get => detrazioneoneri;
        set { detrazioneoneri = value; OnPropertyChanged(nameof(DetrazioneOneri)); }
    }

    private decimal? fondicontributiazienda;
    /// <summary>
    /// campo per stampa FondiContributiAzienda
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? FondiContributiAzienda
    {
        get => fondicontributiazienda;
        set { fondicontributiazienda = value; OnPropertyChanged(nameof(FondiContributiAzienda)); }
    }

    private decimal? fondicontributidipendente;
    /// <summary>
    /// campo per stampa FondiContributiDipendente
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? FondiContributiDipendente
    {
        get => fondicontributidipendente;
        set { fondicontributidipendente = value; OnPropertyChanged(nameof(FondiContributiDipendente)); }
    }

    private decimal? fondicontributiassoggettati;
    /// <summary>
    /// campo per stampa FondiContributiAssoggettati
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? FondiContributiAssoggettati
    {
        get => fondicontributiassoggettati;
        set { fondicontributiassoggettati = value; OnPropertyChanged(nameof(FondiContributiAssoggettati)); }
    }

    /// <summary>
    /// The yearly fields (…Anno) sit beside the monthly ones. ImpostaNettaAnno, ImpostaPagataAnno
    /// and ConguaglioFiscale are stored values, not derived here from ImpostaLordaAnno and
    /// DetrazioniAnno.
    /// </summary>
    private decimal? imponibilefiscaleanno;
    /// <summary>
    /// campo per stampa ImponibileFiscaleAnno
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileFiscaleAnno
    {
        get => imponibilefiscaleanno;
        set { imponibilefiscaleanno = value; OnPropertyChanged(nameof(ImponibileFiscaleAnno)); }
    }

    private decimal? impostalordaanno;
    /// <summary>
    /// campo per stampa ImpostaLordaAnno
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaLordaAnno
    {
        get => impostalordaanno;
        set { impostalordaanno = value; OnPropertyChanged(nameof(ImpostaLordaAnno)); }
    }

    private decimal? detrazionianno;
    /// <summary>
    /// campo per stampa DetrazioniAnno
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? DetrazioniAnno
    {
        get => detrazionianno;
        set { detrazionianno = value; OnPropertyChanged(nameof(DetrazioniAnno)); }
    }

    private decimal? impostanettaanno;
    /// <summary>
    /// campo per stampa ImpostaNettaAnno
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaNettaAnno
    {
        get => impostanettaanno;
        set { impostanettaanno = value; OnPropertyChanged(nameof(ImpostaNettaAnno)); }
    }

    private decimal? impostapagataanno;
    /// <summary>
    /// campo per stampa ImpostaPagataAnno
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaPagataAnno
    {
        get => impostapagataanno;
        set { impostapagataanno = value; OnPropertyChanged(nameof(ImpostaPagataAnno)); }
    }

    private decimal? conguagliofiscale;
    /// <summary>
    /// campo per stampa ConguaglioFiscale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ConguaglioFiscale
    {
        get => conguagliofiscale;
        set { conguagliofiscale = value; OnPropertyChanged(nameof(ConguaglioFiscale)); }
    }

    private int? giornidetrazionianno;
    /// <summary>
    /// campo per stampa GiorniDetrazioniAnno
    /// </summary>
    [CifreIntere(3)]
    public int? GiorniDetrazioniAnno
    {
        get => giornidetrazionianno;
        set { giornidetrazionianno = value; OnPropertyChanged(nameof(GiorniDetrazioniAnno)); }
    }

    /// <summary>
    /// Regional and municipal tax fields each have "dovuta", "acconto" and previous-year variants,
    /// all stored independently.
    /// </summary>
    private decimal? impostaregionale;
    /// <summary>
    /// campo per stampa ImpostaRegionale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaRegionale
    {
        get => impostaregionale;
        set { impostaregionale = value; OnPropertyChanged(nameof(ImpostaRegionale)); }
    }

    private decimal? impostaregionaledovuta;
    /// <summary>
    /// campo per stampa ImpostaRegionaleDovuta
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaRegionaleDovuta
    {
        get => impostaregionaledovuta;
        set { impostaregionaledovuta = value; OnPropertyChanged(nameof(ImpostaRegionaleDovuta)); }
    }

    private decimal? impostacomunale;
    /// <summary>
    /// campo per stampa ImpostaComunale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaComunale
    {
        get => impostacomunale;
        set { impostacomunale = value; OnPropertyChanged(nameof(ImpostaComunale)); }
    }

    private decimal? impostacomunaleacconto;
    /// <summary>
    /// campo per stampa ImpostaComunaleAcconto
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaComunaleAcconto
    {
        get => impostacomunaleacconto;
        set { impostacomunaleacconto = value; OnPropertyChanged(nameof(ImpostaComunaleAcconto)); }
    }

    private decimal? impostaregionaleannoprecedente;
    /// <summary>
    /// campo per stampa ImpostaRegionaleAnnoPrecedente
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaRegionaleAnnoPrecedente
    {
        get => impostaregionaleannoprecedente;
        set { impostaregionaleannoprecedente = value; OnPropertyChanged(nameof(ImpostaRegionaleAnnoPrecedente)); }
    }

    private decimal? impostacomunaleannoprecedente;
    /// <summary>
    /// campo per stampa ImpostaComunaleAnnoPrecedente
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaComunaleAnnoPrecedente
    {
        get => impostacomunaleannoprecedente;
        set { impostacomunaleannoprecedente = value; OnPropertyChanged(nameof(ImpostaComunaleAnnoPrecedente)); }
    }

    private decimal? contributosolidarieta;
    /// <summary>
    /// campo per stampa ContributoSolidarieta
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoSolidarieta
    {
        get => contributosolidarieta;
        set { contributosolidarieta = value; OnPropertyChanged(nameof(ContributoSolidarieta)); }
    }

    private decimal? contributoassistenziale;
    /// <summary>
    /// campo per stampa ContributoAssistenziale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoAssistenziale
    {
        get => contributoassistenziale;
        set { contributoassistenziale = value; OnPropertyChanged(nameof(ContributoAssistenziale)); }
    }

    private decimal? detrazionenucleinumerosi;
    /// <summary>
    /// campo per stampa DetrazioneNucleiNumerosi
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? DetrazioneNucleiNumerosi
    {
        get => detrazionenucleinumerosi;
        set { detrazionenucleinumerosi = value; OnPropertyChanged(nameof(DetrazioneNucleiNumerosi)); }
    }

    private decimal? detrazionenucleinumerosipersa;
    /// <summary>
    /// campo per stampa DetrazioneNucleiNumerosiPersa
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? DetrazioneNucleiNumerosiPersa
    {
        get => detrazionenucleinumerosipersa;
        set { detrazionenucleinumerosipersa = value; OnPropertyChanged(nameof(DetrazioneNucleiNumerosiPersa)); }
    }

    private decimal? trattenutapensionati;
    /// <summary>
    /// campo per stampa TrattenutaPensionati
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? TrattenutaPensionati
    {
        get => trattenutapensionati;
        set { trattenutapensionati = value; OnPropertyChanged(nameof(TrattenutaPensionati)); }
    }

    /// <summary>
    /// AF* fields use five integer digits (up to 99999.99). Each item has a separate …Coniuge field
    /// and, for credits, separate …NR fields; setting one never changes bridator counterpart.
    /// </summary>
    private decimal? afirpef;
    /// <summary>
    /// campo per stampa AFIrpef
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpef
    {
        get => afirpef;
        set { afirpef = value; OnPropertyChanged(nameof(AFIrpef)); }
    }

    private decimal? afirpefconiuge;
    /// <summary>
    /// campo per stampa AFIrpefConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefConiuge
    {
        get => afirpefconiuge;
        set { afirpefconiuge = value; OnPropertyChanged(nameof(AFIrpefConiuge)); }
    }

    private decimal? afcreditoirpef;
    /// <summary>
    /// campo per stampa AFCreditoIrpef
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpef
    {
        get => afcreditoirpef;
        set { afcreditoirpef = value; OnPropertyChanged(nameof(AFCreditoIrpef)); }
    }

    private decimal? afcreditoirpefconiuge;
    /// <summary>
    /// campo per stampa AFCreditoIrpefConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefConiuge
    {
        get => afcreditoirpefconiuge;
        set { afcreditoirpefconiuge = value; OnPropertyChanged(nameof(AFCreditoIrpefConiuge)); }
    }

    private decimal? afirpefregionale;
    /// <summary>
    /// campo per stampa AFIrpefRegionale
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefRegionale
    {
        get => afirpefregionale;
        set { afirpefregionale = value; OnPropertyChanged(nameof(AFIrpefRegionale)); }
    }

    private decimal? afirpefregionaleconiuge;
    /// <summary>
    /// campo per stampa AFIrpefRegionaleConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefRegionaleConiuge
    {
        get => afirpefregionaleconiuge;
        set { afirpefregionaleconiuge = value; OnPropertyChanged(nameof(AFIrpefRegionaleConiuge)); }
    }

    private decimal? afcreditoirpefregionale;
    /// <summary>
    /// campo per stampa AFCreditoIrpefRegionale
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefRegionale
    {
        get => afcreditoirpefregionale;
        set { afcreditoirpefregionale = value; OnPropertyChanged(nameof(AFCreditoIrpefRegionale)); }
    }

    private decimal? afcreditoirpefregionaleconiuge;
    /// <summary>
    /// campo per stampa AFCreditoIrpefRegionaleConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefRegionaleConiuge
    {
        get => afcreditoirpefregionaleconiuge;
        set { afcreditoirpefregionaleconiuge = value; OnPropertyChanged(nameof(AFCreditoIrpefRegionaleConiuge)); }
    }

    private decimal? afirpefcomunale;
    /// <summary>
    /// campo per stampa AFIrpefComunale
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefComunale
    {
        get => afirpefcomunale;
        set { afirpefcomunale = value; OnPropertyChanged(nameof(AFIrpefComunale)); }
    }

    private decimal? afirpefcomunaleconiuge;
    /// <summary>
    /// campo per stampa AFIrpefComunaleConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefComunaleConiuge
    {
        get => afirpefcomunaleconiuge;
        set { afirpefcomunaleconiuge = value; OnPropertyChanged(nameof(AFIrpefComunaleConiuge)); }
    }

    private decimal? afcreditoirpefcomunale;
    /// <summary>
    /// campo per stampa AFCreditoIrpefComunale
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefComunale
    {
        get => afcreditoirpefcomunale;
        set { afcreditoirpefcomunale = value; OnPropertyChanged(nameof(AFCreditoIrpefComunale)); }
    }

    private decimal? afcreditoirpefcomunaleconiuge;
    /// <summary>
    /// campo per stampa AFCreditoIrpefComunaleConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefComunaleConiuge
    {
        get => afcreditoirpefcomunaleconiuge;
        set { afcreditoirpefcomunaleconiuge = value; OnPropertyChanged(nameof(AFCreditoIrpefComunaleConiuge)); }
    }

    /// <summary>
    /// First and second payments on account (Acconto1/Acconto2) are separate fields, each with bridator
    /// own …Coniuge copy.
    /// </summary>
    private decimal? afirpefacconto1;
    /// <summary>
    /// campo per stampa AFIrpefAcconto1
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefAcconto1
    {
        get => afirpefacconto1;
        set { afirpefacconto1 = value; OnPropertyChanged(nameof(AFIrpefAcconto1)); }
    }

    private decimal? afirpefacconto1coniuge;
    /// <summary>
    /// campo per stampa AFIrpefAcconto1Coniuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefAcconto1Coniuge
    {
        get => afirpefacconto1coniuge;
        set { afirpefacconto1coniuge = value; OnPropertyChanged(nameof(AFIrpefAcconto1Coniuge)); }
    }

    private decimal? afirpefacconto2;
    /// <summary>
    /// campo per stampa AFIrpefAcconto2
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefAcconto2
    {
        get => afirpefacconto2;
        set { afirpefacconto2 = value; OnPropertyChanged(nameof(AFIrpefAcconto2)); }
    }

    private decimal? afirpefacconto2coniuge;
    /// <summary>
    /// campo per stampa AFIrpefAcconto2Coniuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFIrpefAcconto2Coniuge
    {
        get => afirpefacconto2coniuge;
        set { afirpefacconto2coniuge = value; OnPropertyChanged(nameof(AFIrpefAcconto2Coniuge)); }
    }

    private decimal? aftassazioneseparata;
    /// <summary>
    /// campo per stampa AFTassazioneSeparata
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFTassazioneSeparata
    {
        get => aftassazioneseparata;
        set { aftassazioneseparata = value; OnPropertyChanged(nameof(AFTassazioneSeparata)); }
    }

    private decimal? aftassazioneseparataconiuge;
    /// <summary>
    /// campo per stampa AFTassazioneSeparataConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFTassazioneSeparataConiuge
    {
        get => aftassazioneseparataconiuge;
        set { aftassazioneseparataconiuge = value; OnPropertyChanged(nameof(AFTassazioneSeparataConiuge)); }
    }

    /// <summary>
    /// This field has no access modifier, which in C# makes it private, the same as the other
    /// backing fields.
    /// </summary>
    decimal? afaccontoirpefcomunale;
    /// <summary>
    /// campo per stampa AFAccontoIrpefComunale
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFAccontoIrpefComunale
    {
        get => afaccontoirpefcomunale;
        set { afaccontoirpefcomunale = value; OnPropertyChanged(nameof(AFAccontoIrpefComunale)); }
    }

    private decimal? afaccontoirpefcomunaleconiuge;
    /// <summary>
    /// campo per stampa AFAccontoIrpefComunaleConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFAccontoIrpefComunaleConiuge
    {
        get => afaccontoirpefcomunaleconiuge;
        set { afaccontoirpefcomunaleconiuge = value; OnPropertyChanged(nameof(AFAccontoIrpefComunaleConiuge)); }
    }

    private decimal? afimpostasostitutiva;
    /// <summary>
    /// campo per stampa AFImpostaSostitutiva
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFImpostaSostitutiva
    {
        get => afimpostasostitutiva;
        set { afimpostasostitutiva = value; OnPropertyChanged(nameof(AFImpostaSostitutiva)); }
    }

    private decimal? afimpostasostitutivaconiuge;
    /// <summary>
    /// campo per stampa AFImpostaSostitutivaConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFImpostaSostitutivaConiuge
    {
        get => afimpostasostitutivaconiuge;
        set { afimpostasostitutivaconiuge = value; OnPropertyChanged(nameof(AFImpostaSostitutivaConiuge)); }
    }

    private decimal? impostacomunaledovuta;
    /// <summary>
    /// campo per stampa ImpostaComunaleDovuta
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaComunaleDovuta
    {
        get => impostacomunaledovuta;
        set { impostacomunaledovuta = value; OnPropertyChanged(nameof(ImpostaComunaleDovuta)); }
    }

    private decimal? accantonamentotfrsolidarieta;
    /// <summary>
    /// campo per stampa AccantonamentoTfrSolidarieta
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccantonamentoTfrSolidarieta
    {
        get => accantonamentotfrsolidarieta;
        set { accantonamentotfrsolidarieta = value; OnPropertyChanged(nameof(AccantonamentoTfrSolidarieta)); }
    }

    private decimal? recuperotfrsolidarieta;
    /// <summary>
    /// campo per stampa RecuperoTfrSolidarieta
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RecuperoTfrSolidarieta
    {
        get => recuperotfrsolidarieta;
        set { recuperotfrsolidarieta = value; OnPropertyChanged(nameof(RecuperoTfrSolidarieta)); }
    }

    /// <summary>
    /// INPS rates share the 99.99 ceiling of the other Aliquota* fields. ContributoInps and
    /// RiduzioneInps hold the amounts and are not derived here from these rates.
    /// </summary>
    private decimal? aliquotacontributoinps;
    /// <summary>
    /// campo per stampa AliquotaContributoInps
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaContributoInps
    {
        get => aliquotacontributoinps;
        set { aliquotacontributoinps = value; OnPropertyChanged(nameof(AliquotaContributoInps)); }
    }

    private decimal? aliquotariduzioneinps;
    /// <summary>
    /// campo per stampa AliquotaRiduzioneInps
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaRiduzioneInps
    {
        get => aliquotariduzioneinps;
        set { aliquotariduzioneinps = value; OnPropertyChanged(nameof(AliquotaRiduzioneInps)); }
    }

    private decimal? contributoinps;
    /// <summary>
    /// campo per stampa ContributoInps
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoInps
    {
        get => contributoinps;
        set { contributoinps = value; OnPropertyChanged(nameof(ContributoInps)); }
    }

    private decimal? riduzioneinps;
    /// <summary>
    /// campo per stampa RiduzioneInps
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInps
    {
        get => riduzioneinps;
        set { riduzioneinps = value; OnPropertyChanged(nameof(RiduzioneInps)); }
    }

    /// <summary>
    /// INPS reductions are split by TFR destination (fund, treasury, and further on QUIR, and DL
    /// 203 fund, treasury and QUIR). Each part is a separate value.
    /// </summary>
    private decimal? riduzioneinpstfrfondo;
    /// <summary>
    /// campo per stampa RiduzioneInpsTfrFondo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsTfrFondo
    {
        get => riduzioneinpstfrfondo;
        set { riduzioneinpstfrfondo = value; OnPropertyChanged(nameof(RiduzioneInpsTfrFondo)); }
    }

    private decimal? riduzioneinpstfrtesoreria;
    /// <summary>
    /// campo per stampa RiduzioneInpsTfrTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsTfrTesoreria
    {
        get => riduzioneinpstfrtesoreria;
        set { riduzioneinpstfrtesoreria = value; OnPropertyChanged(nameof(RiduzioneInpsTfrTesoreria)); }
    }

    private decimal? contributoinpsaggiuntivo1;
    /// <summary>
    /// campo per stampa ContributoInpsAggiuntivo1
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoInpsAggiuntivo1
    {
        get => contributoinpsaggiuntivo1;
        set { contributoinpsaggiuntivo1 = value; OnPropertyChanged(nameof(ContributoInpsAggiuntivo1)); }
    }

    private decimal? contributoinpsaggiuntivo2;
    /// <summary>
    /// campo per stampa ContributoInpsAggiuntivo2
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoInpsAggiuntivo2
    {
        get => contributoinpsaggiuntivo2;
        set { contributoinpsaggiuntivo2 = value; OnPropertyChanged(nameof(ContributoInpsAggiuntivo2)); }
    }

    private decimal? riduzioneinpsdl203fondo;
    /// <summary>
    /// campo per stampa RiduzioneInpsDl203Fondo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsDl203Fondo
    {
        get => riduzioneinpsdl203fondo;
        set { riduzioneinpsdl203fondo = value; OnPropertyChanged(nameof(RiduzioneInpsDl203Fondo)); }
    }

    private decimal? riduzioneinpsdl203tesoreria;
    /// <summary>
    /// campo per stampa RiduzioneInpsDl203Tesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsDl203Tesoreria
    {
        get => riduzioneinpsdl203tesoreria;
        set { riduzioneinpsdl203tesoreria = value; OnPropertyChanged(nameof(RiduzioneInpsDl203Tesoreria)); }
    }

    private decimal? impostasostitutivatesoreria;
    /// <summary>
    /// campo per stampa ImpostaSostitutivaTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImpostaSostitutivaTesoreria
    {
        get => impostasostitutivatesoreria;
        set { impostasostitutivatesoreria = value; OnPropertyChanged(nameof(ImpostaSostitutivaTesoreria)); }
    }

    private decimal? arretratitesoreria;
    /// <summary>
    /// campo per stampa ArretratiTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ArretratiTesoreria
    {
        get => arretratitesoreria;
        set { arretratitesoreria = value; OnPropertyChanged(nameof(ArretratiTesoreria)); }
    }

    private decimal? interessiarretratitesoreria;
    /// <summary>
    /// campo per stampa InteressiArretratiTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? InteressiArretratiTesoreria
    {
        get => interessiarretratitesoreria;
        set { interessiarretratitesoreria = value; OnPropertyChanged(nameof(InteressiArretratiTesoreria)); }
    }

    private decimal? riduzionectrarretratitesoreria;
    /// <summary>
    /// campo per stampa RiduzioneCtrArretratiTesoreria
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneCtrArretratiTesoreria
    {
        get => riduzionectrarretratitesoreria;
        set { riduzionectrarretratitesoreria = value; OnPropertyChanged(nameof(RiduzioneCtrArretratiTesoreria)); }
    }

    private decimal? afinteressi;
    /// <summary>
    /// campo per stampa AFInteressi
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFInteressi
    {
        get => afinteressi;
        set { afinteressi = value; OnPropertyChanged(nameof(AFInteressi)); }
    }

    private decimal? competenzelorde;
    /// <summary>
    /// campo per stampa CompetenzeLorde
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? CompetenzeLorde
    {
        get => competenzelorde;
        set { competenzelorde = value; OnPropertyChanged(nameof(CompetenzeLorde)); }
    }

    private decimal? entibilateraliimponibile;
    /// <summary>
    /// campo per stampa EntiBilateraliImponibile
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? EntiBilateraliImponibile
    {
        get => entibilateraliimponibile;
        set { entibilateraliimponibile = value; OnPropertyChanged(nameof(EntiBilateraliImponibile)); }
    }

    private decimal? entibilateralicontributiazienda;
    /// <summary>
    /// campo per stampa EntiBilateraliContributiAzienda
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? EntiBilateraliContributiAzienda
    {
        get => entibilateralicontributiazienda;
        set { entibilateralicontributiazienda = value; OnPropertyChanged(nameof(EntiBilateraliContributiAzienda)); }
    }

    private decimal? entibilateralicontributidipendente;
    /// <summary>
    /// campo per stampa EntiBilateraliContributiDipendente
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? EntiBilateraliContributiDipendente
    {
        get => entibilateralicontributidipendente;
        set { entibilateralicontributidipendente = value; OnPropertyChanged(nameof(EntiBilateraliContributiDipendente)); }
    }

    private decimal? afcreditoirpefnr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefNR
    {
        get => afcreditoirpefnr;
        set { afcreditoirpefnr = value; OnPropertyChanged(nameof(AFCreditoIrpefNR)); }
    }

    private decimal? afcreditoirpefconiugenr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefConiugeNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefConiugeNR
    {
        get => afcreditoirpefconiugenr;
        set { afcreditoirpefconiugenr = value; OnPropertyChanged(nameof(AFCreditoIrpefConiugeNR)); }
    }

    private decimal? afcreditoirpefregionalenr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefRegionaleNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefRegionaleNR
    {
        get => afcreditoirpefregionalenr;
        set { afcreditoirpefregionalenr = value; OnPropertyChanged(nameof(AFCreditoIrpefRegionaleNR)); }
    }

    private decimal? afcreditoirpefregionaleconiugenr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefRegionaleConiugeNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefRegionaleConiugeNR
    {
        get => afcreditoirpefregionaleconiugenr;
        set { afcreditoirpefregionaleconiugenr = value; OnPropertyChanged(nameof(AFCreditoIrpefRegionaleConiugeNR)); }
    }

    private decimal? afcreditoirpefcomunalenr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefComunaleNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefComunaleNR
    {
        get => afcreditoirpefcomunalenr;
        set { afcreditoirpefcomunalenr = value; OnPropertyChanged(nameof(AFCreditoIrpefComunaleNR)); }
    }

    private decimal? afcreditoirpefcomunaleconiugenr;
    /// <summary>
    /// campo per stampa AFCreditoIrpefComunaleConiugeNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoIrpefComunaleConiugeNR
    {
        get => afcreditoirpefcomunaleconiugenr;
        set { afcreditoirpefcomunaleconiugenr = value; OnPropertyChanged(nameof(AFCreditoIrpefComunaleConiugeNR)); }
    }

    private decimal? afcreditocedolareseccanr;
    /// <summary>
    /// campo per stampa AFCreditoCedolareSeccaNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoCedolareSeccaNR
    {
        get => afcreditocedolareseccanr;
        set { afcreditocedolareseccanr = value; OnPropertyChanged(nameof(AFCreditoCedolareSeccaNR)); }
    }

    private decimal? afcreditocedolareseccaconiugenr;
    /// <summary>
    /// campo per stampa AFCreditoCedolareSeccaConiugeNR
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoCedolareSeccaConiugeNR
    {
        get => afcreditocedolareseccaconiugenr;
        set { afcreditocedolareseccaconiugenr = value; OnPropertyChanged(nameof(AFCreditoCedolareSeccaConiugeNR)); }
    }

    private decimal? afcedolaresecca;
    /// <summary>
    /// campo per stampa AFCedolareSecca
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSecca
    {
        get => afcedolaresecca;
        set { afcedolaresecca = value; OnPropertyChanged(nameof(AFCedolareSecca)); }
    }

    private decimal? afcedolareseccaconiuge;
    /// <summary>
    /// campo per stampa AFCedolareSeccaConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSeccaConiuge
    {
        get => afcedolareseccaconiuge;
        set { afcedolareseccaconiuge = value; OnPropertyChanged(nameof(AFCedolareSeccaConiuge)); }
    }

    private decimal? afcedolareseccaacconto1;
    /// <summary>
    /// campo per stampa AFCedolareSeccaAcconto1
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSeccaAcconto1
    {
        get => afcedolareseccaacconto1;
        set { afcedolareseccaacconto1 = value; OnPropertyChanged(nameof(AFCedolareSeccaAcconto1)); }
    }

    private decimal? afcedolareseccaacconto1coniuge;
    /// <summary>
    /// campo per stampa AFCedolareSeccaAcconto1Coniuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSeccaAcconto1Coniuge
    {
        get => afcedolareseccaacconto1coniuge;
        set { afcedolareseccaacconto1coniuge = value; OnPropertyChanged(nameof(AFCedolareSeccaAcconto1Coniuge)); }
    }

    private decimal? afcedolareseccaacconto2;
    /// <summary>
    /// campo per stampa AFCedolareSeccaAcconto2
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSeccaAcconto2
    {
        get => afcedolareseccaacconto2;
        set { afcedolareseccaacconto2 = value; OnPropertyChanged(nameof(AFCedolareSeccaAcconto2)); }
    }

    private decimal? afcedolareseccaacconto2coniuge;
    /// <summary>
    /// campo per stampa AFCedolareSeccaAcconto2Coniuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCedolareSeccaAcconto2Coniuge
    {
        get => afcedolareseccaacconto2coniuge;
        set { afcedolareseccaacconto2coniuge = value; OnPropertyChanged(nameof(AFCedolareSeccaAcconto2Coniuge)); }
    }

    private decimal? afcontributosolidarieta;
    /// <summary>
    /// campo per stampa AFContributoSolidarieta
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFContributoSolidarieta
    {
        get => afcontributosolidarieta;
        set { afcontributosolidarieta = value; OnPropertyChanged(nameof(AFContributoSolidarieta)); }
    }

    private decimal? afcontributosolidarietaconiuge;
    /// <summary>
    /// campo per stampa AFContributoSolidarietaConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFContributoSolidarietaConiuge
    {
        get => afcontributosolidarietaconiuge;
        set { afcontributosolidarietaconiuge = value; OnPropertyChanged(nameof(AFContributoSolidarietaConiuge)); }
    }

    private decimal? afcreditocedolaresecca;
    /// <summary>
    /// campo per stampa AFCreditoCedolareSecca
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoCedolareSecca
    {
        get => afcreditocedolaresecca;
        set { afcreditocedolaresecca = value; OnPropertyChanged(nameof(AFCreditoCedolareSecca)); }
    }

    private decimal? afcreditocedolareseccaconiuge;
    /// <summary>
    /// campo per stampa AFCreditoCedolareSeccaConiuge
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AFCreditoCedolareSeccaConiuge
    {
        get => afcreditocedolareseccaconiuge;
        set { afcreditocedolareseccaconiuge = value; OnPropertyChanged(nameof(AFCreditoCedolareSeccaConiuge)); }
    }

    private decimal? riduzioneedili;
    /// <summary>
    /// campo per stampa RiduzioneEdili
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneEdili
    {
        get => riduzioneedili;
        set { riduzioneedili = value; OnPropertyChanged(nameof(RiduzioneEdili)); }
    }

    /// <summary>
    /// Rounding amount stored as given. No sign is forced, so both positive and negative
    /// adjustments fit.
    /// </summary>
    private decimal? arrotondamentoattuale;
    /// <summary>
    /// campo per stampa ArrotondamentoAttuale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ArrotondamentoAttuale
    {
        get => arrotondamentoattuale;
        set { arrotondamentoattuale = value; OnPropertyChanged(nameof(ArrotondamentoAttuale)); }
    }

    private decimal? ritenuteconguaglio;
    /// <summary>
    /// campo per stampa RitenuteConguaglio
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RitenuteConguaglio
    {
        get => ritenuteconguaglio;
        set { ritenuteconguaglio = value; OnPropertyChanged(nameof(RitenuteConguaglio)); }
    }

    private decimal? contributoinpsmalattia;
    /// <summary>
    /// campo per stampa ContributoInpsMalattia
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoInpsMalattia
    {
        get => contributoinpsmalattia;
        set { contributoinpsmalattia = value; OnPropertyChanged(nameof(ContributoInpsMalattia)); }
    }

    private decimal? contributoinpsmaternita;
    /// <summary>
    /// campo per stampa ContributoInpsMaternita
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoInpsMaternita
    {
        get => contributoinpsmaternita;
        set { contributoinpsmaternita = value; OnPropertyChanged(nameof(ContributoInpsMaternita)); }
    }

    private decimal? imponibilemalattia;
    /// <summary>
    /// campo per stampa ImponibileMalattia
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileMalattia
    {
        get => imponibilemalattia;
        set { imponibilemalattia = value; OnPropertyChanged(nameof(ImponibileMalattia)); }
    }

    private decimal? contributosolidarietaprevcompl;
    /// <summary>
    /// campo per stampa ContributoSolidarietaPrevCompl
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoSolidarietaPrevCompl
    {
        get => contributosolidarietaprevcompl;
        set { contributosolidarietaprevcompl = value; OnPropertyChanged(nameof(ContributoSolidarietaPrevCompl)); }
    }

    private decimal? creditoestero;
    /// <summary>
    /// campo per stampa CreditoEstero
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? CreditoEstero
    {
        get => creditoestero;
        set { creditoestero = value; OnPropertyChanged(nameof(CreditoEstero)); }
    }

    private decimal? bonusdl662014;
    /// <summary>
    /// campo per stampa BonusDL662014
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? BonusDL662014
    {
        get => bonusdl662014;
        set { bonusdl662014 = value; OnPropertyChanged(nameof(BonusDL662014)); }
    }

    private decimal? accantonamentotfrcassaedile;
    /// <summary>
    /// campo per stampa AccantonamentoTfrCassaEdile
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AccantonamentoTfrCassaEdile
    {
        get => accantonamentotfrcassaedile;
        set { accantonamentotfrcassaedile = value; OnPropertyChanged(nameof(AccantonamentoTfrCassaEdile)); }
    }

    private decimal? aliquotariduzionel1902015;
    /// <summary>
    /// campo per stampa AliquotaRiduzioneL1902015
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaRiduzioneL1902015
    {
        get => aliquotariduzionel1902015;
        set { aliquotariduzionel1902015 = value; OnPropertyChanged(nameof(AliquotaRiduzioneL1902015)); }
    }

    private decimal? quotaquir;
    /// <summary>
    /// campo per stampa QuotaQUIR
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? QuotaQUIR
    {
        get => quotaquir;
        set { quotaquir = value; OnPropertyChanged(nameof(QuotaQUIR)); }
    }

    private decimal? riduzioneinpstfrquir;
    /// <summary>
    /// campo per stampa RiduzioneInpsTfrQUIR
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsTfrQUIR
    {
        get => riduzioneinpstfrquir;
        set { riduzioneinpstfrquir = value; OnPropertyChanged(nameof(RiduzioneInpsTfrQUIR)); }
    }

    private decimal? riduzioneinpsdl203quir;
    /// <summary>
    /// campo per stampa RiduzioneInpsDl203QUIR
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RiduzioneInpsDl203QUIR
    {
        get => riduzioneinpsdl203quir;
        set { riduzioneinpsdl203quir = value; OnPropertyChanged(nameof(RiduzioneInpsDl203QUIR)); }
    }

    private decimal? imponibileeccedentemassimale;
    /// <summary>
    /// campo per stampa ImponibileEccedenteMassimale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ImponibileEccedenteMassimale
    {
        get => imponibileeccedentemassimale;
        set { imponibileeccedentemassimale = value; OnPropertyChanged(nameof(ImponibileEccedenteMassimale)); }
    }

    private decimal? contributieccedentimassimale;
    /// <summary>
    /// campo per stampa ContributiEccedentiMassimale
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributiEccedentiMassimale
    {
        get => contributieccedentimassimale;
        set { contributieccedentimassimale = value; OnPropertyChanged(nameof(ContributiEccedentiMassimale)); }
    }

    private decimal? assegnomantenimento;
    /// <summary>
    /// campo per stampa AssegnoMantenimento
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? AssegnoMantenimento
    {
        get => assegnomantenimento;
        set { assegnomantenimento = value; OnPropertyChanged(nameof(AssegnoMantenimento)); }
    }

    private decimal? aliquotarinnovo;
    /// <summary>
    /// campo per stampa AliquotaRinnovo
    /// </summary>
    [CifreIntere(2)] [CifreDecimali(2)]
    public decimal? AliquotaRinnovo
    {
        get => aliquotarinnovo;
        set { aliquotarinnovo = value; OnPropertyChanged(nameof(AliquotaRinnovo)); }
    }

    private decimal? contributorinnovo;
    /// <summary>
    /// campo per stampa ContributoRinnovo
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? ContributoRinnovo
    {
        get => contributorinnovo;
        set { contributorinnovo = value; OnPropertyChanged(nameof(ContributoRinnovo)); }
    }

    private decimal? redditiesenti;
    /// <summary>
    /// campo per stampa RedditiEsenti
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? RedditiEsenti
    {
        get => redditiesenti;
        set { redditiesenti = value; OnPropertyChanged(nameof(RedditiEsenti)); }
    }

    private decimal? bonuscovid19;
    /// <summary>
    /// campo per stampa BonusCovid19
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? BonusCovid19
    {
        get => bonuscovid19;
        set { bonuscovid19 = value; OnPropertyChanged(nameof(BonusCovid19)); }
    }

    /// <summary>
    /// The flags (sw*) are bool?, so null is a third state distinct from false. Code reading them
    /// has to handle all three values.
    /// </summary>
    private bool? swmancatorispettominimale;
    /// <summary>
    /// campo per stampa swMancatoRispettoMinimale
    /// </summary>
    public bool? swMancatoRispettoMinimale
    {
        get => swmancatorispettominimale;
        set { swmancatorispettominimale = value; OnPropertyChanged(nameof(swMancatoRispettoMinimale)); }
    }

    /// <summary>
    /// Day count with no CifreIntere attribute, so this class declares no width for it, unlike
    /// GiorniDetrazioniAnno.
    /// </summary>
    private int? giornibonuscovid19;
    /// <summary>
    /// campo per stampa GiorniBonusCovid19
    /// </summary>
    public int? GiorniBonusCovid19
    {
        get => giornibonuscovid19;
        set { giornibonuscovid19 = value; OnPropertyChanged(nameof(GiorniBonusCovid19)); }
    }

    private decimal? anfcigpagamentodiretto;
    /// <summary>
    /// campo per stampa AnfCigPagamentoDiretto
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AnfCigPagamentoDiretto
    {
        get => anfcigpagamentodiretto;
        set { anfcigpagamentodiretto = value; OnPropertyChanged(nameof(AnfCigPagamentoDiretto)); }
    }

    private decimal? bonusdl32020;
    /// <summary>
    /// campo per stampa BonusDL32020
    /// </summary>
    [CifreIntere(6)] [CifreDecimali(2)]
    public decimal? BonusDL32020
    {
        get => bonusdl32020;
        set { bonusdl32020 = value; OnPropertyChanged(nameof(BonusDL32020)); }
    }

    private decimal? anfcigcaricofis;
    /// <summary>
    /// campo per stampa AnfCigCaricoFis
    /// </summary>
    [CifreIntere(5)] [CifreDecimali(2)]
    public decimal? AnfCigCaricoFis
    {
        get => anfcigcaricofis;
        set { anfcigcaricofis = value; OnPropertyChanged(nameof(AnfCigCaricoFis)); }
    }

    /// <summary>
    /// From here on the amounts carry no CifreIntere/CifreDecimali attributes. This class declares
    /// no digit width for them, so anything reading these attributes finds none on these
    /// properties.
    /// </summary>
    private decimal? redditosalvaguardia;
    /// <summary>
    /// campo per stampa RedditoSalvaguardia
    /// </summary>
    public decimal? RedditoSalvaguardia
    {
        get => redditosalvaguardia;
        set { redditosalvaguardia = value; OnPropertyChanged(nameof(RedditoSalvaguardia)); }
    }

    /// <summary>
    /// Amount due, stored beside the amount paid (BonusDL32020) and the previous-year amount. The
    /// three are independent values.
    /// </summary>
    private decimal? bonusdl32020dovuto;
    /// <summary>
    /// campo per stampa BonusDL32020Dovuto
    /// </summary>
    public decimal? BonusDL32020Dovuto
    {
        get => bonusdl32020dovuto;
        set { bonusdl32020dovuto = value; OnPropertyChanged(nameof(BonusDL32020Dovuto)); }
    }

    private decimal? bonusdl32020annoprecedente;
    /// <summary>
    /// campo per stampa BonusDL32020AnnoPrecedente
    /// </summary>
    public decimal? BonusDL32020AnnoPrecedente
    {
        get => bonusdl32020annoprecedente;
        set { bonusdl32020annoprecedente = value; OnPropertyChanged(nameof(BonusDL32020AnnoPrecedente)); }
    }

    private decimal? detrazioneulteriore;
    /// <summary>
    /// campo per stampa DetrazioneUlteriore
    /// </summary>
    public decimal? DetrazioneUlteriore
    {
        get => detrazioneulteriore;
        set { detrazioneulteriore = value; OnPropertyChanged(nameof(DetrazioneUlteriore)); }
    }

    private decimal? decontribuzionesud;
    /// <summary>
    /// campo per stampa DecontribuzioneSUD
    /// </summary>
    public decimal? DecontribuzioneSUD
    {
        get => decontribuzionesud;
        set { decontribuzionesud = value; OnPropertyChanged(nameof(DecontribuzioneSUD)); }
    }

    /// <summary>
    /// Three-state flag: null, false and true are all possible.
    /// </summary>
    private bool? swincentivo;
    /// <summary>
    /// campo per stampa swIncentivo
    /// </summary>
    public bool? swIncentivo
    {
        get => swincentivo;
        set { swincentivo = value; OnPropertyChanged(nameof(swIncentivo)); }
    }

    private bool? swdecontribuzione;
    /// <summary>
    /// campo per stampa swDecontribuzione
    /// </summary>
    public bool? swDecontribuzione
    {
        get => swdecontribuzione;
        set { swdecontribuzione = value; OnPropertyChanged(nameof(swDecontribuzione)); }
    }

    /// <summary>
    /// Adjustment withholdings for each bonus are kept apart from RitenuteConguaglio and from each
    /// other.
    /// </summary>
    private decimal? ritenuteconguagliobonusdl662014;
    /// <summary>
    /// campo per stampa RitenuteConguaglioBonusDL662014
    /// </summary>
    public decimal? RitenuteConguaglioBonusDL662014
    {
        get => ritenuteconguagliobonusdl662014;
        set { ritenuteconguagliobonusdl662014 = value; OnPropertyChanged(nameof(RitenuteConguaglioBonusDL662014)); }
    }

    private decimal? ritenuteconguagliobonusdl32020;
    /// <summary>
    /// campo per stampa RitenuteConguaglioBonusDL32020
    /// </summary>
    public decimal? RitenuteConguaglioBonusDL32020
    {
        get => ritenuteconguagliobonusdl32020;
        set { ritenuteconguagliobonusdl32020 = value; OnPropertyChanged(nameof(RitenuteConguaglioBonusDL32020)); }
    }

    private decimal? ritenutesindacalipagamentodiretto;
    /// <summary>
    /// campo per stampa RitenuteSindacaliPagamentoDiretto
    /// </summary>
    public decimal? RitenuteSindacaliPagamentoDiretto
    {
        get => ritenutesindacalipagamentodiretto;
        set { ritenutesindacalipagamentodiretto = value; OnPropertyChanged(nameof(RitenuteSindacaliPagamentoDiretto)); }
    }

    private decimal? esonerocontributil2342021;
    /// <summary>
    /// campo per stampa EsoneroContributiL2342021
    /// </summary>
    public decimal? EsoneroContributiL2342021
    {
        get => esonerocontributil2342021;
        set { esonerocontributil2342021 = value; OnPropertyChanged(nameof(EsoneroContributiL2342021)); }
    }

    private decimal? esonerorientromaternita;
    /// <summary>
    /// campo per stampa EsoneroRientroMaternita
    /// </summary>
    public decimal? EsoneroRientroMaternita
    {
        get => esonerorientromaternita;
        set { esonerorientromaternita = value; OnPropertyChanged(nameof(EsoneroRientroMaternita)); }
    }

    /// <summary>
    /// Ammontare/Imponibile/Ritenute triple stored independently. The taxable and withheld values
    /// are not computed here from the total.
    /// </summary>
    private decimal? ammontaremance;
    /// <summary>
    /// campo per stampa AmmontareMance
    /// </summary>
    public decimal? AmmontareMance
    {
        get => ammontaremance;
        set { ammontaremance = value; OnPropertyChanged(nameof(AmmontareMance)); }
    }

    private decimal? imponibilemance;
    /// <summary>
    /// campo per stampa ImponibileMance
    /// </summary>
    public decimal? ImponibileMance
    {
        get => imponibilemance;
        set { imponibilemance = value; OnPropertyChanged(nameof(ImponibileMance)); }
    }

    private decimal? ritenutemance;
    /// <summary>
    /// campo per stampa RitenuteMance
    /// </summary>
    public decimal? RitenuteMance
    {
        get => ritenutemance;
        set { ritenutemance = value; OnPropertyChanged(nameof(RitenuteMance)); }
    }

    private decimal? compensosportivo;
    /// <summary>
    /// campo per stampa CompensoSportivo
    /// </summary>
    public decimal? CompensoSportivo
    {
        get => compensosportivo;
        set { compensosportivo = value; OnPropertyChanged(nameof(CompensoSportivo)); }
    }

    private decimal? esonerocontributil2132023;
    /// <summary>
    /// campo per stampa EsoneroContributiL2132023
    /// </summary>
    public decimal? EsoneroContributiL2132023
    {
        get => esonerocontributil2132023;
        set { esonerocontributil2132023 = value; OnPropertyChanged(nameof(EsoneroContributiL2132023)); }
    }

    /// <summary>
    /// Current and arrears exemptions are separate fields.
    /// </summary>
    private decimal? esonerocontributiparitagenere;
    /// <summary>
    /// campo per stampa EsoneroContributiParitaGenere
    /// </summary>
    public decimal? EsoneroContributiParitaGenere
    {
        get => esonerocontributiparitagenere;
        set { esonerocontributiparitagenere = value; OnPropertyChanged(nameof(EsoneroContributiParitaGenere)); }
    }

    private decimal? esoneroarretratoparitagenere;
    /// <summary>
    /// campo per stampa EsoneroArretratoParitaGenere
    /// </summary>
    public decimal? EsoneroArretratoParitaGenere
    {
        get => esoneroarretratoparitagenere;
        set { esoneroarretratoparitagenere = value; OnPropertyChanged(nameof(EsoneroArretratoParitaGenere)); }
    }

    private decimal? bonusnatale;
    /// <summary>
    /// campo per stampa BonusNatale
    /// </summary>
    public decimal? BonusNatale
    {
        get => bonusnatale;
        set { bonusnatale = value; OnPropertyChanged(nameof(BonusNatale)); }
    }

    private decimal? bonusfiscale;
    /// <summary>
    /// campo per stampa BonusFiscale
    /// </summary>
    public decimal? BonusFiscale
    {
        get => bonusfiscale;
        set { bonusfiscale = value; OnPropertyChanged(nameof(BonusFiscale)); }
    }

    /// <summary>
    /// Parameterless constructor that leaves every amount null and both keys 0. Data binding and EF
    /// Core can create instances through it, and the properties are filled afterwards through the
    /// setters, each raising a change notification.
    /// </summary>
    public Cedolinipiede() { }
}
