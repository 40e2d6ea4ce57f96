/*
 * Holds, as mutable in-memory state, one employee's values for a monthly contribution return:
 * numeric amounts, text codes, dates, three-state flags and child collections of related rows.
 * Most values live in a private field that only its matching property reads and writes; four flags
 * at the end are auto-properties with no field of their own. Nothing in the class derives one
 * value from another or checks one against another, so totals and consistency are left to the code
 * that fills and reads the object. Limits appear only as attribute arguments on the properties,
 * while every setter accepts any value of its declared type.
 */
using Libreria;
using LibreriaPaghe;
using System;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// One employee's monthly contribution return for a given Anno and Mese, attached to the
    /// employer record through IdAziendeEnti. Every property that has a backing field raises
    /// OnPropertyChanged from bridator setter, so a WPF binding refreshes as soon as a value is
    /// assigned. The setters never compare the new value with the old one, so assigning an equal
    /// value still raises the notification.
    /// </summary>
    public class Uniemensdipendenti : ZENRELORModel
    {
        /// <summary>
        /// Backing field for Id; it is declared first although its property comes last. No
        /// constructor assigns it, so a new instance reports 0 until a caller sets Id.
        /// </summary>
        private int id;
        /// <summary>
        /// Non-nullable short, so an unset Anno reads as 0 rather than null, and the type itself
        /// allows values up to 32767.
        /// </summary>
        private short anno;
        /// <summary>
        /// A byte holds 0 to 255 and nothing here narrows that range, so a value such as 13 or 0 is
        /// stored exactly as given.
        /// </summary>
        private byte mese;
        /// <summary>
        /// Non-nullable, unlike most fields below, so it starts at 0 instead of null and can never
        /// report "not set".
        /// </summary>
        private byte tipodenuncia;
        /// <summary>
        /// int? holds whole numbers only. An amount such as 1234.56 must be rounded or truncated by
        /// the caller before assigning, and null stays distinct from 0.
        /// </summary>
        private int? imponibile;
        private int? accantonamento3112;
        /// <summary>
        /// byte? caps the value at 255; null means no value was given, which is not the same as 0.
        /// </summary>
        private byte? giorniretribuiti;
        private short? settimaneutili;
        private string assegnitabella;
        private byte? assegninucleo;
        private int? assegnilivello;
        /// <summary>
        /// This field and the next are stored independently. Nothing compares PreavvisoDataDal with
        /// PreavvisoDataAl, so either order is accepted.
        /// </summary>
        private DateTime? preavvisodatadal;
        private DateTime? preavvisodataal;
        /// <summary>
        /// decimal? keeps fractional amounts exactly, unlike the int? amounts above; 1234.56 is
        /// stored as 1234.56.
        /// </summary>
        private decimal? preavvisoimponibile;
        private byte? preavvisonumerosettimane;
        private decimal? bonusimporto;
        /// <summary>
        /// The six Settimana/TipoCopertura pairs are separate fields linked only by their number
        /// suffix. Nothing keeps both halves of a pair set together, so Settimana1 can hold a value
        /// while TipoCopertura1 is null.
        /// </summary>
        private byte? settimana1;
        private string tipocopertura1;
        private byte? settimana2;
        private string tipocopertura2;
        private byte? settimana3;
        private string tipocopertura3;
        private byte? settimana4;
        private string tipocopertura4;
        private byte? settimana5;
        private string tipocopertura5;
        private byte? settimana6;
        /// <summary>
        /// Sits between settimana6 and tipocopertura6; the property order below repeats this
        /// placement, and the position has no effect on behaviour.
        /// </summary>
        private DateTime? bonusdatadecorrenza;
        private string tipocopertura6;
        /// <summary>
        /// int? with no fraction, like the other PM values declared at 142 to 144.
        /// </summary>
        private int? pmretribmedia;
        /// <summary>
        /// TFR values begin here and run to tfrfondomisurapercprevcompl: a mix of one-character and
        /// short codes as strings, decimal? amounts and two dates, each set and read on its own.
        /// </summary>
        private string tfrgestione;
        private decimal? tfrimponibile;
        private decimal? tfrquotatesoreria;
        private decimal? tfrquotapregressa;
        private decimal? tfrrecuperosaldo;
        private decimal? tfrrecuperoanticipazioni;
        private decimal? tfraccantonamento;
        private decimal? tfrfondo;
        private decimal? tfrrecuperocontribuzione;
        private decimal? tfrrivalutazione;
        private decimal? tfrimpostasostitutiva;
        private decimal? tfrrecuperoimpostasostitutiva;
        private string tfrtiposcelta;
        private DateTime? tfrdatascelta;
        private string tfriscrizioneprevidenzaobbl;
        private string tfriscrizioneprevidenzacompl;
        private string tfrfondotesoreria;
        private DateTime? tfrfondodataadesione;
        private int? tfrfondoformaprevidenzacompl;
        private string tfrfondotipoquotaprevcompl;
        private decimal? tfrfondomisurapercprevcompl;
        private int? retribuzioneteorica;
        /// <summary>
        /// Held as text, not as a DateTime, so assigning it performs no date check; any string is
        /// stored.
        /// </summary>
        private string tfrpregressoannomese;
        private string tipolavoratorestatistico;
        /// <summary>
        /// Contributo and the two following amounts are independent; no field here is a sum of the
        /// others.
        /// </summary>
        private decimal? contributo;
        private decimal? contributofondo;
        private decimal? contributofondosostitutivo;
        private decimal? contraggiuntivaimponibile;
        private decimal? contraggiuntivacorrente;
        private decimal? contraggiuntivaregolariz;
        private decimal? contraggiuntivarecregolariz;
        private decimal? malattiaindennita;
        private decimal? malattiaindennita8788;
        private decimal? maternitaindennita1fascia;
        private decimal? maternitaindennita2fascia;
        private decimal? maternitaindennitacongedopar;
        private decimal? maternitaindennitaallattamento;
        private decimal? anfassegnicorrenti;
        private decimal? anft4imponibile;
        private decimal? anft4contributo;
        private decimal? cigindennitaordinaria;
        private decimal? cigindennitastraordinaria;
        private string cigsdatistatcausale;
        private decimal? cigsdatistatnumeroore;
        private decimal? cigsdatistatimponibile;
        private decimal? lavpensionatoquotafpld;
        private decimal? lavpensionatorimborso;
        private string lavdivabilecodiceregione;
        private decimal? lavdivabileimportocorrente;
        private decimal? lavdivabileimportoarretrato;
        private string lavdivabilecausalestatistica;
        private int? contribuitegiorniore;
        /// <summary>
        /// bool? gives three states: true, false and null for "not given". Code that tests it must
        /// handle null separately from false.
        /// </summary>
        private bool? swrispettominimale;
        /// <summary>
        /// Non-nullable int defaulting to 0, so an instance not yet attached reads 0 rather than
        /// null.
        /// </summary>
        private int idaziendeenti;
        /// <summary>
        /// Three parallel one-character qualifica slots, each stored independently of the others.
        /// </summary>
        private string qualifica1;
        private string qualifica2;
        private string qualifica3;
        private string tipocontribuzione;
        /// <summary>
        /// Each of these date fields may be null. Nothing orders DataAssunzione against
        /// DataCessazione or DataRientroMaternita.
        /// </summary>
        private DateTime? dataassunzione;
        private DateTime? datarientromaternita;
        private string tipoassunzione;
        private DateTime? datacessazione;
        private string tipocessazione;
        private string cittadinanza;
        private string codicecomune;
        private string codicecontratto;
        /// <summary>
        /// short? fields: null means absent and the type caps values at 32767.
        /// </summary>
        private short? orariocontrattuale;
        private short? percparttime;
        private short? numeromensilita;
        private string matricolaprovenienza;
        private string altraassicurazione;
        private string tipolavoratore;
        private string codicefiscale;
        /// <summary>
        /// Three-state like the other sw flags; null and false are different values here.
        /// </summary>
        private bool? swforzaturaimponibilezero;
        private byte? unitaoperativa;
        private string tipopaga;
        /// <summary>
        /// byte? with no attribute on its property, so 0 to 255 or null is accepted.
        /// </summary>
        private byte? divisoreorariocontrattuale;
        private decimal? orelavorabili;
        /// <summary>
        /// First of three parallel incentive groups (type, ente code, amount, arrears); the second
        /// starts at incentivotipo2 and the third at incentivotipo3. Nothing ties the four values
        /// of a group together.
        /// </summary>
        private string incentivotipo;
        private string incentivocodiceente;
        private decimal? incentivoimporto;
        private decimal? incentivoarretrati;
        private string tipoapprendistato;
        /// <summary>
        /// Child collections start as null because no constructor or initializer creates them. Code
        /// that adds rows must first assign a collection, or it will dereference null.
        /// </summary>
        private ObservableCollection<Uniemensmeseprec> meseprecedente;
        private ObservableCollection<Uniemensvariazioni> variazioni;
        private ObservableCollection<Uniemenssettimane> settimane;
        private ObservableCollection<Uniemenscig> cigpregressa;
        private ObservableCollection<Uniemensautorizcig> autorizzazioni;
        private ObservableCollection<Uniemenstag> tags;
        private ObservableCollection<SettimaneEmens> settimaneemens;
        private ObservableCollection<Uniemensinfoagg> infoagg;
        private ObservableCollection<PresenzeEmens> presenzeemens;
        /// <summary>
        /// Belongs with the preavviso fields near the top although it is declared here; it is
        /// short? while preavvisonumerosettimane is byte?.
        /// </summary>
        private short? preavvisonumerosettimaneutili;
        private decimal? contributolavoratore;
        private int? pmretribuzionefissa;
        private int? pmretribuzionevariabile;
        private int? pmretribuzionestraordinaria;
        private string pmcontrattoindividualeaziendale;
        private byte? pmgiornosbarco;
        /// <summary>
        /// Three-state flag, null by default.
        /// </summary>
        private bool? swregimepost95;
        private short? giorniutili;
        private short? percparttimemese;
        /// <summary>
        /// Five decimal? amounts in two groups; the second group has no solidarieta counterpart.
        /// </summary>
        private decimal? enpalseccedenzamassimaleimponibile;
        private decimal? enpalseccedenzamassimalecontributi;
        private decimal? enpalseccedenzamassimalesolidarieta;
        private decimal? enpalseccedenzamassimale2imponibile;
        private decimal? enpalseccedenzamassimale2contributi;
        private string enpalstiporapportolavoro;
        private string enpalscodicequalifica;
        /// <summary>
        /// Child rows, null until a collection is assigned, like the collections above.
        /// </summary>
        private ObservableCollection<Uniemensgiorno> uniemensgiorno;
        private ObservableCollection<Uniemensdifferenzeaccredito> uniemensdifferenzeaccredito;
        private decimal? tfrquotaquir;
        private short? orariogiornalieromediocontrattuale;
        private string tipoapplcongedoparore;
        private string incentivotipo2;
        private string incentivocodiceente2;
        private decimal? incentivoimporto2;
        private decimal? incentivoarretrati2;
        /// <summary>
        /// int? while its companion contributoeccmass is decimal?, so this amount cannot carry a
        /// fraction and the contribution can.
        /// </summary>
        private int? imponibileeccmass;
        private decimal? contributoeccmass;
        private byte? unitaproduttiva;
        private string qualprof;
        private string tiporetrmal;
        private string incentivotipo3;
        private string incentivocodiceente3;
        private decimal? incentivoimporto3;
        private decimal? incentivoarretrati3;
        /// <summary>
        /// Backing field for swUniemensCig, whose setter is written across several lines but
        /// behaves like the others.
        /// </summary>
        private bool? swuniemenscig;
        private ObservableCollection<Uniemenseventicig> uniemenseventicig;
        /// <summary>
        /// A second preavviso set mirroring the first; each of the five fields is stored on its
        /// own.
        /// </summary>
        private DateTime? preavvisodatadal2;
        private DateTime? preavvisodataal2;
        private decimal? preavvisoimponibile2;
        private byte? preavvisonumerosettimane2;
        private short? preavvisonumerosettimaneutili2;
        /// <summary>
        /// The attribute argument is metadata only; the setter accepts any short. For example 32767
        /// fits the type and is stored even though it has five digits.
        /// </summary>
        [CifreIntere(4)]
        public short Anno { get => anno; set { anno = value; OnPropertyChanged(); } }
        /// <summary>
        /// Mese allows any byte through this setter, whatever the attribute says.
        /// </summary>
        [CifreIntere(2)]
        public byte Mese { get => mese; set { mese = value; OnPropertyChanged(); } }
        /// <summary>
        /// Tipodenuncia stays non-nullable, so a caller cannot clear it, only overwrite it.
        /// </summary>
        [CifreIntere(1)]
        public byte Tipodenuncia { get => tipodenuncia; set { tipodenuncia = value; OnPropertyChanged(); } }
        /// <summary>
        /// Imponibile and the next three properties carry no attribute, so no digit count is
        /// declared for them.
        /// </summary>
        public int? Imponibile { get => imponibile; set { imponibile = value; OnPropertyChanged(); } }
        public int? Accantonamento3112 { get => accantonamento3112; set { accantonamento3112 = value; OnPropertyChanged(); } }
        public byte? GiorniRetribuiti { get => giorniretribuiti; set { giorniretribuiti = value; OnPropertyChanged(); } }
        public short? SettimaneUtili { get => settimaneutili; set { settimaneutili = value; OnPropertyChanged(); } }
        /// <summary>
        /// The setter stores the text unchanged: it neither shortens it nor changes its case. For
        /// example, assigning "abcd" keeps four lower-case characters in the field.
        /// </summary>
        [LunghezzaMax(3), ToUpper(true)]
        public string AssegniTabella { get => assegnitabella; set { assegnitabella = value; OnPropertyChanged(); } }
        [CifreIntere(1)]
        public byte? AssegniNucleo { get => assegninucleo; set { assegninucleo = value; OnPropertyChanged(); } }
        [CifreIntere(3)]
        public int? AssegniLivello { get => assegnilivello; set { assegnilivello = value; OnPropertyChanged(); } }
        /// <summary>
        /// Plain DateTime? properties with no attribute; both date and time parts are kept as
        /// assigned.
        /// </summary>
        public DateTime? PreavvisoDataDal { get => preavvisodatadal; set { preavvisodatadal = value; OnPropertyChanged(); } }
        public DateTime? PreavvisoDataAl { get => preavvisodataal; set { preavvisodataal = value; OnPropertyChanged(); } }
        /// <summary>
        /// PreavvisoImponibile declares 6 for CifreIntere where most decimal amounts below declare
        /// 5; the setter accepts any decimal, such as 1234567.891.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? PreavvisoImponibile { get => preavvisoimponibile; set { preavvisoimponibile = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declares CifreIntere(1) on a byte?, whose own range still allows up to 255.
        /// </summary>
        [CifreIntere(1)]
        public byte? PreavvisoNumeroSettimane { get => preavvisonumerosettimane; set { preavvisonumerosettimane = value; OnPropertyChanged(); } }
        /// <summary>
        /// Same pair of arguments (5 and 2) used by most decimal amounts here; the value is stored
        /// unchanged.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? BonusImporto { get => bonusimporto; set { bonusimporto = value; OnPropertyChanged(); } }
        /// <summary>
        /// A byte allows three-digit values such as 255, beyond the declared CifreIntere(2); the
        /// setter does not reject them.
        /// </summary>
        [CifreIntere(2)]
        public byte? Settimana1 { get => settimana1; set { settimana1 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Single-character code slot. Case and length are kept as assigned, and null is allowed.
        /// </summary>
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura1 { get => tipocopertura1; set { tipocopertura1 = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? Settimana2 { get => settimana2; set { settimana2 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura2 { get => tipocopertura2; set { tipocopertura2 = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? Settimana3 { get => settimana3; set { settimana3 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura3 { get => tipocopertura3; set { tipocopertura3 = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? Settimana4 { get => settimana4; set { settimana4 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura4 { get => tipocopertura4; set { tipocopertura4 = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? Settimana5 { get => settimana5; set { settimana5 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura5 { get => tipocopertura5; set { tipocopertura5 = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? Settimana6 { get => settimana6; set { settimana6 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Placed between Settimana6 and TipoCopertura6, matching its field; it takes part in no
        /// pairing.
        /// </summary>
        public DateTime? BonusDataDecorrenza { get => bonusdatadecorrenza; set { bonusdatadecorrenza = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string TipoCopertura6 { get => tipocopertura6; set { tipocopertura6 = value; OnPropertyChanged(); } }
        /// <summary>
        /// int? with six declared CifreIntere; any int, including negatives, passes the setter.
        /// </summary>
        [CifreIntere(6)]
        public int? PMRetribmedia { get => pmretribmedia; set { pmretribmedia = value; OnPropertyChanged(); } }
        /// <summary>
        /// LunghezzaMax without ToUpper; the setter treats it like every other string and stores it
        /// as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFRGestione { get => tfrgestione; set { tfrgestione = value; OnPropertyChanged(); } }
        /// <summary>
        /// The TFR amounts that follow share one attribute pair and setter shape; none reads
        /// another.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRImponibile { get => tfrimponibile; set { tfrimponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRQuotaTesoreria { get => tfrquotatesoreria; set { tfrquotatesoreria = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRQuotaPregressa { get => tfrquotapregressa; set { tfrquotapregressa = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoSaldo { get => tfrrecuperosaldo; set { tfrrecuperosaldo = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoAnticipazioni { get => tfrrecuperoanticipazioni; set { tfrrecuperoanticipazioni = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRAccantonamento { get => tfraccantonamento; set { tfraccantonamento = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRFondo { get => tfrfondo; set { tfrfondo = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoContribuzione { get => tfrrecuperocontribuzione; set { tfrrecuperocontribuzione = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRivalutazione { get => tfrrivalutazione; set { tfrrivalutazione = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRImpostaSostitutiva { get => tfrimpostasostitutiva; set { tfrimpostasostitutiva = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRRecuperoImpostaSostitutiva { get => tfrrecuperoimpostasostitutiva; set { tfrrecuperoimpostasostitutiva = value; OnPropertyChanged(); } }

        /// <summary>
        /// A short text code with no case attribute, unlike the TFR codes after it.
        /// </summary>
        [LunghezzaMax(2)]
        public string TFRTipoScelta { get => tfrtiposcelta; set { tfrtiposcelta = value; OnPropertyChanged(); } }
        /// <summary>
        /// DateTime? that nothing checks against TFRFondoDataAdesione or any other date.
        /// </summary>
        public DateTime? TFRDataScelta { get => tfrdatascelta; set { tfrdatascelta = value; OnPropertyChanged(); } }
        [LunghezzaMax(3), ToUpper(true)]
        public string TFRIscrizionePrevidenzaObbl { get => tfriscrizioneprevidenzaobbl; set { tfriscrizioneprevidenzaobbl = value; OnPropertyChanged(); } }
        [LunghezzaMax(2), ToUpper(true)]
        public string TFRIscrizionePrevidenzaCompl { get => tfriscrizioneprevidenzacompl; set { tfriscrizioneprevidenzacompl = value; OnPropertyChanged(); } }
        [LunghezzaMax(2), ToUpper(true)]
        public string TFRFondoTesoreria { get => tfrfondotesoreria; set { tfrfondotesoreria = value; OnPropertyChanged(); } }
        public DateTime? TFRFondoDataAdesione { get => tfrfondodataadesione; set { tfrfondodataadesione = value; OnPropertyChanged(); } }
        /// <summary>
        /// An int? whose declared width is 5 while the type holds far larger numbers.
        /// </summary>
        [CifreIntere(5)]
        public int? TFRFondoFormaPrevidenzaCompl { get => tfrfondoformaprevidenzacompl; set { tfrfondoformaprevidenzacompl = value; OnPropertyChanged(); } }
        [LunghezzaMax(4), ToUpper(true)]
        public string TFRFondoTipoQuotaPrevCompl { get => tfrfondotipoquotaprevcompl; set { tfrfondotipoquotaprevcompl = value; OnPropertyChanged(); } }
        /// <summary>
        /// Like the other decimal? amounts, accepts any precision, for example 12.3456, without
        /// rounding.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TFRFondoMisuraPercPrevCompl { get => tfrfondomisurapercprevcompl; set { tfrfondomisurapercprevcompl = value; OnPropertyChanged(); } }
        [CifreIntere(5)]
        public int? RetribuzioneTeorica { get => retribuzioneteorica; set { retribuzioneteorica = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declared at 6 characters. Since the value is text, both "202401" and any other string
        /// are stored unchanged.
        /// </summary>
        [LunghezzaMax(6)]
        public string TFRPregressoAnnoMese { get => tfrpregressoannomese; set { tfrpregressoannomese = value; OnPropertyChanged(); } }
        [LunghezzaMax(4), ToUpper(true)]
        public string TipoLavoratoreStatistico { get => tipolavoratorestatistico; set { tipolavoratorestatistico = value; OnPropertyChanged(); } }
        /// <summary>
        /// Contributo through ContributoFondoSostitutivo are separate amounts; the class computes
        /// none of them from the others.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Contributo { get => contributo; set { contributo = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoFondo { get => contributofondo; set { contributofondo = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoFondoSostitutivo { get => contributofondosostitutivo; set { contributofondosostitutivo = value; OnPropertyChanged(); } }
        /// <summary>
        /// Uses 6 for CifreIntere where its three neighbours use 5.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ContrAggiuntivaImponibile { get => contraggiuntivaimponibile; set { contraggiuntivaimponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaCorrente { get => contraggiuntivacorrente; set { contraggiuntivacorrente = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaRegolariz { get => contraggiuntivaregolariz; set { contraggiuntivaregolariz = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContrAggiuntivaRecRegolariz { get => contraggiuntivarecregolariz; set { contraggiuntivarecregolariz = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MalattiaIndennita { get => malattiaindennita; set { malattiaindennita = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MalattiaIndennita8788 { get => malattiaindennita8788; set { malattiaindennita8788 = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennita1Fascia { get => maternitaindennita1fascia; set { maternitaindennita1fascia = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennita2Fascia { get => maternitaindennita2fascia; set { maternitaindennita2fascia = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennitaCongedoPar { get => maternitaindennitacongedopar; set { maternitaindennitacongedopar = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? MaternitaIndennitaAllattamento { get => maternitaindennitaallattamento; set { maternitaindennitaallattamento = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFAssegniCorrenti { get => anfassegnicorrenti; set { anfassegnicorrenti = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFT4Imponibile { get => anft4imponibile; set { anft4imponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ANFT4Contributo { get => anft4contributo; set { anft4contributo = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGIndennitaOrdinaria { get => cigindennitaordinaria; set { cigindennitaordinaria = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGIndennitaStraordinaria { get => cigindennitastraordinaria; set { cigindennitastraordinaria = value; OnPropertyChanged(); } }
        /// <summary>
        /// Four-character code with no ToUpper, stored as assigned.
        /// </summary>
        [LunghezzaMax(4)]
        public string CIGSDatiStatCausale { get => cigsdatistatcausale; set { cigsdatistatcausale = value; OnPropertyChanged(); } }
        /// <summary>
        /// One of the few decimals declared with 4 in CifreIntere.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? CIGSDatiStatNumeroOre { get => cigsdatistatnumeroore; set { cigsdatistatnumeroore = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? CIGSDatiStatImponibile { get => cigsdatistatimponibile; set { cigsdatistatimponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavPensionatoQuotaFPLD { get => lavpensionatoquotafpld; set { lavpensionatoquotafpld = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavPensionatoRimborso { get => lavpensionatorimborso; set { lavpensionatorimborso = value; OnPropertyChanged(); } }
        [LunghezzaMax(3), ToUpper(true)]
        public string LavDivAbileCodiceRegione { get => lavdivabilecodiceregione; set { lavdivabilecodiceregione = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavDivAbileImportoCorrente { get => lavdivabileimportocorrente; set { lavdivabileimportocorrente = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LavDivAbileImportoArretrato { get => lavdivabileimportoarretrato; set { lavdivabileimportoarretrato = value; OnPropertyChanged(); } }
        [LunghezzaMax(3), ToUpper(true)]
        public string LavDivAbileCausaleStatistica { get => lavdivabilecausalestatistica; set { lavdivabilecausalestatistica = value; OnPropertyChanged(); } }
        /// <summary>
        /// int? with declared width 5.
        /// </summary>
        [CifreIntere(5)]
        public int? ContribuiteGiorniOre { get => contribuitegiorniore; set { contribuitegiorniore = value; OnPropertyChanged(); } }
        /// <summary>
        /// Three-state switch; true, false and null are all possible.
        /// </summary>
        public bool? swRispettoMinimale { get => swrispettominimale; set { swrispettominimale = value; OnPropertyChanged(); } }
        /// <summary>
        /// The only non-nullable int besides Id, so it reads 0 until assigned.
        /// </summary>
        public int IdAziendeEnti { get => idaziendeenti; set { idaziendeenti = value; OnPropertyChanged(); } }
        /// <summary>
        /// Qualifica1 to Qualifica3 share the same attributes and are independent slots.
        /// </summary>
        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica1 { get => qualifica1; set { qualifica1 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica2 { get => qualifica2; set { qualifica2 = value; OnPropertyChanged(); } }
        [LunghezzaMax(1), ToUpper(true)]
        public string Qualifica3 { get => qualifica3; set { qualifica3 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Two-character code; the setter stores any string.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoContribuzione { get => tipocontribuzione; set { tipocontribuzione = value; OnPropertyChanged(); } }
        /// <summary>
        /// Nullable dates: null and a real date are the only states, with no sentinel value.
        /// </summary>
        public DateTime? DataAssunzione { get => dataassunzione; set { dataassunzione = value; OnPropertyChanged(); } }
        public DateTime? DataRientroMaternita { get => datarientromaternita; set { datarientromaternita = value; OnPropertyChanged(); } }
        [LunghezzaMax(2)]
        public string TipoAssunzione { get => tipoassunzione; set { tipoassunzione = value; OnPropertyChanged(); } }
        public DateTime? DataCessazione { get => datacessazione; set { datacessazione = value; OnPropertyChanged(); } }
        [LunghezzaMax(2)]
        public string TipoCessazione { get => tipocessazione; set { tipocessazione = value; OnPropertyChanged(); } }
        [LunghezzaMax(3), ToUpper(true)]
        public string Cittadinanza { get => cittadinanza; set { cittadinanza = value; OnPropertyChanged(); } }
        [LunghezzaMax(4), ToUpper(true)]
        public string CodiceComune { get => codicecomune; set { codicecomune = value; OnPropertyChanged(); } }
        [LunghezzaMax(4), ToUpper(true)]
        public string CodiceContratto { get => codicecontratto; set { codicecontratto = value; OnPropertyChanged(); } }
        /// <summary>
        /// short? with declared width 4; the type holds up to 32767.
        /// </summary>
        [CifreIntere(4)]
        public short? OrarioContrattuale { get => orariocontrattuale; set { orariocontrattuale = value; OnPropertyChanged(); } }
        [CifreIntere(4)]
        public short? PercPartTime { get => percparttime; set { percparttime = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declares 5 for CifreIntere, but short tops out at 32767, so a five-digit value such as
        /// 99999 cannot be assigned at all.
        /// </summary>
        [CifreIntere(5)]
        public short? NumeroMensilita { get => numeromensilita; set { numeromensilita = value; OnPropertyChanged(); } }
        /// <summary>
        /// Longest declared code here at 13 characters; stored as given.
        /// </summary>
        [LunghezzaMax(13), ToUpper(true)]
        public string MatricolaProvenienza { get => matricolaprovenienza; set { matricolaprovenienza = value; OnPropertyChanged(); } }
        [LunghezzaMax(3)]
        public string AltraAssicurazione { get => altraassicurazione; set { altraassicurazione = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute, so no length is declared for this code.
        /// </summary>
        public string TipoLavoratore { get => tipolavoratore; set { tipolavoratore = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declared at 16 characters; the setter neither trims nor upper-cases the value.
        /// </summary>
        [LunghezzaMax(16), ToUpper(true)]
        public string CodiceFiscale { get => codicefiscale; set { codicefiscale = value; OnPropertyChanged(); } }
        /// <summary>
        /// Three-state switch stored independently of Imponibile; setting it changes no amount.
        /// </summary>
        public bool? swForzaturaImponibileZero { get => swforzaturaimponibilezero; set { swforzaturaimponibilezero = value; OnPropertyChanged(); } }
        [CifreIntere(2)]
        public byte? UnitaOperativa { get => unitaoperativa; set { unitaoperativa = value; OnPropertyChanged(); } }
        [LunghezzaMax(1)]
        public string TipoPaga { get => tipopaga; set { tipopaga = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute; any byte from 0 to 255 or null is accepted.
        /// </summary>
        public byte? DivisoreOrarioContrattuale { get => divisoreorariocontrattuale; set { divisoreorariocontrattuale = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declares 3 for CifreIntere with 2 for CifreDecimali, narrower than most amounts; any
        /// decimal still passes.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? OreLavorabili { get => orelavorabili; set { orelavorabili = value; OnPropertyChanged(); } }
        /// <summary>
        /// First incentive group; the second and third repeat this layout with suffixes 2 and 3.
        /// </summary>
        [LunghezzaMax(4)]
        public string IncentivoTipo { get => incentivotipo; set { incentivotipo = value; OnPropertyChanged(); } }
        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte { get => incentivocodiceente; set { incentivocodiceente = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto { get => incentivoimporto; set { incentivoimporto = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati { get => incentivoarretrati; set { incentivoarretrati = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute, unlike the other short codes around it.
        /// </summary>
        public string TipoApprendistato { get => tipoapprendistato; set { tipoapprendistato = value; OnPropertyChanged(); } }
        /// <summary>
        /// Replacing a collection raises the property notification. Adding or removing rows only
        /// raises the collection's own CollectionChanged, not OnPropertyChanged here.
        /// </summary>
        public ObservableCollection<Uniemensmeseprec> MesePrecedente { get => meseprecedente; set { meseprecedente = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemensvariazioni> Variazioni { get => variazioni; set { variazioni = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemenssettimane> Settimane { get => settimane; set { settimane = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemenscig> CigPregressa { get => cigpregressa; set { cigpregressa = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemensautorizcig> Autorizzazioni { get => autorizzazioni; set { autorizzazioni = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemenstag> Tags { get => tags; set { tags = value; OnPropertyChanged(); } }
        public ObservableCollection<SettimaneEmens> SettimaneEmens { get => settimaneemens; set { settimaneemens = value; OnPropertyChanged(); } }
        public ObservableCollection<Uniemensinfoagg> InfoAgg { get => infoagg; set { infoagg = value; OnPropertyChanged(); } }
        public ObservableCollection<PresenzeEmens> PresenzeEmens { get => presenzeemens; set { presenzeemens = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute and short? while PreavvisoNumeroSettimane is byte? with width 1.
        /// </summary>
        public short? PreavvisoNumeroSettimaneUtili { get => preavvisonumerosettimaneutili; set { preavvisonumerosettimaneutili = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute; any decimal is stored.
        /// </summary>
        public decimal? ContributoLavoratore { get => contributolavoratore; set { contributolavoratore = value; OnPropertyChanged(); } }
        /// <summary>
        /// The PM amounts are int?, so fractions must be dropped by the caller.
        /// </summary>
        [CifreIntere(6)]
        public int? PMRetribuzioneFissa { get => pmretribuzionefissa; set { pmretribuzionefissa = value; OnPropertyChanged(); } }
        [CifreIntere(6)]
        public int? PMRetribuzioneVariabile { get => pmretribuzionevariabile; set { pmretribuzionevariabile = value; OnPropertyChanged(); } }
        [CifreIntere(6)]
        public int? PMRetribuzioneStraordinaria { get => pmretribuzionestraordinaria; set { pmretribuzionestraordinaria = value; OnPropertyChanged(); } }
        [LunghezzaMax(1)]
        public string PMContrattoIndividualeAziendale { get => pmcontrattoindividualeaziendale; set { pmcontrattoindividualeaziendale = value; OnPropertyChanged(); } }
        /// <summary>
        /// byte? with declared width 2.
        /// </summary>
        [CifreIntere(2)]
        public byte? PMGiornoSbarco { get => pmgiornosbarco; set { pmgiornosbarco = value; OnPropertyChanged(); } }
        /// <summary>
        /// Three-state switch, null until set.
        /// </summary>
        public bool? swRegimePost95 { get => swregimepost95; set { swregimepost95 = value; OnPropertyChanged(); } }
        /// <summary>
        /// short? with no attribute, alongside GiorniRetribuiti which is byte?.
        /// </summary>
        public short? GiorniUtili { get => giorniutili; set { giorniutili = value; OnPropertyChanged(); } }
        /// <summary>
        /// Separate from PercPartTime; neither is derived from the other.
        /// </summary>
        [CifreIntere(4)]
        public short? PercPartTimeMese { get => percparttimemese; set { percparttimemese = value; OnPropertyChanged(); } }
        /// <summary>
        /// Enpals amounts, each set independently; the "2" variants have no solidarieta member.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleImponibile { get => enpalseccedenzamassimaleimponibile; set { enpalseccedenzamassimaleimponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleContributi { get => enpalseccedenzamassimalecontributi; set { enpalseccedenzamassimalecontributi = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimaleSolidarieta { get => enpalseccedenzamassimalesolidarieta; set { enpalseccedenzamassimalesolidarieta = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimale2Imponibile { get => enpalseccedenzamassimale2imponibile; set { enpalseccedenzamassimale2imponibile = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? EnpalsEccedenzaMassimale2Contributi { get => enpalseccedenzamassimale2contributi; set { enpalseccedenzamassimale2contributi = value; OnPropertyChanged(); } }
        /// <summary>
        /// Two short Enpals codes with length limits and no case attribute.
        /// </summary>
        [LunghezzaMax(2)]
        public string EnpalsTipoRapportoLavoro { get => enpalstiporapportolavoro; set { enpalstiporapportolavoro = value; OnPropertyChanged(); } }
        [LunghezzaMax(3)]
        public string EnpalsCodiceQualifica { get => enpalscodicequalifica; set { enpalscodicequalifica = value; OnPropertyChanged(); } }
        /// <summary>
        /// This collection property shares bridator name with bridator element type; references inside the
        /// class resolve to the property.
        /// </summary>
        public ObservableCollection<Uniemensgiorno> UniemensGiorno { get => uniemensgiorno; set { uniemensgiorno = value; OnPropertyChanged(); } }
        /// <summary>
        /// Shares its name with its element type. In type positions, such as the field declaration,
        /// the name still resolves to the type, because type-name lookup considers only types.
        /// </summary>
        public ObservableCollection<Uniemensdifferenzeaccredito> Uniemensdifferenzeaccredito { get => uniemensdifferenzeaccredito; set { uniemensdifferenzeaccredito = value; OnPropertyChanged(); } }
        /// <summary>
        /// No attribute, unlike the other TFR amounts.
        /// </summary>
        public decimal? TFRQuotaQUIR { get => tfrquotaquir; set { tfrquotaquir = value; OnPropertyChanged(); } }
        /// <summary>
        /// short? with no attribute.
        /// </summary>
        public short? OrarioGiornalieroMedioContrattuale { get => orariogiornalieromediocontrattuale; set { orariogiornalieromediocontrattuale = value; OnPropertyChanged(); } }
        /// <summary>
        /// Single-character code stored as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoApplCongedoParOre { get => tipoapplcongedoparore; set { tipoapplcongedoparore = value; OnPropertyChanged(); } }
        /// <summary>
        /// Second incentive group with the same attributes as the first.
        /// </summary>
        [LunghezzaMax(4)]
        public string IncentivoTipo2 { get => incentivotipo2; set { incentivotipo2 = value; OnPropertyChanged(); } }
        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte2 { get => incentivocodiceente2; set { incentivocodiceente2 = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto2 { get => incentivoimporto2; set { incentivoimporto2 = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati2 { get => incentivoarretrati2; set { incentivoarretrati2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// int? with no attribute, while ContributoEccMass is decimal? with attributes.
        /// </summary>
        public int? ImponibileEccMass { get => imponibileeccmass; set { imponibileeccmass = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoEccMass { get => contributoeccmass; set { contributoeccmass = value; OnPropertyChanged(); } }
        /// <summary>
        /// byte? with no attribute, unlike UnitaOperativa which declares width 2.
        /// </summary>
        public byte? UnitaProduttiva { get => unitaproduttiva; set { unitaproduttiva = value; OnPropertyChanged(); } }
        /// <summary>
        /// QualProf and TipoRetrMal carry no attribute.
        /// </summary>
        public string QualProf { get => qualprof; set { qualprof = value; OnPropertyChanged(); } }
        public string TipoRetrMal { get => tiporetrmal; set { tiporetrmal = value; OnPropertyChanged(); } }
        /// <summary>
        /// Third incentive group, same shape as the first two.
        /// </summary>
        [LunghezzaMax(4)]
        public string IncentivoTipo3 { get => incentivotipo3; set { incentivotipo3 = value; OnPropertyChanged(); } }
        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte3 { get => incentivocodiceente3; set { incentivocodiceente3 = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoImporto3 { get => incentivoimporto3; set { incentivoimporto3 = value; OnPropertyChanged(); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? IncentivoArretrati3 { get => incentivoarretrati3; set { incentivoarretrati3 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Same behaviour as the one-line setters, written across several lines.
        /// </summary>
        public bool? swUniemensCig { get => swuniemenscig; set {
                // The field is assigned before notifying, so any handler that reads swUniemensCig
                // during the notification sees the new value.
                swuniemenscig = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Shares its name with its element type, like Uniemensdifferenzeaccredito; null until
        /// assigned.
        /// </summary>
        public ObservableCollection<Uniemenseventicig> Uniemenseventicig { get => uniemenseventicig; set { uniemenseventicig = value; OnPropertyChanged(); } }
        /// <summary>
        /// Second preavviso period with its own dates; nothing compares it with the first period.
        /// </summary>
        public DateTime? PreavvisoDataDal2 { get => preavvisodatadal2; set { preavvisodatadal2 = value; OnPropertyChanged(); } }
        public DateTime? PreavvisoDataAl2 { get => preavvisodataal2; set { preavvisodataal2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Same attribute pair as PreavvisoImponibile.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? PreavvisoImponibile2 { get => preavvisoimponibile2; set { preavvisoimponibile2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Declared width 1 on a byte?, as in the first set.
        /// </summary>
        [CifreIntere(1)]
        public byte? PreavvisoNumeroSettimane2 { get => preavvisonumerosettimane2; set { preavvisonumerosettimane2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// short? with no attribute, as in the first set.
        /// </summary>
        public short? PreavvisoNumeroSettimaneUtili2 { get => preavvisonumerosettimaneutili2; set { preavvisonumerosettimaneutili2 = value; OnPropertyChanged(); } }
        /// <summary>
        /// Auto-property with no backing field and no notification: assigning it raises no
        /// OnPropertyChanged. It is nullable and starts as null.
        /// </summary>
        public bool? swUniemensCig41 { get; set; }
        /// <summary>
        /// Non-nullable auto-properties default to false and raise no change notification when
        /// assigned.
        /// </summary>
        public bool swincentivo1 { get; set; }
        public bool swincentivo2 { get; set; }
        /// <summary>
        /// Like swincentivo1, a plain bool that starts false and notifies nothing.
        /// </summary>
        public bool swErede { get; set; }

        /// <summary>
        /// Reads the id field declared first; 0 until assigned, since nothing here generates a
        /// value.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged(); } }
    }
}
