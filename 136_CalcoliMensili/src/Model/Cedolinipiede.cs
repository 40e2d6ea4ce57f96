/*
 * Holds one record of stored values: two integer keys, a long run of nullable decimal amounts, two
 * nullable day counts and three nullable flags. It has no methods and no logic beyond storing
 * values. Each property pairs with a private backing field, and its setter stores the value first
 * and then calls OnPropertyChanged with its own name as a string literal, so anything that call
 * triggers already reads the new value. No property reads or updates another, so callers may set
 * them in any order and must keep related figures consistent themselves. Digit-count attributes
 * sit on most of the early properties and on a few later groups; the rest carry none.
 */
using System.Diagnostics.CodeAnalysis;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using System.ComponentModel.Design;
using System.Xml.Serialization;
using System.Text.Json;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Footer record of one payslip. It holds the monthly totals and the yearly running figures for
    /// the tax, contribution, severance pay and bonus amounts. It inherits OnPropertyChanged from
    /// ZENRELORModel, and every setter calls it after storing the value. Almost every amount is
    /// nullable, so null ("not computed or not filled") stays distinct from zero. Code that sums
    /// these fields must decide how to treat null, because in C# adding a null decimal? to any
    /// other value gives null.
    /// </summary>
    public class Cedolinipiede : ZENRELORModel
    {
        /// <summary>
        /// Backing fields, one per property below and declared in the same order. Code in this
        /// class should write through the properties rather than these fields. A direct field write
        /// stores the value without calling OnPropertyChanged, so whatever relies on that call
        /// keeps the old value.
        /// </summary>
        private int _Id;
        /// <summary>
        /// Plain int rather than int?, so a newly constructed instance holds 0 here until the link
        /// is assigned. This field alone cannot tell 0 apart from "not yet linked".
        /// </summary>
        private int _IdCedolini;
        /// <summary>
        /// Nullable amounts start as null on a new instance, not as 0. A record built with new
        /// Cedolinipiede() that has only three setters called still has every other amount null,
        /// and each reader must handle that case.
        /// </summary>
        private decimal? _AnfCorrente;
        private decimal? _AnfArretrati;
        private decimal? _AnfRecupero;
        private decimal? _AnticipoMalattia;
        private decimal? _ImponibilprineVane;
        private decimal? _RitenutprineVani;
        private decimal? _ImponibileIvsAggiuntivo;
        private decimal? _RitenuteIvsAggiuntivo;
        /// <summary>
        /// The monthly fiscal figures are independent fields. Storing a new ImponibileFiscale does
        /// not change DetrazioniMese or RitenuteFiscali, so whoever recomputes one of them must
        /// also store the others it affects.
        /// </summary>
        private decimal? _ImponibileFiscale;
        private decimal? _DetrazioniMese;
        private decimal? _RitenuteFiscali;
        private decimal? _RitenuteSindacali;
        private decimal? _Netto;
        private decimal? _AmmontarePremi;
        private decimal? _ContributiPremi;
        private decimal? _ImponibilePremi;
        private decimal? _RitenutePremi;
        private decimal? _ContributiArretrati;
        private decimal? _ImponibileArretrati;
        private decimal? _RitenuteArretrati;
        private decimal? _ContributiPreavviso;
        private decimal? _ImponibilePreavviso;
        private decimal? _RitenutePreavviso;
        private decimal? _ImponibileIncentivoEsodo;
        private decimal? _RitenuteIncentivoEsodo;
        private decimal? _ConguaglioIvsAggiuntivo;
        /// <summary>
        /// Rates are held as decimal? in the same way as money amounts. The type itself does not
        /// say whether 9.19 means a percentage or a fraction, so writers and readers of these rate
        /// fields must agree on one reading.
        /// </summary>
        private decimal? _AliquotaArretrati;
        private decimal? _AliquotaPreavviso;
        private decimal? _AnticipiTfr;
        private decimal? _RitenuteAnticipiTfr;
        private decimal? _AccontiTfr;
        private decimal? _RitenuteAccontiTfr;
        private decimal? _SaldoTfr;
        private decimal? _RitenuteSaldoTfr;
        private decimal? _RecuperoTesoreria;
        private decimal? _RivalutazioneTesoreria;
        private decimal? _ImponibileTfr;
        private decimal? _AccantonamentoTfrAzienda;
        private decimal? _AccantonamentoTfrFondo;
        private decimal? _AccantonamentoTfrTesoreria;
        private decimal? _RiduzioneContributoTfr;
        private decimal? _RiduzioneDL2032005;
        private decimal? _ContributoIvsTfrAzienda;
        private decimal? _ContributoIvsTfrFondo;
        private decimal? _QuotaRecuperataTesoreria;
        private decimal? _AliquotaTfr;
        private decimal? _RitenuteAcconto;
        private decimal? _ImpostaLorda;
        private decimal? _DetrazionePersonale;
        private decimal? _DetrazioneConiuge;
        private decimal? _DetrazioneFigli;
        private decimal? _DetrazioneAltre;
        private decimal? _DetrazioneOneri;
        private decimal? _FondiContributiAzienda;
        private decimal? _FondiContributiDipendente;
        private decimal? _FondiContributiAssoggettati;
        /// <summary>
        /// The yearly running figures live beside the monthly ones in the same record. Storing a
        /// monthly amount never updates its yearly counterpart here, so both must be written when a
        /// month is processed.
        /// </summary>
        private decimal? _ImponibileFiscaleAnno;
        private decimal? _ImpostaLordaAnno;
        private decimal? _DetrazioniAnno;
        private decimal? _ImpostaNettaAnno;
        private decimal? _ImpostaPagataAnno;
        private decimal? _ConguaglioFiscale;
        /// <summary>
        /// Day counts use int? and hold whole values; a count of 365 fits the three digits declared
        /// on its property.
        /// </summary>
        private int? _GiorniDetrazioniAnno;
        private decimal? _ImpostaRegionale;
        private decimal? _ImpostaRegionaleDovuta;
        private decimal? _ImpostaComunale;
        private decimal? _ImpostaComunaleAcconto;
        private decimal? _ImpostaRegionaleAnnoPrecedente;
        private decimal? _ImpostaComunaleAnnoPrecedente;
        private decimal? _ContributoSolidarieta;
        private decimal? _ContributoSolidarietaPrevCompl;
        private decimal? _ContributoAssistenziale;
        private decimal? _DetrazioneNucleiNumerosi;
        private decimal? _DetrazioneNucleiNumerosiPersa;
        private decimal? _TrattenutaPensionati;
        /// <summary>
        /// The AF fields come in pairs, one with and one without the Coniuge suffix. Adding a pair
        /// with + gives null when either side is null: 250.00 + null yields null, while (a ?? 0) +
        /// (b ?? 0) yields 250.00.
        /// </summary>
        private decimal? _AFIrpef;
        private decimal? _AFIrpefConiuge;
        private decimal? _AFCreditoIrpef;
        private decimal? _AFCreditoIrpefConiuge;
        private decimal? _AFIrpefRegionale;
        private decimal? _AFIrpefRegionaleConiuge;
        private decimal? _AFCreditoIrpefRegionale;
        private decimal? _AFCreditoIrpefRegionaleConiuge;
        private decimal? _AFIrpefComunale;
        private decimal? _AFIrpefComunaleConiuge;
        private decimal? _AFCreditoIrpefComunale;
        private decimal? _AFCreditoIrpefComunaleConiuge;
        private decimal? _AFIrpefAcconto1;
        private decimal? _AFIrpefAcconto1Coniuge;
        private decimal? _AFIrpefAcconto2;
        private decimal? _AFIrpefAcconto2Coniuge;
        private decimal? _AFTassazioneSeparata;
        private decimal? _AFTassazioneSeparataConiuge;
        private decimal? _AFAccontoIrpefComunale;
        private decimal? _AFAccontoIrpefComunaleConiuge;
        private decimal? _AFImpostaSostitutiva;
        private decimal? _AFImpostaSostitutivaConiuge;
        private decimal? _ImpostaComunaleDovuta;
        /// <summary>
        /// From here the declarations back properties that mostly carry no digit attributes,
        /// although the NR credits and three contribution fields further down do.
        /// </summary>
        private decimal? _AccantonamentoTfrSolidarieta;
        private decimal? _RecuperoTfrSolidarieta;
        private decimal? _CompetenzeLorde;
        private decimal? _Competenze;
        private decimal? _Trattenute;
        private decimal? _AliquotaContributoInps;
        private decimal? _AliquotaRiduzioneInps;
        private decimal? _ContributoInps;
        private decimal? _RiduzioneInps;
        private decimal? _RiduzioneInpsTfrFondo;
        private decimal? _RiduzioneInpsTfrTesoreria;
        private decimal? _ContributoInpsAggiuntivo1;
        private decimal? _ContributoInpsAggiuntivo2;
        private decimal? _RiduzioneInpsDl203Fondo;
        private decimal? _RiduzioneInpsDl203Tesoreria;
        private decimal? _ImpostaSostitutivaTesoreria;
        private decimal? _ArretratiTesoreria;
        private decimal? _InteressiArretratiTesoreria;
        private decimal? _RiduzioneCtrArretratiTesoreria;
        private decimal? _AFInteressi;
        private decimal? _EntiBilateraliImponibile;
        private decimal? _EntiBilateraliContributiAzienda;
        private decimal? _EntiBilateraliContributiDipendente;
        /// <summary>
        /// The NR variants mirror the non-NR credit fields one for one, but each is stored on its
        /// own. Setting AFCreditoIrpef does not touch AFCreditoIrpefNR.
        /// </summary>
        private decimal? _AFCreditoIrpefNR;
        private decimal? _AFCreditoIrpefConiugeNR;
        private decimal? _AFCreditoIrpefRegionaleNR;
        private decimal? _AFCreditoIrpefRegionaleConiugeNR;
        private decimal? _AFCreditoIrpefComunaleNR;
        private decimal? _AFCreditoIrpefComunaleConiugeNR;
        private decimal? _AFCreditoCedolareSeccaNR;
        private decimal? _AFCreditoCedolareSeccaConiugeNR;
        private decimal? _AFCedolareSecca;
        private decimal? _AFCedolareSeccaConiuge;
        private decimal? _AFCedolareSeccaAcconto1;
        private decimal? _AFCedolareSeccaAcconto1Coniuge;
        private decimal? _AFCedolareSeccaAcconto2;
        private decimal? _AFCedolareSeccaAcconto2Coniuge;
        private decimal? _AFContributoSolidarieta;
        private decimal? _AFContributoSolidarietaConiuge;
        private decimal? _AFCreditoCedolareSecca;
        private decimal? _AFCreditoCedolareSeccaConiuge;
        private decimal? _RiduzioneEdili;
        private decimal? _MalattiaEdile;
        /// <summary>
        /// Rounding-related amount. The setter stores exactly what it receives, so a value such as
        /// 0.375 keeps all three decimals.
        /// </summary>
        private decimal? _ArrotondamentoAttuale;
        private decimal? _RitenuteConguaglio;
        private decimal? _ContributoInpsMalattia;
        private decimal? _ContributoInpsMaternita;
        private decimal? _BonusDL662014;
        private decimal? _AccantonamentoTfrCassaEdile;
        private decimal? _AliquotaRiduzioneL1902015;
        private decimal? _QuotaQUIR;
        private decimal? _RiduzioneInpsTfrQUIR;
        private decimal? _RiduzioneInpsDl203QUIR;
        private decimal? _ImponibileEccedenteMassimale;
        private decimal? _ContributiEccedentiMassimale;
        private decimal? _AliquotaRinnovo;
        private decimal? _ContributoRinnovo;
        private decimal? _BonusCovid19;
        /// <summary>
        /// The sw fields are bool? and so have three states. A test written as swIncentivo == true
        /// treats null as false, while swIncentivo.Value throws InvalidOperationException when the
        /// field is null.
        /// </summary>
        private bool? _swMancatoRispettoMinimale;
        private int? _GiorniBonusCovid19;
        private decimal? _AnfCigPagamentoDiretto;
        private decimal? _BonusDL32020;
        private decimal? _AnfCigCaricoFis;
        private decimal? _RedditoSalvaguardia;
        private decimal? _BonusDL32020Dovuto;
        private decimal? _BonusDL32020AnnoPrecedente;
        private decimal? _DetrazioneUlteriore;
        private decimal? _DecontribuzioneSUD;
        private bool? _swIncentivo;
        private bool? _swDecontribuzione;
        private decimal? _RitenuteConguaglioBonusDL662014;
        private decimal? _RitenuteConguaglioBonusDL32020;
        private decimal? _EsoneroContributiL2342021;
        private decimal? _EsoneroRientroMaternita;
        private decimal? _AmmontareMance;
        private decimal? _ImponibileMance;
        private decimal? _RitenuteMance;
        private decimal? _CompensoSportivo;
        private decimal? _EsoneroContributiL2132023;
        private decimal? _EsoneroContributiParitaGenere;
        private decimal? _EsoneroArretratoParitaGenere;

        /// <summary>
        /// The last two backing fields belong to BonusNatale and BonusFiscale at the end of the
        /// class. Like the others, they start as null.
        /// </summary>
        private decimal? _BonusNatale;
        private decimal? _BonusFiscale;
        /// <summary>
        /// Record key, a non-nullable int. The setter passes the literal "Id", so renaming the
        /// property without changing the literal sends the old name. The setter calls
        /// OnPropertyChanged on every assignment, including one that repeats the current value.
        /// </summary>
        public int Id { get => _Id; set { _Id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// This field carries the payslip identifier that links this footer to bridator row.
        /// </summary>
        public int IdCedolini { get => _IdCedolini; set { _IdCedolini = value; OnPropertyChanged("IdCedolini"); } }

        /// <summary>
        /// The attributes give 5 integer and 2 decimal digits. A value of 123456.00 has six integer
        /// digits, one more than declared. The setter still stores it, because it applies no check
        /// of its own.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AnfCorrente { get => _AnfCorrente; set { _AnfCorrente = value; OnPropertyChanged("AnfCorrente"); } }

        /// <summary>
        /// Same 5 and 2 digit annotation as AnfCorrente. The arrears amount is a separate value and
        /// is not added into AnfCorrente by this class.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AnfArretrati { get => _AnfArretrati; set { _AnfArretrati = value; OnPropertyChanged("AnfArretrati"); } }

        /// <summary>
        /// Recovery amount, annotated like the two Anf fields above. decimal? accepts negative
        /// values and the setter does not reject them, so the sign convention rests with the code
        /// that fills it.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AnfRecupero { get => _AnfRecupero; set { _AnfRecupero = value; OnPropertyChanged("AnfRecupero"); } }

        /// <summary>
        /// Annotated with 6 integer and 2 decimal digits, one integer digit more than the Anf
        /// fields. For example, 999999.99 has six integer digits and fits, while 1000000.00 has
        /// seven.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipoMalattia { get => _AnticipoMalattia; set { _AnticipoMalattia = value; OnPropertyChanged("AnticipoMalattia"); } }

        /// <summary>
        /// Taxable figure paired with RitenutprineVani below. Setting one never changes the other,
        /// so both must be written together when the figure is recomputed.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibilprineVane { get => _ImponibilprineVane; set { _ImponibilprineVane = value; OnPropertyChanged("ImponibilprineVane"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenutprineVani { get => _RitenutprineVani; set { _RitenutprineVani = value; OnPropertyChanged("RitenutprineVani"); } }

        /// <summary>
        /// Taxable base for the additional IVS amount, paired with RitenuteIvsAggiuntivo. Each is
        /// annotated with 6 and 2 digits and notifies under its own name.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileIvsAggiuntivo { get => _ImponibileIvsAggiuntivo; set { _ImponibileIvsAggiuntivo = value; OnPropertyChanged("ImponibileIvsAggiuntivo"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteIvsAggiuntivo { get => _RitenuteIvsAggiuntivo; set { _RitenuteIvsAggiuntivo = value; OnPropertyChanged("RitenuteIvsAggiuntivo"); } }

        /// <summary>
        /// When many records are totalled with LINQ Sum over this decimal? property, nulls are
        /// skipped. Values 1000.00, null and 500.00 sum to 1500.00, while chaining them with +
        /// gives null.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileFiscale { get => _ImponibileFiscale; set { _ImponibileFiscale = value; OnPropertyChanged("ImponibileFiscale"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? DetrazioniMese { get => _DetrazioniMese; set { _DetrazioniMese = value; OnPropertyChanged("DetrazioniMese"); } }

        /// <summary>
        /// Lifted comparisons on decimal? return false when the value is null. RitenuteFiscali &gt;
        /// 0 and RitenuteFiscali &lt;= 0 are therefore both false for a record where this field was
        /// never filled.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteFiscali { get => _RitenuteFiscali; set { _RitenuteFiscali = value; OnPropertyChanged("RitenuteFiscali"); } }

        /// <summary>
        /// Union withholding, stored on its own. Any total that includes it must decide how to
        /// treat null, as with every amount here.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteSindacali { get => _RitenuteSindacali; set { _RitenuteSindacali = value; OnPropertyChanged("RitenuteSindacali"); } }

        /// <summary>
        /// Netto is stored, not computed. Changing Competenze or Trattenute afterwards leaves Netto
        /// at whatever value was last assigned to it.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Netto { get => _Netto; set { _Netto = value; OnPropertyChanged("Netto"); } }

        /// <summary>
        /// Premi values are split into four separate properties: amount, contributions, taxable
        /// base and withholding. Nothing here checks that, say, ImponibilePremi is no greater than
        /// AmmontarePremi.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AmmontarePremi { get => _AmmontarePremi; set { _AmmontarePremi = value; OnPropertyChanged("AmmontarePremi"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributiPremi { get => _ContributiPremi; set { _ContributiPremi = value; OnPropertyChanged("ContributiPremi"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibilePremi { get => _ImponibilePremi; set { _ImponibilePremi = value; OnPropertyChanged("ImponibilePremi"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenutePremi { get => _RitenutePremi; set { _RitenutePremi = value; OnPropertyChanged("RitenutePremi"); } }

        /// <summary>
        /// The arrears group has contributions, taxable base and withholding, but no gross amount
        /// property of its own. AliquotaArretrati further down holds the rate that goes with it.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributiArretrati { get => _ContributiArretrati; set { _ContributiArretrati = value; OnPropertyChanged("ContributiArretrati"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileArretrati { get => _ImponibileArretrati; set { _ImponibileArretrati = value; OnPropertyChanged("ImponibileArretrati"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteArretrati { get => _RitenuteArretrati; set { _RitenuteArretrati = value; OnPropertyChanged("RitenuteArretrati"); } }

        /// <summary>
        /// The notice-period group follows the same contributions, taxable base and withholding
        /// layout as the arrears group. Its rate is kept in AliquotaPreavviso.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributiPreavviso { get => _ContributiPreavviso; set { _ContributiPreavviso = value; OnPropertyChanged("ContributiPreavviso"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibilePreavviso { get => _ImponibilePreavviso; set { _ImponibilePreavviso = value; OnPropertyChanged("ImponibilePreavviso"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenutePreavviso { get => _RitenutePreavviso; set { _RitenutePreavviso = value; OnPropertyChanged("RitenutePreavviso"); } }

        /// <summary>
        /// Taxable base and withholding for the incentive amount come as a pair with no
        /// contributions field, unlike the premi, arretrati and preavviso groups.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileIncentivoEsodo { get => _ImponibileIncentivoEsodo; set { _ImponibileIncentivoEsodo = value; OnPropertyChanged("ImponibileIncentivoEsodo"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteIncentivoEsodo { get => _RitenuteIncentivoEsodo; set { _RitenuteIncentivoEsodo = value; OnPropertyChanged("RitenuteIncentivoEsodo"); } }

        /// <summary>
        /// Adjustment amount annotated with 6 and 2 digits. It may be negative, because decimal?
        /// allows it and the setter stores the value unchanged.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ConguaglioIvsAggiuntivo { get => _ConguaglioIvsAggiuntivo; set { _ConguaglioIvsAggiuntivo = value; OnPropertyChanged("ConguaglioIvsAggiuntivo"); } }

        /// <summary>
        /// Rate fields take 2 integer digits. 23.00 fits, while 100.00 needs three integer digits
        /// and so exceeds the annotation.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AliquotaArretrati { get => _AliquotaArretrati; set { _AliquotaArretrati = value; OnPropertyChanged("AliquotaArretrati"); } }

        /// <summary>
        /// Rate for the notice-period group, annotated with 2 and 2 digits like AliquotaArretrati.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AliquotaPreavviso { get => _AliquotaPreavviso; set { _AliquotaPreavviso = value; OnPropertyChanged("AliquotaPreavviso"); } }

        /// <summary>
        /// The TFR amounts come in pairs of a gross figure and its withholding: anticipi, acconti
        /// and saldo. Each pair must be stored together, since neither member derives the other.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AnticipiTfr { get => _AnticipiTfr; set { _AnticipiTfr = value; OnPropertyChanged("AnticipiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAnticipiTfr { get => _RitenuteAnticipiTfr; set { _RitenuteAnticipiTfr = value; OnPropertyChanged("RitenuteAnticipiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccontiTfr { get => _AccontiTfr; set { _AccontiTfr = value; OnPropertyChanged("AccontiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAccontiTfr { get => _RitenuteAccontiTfr; set { _RitenuteAccontiTfr = value; OnPropertyChanged("RitenuteAccontiTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? SaldoTfr { get => _SaldoTfr; set { _SaldoTfr = value; OnPropertyChanged("SaldoTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteSaldoTfr { get => _RitenuteSaldoTfr; set { _RitenuteSaldoTfr = value; OnPropertyChanged("RitenuteSaldoTfr"); } }

        /// <summary>
        /// Recovery and revaluation figures kept as two independent amounts. A net value between
        /// them is not stored here and must be computed by the caller with null handled.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RecuperoTesoreria { get => _RecuperoTesoreria; set { _RecuperoTesoreria = value; OnPropertyChanged("RecuperoTesoreria"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RivalutazioneTesoreria { get => _RivalutazioneTesoreria; set { _RivalutazioneTesoreria = value; OnPropertyChanged("RivalutazioneTesoreria"); } }

        /// <summary>
        /// Taxable base for the TFR figures, annotated with 6 and 2 digits. The rate applied to it
        /// sits in AliquotaTfr, and no product of the two is computed here.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileTfr { get => _ImponibileTfr; set { _ImponibileTfr = value; OnPropertyChanged("ImponibileTfr"); } }

        /// <summary>
        /// Three provision amounts by destination: Azienda, Fondo and Tesoreria. A total of the
        /// three must treat null explicitly, for example (a ?? 0) + (b ?? 0) + (c ?? 0).
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoTfrAzienda { get => _AccantonamentoTfrAzienda; set { _AccantonamentoTfrAzienda = value; OnPropertyChanged("AccantonamentoTfrAzienda"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoTfrFondo { get => _AccantonamentoTfrFondo; set { _AccantonamentoTfrFondo = value; OnPropertyChanged("AccantonamentoTfrFondo"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoTfrTesoreria { get => _AccantonamentoTfrTesoreria; set { _AccantonamentoTfrTesoreria = value; OnPropertyChanged("AccantonamentoTfrTesoreria"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RiduzioneContributoTfr { get => _RiduzioneContributoTfr; set { _RiduzioneContributoTfr = value; OnPropertyChanged("RiduzioneContributoTfr"); } }

        /// <summary>
        /// The name is used as it stands. This reduction is stored separately from
        /// RiduzioneContributoTfr above, and neither property updates the other.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RiduzioneDL2032005 { get => _RiduzioneDL2032005; set { _RiduzioneDL2032005 = value; OnPropertyChanged("RiduzioneDL2032005"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoIvsTfrAzienda { get => _ContributoIvsTfrAzienda; set { _ContributoIvsTfrAzienda = value; OnPropertyChanged("ContributoIvsTfrAzienda"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoIvsTfrFondo { get => _ContributoIvsTfrFondo; set { _ContributoIvsTfrFondo = value; OnPropertyChanged("ContributoIvsTfrFondo"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? QuotaRecuperataTesoreria { get => _QuotaRecuperataTesoreria; set { _QuotaRecuperataTesoreria = value; OnPropertyChanged("QuotaRecuperataTesoreria"); } }

        /// <summary>
        /// TFR rate with 2 integer and 2 decimal digits. A rate like 6.91 fits within those limits.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AliquotaTfr { get => _AliquotaTfr; set { _AliquotaTfr = value; OnPropertyChanged("AliquotaTfr"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteAcconto { get => _RitenuteAcconto; set { _RitenuteAcconto = value; OnPropertyChanged("RitenuteAcconto"); } }

        /// <summary>
        /// Monthly gross tax, stored independently of the yearly ImpostaLordaAnno further down.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaLorda { get => _ImpostaLorda; set { _ImpostaLorda = value; OnPropertyChanged("ImpostaLorda"); } }

        /// <summary>
        /// Deduction fields take only 4 integer digits, fewer than most amounts here. 9999.99 fits,
        /// while 12000.00 has five integer digits and exceeds the annotation.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazionePersonale { get => _DetrazionePersonale; set { _DetrazionePersonale = value; OnPropertyChanged("DetrazionePersonale"); } }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneConiuge { get => _DetrazioneConiuge; set { _DetrazioneConiuge = value; OnPropertyChanged("DetrazioneConiuge"); } }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneFigli { get => _DetrazioneFigli; set { _DetrazioneFigli = value; OnPropertyChanged("DetrazioneFigli"); } }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneAltre { get => _DetrazioneAltre; set { _DetrazioneAltre = value; OnPropertyChanged("DetrazioneAltre"); } }

        /// <summary>
        /// Last of the five deduction components. DetrazioniMese is a separate stored value and is
        /// not kept equal to their sum.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneOneri { get => _DetrazioneOneri; set { _DetrazioneOneri = value; OnPropertyChanged("DetrazioneOneri"); } }

        /// <summary>
        /// Three fund contribution amounts for the company, the employee and the part subject to
        /// contributions. Each is annotated with 6 and 2 digits and stored independently.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? FondiContributiAzienda { get => _FondiContributiAzienda; set { _FondiContributiAzienda = value; OnPropertyChanged("FondiContributiAzienda"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? FondiContributiDipendente { get => _FondiContributiDipendente; set { _FondiContributiDipendente = value; OnPropertyChanged("FondiContributiDipendente"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? FondiContributiAssoggettati { get => _FondiContributiAssoggettati; set { _FondiContributiAssoggettati = value; OnPropertyChanged("FondiContributiAssoggettati"); } }

        /// <summary>
        /// Yearly taxable total. Progressive totals are not accumulated by this class; whoever
        /// processes a month must write the updated figure.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImponibileFiscaleAnno { get => _ImponibileFiscaleAnno; set { _ImponibileFiscaleAnno = value; OnPropertyChanged("ImponibileFiscaleAnno"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaLordaAnno { get => _ImpostaLordaAnno; set { _ImpostaLordaAnno = value; OnPropertyChanged("ImpostaLordaAnno"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? DetrazioniAnno { get => _DetrazioniAnno; set { _DetrazioniAnno = value; OnPropertyChanged("DetrazioniAnno"); } }

        /// <summary>
        /// Stored rather than derived. Computing ImpostaLordaAnno - DetrazioniAnno with 5000.00 and
        /// null gives null, so a caller that derives this figure must decide what a missing operand
        /// means.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaNettaAnno { get => _ImpostaNettaAnno; set { _ImpostaNettaAnno = value; OnPropertyChanged("ImpostaNettaAnno"); } }

        /// <summary>
        /// Tax paid in the year, stored alongside ImpostaNettaAnno. Any difference between the two
        /// must be computed outside this class.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaPagataAnno { get => _ImpostaPagataAnno; set { _ImpostaPagataAnno = value; OnPropertyChanged("ImpostaPagataAnno"); } }

        /// <summary>
        /// Adjustment amount whose sign can be either way. With a null value, both
        /// ConguaglioFiscale &gt; 0 and ConguaglioFiscale &lt; 0 are false, so neither branch of
        /// such tests runs.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ConguaglioFiscale { get => _ConguaglioFiscale; set { _ConguaglioFiscale = value; OnPropertyChanged("ConguaglioFiscale"); } }

        /// <summary>
        /// Day count stored as a nullable int. Bridator single attribute allows three integer digits (up
        /// to 999), and it has no decimals attribute because the value is whole.
        /// </summary>
        [CifreIntere(3)]
        public int? GiorniDetrazioniAnno { get => _GiorniDetrazioniAnno; set { _GiorniDetrazioniAnno = value; OnPropertyChanged("GiorniDetrazioniAnno"); } }

        /// <summary>
        /// Regional tax and the regional tax due are two stored values annotated with 6 and 2
        /// digits. The class does not keep them equal or compare them.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaRegionale { get => _ImpostaRegionale; set { _ImpostaRegionale = value; OnPropertyChanged("ImpostaRegionale"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaRegionaleDovuta { get => _ImpostaRegionaleDovuta; set { _ImpostaRegionaleDovuta = value; OnPropertyChanged("ImpostaRegionaleDovuta"); } }

        /// <summary>
        /// Municipal tax, its advance and, further down, the amount due are three independent
        /// amounts with no link between them here.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaComunale { get => _ImpostaComunale; set { _ImpostaComunale = value; OnPropertyChanged("ImpostaComunale"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaComunaleAcconto { get => _ImpostaComunaleAcconto; set { _ImpostaComunaleAcconto = value; OnPropertyChanged("ImpostaComunaleAcconto"); } }

        /// <summary>
        /// Prior-year regional and municipal figures are stored beside the current ones. Nothing
        /// clears or rolls them over when a new year begins.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaRegionaleAnnoPrecedente { get => _ImpostaRegionaleAnnoPrecedente; set { _ImpostaRegionaleAnnoPrecedente = value; OnPropertyChanged("ImpostaRegionaleAnnoPrecedente"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaComunaleAnnoPrecedente { get => _ImpostaComunaleAnnoPrecedente; set { _ImpostaComunaleAnnoPrecedente = value; OnPropertyChanged("ImpostaComunaleAnnoPrecedente"); } }

        /// <summary>
        /// Two solidarity contribution amounts, one plain and one with the PrevCompl suffix. Each
        /// is stored and notified on its own.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoSolidarieta { get => _ContributoSolidarieta; set { _ContributoSolidarieta = value; OnPropertyChanged("ContributoSolidarieta"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoSolidarietaPrevCompl { get => _ContributoSolidarietaPrevCompl; set { _ContributoSolidarietaPrevCompl = value; OnPropertyChanged("ContributoSolidarietaPrevCompl"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoAssistenziale { get => _ContributoAssistenziale; set { _ContributoAssistenziale = value; OnPropertyChanged("ContributoAssistenziale"); } }

        /// <summary>
        /// The deduction and its lost part are separate amounts. Any net value between them must be
        /// computed by the caller with null in mind.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? DetrazioneNucleiNumerosi { get => _DetrazioneNucleiNumerosi; set { _DetrazioneNucleiNumerosi = value; OnPropertyChanged("DetrazioneNucleiNumerosi"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? DetrazioneNucleiNumerosiPersa { get => _DetrazioneNucleiNumerosiPersa; set { _DetrazioneNucleiNumerosiPersa = value; OnPropertyChanged("DetrazioneNucleiNumerosiPersa"); } }

        /// <summary>
        /// Deduction amount annotated with 6 and 2 digits, stored as given with no sign check.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? TrattenutaPensionati { get => _TrattenutaPensionati; set { _TrattenutaPensionati = value; OnPropertyChanged("TrattenutaPensionati"); } }

        /// <summary>
        /// AF amounts take 5 integer and 2 decimal digits, one fewer than most monthly amounts.
        /// 99999.99 fits, while 100000.00 has six integer digits.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpef { get => _AFIrpef; set { _AFIrpef = value; OnPropertyChanged("AFIrpef"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefConiuge { get => _AFIrpefConiuge; set { _AFIrpefConiuge = value; OnPropertyChanged("AFIrpefConiuge"); } }

        /// <summary>
        /// The credit pairs mirror the AFIrpef pairs, with and without Coniuge. Each value is
        /// stored on its own, so a credit and its matching debit are not netted here.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpef { get => _AFCreditoIrpef; set { _AFCreditoIrpef = value; OnPropertyChanged("AFCreditoIrpef"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefConiuge { get => _AFCreditoIrpefConiuge; set { _AFCreditoIrpefConiuge = value; OnPropertyChanged("AFCreditoIrpefConiuge"); } }

        /// <summary>
        /// The regional AF pairs follow the same Coniuge layout and the same 5 and 2 digit
        /// annotation as the IRPEF pairs.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefRegionale { get => _AFIrpefRegionale; set { _AFIrpefRegionale = value; OnPropertyChanged("AFIrpefRegionale"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefRegionaleConiuge { get => _AFIrpefRegionaleConiuge; set { _AFIrpefRegionaleConiuge = value; OnPropertyChanged("AFIrpefRegionaleConiuge"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefRegionale { get => _AFCreditoIrpefRegionale; set { _AFCreditoIrpefRegionale = value; OnPropertyChanged("AFCreditoIrpefRegionale"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefRegionaleConiuge { get => _AFCreditoIrpefRegionaleConiuge; set { _AFCreditoIrpefRegionaleConiuge = value; OnPropertyChanged("AFCreditoIrpefRegionaleConiuge"); } }

        /// <summary>
        /// The municipal AF pairs follow the same layout. A sum across the regional and municipal
        /// parts must treat each null member.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefComunale { get => _AFIrpefComunale; set { _AFIrpefComunale = value; OnPropertyChanged("AFIrpefComunale"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefComunaleConiuge { get => _AFIrpefComunaleConiuge; set { _AFIrpefComunaleConiuge = value; OnPropertyChanged("AFIrpefComunaleConiuge"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefComunale { get => _AFCreditoIrpefComunale; set { _AFCreditoIrpefComunale = value; OnPropertyChanged("AFCreditoIrpefComunale"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefComunaleConiuge { get => _AFCreditoIrpefComunaleConiuge; set { _AFCreditoIrpefComunaleConiuge = value; OnPropertyChanged("AFCreditoIrpefComunaleConiuge"); } }

        /// <summary>
        /// First and second advance, each with a Coniuge counterpart. That makes four independent
        /// values, and none of them is derived from another.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefAcconto1 { get => _AFIrpefAcconto1; set { _AFIrpefAcconto1 = value; OnPropertyChanged("AFIrpefAcconto1"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefAcconto1Coniuge { get => _AFIrpefAcconto1Coniuge; set { _AFIrpefAcconto1Coniuge = value; OnPropertyChanged("AFIrpefAcconto1Coniuge"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefAcconto2 { get => _AFIrpefAcconto2; set { _AFIrpefAcconto2 = value; OnPropertyChanged("AFIrpefAcconto2"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFIrpefAcconto2Coniuge { get => _AFIrpefAcconto2Coniuge; set { _AFIrpefAcconto2Coniuge = value; OnPropertyChanged("AFIrpefAcconto2Coniuge"); } }

        /// <summary>
        /// Separate-taxation pair with the same 5 and 2 digits and the same with/without Coniuge
        /// split as the other AF pairs.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFTassazioneSeparata { get => _AFTassazioneSeparata; set { _AFTassazioneSeparata = value; OnPropertyChanged("AFTassazioneSeparata"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFTassazioneSeparataConiuge { get => _AFTassazioneSeparataConiuge; set { _AFTassazioneSeparataConiuge = value; OnPropertyChanged("AFTassazioneSeparataConiuge"); } }

        /// <summary>
        /// Municipal advance pair, kept apart from AFIrpefComunale and its credit; nothing here
        /// adds them together.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFAccontoIrpefComunale { get => _AFAccontoIrpefComunale; set { _AFAccontoIrpefComunale = value; OnPropertyChanged("AFAccontoIrpefComunale"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFAccontoIrpefComunaleConiuge { get => _AFAccontoIrpefComunaleConiuge; set { _AFAccontoIrpefComunaleConiuge = value; OnPropertyChanged("AFAccontoIrpefComunaleConiuge"); } }

        /// <summary>
        /// Substitute-tax pair, annotated like the other AF pairs.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFImpostaSostitutiva { get => _AFImpostaSostitutiva; set { _AFImpostaSostitutiva = value; OnPropertyChanged("AFImpostaSostitutiva"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFImpostaSostitutivaConiuge { get => _AFImpostaSostitutivaConiuge; set { _AFImpostaSostitutivaConiuge = value; OnPropertyChanged("AFImpostaSostitutivaConiuge"); } }

        /// <summary>
        /// Annotated with 6 integer digits, unlike the 5 used by the AF fields just above.
        /// 123456.00 fits here but would exceed the AF annotation.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ImpostaComunaleDovuta { get => _ImpostaComunaleDovuta; set { _ImpostaComunaleDovuta = value; OnPropertyChanged("ImpostaComunaleDovuta"); } }



        /// <summary>
        /// This property and those that follow carry no digit attributes. A reflection lookup such
        /// as GetCustomAttribute for CifreIntere returns null here, so any code that reads the
        /// attributes must handle that case.
        /// </summary>
        public decimal? AccantonamentoTfrSolidarieta { get => _AccantonamentoTfrSolidarieta; set { _AccantonamentoTfrSolidarieta = value; OnPropertyChanged("AccantonamentoTfrSolidarieta"); } }

        public decimal? RecuperoTfrSolidarieta { get => _RecuperoTfrSolidarieta; set { _RecuperoTfrSolidarieta = value; OnPropertyChanged("RecuperoTfrSolidarieta"); } }

        /// <summary>
        /// Gross pay, stored separately from Competenze below, and neither value is derived from
        /// the other.
        /// </summary>
        public decimal? CompetenzeLorde { get => _CompetenzeLorde; set { _CompetenzeLorde = value; OnPropertyChanged("CompetenzeLorde"); } }

        /// <summary>
        /// Pay and deductions are stored, not derived. (Competenze ?? 0) - (Trattenute ?? 0) with
        /// 1500.00 and null gives 1500.00, while the plain difference gives null.
        /// </summary>
        public decimal? Competenze { get => _Competenze; set { _Competenze = value; OnPropertyChanged("Competenze"); } }

        public decimal? Trattenute { get => _Trattenute; set { _Trattenute = value; OnPropertyChanged("Trattenute"); } }

        /// <summary>
        /// Contribution and reduction rates with no digit attributes, unlike AliquotaTfr with its 2
        /// integer digits. Any limit on their range has to come from the code that fills them.
        /// </summary>
        public decimal? AliquotaContributoInps { get => _AliquotaContributoInps; set { _AliquotaContributoInps = value; OnPropertyChanged("AliquotaContributoInps"); } }

        public decimal? AliquotaRiduzioneInps { get => _AliquotaRiduzioneInps; set { _AliquotaRiduzioneInps = value; OnPropertyChanged("AliquotaRiduzioneInps"); } }

        /// <summary>
        /// Contribution amount stored as given. Its rate and its reduction are separate properties
        /// and are not multiplied or subtracted here.
        /// </summary>
        public decimal? ContributoInps { get => _ContributoInps; set { _ContributoInps = value; OnPropertyChanged("ContributoInps"); } }
        public decimal? RiduzioneInps { get => _RiduzioneInps; set { _RiduzioneInps = value; OnPropertyChanged("RiduzioneInps"); } }

        /// <summary>
        /// TFR reduction split by destination, Fondo and Tesoreria, with a QUIR share further down.
        /// Three values to combine with null handled.
        /// </summary>
        public decimal? RiduzioneInpsTfrFondo { get => _RiduzioneInpsTfrFondo; set { _RiduzioneInpsTfrFondo = value; OnPropertyChanged("RiduzioneInpsTfrFondo"); } }

        public decimal? RiduzioneInpsTfrTesoreria { get => _RiduzioneInpsTfrTesoreria; set { _RiduzioneInpsTfrTesoreria = value; OnPropertyChanged("RiduzioneInpsTfrTesoreria"); } }

        /// <summary>
        /// Two additional contribution amounts numbered 1 and 2, each stored and notified
        /// independently.
        /// </summary>
        public decimal? ContributoInpsAggiuntivo1 { get => _ContributoInpsAggiuntivo1; set { _ContributoInpsAggiuntivo1 = value; OnPropertyChanged("ContributoInpsAggiuntivo1"); } }
        public decimal? ContributoInpsAggiuntivo2 { get => _ContributoInpsAggiuntivo2; set { _ContributoInpsAggiuntivo2 = value; OnPropertyChanged("ContributoInpsAggiuntivo2"); } }

        /// <summary>
        /// The Dl203 reductions are split by destination like the TFR reductions above, with their
        /// own QUIR share further down.
        /// </summary>
        public decimal? RiduzioneInpsDl203Fondo { get => _RiduzioneInpsDl203Fondo; set { _RiduzioneInpsDl203Fondo = value; OnPropertyChanged("RiduzioneInpsDl203Fondo"); } }

        public decimal? RiduzioneInpsDl203Tesoreria { get => _RiduzioneInpsDl203Tesoreria; set { _RiduzioneInpsDl203Tesoreria = value; OnPropertyChanged("RiduzioneInpsDl203Tesoreria"); } }

        /// <summary>
        /// Substitute tax on the treasury share, stored with no digit attributes.
        /// </summary>
        public decimal? ImpostaSostitutivaTesoreria { get => _ImpostaSostitutivaTesoreria; set { _ImpostaSostitutivaTesoreria = value; OnPropertyChanged("ImpostaSostitutivaTesoreria"); } }

        /// <summary>
        /// Treasury arrears, their interest and the related contribution reduction are three
        /// amounts with no link between them here.
        /// </summary>
        public decimal? ArretratiTesoreria { get => _ArretratiTesoreria; set { _ArretratiTesoreria = value; OnPropertyChanged("ArretratiTesoreria"); } }

        public decimal? InteressiArretratiTesoreria { get => _InteressiArretratiTesoreria; set { _InteressiArretratiTesoreria = value; OnPropertyChanged("InteressiArretratiTesoreria"); } }

        public decimal? RiduzioneCtrArretratiTesoreria { get => _RiduzioneCtrArretratiTesoreria; set { _RiduzioneCtrArretratiTesoreria = value; OnPropertyChanged("RiduzioneCtrArretratiTesoreria"); } }

        /// <summary>
        /// Unlike most AF fields above, AFInteressi carries no digit attributes, so an
        /// attribute-driven reader finds none for it.
        /// </summary>
        public decimal? AFInteressi { get => _AFInteressi; set { _AFInteressi = value; OnPropertyChanged("AFInteressi"); } }

        /// <summary>
        /// Bilateral-body taxable base and contributions for the company and the employee.
        /// Contributions are stored, not computed from the base.
        /// </summary>
        public decimal? EntiBilateraliImponibile { get => _EntiBilateraliImponibile; set { _EntiBilateraliImponibile = value; OnPropertyChanged("EntiBilateraliImponibile"); } }
        public decimal? EntiBilateraliContributiAzienda { get => _EntiBilateraliContributiAzienda; set { _EntiBilateraliContributiAzienda = value; OnPropertyChanged("EntiBilateraliContributiAzienda"); } }

        public decimal? EntiBilateraliContributiDipendente { get => _EntiBilateraliContributiDipendente; set { _EntiBilateraliContributiDipendente = value; OnPropertyChanged("EntiBilateraliContributiDipendente"); } }

        /// <summary>
        /// The NR credits are annotated with 5 and 2 digits, the same as their non-NR counterparts.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefNR { get => _AFCreditoIrpefNR; set { _AFCreditoIrpefNR = value; OnPropertyChanged("AFCreditoIrpefNR"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefConiugeNR { get => _AFCreditoIrpefConiugeNR; set { _AFCreditoIrpefConiugeNR = value; OnPropertyChanged("AFCreditoIrpefConiugeNR"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefRegionaleNR { get => _AFCreditoIrpefRegionaleNR; set { _AFCreditoIrpefRegionaleNR = value; OnPropertyChanged("AFCreditoIrpefRegionaleNR"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefRegionaleConiugeNR { get => _AFCreditoIrpefRegionaleConiugeNR; set { _AFCreditoIrpefRegionaleConiugeNR = value; OnPropertyChanged("AFCreditoIrpefRegionaleConiugeNR"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefComunaleNR { get => _AFCreditoIrpefComunaleNR; set { _AFCreditoIrpefComunaleNR = value; OnPropertyChanged("AFCreditoIrpefComunaleNR"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AFCreditoIrpefComunaleConiugeNR { get => _AFCreditoIrpefComunaleConiugeNR; set { _AFCreditoIrpefComunaleConiugeNR = value; OnPropertyChanged("AFCreditoIrpefComunaleConiugeNR"); } }

        /// <summary>
        /// The cedolare secca NR credits carry no digit attributes, unlike the IRPEF NR credits
        /// just above.
        /// </summary>
        public decimal? AFCreditoCedolareSeccaNR { get => _AFCreditoCedolareSeccaNR; set { _AFCreditoCedolareSeccaNR = value; OnPropertyChanged("AFCreditoCedolareSeccaNR"); } }
        public decimal? AFCreditoCedolareSeccaConiugeNR { get => _AFCreditoCedolareSeccaConiugeNR; set { _AFCreditoCedolareSeccaConiugeNR = value; OnPropertyChanged("AFCreditoCedolareSeccaConiugeNR"); } }
        /// <summary>
        /// Cedolare secca amount, advances 1 and 2, and the Coniuge counterparts: six independent
        /// values with no attributes.
        /// </summary>
        public decimal? AFCedolareSecca { get => _AFCedolareSecca; set { _AFCedolareSecca = value; OnPropertyChanged("AFCedolareSecca"); } }
        public decimal? AFCedolareSeccaConiuge { get => _AFCedolareSeccaConiuge; set { _AFCedolareSeccaConiuge = value; OnPropertyChanged("AFCedolareSeccaConiuge"); } }
        public decimal? AFCedolareSeccaAcconto1 { get => _AFCedolareSeccaAcconto1; set { _AFCedolareSeccaAcconto1 = value; OnPropertyChanged("AFCedolareSeccaAcconto1"); } }
        public decimal? AFCedolareSeccaAcconto1Coniuge { get => _AFCedolareSeccaAcconto1Coniuge; set { _AFCedolareSeccaAcconto1Coniuge = value; OnPropertyChanged("AFCedolareSeccaAcconto1Coniuge"); } }
        public decimal? AFCedolareSeccaAcconto2 { get => _AFCedolareSeccaAcconto2; set { _AFCedolareSeccaAcconto2 = value; OnPropertyChanged("AFCedolareSeccaAcconto2"); } }
        public decimal? AFCedolareSeccaAcconto2Coniuge { get => _AFCedolareSeccaAcconto2Coniuge; set { _AFCedolareSeccaAcconto2Coniuge = value; OnPropertyChanged("AFCedolareSeccaAcconto2Coniuge"); } }
        /// <summary>
        /// Solidarity contribution pair in the AF group, separate from ContributoSolidarieta above.
        /// </summary>
        public decimal? AFContributoSolidarieta { get => _AFContributoSolidarieta; set { _AFContributoSolidarieta = value; OnPropertyChanged("AFContributoSolidarieta"); } }
        public decimal? AFContributoSolidarietaConiuge { get => _AFContributoSolidarietaConiuge; set { _AFContributoSolidarietaConiuge = value; OnPropertyChanged("AFContributoSolidarietaConiuge"); } }
        public decimal? AFCreditoCedolareSecca { get => _AFCreditoCedolareSecca; set { _AFCreditoCedolareSecca = value; OnPropertyChanged("AFCreditoCedolareSecca"); } }
        /// <summary>
        /// Written over several lines but with the same behaviour as the single-line properties:
        /// store, then notify with the literal name.
        /// </summary>
        public decimal? AFCreditoCedolareSeccaConiuge
        {
            get => _AFCreditoCedolareSeccaConiuge; set { _AFCreditoCedolareSeccaConiuge = value; OnPropertyChanged("AFCreditoCedolareSeccaConiuge"); }
        }

        /// <summary>
        /// Amounts with no digit attributes, each stored and notified independently.
        /// </summary>
        public decimal? RiduzioneEdili { get => _RiduzioneEdili; set { _RiduzioneEdili = value; OnPropertyChanged("RiduzioneEdili"); } }
        public decimal? MalattiaEdile { get => _MalattiaEdile; set { _MalattiaEdile = value; OnPropertyChanged("MalattiaEdile"); } }
        /// <summary>
        /// decimal keeps its scale: 0.5 and 0.50 compare equal but format differently, and the
        /// setter keeps whichever scale it receives.
        /// </summary>
        public decimal? ArrotondamentoAttuale { get => _ArrotondamentoAttuale; set { _ArrotondamentoAttuale = value; OnPropertyChanged("ArrotondamentoAttuale"); } }

        /// <summary>
        /// Annotated with 6 and 2 digits again after the run of unannotated properties above.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RitenuteConguaglio { get => _RitenuteConguaglio; set { _RitenuteConguaglio = value; OnPropertyChanged("RitenuteConguaglio"); } }

        /// <summary>
        /// Malattia and Maternita contributions are annotated with 6 and 2 digits. They are
        /// separate from ContributoInps and are not added into it here.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoInpsMalattia { get => _ContributoInpsMalattia; set { _ContributoInpsMalattia = value; OnPropertyChanged("ContributoInpsMalattia"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoInpsMaternita { get => _ContributoInpsMaternita; set { _ContributoInpsMaternita = value; OnPropertyChanged("ContributoInpsMaternita"); } }

        /// <summary>
        /// The name is used as it stands. This amount has no digit attributes, and its adjustment
        /// withholding is stored in RitenuteConguaglioBonusDL662014.
        /// </summary>
        public decimal? BonusDL662014 { get => _BonusDL662014; set { _BonusDL662014 = value; OnPropertyChanged("BonusDL662014"); } }
        public decimal? AccantonamentoTfrCassaEdile { get => _AccantonamentoTfrCassaEdile; set { _AccantonamentoTfrCassaEdile = value; OnPropertyChanged("AccantonamentoTfrCassaEdile"); } }
        /// <summary>
        /// Rate with no digit attributes, held as decimal? like the other rates.
        /// </summary>
        public decimal? AliquotaRiduzioneL1902015 { get => _AliquotaRiduzioneL1902015; set { _AliquotaRiduzioneL1902015 = value; OnPropertyChanged("AliquotaRiduzioneL1902015"); } }
        /// <summary>
        /// QUIR share and its two reductions, completing the Fondo, Tesoreria and QUIR splits of
        /// the reductions above.
        /// </summary>
        public decimal? QuotaQUIR { get => _QuotaQUIR; set { _QuotaQUIR = value; OnPropertyChanged("QuotaQUIR"); } }
        public decimal? RiduzioneInpsTfrQUIR { get => _RiduzioneInpsTfrQUIR; set { _RiduzioneInpsTfrQUIR = value; OnPropertyChanged("RiduzioneInpsTfrQUIR"); } }
        public decimal? RiduzioneInpsDl203QUIR { get => _RiduzioneInpsDl203QUIR; set { _RiduzioneInpsDl203QUIR = value; OnPropertyChanged("RiduzioneInpsDl203QUIR"); } }
        /// <summary>
        /// Taxable amount above the ceiling and the contributions on it. The contributions are
        /// stored, not derived from the taxable amount.
        /// </summary>
        public decimal? ImponibileEccedenteMassimale { get => _ImponibileEccedenteMassimale; set { _ImponibileEccedenteMassimale = value; OnPropertyChanged("ImponibileEccedenteMassimale"); } }
        public decimal? ContributiEccedentiMassimale { get => _ContributiEccedentiMassimale; set { _ContributiEccedentiMassimale = value; OnPropertyChanged("ContributiEccedentiMassimale"); } }
        /// <summary>
        /// Renewal rate and contribution stored side by side. The contribution is not computed from
        /// the rate here.
        /// </summary>
        public decimal? AliquotaRinnovo { get => _AliquotaRinnovo; set { _AliquotaRinnovo = value; OnPropertyChanged("AliquotaRinnovo"); } }
        public decimal? ContributoRinnovo { get => _ContributoRinnovo; set { _ContributoRinnovo = value; OnPropertyChanged("ContributoRinnovo"); } }
        /// <summary>
        /// Bonus amount paired with the day count in GiorniBonusCovid19 below. Neither value is
        /// derived from the other.
        /// </summary>
        public decimal? BonusCovid19 { get => _BonusCovid19; set { _BonusCovid19 = value; OnPropertyChanged("BonusCovid19"); } }
        /// <summary>
        /// Three-state flag. Code that treats null as "not set" must check HasValue before reading
        /// Value.
        /// </summary>
        public bool? swMancatoRispettoMinimale { get => _swMancatoRispettoMinimale; set { _swMancatoRispettoMinimale = value; OnPropertyChanged("swMancatoRispettoMinimale"); } }
        /// <summary>
        /// Nullable day count with no digit attribute, unlike GiorniDetrazioniAnno with its 3
        /// digits.
        /// </summary>
        public int? GiorniBonusCovid19 { get => _GiorniBonusCovid19; set { _GiorniBonusCovid19 = value; OnPropertyChanged("GiorniBonusCovid19"); } }
        /// <summary>
        /// ANF amounts related to CIG, one for direct payment and one charged to the tax side. They
        /// are stored apart from AnfCorrente.
        /// </summary>
        public decimal? AnfCigPagamentoDiretto { get => _AnfCigPagamentoDiretto; set { _AnfCigPagamentoDiretto = value; OnPropertyChanged("AnfCigPagamentoDiretto"); } }
        /// <summary>
        /// Bonus paid, bonus due and prior-year bonus are three stored values. With 100.00 due and
        /// null paid, Dovuto - BonusDL32020 gives null rather than 100.00.
        /// </summary>
        public decimal? BonusDL32020 { get => _BonusDL32020; set { _BonusDL32020 = value; OnPropertyChanged("BonusDL32020"); } }
        public decimal? AnfCigCaricoFis { get => _AnfCigCaricoFis; set { _AnfCigCaricoFis = value; OnPropertyChanged("AnfCigCaricoFis"); } }
        /// <summary>
        /// Income figure stored as given, with no digit attributes.
        /// </summary>
        public decimal? RedditoSalvaguardia { get => _RedditoSalvaguardia; set { _RedditoSalvaguardia = value; OnPropertyChanged("RedditoSalvaguardia"); } }
        public decimal? BonusDL32020Dovuto { get => _BonusDL32020Dovuto; set { _BonusDL32020Dovuto = value; OnPropertyChanged("BonusDL32020Dovuto"); } }
        public decimal? BonusDL32020AnnoPrecedente { get => _BonusDL32020AnnoPrecedente; set { _BonusDL32020AnnoPrecedente = value; OnPropertyChanged("BonusDL32020AnnoPrecedente"); } }
        /// <summary>
        /// Additional deduction, kept apart from DetrazioniMese and the five deduction components
        /// above.
        /// </summary>
        public decimal? DetrazioneUlteriore { get => _DetrazioneUlteriore; set { _DetrazioneUlteriore = value; OnPropertyChanged("DetrazioneUlteriore"); } }
        /// <summary>
        /// Amount paired with the swDecontribuzione flag. Storing one does not set the other, so a
        /// true flag with a null amount is possible.
        /// </summary>
        public decimal? DecontribuzioneSUD { get => _DecontribuzioneSUD; set { _DecontribuzioneSUD = value; OnPropertyChanged("DecontribuzioneSUD"); } }
        /// <summary>
        /// Flag with no amount of its own. Null, false and true are all distinct, and == true
        /// treats null as false.
        /// </summary>
        public bool? swIncentivo { get => _swIncentivo; set { _swIncentivo = value; OnPropertyChanged("swIncentivo"); } }
        public bool? swDecontribuzione { get => _swDecontribuzione; set { _swDecontribuzione = value; OnPropertyChanged("swDecontribuzione"); } }
        /// <summary>
        /// Adjustment withholdings for the two bonuses, each stored apart from the bonus amount it
        /// relates to.
        /// </summary>
        public decimal? RitenuteConguaglioBonusDL662014 { get => _RitenuteConguaglioBonusDL662014; set { _RitenuteConguaglioBonusDL662014 = value; OnPropertyChanged("RitenuteConguaglioBonusDL662014"); } }
        public decimal? RitenuteConguaglioBonusDL32020 { get => _RitenuteConguaglioBonusDL32020; set { _RitenuteConguaglioBonusDL32020 = value; OnPropertyChanged("RitenuteConguaglioBonusDL32020"); } }
        /// <summary>
        /// Exemption amounts with no digit attributes, each independent of the contribution figures
        /// they reduce.
        /// </summary>
        public decimal? EsoneroContributiL2342021 { get => _EsoneroContributiL2342021; set { _EsoneroContributiL2342021 = value; OnPropertyChanged("EsoneroContributiL2342021"); } }
        public decimal? EsoneroRientroMaternita { get => _EsoneroRientroMaternita; set { _EsoneroRientroMaternita = value; OnPropertyChanged("EsoneroRientroMaternita"); } }
        /// <summary>
        /// The tips amount, bridator taxable base and bridator withholding are stored separately, the same
        /// three-part split used for premi, arretrati and preavviso.
        /// </summary>
        public decimal? AmmontareMance { get => _AmmontareMance; set { _AmmontareMance = value; OnPropertyChanged("AmmontareMance"); } }
        /// <summary>
        /// Setting the three tip values in turn triggers three separate OnPropertyChanged calls, in
        /// the order the setters run.
        /// </summary>
        public decimal? ImponibileMance { get => _ImponibileMance; set { _ImponibileMance = value; OnPropertyChanged("ImponibileMance"); } }
        public decimal? RitenuteMance { get => _RitenuteMance; set { _RitenuteMance = value; OnPropertyChanged("RitenuteMance"); } }
        /// <summary>
        /// Amount stored with no digit attributes, not included in any total computed by this
        /// class.
        /// </summary>
        public decimal? CompensoSportivo { get => _CompensoSportivo; set { _CompensoSportivo = value; OnPropertyChanged("CompensoSportivo"); } }
        /// <summary>
        /// Exemption amounts, including a parity-related amount and its arrears, all stored
        /// independently.
        /// </summary>
        public decimal? EsoneroContributiL2132023 { get => _EsoneroContributiL2132023; set { _EsoneroContributiL2132023 = value; OnPropertyChanged("EsoneroContributiL2132023"); } }
        public decimal? EsoneroContributiParitaGenere { get => _EsoneroContributiParitaGenere; set { _EsoneroContributiParitaGenere = value; OnPropertyChanged("EsoneroContributiParitaGenere"); } }
        public decimal? EsoneroArretratoParitaGenere { get => _EsoneroArretratoParitaGenere; set { _EsoneroArretratoParitaGenere = value; OnPropertyChanged("EsoneroArretratoParitaGenere"); } }



        /// <summary>
        /// Bonus amount with no digit attributes; like every other amount, it starts as null on a
        /// new instance.
        /// </summary>
        public decimal? BonusNatale { get => _BonusNatale; set { _BonusNatale = value; OnPropertyChanged("BonusNatale"); } }

        /// <summary>
        /// Last property of the class. Its setter follows the same pattern of storing the value,
        /// then calling OnPropertyChanged with the literal name.
        /// </summary>
        public decimal? BonusFiscale { get => _BonusFiscale; set { _BonusFiscale = value; OnPropertyChanged("BonusFiscale"); } }


    }
}
