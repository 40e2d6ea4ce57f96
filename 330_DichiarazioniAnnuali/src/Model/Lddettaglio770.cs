/*
 * Holds the state of one Lddettaglio770 record as a very large set of private fields on a partial
 * class that derives from Libreria.ZENRELORModel and declares
 * System.ComponentModel.IDataErrorInfo. Nothing here runs: the code fixes each value's type, its
 * default in a new instance and the order of declaration. Apart from id, idtestata and rigo, every
 * value-type field is Nullable, so a new instance holds null rather than zero for amounts, counts,
 * flags and dates, and strings also start as null. Related values form name families with numeric,
 * altro or coniuge suffixes, and no array or collection groups them, so code that handles a family
 * must name each field.
 */
using System;

namespace DichiarazioniAnnuali.Model;

public partial class Lddettaglio770 : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
{

    /// <summary>
    /// Like most amounts here this is decimal?, so null stays distinct from 0m. Lifted arithmetic
    /// gives 50m + null = null, while GetValueOrDefault() turns null into 0m, so a sum written with
    /// + and one written with GetValueOrDefault differ as soon as any term is unset.
    /// </summary>
    private System.Nullable<decimal> secondarataaccontoantericalcolo;

    /// <summary>
    /// A plain int, not int?, so a new instance holds 0 here. An unassigned id and a stored 0 look
    /// the same when read from the field.
    /// </summary>
    private int id;

    /// <summary>
    /// Also a plain int that starts at 0. Code that matches records on idtestata cannot use null to
    /// find an instance whose idtestata was never set; it sees 0.
    /// </summary>
    private int idtestata;

    /// <summary>
    /// A non-nullable short, so it starts at 0 and holds -32768 to 32767. Assigning an int to it
    /// needs an explicit cast, and in an unchecked context 40000 becomes -25536.
    /// </summary>
    private short rigo;

    /// <summary>
    /// This field and redditinodetrazioni below are separate amounts. A total written as
    /// redditidetrazioni + redditinodetrazioni is null when either side is null, so 1000m and null
    /// give null, not 1000m.
    /// </summary>
    private System.Nullable<decimal> redditidetrazioni;

    private System.Nullable<decimal> redditinodetrazioni;

    /// <summary>
    /// This day count is short?, and C# promotes short arithmetic to int, so (short?)200 +
    /// (short?)165 gives an int? of 365. Storing that result back into a short? field needs an
    /// explicit cast.
    /// </summary>
    private System.Nullable<short> giornidetrazioni;

    private System.Nullable<short> giornipensione;

    private System.Nullable<decimal> ritenuteirpef;

    /// <summary>
    /// The regional and municipal amounts from here to the next block are kept apart: acconto,
    /// saldo, previous-year saldo and next-year acconto for the comunale values each have their own
    /// field. Nothing in this class derives one from another.
    /// </summary>
    private System.Nullable<decimal> addizionaleregionale;

    private System.Nullable<decimal> addizionaleregionaleannoprecedente;

    private System.Nullable<decimal> addizionaleregionalerapporticessati;

    private System.Nullable<decimal> addizionalecomunalesaldoannoprecedente;

    private System.Nullable<decimal> addizionalecomunaleacconto;

    private System.Nullable<decimal> addizionalecomunalesaldo;

    private System.Nullable<decimal> addizionalecomunaleaccontoannosuccessivo;

    /// <summary>
    /// The sospesa fields from here on mirror the amounts above them one for one, for example
    /// ritenuteirpef and ritenuteirpefsospese. Setting an amount does not set or clear its sospesa
    /// partner.
    /// </summary>
    private System.Nullable<decimal> ritenuteirpefsospese;

    private System.Nullable<decimal> addizionaleregionalesospesa;

    private System.Nullable<decimal> addizionaleregionalesospesapertrattenute;

    private System.Nullable<decimal> addizionalecomunalesospesaacconto;

    private System.Nullable<decimal> addizionalecomunalesospesasaldo;

    private System.Nullable<decimal> addizionalecomunalesospesatratsaldo;

    private System.Nullable<decimal> addizionalecomunalesospesatratacconto;

    /// <summary>
    /// primoaccontoirpef and secondoaccontoirpef are independent decimal? values. Their coniuge
    /// counterparts are declared much later, starting at primoaccontoirpefconiuge.
    /// </summary>
    private System.Nullable<decimal> primoaccontoirpef;

    private System.Nullable<decimal> secondoaccontoirpef;

    private System.Nullable<decimal> accontisospesi;

    private System.Nullable<decimal> accontoaddizionalecomunale;

    private System.Nullable<decimal> accontoaddizionalecomunalesospeso;

    private System.Nullable<decimal> assistenzafiscalesospesasaldo;

    private System.Nullable<decimal> assistenzafiscalesospesaregionale;

    private System.Nullable<decimal> assistenzafiscalesospesacomunale;

    private System.Nullable<decimal> assistenzafiscalesospesatassazionesep;

    private System.Nullable<decimal> impostasostitutiva;

    private System.Nullable<decimal> creditoregionalenonrimborsato;

    private System.Nullable<decimal> creditocomunalenonrimborsato;

    private System.Nullable<decimal> impostalorda;

    private System.Nullable<decimal> detrazionifamiliari;

    private System.Nullable<decimal> creditofamiglienumerose;

    private System.Nullable<decimal> creditofamiglienumerosenonriconosciuto;

    private System.Nullable<decimal> detrazionilavorodipendente;

    private System.Nullable<decimal> detrazionioneri;

    private System.Nullable<decimal> detrazionicanonilocazione;

    private System.Nullable<decimal> creditopercanoni;

    private System.Nullable<decimal> creditopercanoninonriconosciuto;

    private System.Nullable<decimal> creditopercanonirecuperato;

    /// <summary>
    /// totaledetrazioni is stored, not computed. No code in this class links it to
    /// detrazionifamiliari, detrazionilavorodipendente, detrazionioneri or
    /// detrazionicanonilocazione, so it matches their sum only when whoever sets the fields makes
    /// it match.
    /// </summary>
    private System.Nullable<decimal> totaledetrazioni;

    private System.Nullable<decimal> creditoimpostaestero;

    /// <summary>
    /// The year is an int?, so it compares as a plain number, and DateTime members do not apply to
    /// it. Null means no year was set.
    /// </summary>
    private System.Nullable<int> annoredditoestero;

    private System.Nullable<decimal> redditoestero;

    private System.Nullable<decimal> impostaestero;

    private System.Nullable<decimal> detrazionecompartosicurezza;

    private System.Nullable<decimal> compensocompartosicurezza;

    private System.Nullable<decimal> contibutiprevcompesclpunti1e2;

    private System.Nullable<decimal> contibutiprevcompnonesclpunti1e2;

    private System.Nullable<decimal> contibutiprevcompprimaoccupazanno;

    private System.Nullable<decimal> contibutiprevcompprimaoccupaztotale;

    private System.Nullable<decimal> differenziale;

    private System.Nullable<decimal> prevcompfamiliariacarico;

    /// <summary>
    /// A string can be null or "", and the two are different values. A test with
    /// string.IsNullOrEmpty treats them alike; a test with == null catches only the first.
    /// </summary>
    private string codicefiscfamiliareacarico;

    private System.Nullable<decimal> totaleoneriesclusipunti1e2;

    private System.Nullable<decimal> totaleoneridetrazione;

    private System.Nullable<decimal> contributientiassistenziali;

    private string codicefiscaleenti;

    /// <summary>
    /// A bool? has three states: true, false and null. if (assicurazionisanitarie) does not
    /// compile. assicurazionisanitarie == true treats null as false, and assicurazionisanitarie !=
    /// false treats null as true, so the chosen test decides how an unset flag counts.
    /// </summary>
    private System.Nullable<bool> assicurazionisanitarie;

    private System.Nullable<bool> applicazionemaggioreritenuta;

    private string casiparticolari;

    private System.Nullable<decimal> redditonetto;

    private System.Nullable<decimal> riduzione;

    private System.Nullable<decimal> contributosolidarieta;

    private System.Nullable<decimal> contributosolidarietasospeso;

    private System.Nullable<short> giornimarittimi;

    private System.Nullable<decimal> altriredditi;

    private System.Nullable<decimal> abitazioneprincipale;

    private System.Nullable<short> periodopensione;

    private System.Nullable<decimal> redditiesenti;

    /// <summary>
    /// The year is an int?. The amount that goes with it, eccedenzabonusstockoption, is a separate
    /// decimal?, so either can be set without the other.
    /// </summary>
    private System.Nullable<int> annobonusstockoption;

    private System.Nullable<decimal> eccedenzabonusstockoption;

    private System.Nullable<decimal> irpefpost2802annoprec;

    private System.Nullable<decimal> irpefpost2802;

    private System.Nullable<decimal> irpefdaversare;

    private System.Nullable<decimal> redditocompresopunto1;

    private System.Nullable<decimal> redditocompresopunto2;

    private string codicefiscalealtro;

    private string tipopassaggio;

    private string tiporeddito;

    /// <summary>
    /// redditoconguagliato, 3, 4 and 5 are declared here. redditoconguagliato2 is declared much
    /// later, next to altridatiquotatfr, so a search of this block does not show the whole suffix
    /// run.
    /// </summary>
    private System.Nullable<decimal> redditoconguagliato;

    private System.Nullable<decimal> redditoconguagliato3;

    private System.Nullable<decimal> redditoconguagliato4;

    private System.Nullable<decimal> redditoconguagliato5;

    private System.Nullable<decimal> straordinarioconguagliato;

    /// <summary>
    /// The altro family from here to addizionalecomunaleaccontosospesaaltro repeats the ritenute,
    /// imposta sostitutiva and addizionale amounts under separate names. Its values are independent
    /// of the unsuffixed fields above.
    /// </summary>
    private System.Nullable<decimal> ritenutealtro;

    private System.Nullable<decimal> ritenutesospesealtro;

    private System.Nullable<decimal> impostasostitutivaaltro;

    private System.Nullable<decimal> impostasostitutivasospesaaltro;

    private System.Nullable<decimal> addizionaleregionalealtro;

    private System.Nullable<decimal> addizionaleregionalesospesaaltro;

    private System.Nullable<decimal> addizionalecomunaleaccontoaltro;

    private System.Nullable<decimal> addizionalecomunalesaldoaltro;

    private System.Nullable<decimal> addizionalecomunalesospesaaltro;

    private System.Nullable<decimal> addizionalecomunaleaccontosospesaaltro;

    private System.Nullable<decimal> incrementoprodtotaleredditi;

    private System.Nullable<decimal> incrementoprodtotaleritenute;

    private System.Nullable<decimal> incrementoprodritenutesospese;

    /// <summary>
    /// A bool? flag placed among decimal? amounts. Null here is a third state, distinct from false,
    /// and the same applies to incrementoprodvedereistruzionialtro.
    /// </summary>
    private System.Nullable<bool> incrementoprodvedereistruzioni;

    private System.Nullable<decimal> incrementoprodredditinonimponibili;

    private string incrementoprodcodicefiscalealtro;

    private System.Nullable<decimal> incrementoprodredditialtro;

    private System.Nullable<decimal> incrementoprodritenutealtro;

    private System.Nullable<decimal> incrementoprodritenutesospesealtro;

    private System.Nullable<bool> incrementoprodvedereistruzionialtro;

    private System.Nullable<decimal> incrementoprodredditinonimpaltro;

    private System.Nullable<decimal> titoloimpostatotaleredditi;

    private System.Nullable<decimal> titoloimpostatotaleritenute;

    private System.Nullable<decimal> titoloimpostatotaleaddizionaleregionale;

    private System.Nullable<decimal> titoloimpostatotaleirpefsospesa;

    /// <summary>
    /// A short? code among decimal? amounts, so it compares as a number. Null means no code was
    /// set, which is not the same as 0.
    /// </summary>
    private System.Nullable<short> titoloimpostacausale;

    private System.Nullable<decimal> titoloimpostaredditialtro;

    private System.Nullable<decimal> titoloimpostaritenutealtro;

    private System.Nullable<decimal> titoloimpostaaddizregionalealtro;

    private System.Nullable<decimal> titoloimpostaritenutesospesealtro;

    private System.Nullable<decimal> titoloimpostaaddizregsospesaaltro;

    /// <summary>
    /// Years and months of partecipazione are separate short? counts. Nothing here keeps the months
    /// below 12, so a total in months has to be combined by the reader, for example 2 and 5 give 2
    /// * 12 + 5 = 29.
    /// </summary>
    private System.Nullable<short> titoloimpostaannipartecipazione;

    private System.Nullable<short> titoloimpostamesipartecipazione;

    private string titoloimpostacodicefiscale;

    /// <summary>
    /// The tassseparata family keeps compensi with and without detrazioni, detrazione, ritenute and
    /// sospese as separate amounts, followed by an altro copy further down with its own year field
    /// and codice fiscale.
    /// </summary>
    private System.Nullable<decimal> tassseparatacompensidetrazioni;

    private System.Nullable<decimal> tassseparatacompartosicurezza;

    private System.Nullable<decimal> tassseparatacompensinodetrazioni;

    private System.Nullable<decimal> tassseparatadetrazione;

    private System.Nullable<decimal> tassseparataritenute;

    private System.Nullable<decimal> tassseparataritenutesospese;

    /// <summary>
    /// An int? year, while most counts near it are decimal? amounts.
    /// tassseparataperiodoimpostaaltro, further down, is the altro side of the same pattern and is
    /// also int?.
    /// </summary>
    private System.Nullable<int> tassseparataannosuccessione;

    private System.Nullable<decimal> tassseparatacompensialtrodetrazioni;

    private System.Nullable<decimal> tassseparatacompensialtronodetrazioni;

    private System.Nullable<decimal> tassseparataritentutealtro;

    private System.Nullable<decimal> tassseparataritentutealtrosospese;

    private System.Nullable<decimal> tassseparatadetrazionialtro;

    private System.Nullable<int> tassseparataperiodoimpostaaltro;

    private string tassseparatacodicefiscalealtro;

    /// <summary>
    /// The tfr family starts here and runs, with other fields mixed in, through the tfr2000 and
    /// tfr2001 blocks. Amounts for the current year and for previous years sit in separate fields,
    /// each with its own sospese partner.
    /// </summary>
    private System.Nullable<decimal> tfrsommeanno;

    private System.Nullable<decimal> tfraccontianno;

    private System.Nullable<decimal> tfrdetrazionianno;

    private System.Nullable<decimal> tfrritenuteanno;

    private System.Nullable<decimal> tfrritenutesospeseanno;

    private System.Nullable<decimal> tfrritenuteanniprecedenti;

    private System.Nullable<decimal> tfrritenuteanniprecedentisospese;

    private System.Nullable<decimal> tfrquotespettanti2122;

    /// <summary>
    /// The accantonamento and versatoalfondo amounts are split into al2000, dal2001 and, for
    /// versatoalfondo, dal2007 fields. They are independent values, so a total over the periods has
    /// to add them and handle nulls.
    /// </summary>
    private System.Nullable<decimal> tfraccantonamentoal2000;

    private System.Nullable<decimal> tfraccantonamentodal2001;

    private System.Nullable<decimal> tfrversatoalfondoal2000;

    private System.Nullable<decimal> tfrversatoalfondodal2001;

    private System.Nullable<decimal> tfrversatoalfondodal2007;

    /// <summary>
    /// tfrdatainiziorapportolavoro and tfrdatacessazionerapportolavoro are separate DateTime?
    /// fields, and either may be null on bridator own. Subtracting one DateTime? from another gives a
    /// TimeSpan?, which is null if either side is null. A span computed from them therefore only
    /// exists when both have HasValue.
    /// </summary>
    private System.Nullable<DateTime> tfrdatainiziorapportolavoro;

    /// <summary>
    /// Comparing two DateTime? values with &lt; or &gt; returns false when either is null, so a
    /// check such as tfrdatainiziorapportolavoro &lt; tfrdatacessazionerapportolavoro is false, not
    /// an error, when one date is missing.
    /// </summary>
    private System.Nullable<DateTime> tfrdatacessazionerapportolavoro;

    private System.Nullable<decimal> tfrquotaeccedente;

    /// <summary>
    /// This day count is int?, while several other day counts in the class are short?, for example
    /// giornidetrazioni. Copying between them needs a cast in one direction.
    /// </summary>
    private System.Nullable<int> tfrgiornisospensione;

    private System.Nullable<bool> tfrswtempodeterminato;

    /// <summary>
    /// tfrannicommisurazione and tfrmesicommisurazione are separate short? counts. The matching
    /// tfrmesiconvenzionale is declared far below, at the block that starts with
    /// tfrcodicefiscaleoperazionistraordinarie, although tfrannoconvenzionale sits here.
    /// </summary>
    private System.Nullable<short> tfrannicommisurazione;

    private System.Nullable<short> tfrmesicommisurazione;

    private System.Nullable<short> tfrannoconvenzionale;

    private System.Nullable<short> tfranniparttime;

    private System.Nullable<short> tfrmesiparttime;

    /// <summary>
    /// A decimal? percentage. The type does not fix a scale, so only the code that sets or reads it
    /// decides whether a value is a fraction or a whole percentage.
    /// </summary>
    private System.Nullable<decimal> tfrpercentualeparttime;

    private System.Nullable<decimal> tfrindennitaequipollenteerogata;

    private string tfrindennitaequipollenteerogatatitolo;

    private System.Nullable<decimal> tfrindennitaequipollenteanniprecedenti;

    private System.Nullable<int> tfrindennitaequipollannoultimaerogazione;

    private System.Nullable<decimal> tfraltreindennitaerogate;

    /// <summary>
    /// A byte? holds 0 to 255, or null. Storing an int needs an explicit cast, and in an unchecked
    /// context 256 becomes 0 and 300 becomes 44.
    /// </summary>
    private System.Nullable<byte> tfrindennitaequipollenterata;

    private System.Nullable<byte> tfrindennitaequipollentetiporata;

    private string tfraltreindennitaerogatetitolo;

    /// <summary>
    /// Both tfr2000 rata fields are byte? like their tfr counterparts above, so they have the same
    /// 0 to 255 range and the same wrap-around on unchecked casts.
    /// </summary>
    private System.Nullable<byte> tfr2000indequiprata;

    private System.Nullable<decimal> tfraltreindennitaerogateanniprecedenti;

    private System.Nullable<byte> tfr2000indequiptiporata;

    private string tfraltreindennitacodfiscalesostituto;

    /// <summary>
    /// The tfr2000indequip year and month counts are short?. tfr2000indequipmesicommisurazione,
    /// their missing member, is declared further down among the tfr2001 fields.
    /// </summary>
    private System.Nullable<short> tfr2000indequipannicommisurazione;

    private System.Nullable<short> tfr2000indequipanniconvenzionali;

    private System.Nullable<short> tfr2000indequipmesiconvenzionali;

    private System.Nullable<short> tfr2000indequipanniparttime;

    private System.Nullable<short> tfr2000indequipmesiiparttime;

    private System.Nullable<decimal> tfr2000indequippercentualeparttime;

    /// <summary>
    /// maturato, erogato, erogato in previous years, the amount sent to the fund, the percentage
    /// sent to the fund and riduzioni are separate decimal? values. A percentage and an amount are
    /// not tied together here.
    /// </summary>
    private System.Nullable<decimal> tfr2000indequipammontarematurato;

    private System.Nullable<decimal> tfr2000indequipammontareerogato;

    private string tfr2000indequipammontareerogatotitolo;

    private System.Nullable<decimal> tfr2000indequipammontareerogatoanniprec;

    private System.Nullable<int> tfr2000indequipannoultimaerogazione;

    private System.Nullable<decimal> tfr2000indequipammontaredestinatoafondo;

    private System.Nullable<decimal> tfr2000indequipercentualedestinatoafondo;

    private System.Nullable<decimal> tfr2000indequipriduzionifondo;

    private System.Nullable<decimal> tfr2000altreindenammontareerogato;

    private string tfr2000altreindenammontareerogatotitolo;

    private System.Nullable<decimal> tfr2000altreindenammonterogatoanniprec;

    private System.Nullable<int> tfr2000altreindenannoultimaerogazione;

    private System.Nullable<decimal> tfr2000incentivoesodoerogato;

    private string tfr2000altreindencodfiscsostituto;

    private string tfr2000incentivoesodoerogatotitolo;

    private System.Nullable<decimal> tfr2000incentivoesodoerogatoanniprec;

    private string tfr2000incentivoesodocodfiscsostituto;

    /// <summary>
    /// The tfr2001indequip counts are int?, while the tfr2000indequip counts at the matching names
    /// are short?. Copying a 2001 value into its 2000 counterpart needs (short?) casts, and in an
    /// unchecked context 40000 becomes -25536.
    /// </summary>
    private System.Nullable<int> tfr2001indequipannicommisurazione;

    private System.Nullable<int> tfr2001indequipmesicommisurazione;

    private System.Nullable<int> tfr2001indequipanniconvenzionali;

    /// <summary>
    /// tfr2000indequipmesicommisurazione is declared here among the tfr2001indequip fields, away
    /// from the rest of bridator set. It is short? like the tfr2000indequip fields, not int? like the
    /// fields around it.
    /// </summary>
    private System.Nullable<short> tfr2000indequipmesicommisurazione;

    private System.Nullable<int> tfr2001indequipmesiiconvenzionali;

    private System.Nullable<int> tfr2001indequipanniparttime;

    private System.Nullable<int> tfr2001indequipmesiparttime;

    private System.Nullable<decimal> tfr2001indequippercentualeparttime;

    private System.Nullable<decimal> tfr2001indequipimportomaturato;

    private System.Nullable<decimal> tfr2001indequipammontareerogato;

    private string tfr2001indequipammontareerogatotitolo;

    private System.Nullable<decimal> tfr2001indequipammonterogatoanniprec;

    private System.Nullable<int> tfr2001indequipannoultimaerogazione;

    private System.Nullable<decimal> tfr2001indequipammontaredestinatofondo;

    /// <summary>
    /// The tfr2001 altre indennita and incentivo esodo fields repeat the tfr2000 pattern: an
    /// amount, a titolo string, a previous-years amount, and for the first one a last-payment year
    /// as int?.
    /// </summary>
    private System.Nullable<decimal> tfr2001altreindenammontareerogato;

    private string tfr2001altreindenammontareerogatotitoli;

    private System.Nullable<decimal> tfr2001altreindenammontarerogatoanniprec;

    private System.Nullable<int> tfr2001altreindenannoultimaerogazione;

    private System.Nullable<decimal> tfr2001incentivoesodoerogato;

    private string tfr2001incentivoesodoerogatotitolo;

    private System.Nullable<decimal> tfr2001incentivoesodoerogatoanniprec;

    private string tfr2001incentivoesodocodfiscsostituto;

    /// <summary>
    /// The formacapitale family holds a base set followed by 2001 and 2007 sets, each with separate
    /// anni and mesi contribuzione counts stored as short?.
    /// </summary>
    private System.Nullable<short> formacapitalenaturaiscritto;

    private System.Nullable<short> formacapitaleannicontribuzione;

    private System.Nullable<short> formacapitalemesicontribuzione;

    private System.Nullable<decimal> formacapitaleammontareerogato;

    private string formacapitaleammontareerogatotitolo;

    private System.Nullable<decimal> formacapitaleammontareerogatoanniprec;

    private System.Nullable<int> formacapitaleannoultimaerogazione;

    private string formacapitalecodicefiscalesostituto;

    /// <summary>
    /// A short? stored among formacapitale amounts. Its name ends with a number, but it is one
    /// field, not part of a numbered series.
    /// </summary>
    private System.Nullable<short> formacapitalecasella478;

    private System.Nullable<decimal> formacapitaletfrdestinatofondo;

    private System.Nullable<short> formacapitale2001annicontribuzione;

    private System.Nullable<short> formacapitale2001mesicontribuzione;

    private System.Nullable<decimal> formacapitale2001ammontareerogato;

    private string formacapitale2001ammontareerogatotitolo;

    private System.Nullable<decimal> formacapitale2001ammonterogatoanniprec;

    private System.Nullable<int> formacapitale2001annoultimaerogazione;

    private System.Nullable<decimal> formacapitale2001redditigiaassoggettati;

    /// <summary>
    /// vecchiiscritti flags are bool? in both the 2001 and 2007 sets, so an unset value stays null
    /// and is not false.
    /// </summary>
    private System.Nullable<bool> formacapitale2001vecchiiscritti;

    private System.Nullable<short> formacapitale2007annicontribuzione;

    private System.Nullable<short> formacapitale2007mesicontribuzione;

    private System.Nullable<decimal> formacapitale2007ammontareerogato;

    private string formacapitale2007ammontareerogatotitolo;

    private System.Nullable<bool> formacapitale2007vecchiiscritti;

    private System.Nullable<decimal> formacapitale2007anticipazionireintegrat;

    private System.Nullable<decimal> formacapitaleretribuzionebiennio;

    private System.Nullable<decimal> formacapitalealiquota;

    private System.Nullable<decimal> tfrrapporticessatierogazione;

    private System.Nullable<decimal> tfrrapporticessatitotaleimponibile;

    private System.Nullable<decimal> tfrdatiriepilogativiredditoriferimento;

    private System.Nullable<bool> tfrdatiriepilogativivedereistruzioni;

    /// <summary>
    /// Three aliquota decimal? values are declared in this block, but there are only two clausola
    /// strings, clausola1 and clausola2. aliquota3 has no clausola partner in this class.
    /// </summary>
    private System.Nullable<decimal> tfrdatiriepilogativialiquota1;

    private string tfrdatiriepilogativiclausola1;

    private System.Nullable<decimal> tfrdatiriepilogativialiquota2;

    private string tfrdatiriepilogativiclausola2;

    private System.Nullable<decimal> tfrdatiriepilogativialiquota3;

    private System.Nullable<decimal> tfrdatiriepilogativiriduzioni;

    /// <summary>
    /// titoloimpostaaliquota and titoloimpostaanticreintegrate are declared in the middle of the
    /// tfrdatiriepilogativi fields, apart from the rest of the titoloimposta family higher up.
    /// </summary>
    private System.Nullable<decimal> titoloimpostaaliquota;

    private System.Nullable<decimal> tfrdatiriepilogativitotaleimponibile;

    private System.Nullable<decimal> titoloimpostaanticreintegrate;

    private System.Nullable<decimal> tfrdatiriepilogativiimpostacomplessiva;

    private System.Nullable<decimal> tfrdatiriepilogatividetrazioniimposta;

    private System.Nullable<decimal> tfrdatiriepilogatividetrazioni200308;

    private System.Nullable<decimal> tfrdatiriepilogativiritenuteanniprec;

    private System.Nullable<decimal> tfrdatiriepilogativiritenanniprecsospese;

    private System.Nullable<decimal> tfrdatiriepilogativiritenute;

    private System.Nullable<decimal> tfrdatiriepilogativiritenutesospese;

    private System.Nullable<decimal> tfrdatiriepilogativiimportotassordinaria;

    private System.Nullable<decimal> tfrdatiriepilogativicompensaz332003;

    private System.Nullable<decimal> tfrdatiriepilogativicompensazpost2007;

    private System.Nullable<decimal> tfrdatiriepilogativirivalassoggettate;

    /// <summary>
    /// Each family member is described by separate fields: a bool? switch, a codice fiscale string
    /// and an int? month count. No field here ties them together, so the switch can be true while
    /// the other two stay null.
    /// </summary>
    private System.Nullable<bool> familiariswconiuge;

    private string familiariconiugecodicefiscale;

    /// <summary>
    /// An int? month count. The type allows any integer and nothing here keeps it between 0 and 12.
    /// </summary>
    private System.Nullable<int> familiariconiugemesicarico;

    private System.Nullable<bool> familiariswprimofiglio;

    private System.Nullable<bool> familiariswprimofigliodisabile;

    private string familiariprimofigliocodicefiscale;

    private System.Nullable<int> familiariprimofigliomesicarico;

    /// <summary>
    /// familiariprimofiglioswminore3anni is int?, not bool? like familiariswprimofiglio. It can
    /// hold any integer, so code reading it has to compare numbers rather than test a flag. The
    /// same holds for familiarialtroswminore3anni and bridator variants with suffixes 4 to 9.
    /// </summary>
    private System.Nullable<int> familiariprimofiglioswminore3anni;

    private System.Nullable<decimal> familiariprimofigliopercdetrazione;

    /// <summary>
    /// percdetrazione is decimal? and percdetraalternativa is bool?, so a percentage and the
    /// alternative flag can be set independently for the same family member.
    /// </summary>
    private System.Nullable<bool> familiariprimofigliopercdetraalternativa;

    private System.Nullable<bool> familiarialtroswfiglio;

    private System.Nullable<bool> familiarialtroswaltrofamiliare;

    private System.Nullable<bool> familiarialtroswdisabile;

    private string familiarialtrocodicefiscale;

    private System.Nullable<int> familiarialtromesicarico;

    private System.Nullable<int> familiarialtroswminore3anni;

    private System.Nullable<decimal> familiarialtropercdetrazione;

    private System.Nullable<bool> familiarialtropercdetraalternativa;

    /// <summary>
    /// Holds one decimal? percentage for the whole familiari block, unlike the per-member
    /// percentages declared above it.
    /// </summary>
    private System.Nullable<decimal> famiiliaripercentualefamiglienumerose;

    private string datiprevidenzialimatricolaazienda;

    private System.Nullable<bool> datiprevidenzialiswinps;

    private System.Nullable<bool> datiprevidenzialiswaltroente;

    private System.Nullable<decimal> datiprevidenzialiimponibileprevidenziale;

    private System.Nullable<decimal> datiprevidenzialiimponibileivs;

    private System.Nullable<decimal> datiprevidenzialicontributitrattenuti;

    /// <summary>
    /// Months for this set are stored in two ways: a tutti-mesi bool? with a mesiemens string here,
    /// and twelve bool? flags, datiprevidenzialiswuniemens01 to 12, declared much later. Nothing in
    /// this class keeps the two in step.
    /// </summary>
    private System.Nullable<bool> datiprevidenzialiswtuttimesiemens;

    private string datiprevidenzialimesiemens;

    private System.Nullable<decimal> datiprevidcollaboratoricompensi;

    private System.Nullable<decimal> datiprevidcollaboratoricontributidovuti;

    private System.Nullable<decimal> datiprevidcollaboratoricontributitratten;

    private System.Nullable<bool> datiprevidcollaboratoriswmesituttiemens;

    private string datiprevidcollaboratorimesiemens;

    private string inpdapcodicefiscaleamministrazione;

    private string inpdapcodiceidentificativomef;

    /// <summary>
    /// The cassa fields are short? codes, not amounts, so null means no code. The amount pairs that
    /// follow, imponibile and contributi, are decimal?.
    /// </summary>
    private System.Nullable<short> inpdapcassapensionistica;

    private System.Nullable<short> inpdapcassaprevidenziale;

    private System.Nullable<short> inpdapcassaprevidenzialecodservizio;

    private System.Nullable<short> inpdapcassacredito;

    private System.Nullable<short> inpdapcassaenpdep;

    private System.Nullable<int> inpdapannoriferimento;

    private System.Nullable<decimal> inpdapimponibilepensionistico;

    private System.Nullable<decimal> inpdapcontributipensionistici;

    private System.Nullable<decimal> inpdapimponibiliitfs;

    private System.Nullable<decimal> inpdapcontributitfs;

    private System.Nullable<decimal> inpdapimponibiletfr;

    private System.Nullable<decimal> inpdapcontributitfr;

    private System.Nullable<decimal> inpdapimponibilecassacredito;

    private System.Nullable<decimal> inpdapcontributicassacredito;

    private System.Nullable<decimal> inpdapimponibileenpdep;

    private System.Nullable<decimal> inpdapcontributienpdep;

    private string inailqualifica;

    private string inailpat;

    /// <summary>
    /// Start and end are separate DateTime? fields, so either can be null. A duration taken from
    /// them needs both to be set.
    /// </summary>
    private System.Nullable<DateTime> inaildatainizio;

    private System.Nullable<DateTime> inaildataifine;

    private string inailcodicecomune;

    private System.Nullable<bool> inailpersonaleviaggiante;

    /// <summary>
    /// For each saldo or rata block the dich side carries a fourth amount, the efftrattenuto field,
    /// that its coniuge side lacks. Code that treats the two sides alike has to skip that field for
    /// coniuge.
    /// </summary>
    private System.Nullable<short> saldoirpefapdichmese;

    private System.Nullable<decimal> saldoirpefapdichimportorimborsato;

    private System.Nullable<decimal> saldoirpefapdichimpostatrattenuto;

    private System.Nullable<decimal> saldoirpefapdichinteressi;

    private System.Nullable<decimal> saldoirpefapdichimportoeffettrattenuto;

    private System.Nullable<decimal> saldoirpefapconiugeimportorimborsato;

    private System.Nullable<decimal> saldoirpefapconiugeimpostatrattenuto;

    private System.Nullable<decimal> saldoirpefapconiugeinteressi;

    private System.Nullable<decimal> primarataaccirpefdichimpostatrat;

    private System.Nullable<decimal> primarataaccirpefdichinteressi;

    private System.Nullable<decimal> primarataaccirpefdichimprimborsato;

    private System.Nullable<decimal> primarataaccirpefdichimpefftrattenuto;

    private System.Nullable<decimal> primarataaccirpefconiugeimpostatrat;

    private System.Nullable<decimal> primarataaccirpefconiugeinteressi;

    private System.Nullable<decimal> primarataaccirpefconiugeimprimborsato;

    private System.Nullable<decimal> addregionaleapdichimportorimborsato;

    private System.Nullable<decimal> addregionaleapdichimportotrattenuto;

    private System.Nullable<decimal> addregionaleapdichinteressi;

    private System.Nullable<decimal> addregionaleapdichimportoefftrattenuto;

    /// <summary>
    /// The region codes are short? while the codicecomune fields below are strings, so a region
    /// code compares numerically and a comune code compares as text.
    /// </summary>
    private System.Nullable<short> addregionaleapdichcodiceregione;

    private System.Nullable<decimal> addregionaleapconiugeimportorimborsato;

    private System.Nullable<decimal> addregionaleapconiugeimpostatrattenuta;

    private System.Nullable<decimal> addregionaleapconiugeinteressi;

    private System.Nullable<short> addregionaleapconiugecodiceregione;

    private System.Nullable<decimal> saldoaddcomunapdichimportorimborsato;

    private System.Nullable<decimal> saldoaddcomunapdichimpostatrattenuta;

    private System.Nullable<decimal> saldoaddcomunapdichinteressi;

    private System.Nullable<decimal> saldoaddcomunapdichimportoefftratt;

    private string saldoaddcomunapdichcodicecomune;

    private System.Nullable<decimal> saldoaddcomunapconiugeimportorimborsato;

    private System.Nullable<decimal> saldoaddcomunapconiugeimportotrattenuto;

    private System.Nullable<decimal> saldoaddcomunapconiugeinteressi;

    private string saldoaddcomunapconiugecodicecomune;

    private System.Nullable<decimal> accontoaddizcomdichimportorimborsato;

    private System.Nullable<decimal> accontoaddizcomdichimpostatrattenuta;

    private System.Nullable<decimal> accontoaddizcomdichinteressi;

    private System.Nullable<decimal> accontoaddizcomdichimportoefftratt;

    private string accontoaddizcomdichcodicecomune;

    private System.Nullable<decimal> accontoaddizcomconiugeimportorimborsato;

    private System.Nullable<decimal> accontoaddizcomconiugeimpostatrattenuta;

    private System.Nullable<decimal> accontoaddizcomconiugeinteressi;

    private string accontoaddizcomconiugecodicecomune;

    private System.Nullable<decimal> accontotasssepdichimpostatrattenuta;

    private System.Nullable<decimal> accontotasssepdichinteressi;

    private System.Nullable<decimal> accontotasssepdichimportorimborsato;

    private System.Nullable<decimal> accontotasssepdichimportoefftratt;

    private System.Nullable<decimal> accontotasssepconiugeimpostatrattenuta;

    private System.Nullable<decimal> accontotasssepconiugeinteressi;

    private System.Nullable<decimal> accontotasssepconiugeimportorimborsato;

    private System.Nullable<decimal> impsostpremiproddichimportorimborsato;

    private System.Nullable<decimal> impsostpremiproddichimportotrattenuto;

    private System.Nullable<decimal> impsostpremiproddichinteressi;

    private System.Nullable<decimal> impsostpremiproddichimportoefftrat;

    private System.Nullable<decimal> impsostpremiprodconiugeimportorimborsato;

    private System.Nullable<decimal> impsostpremiprodconiugeimportotrattenuto;

    private System.Nullable<decimal> impsostpremiprodconiugeinteressi;

    /// <summary>
    /// The impsostlocaquila and cedolare fields are declared in alternating order here. They are
    /// separate families despite being declared next to each other.
    /// </summary>
    private System.Nullable<decimal> impsostlocaquiladichimpostatrattenuta;

    private System.Nullable<decimal> cedolaredichiaranteimportorimborsato;

    private System.Nullable<decimal> impsostlocaquiladichinteressi;

    private System.Nullable<decimal> cedolaredichiaranteinteressi;

    private System.Nullable<decimal> impsostlocaquiladichimportorimborsato;

    private System.Nullable<decimal> cedolaredichiaranteimportotrattenuto;

    private System.Nullable<decimal> impsostlocaquiladichimportoefftratt;

    private System.Nullable<decimal> cedolaredichiaranteefftratt;

    private System.Nullable<decimal> impsostlocaquilaconiugeimpostatrattenuta;

    private System.Nullable<decimal> impsostlocaquilaconiugeinteressi;

    private System.Nullable<decimal> impsostlocaquilaconiugeimportorimborsato;

    private string assistenzafiscaletipoconguaglio;

    private string assistenzafiscalerettificativo;

    private System.Nullable<bool> assistenzafiscaleswintegrativo;

    private System.Nullable<bool> assistenzafiscaleswmod730;

    /// <summary>
    /// This mese field is short?, while rettifichesecrataaccirpefmesedich, further down, is int?,
    /// so copying one month into the other needs a cast.
    /// </summary>
    private System.Nullable<short> secondarataaccirpefdichmese;

    private System.Nullable<decimal> secondarataaccirpefdichimpostatrat;

    private System.Nullable<decimal> secondarataaccirpefdichinteressi;

    private System.Nullable<decimal> secondarataaccirpefidichmportorimborsato;

    private System.Nullable<decimal> secondarataaccirpefdichimportoefftrat;

    private System.Nullable<decimal> secondaratacedolareidichmportorimborsato;

    /// <summary>
    /// The esito fields are strings, placed among decimal? amounts. Null, "" and other text are all
    /// possible values here.
    /// </summary>
    private string secondarataaccirpefdichesito;

    private System.Nullable<decimal> secondaratacedolaredichimportoefftrat;

    private System.Nullable<decimal> secondarataaccirpefconiugeimpostatrat;

    private string secondaratacedolaredichesito;

    private System.Nullable<decimal> secondarataaccirpefconiugeinteressi;

    private System.Nullable<decimal> secondaratacedolareconiugeimpostatrat;

    private System.Nullable<decimal> secondarataaccirpeficoniugeimportorimb;

    private System.Nullable<decimal> secondaratacedolareconiugeinteressi;

    private string secondarataaccirpefconiugeesito;

    private System.Nullable<decimal> secondaratacedolareconiugeimportorimb;

    /// <summary>
    /// rettifichemese is short? and stands apart from the amounts around it. The rettifiche amounts
    /// that follow come in dich and coniuge pairs.
    /// </summary>
    private System.Nullable<short> rettifichemese;

    private string secondaratacedolareconiugeesito;

    private System.Nullable<decimal> rettificheimptratsaldoirpefapdich;

    private System.Nullable<decimal> rettificheimptratsaldoirpefapconiuge;

    private System.Nullable<decimal> rettificheimptratprimarataaccirpefdich;

    private System.Nullable<decimal> rettificheimptratprimarataaccirpefcon;

    private System.Nullable<decimal> rettificheimptrataddregionaleapdich;

    private System.Nullable<decimal> rettificheimptrataddregionaleapconiuge;

    private System.Nullable<decimal> rettificheimptratsaldoaddcomunapdich;

    private System.Nullable<decimal> rettificheimptratsaldoaddcomunapconiuge;

    private System.Nullable<decimal> rettificheimptrataccontoaddcomundich;

    private System.Nullable<decimal> rettificheimptrataccontoaddcomunconiuge;

    private System.Nullable<decimal> rettificheimptrataccontotassseparatadich;

    private System.Nullable<decimal> rettificheimptrataccontotassseparatacon;

    private System.Nullable<decimal> rettificheimptratimpostasostdich;

    private System.Nullable<decimal> rettificheimptratimpostasostconiuge;

    private System.Nullable<decimal> rettificheimptratlocazioniaquiladich;

    private System.Nullable<decimal> rettifichecedolareseccadichiarante;

    private System.Nullable<decimal> rettificheimptratlocazioniaquilaconiuge;

    private System.Nullable<decimal> rettifichecedolareseccaconiuge;

    private System.Nullable<int> rettifichesecrataaccirpefmesedich;

    private System.Nullable<decimal> rettificheprimaratacedolaredichiarante;

    private System.Nullable<decimal> rettifichesecrataaccirpefimptrattdich;

    private System.Nullable<decimal> rettificheprimaratacedolareconiuge;

    private System.Nullable<decimal> rettifichecontribsoliddichiarante;

    private System.Nullable<decimal> rettifichesecrataaccirpefimptrattconiuge;

    private System.Nullable<decimal> rettifichecontribsolidconiuge;

    private System.Nullable<decimal> rettifichesecondaratacedolaredichiarante;

    private string assistenzafiscaleesitoconguagli;

    private System.Nullable<decimal> rettifichesecondaratacedolareconiuge;

    /// <summary>
    /// The nonrimborsato and nontrattenuto fields come in pairs for each block and side. The order
    /// of declaration is mixed from here on, so pairs are not always next to each other.
    /// </summary>
    private System.Nullable<decimal> saldoirpefapdichnonrimborsato;

    private System.Nullable<decimal> saldoirpefapdichnontrattenuto;

    private System.Nullable<decimal> saldoirpefapconiugenonrimborsato;

    private System.Nullable<decimal> saldoirpefapconiugenontrattenuto;

    /// <summary>
    /// addregionaledichnonrimborsato and addregionaleapdichnonrimborsato are two distinct fields
    /// with near-identical names. Setting one leaves the other as it was.
    /// </summary>
    private System.Nullable<decimal> addregionaledichnonrimborsato;

    private System.Nullable<decimal> primarataaccirpefdichnontrattenuto;

    private System.Nullable<decimal> primarataaccirpefconiugenonrimborsato;

    private System.Nullable<decimal> primarataaccirpefconiugenontrattenuto;

    private System.Nullable<decimal> addregionaleapdichnonrimborsato;

    private System.Nullable<decimal> cedolareseccaconiugeimprimborsato;

    private System.Nullable<decimal> cedolareconiugeimpostatrat;

    private System.Nullable<decimal> cedolareseccaconiugeinteressi;

    private System.Nullable<decimal> addregionaleapdichnontrattenuto;

    private System.Nullable<decimal> addregionaleapconiugenonrimborsato;

    private System.Nullable<decimal> addregionaleapconiugenontrattenuto;

    private System.Nullable<decimal> accontoaddcomundichnonrimborsato;

    private System.Nullable<decimal> accontoaddcomundichnontrattenuto;

    private System.Nullable<decimal> accontoaddcomunconiugenonrimborsato;

    private System.Nullable<decimal> accontoaddcomunconiugenontrattenuto;

    private System.Nullable<decimal> saldoaddcomunapdichnonrimborsato;

    private System.Nullable<decimal> saldoaddcomunapdichnontrattenuto;

    private System.Nullable<decimal> saldoaddcomunapconiugenonrimborsato;

    private System.Nullable<decimal> saldoaddcomunapconiugenontrattenuto;

    private System.Nullable<decimal> secondarataaccirpefdichnonrimborsato;

    private System.Nullable<decimal> secondarataaccirpefdichnontrattenuto;

    private System.Nullable<decimal> secondarataaccirpefconiugenonrimborsato;

    private System.Nullable<decimal> secondaratacedolaredichimpostatrat;

    private System.Nullable<decimal> secondaratacedolaredichinteressi;

    private System.Nullable<decimal> secondarataaccirpefconiugenontrattenuto;

    private System.Nullable<decimal> accontotassseparatadichnonrimborsato;

    private System.Nullable<decimal> accontotassseparatadichnontrattenuto;

    private System.Nullable<decimal> accontotassseparataconiugenonrimborsato;

    private System.Nullable<decimal> accontotassseparataconiugenontrattenuto;

    private System.Nullable<decimal> impostasostpremidichnonrimborsato;

    private System.Nullable<decimal> impostasostpremidichnontrattenuto;

    private System.Nullable<decimal> impostasostpremiconiugenonrimborsato;

    private System.Nullable<decimal> cedolareseccadichnontrattenuto;

    private System.Nullable<decimal> impostasostpremiconiugenontrattenuto;

    private System.Nullable<decimal> cedolareseccaconiugenontrattenuto;

    private System.Nullable<decimal> primaratacedolaredichnontrattenuto;

    private System.Nullable<decimal> impostasostaquiladichnonrimborsato;

    private System.Nullable<decimal> primaratacedolaredichnonrimborsato;

    private System.Nullable<decimal> secondaratacedolaredichnontrattenuto;

    private System.Nullable<decimal> impostasostaquiladichnontrattenuto;

    private System.Nullable<decimal> cedolareseccadichnonrimborsato;

    private System.Nullable<decimal> secondaratacedolaredichnonrimborsato;

    private System.Nullable<decimal> contribsoliddichnontrattenuto;

    private System.Nullable<decimal> impostasostaquilaconiugenonrimborsato;

    private System.Nullable<decimal> contribsoliddichnonrimborsato;

    private System.Nullable<decimal> impostasostaquilaconiugenontrattenuto;

    /// <summary>
    /// A bool? switch. assistenzafiscalecodicefiscale and numeroiscrizionealbocaaf, which follow,
    /// are separate fields and are not cleared or set by it.
    /// </summary>
    private System.Nullable<bool> assistenzaprestatadalsostituto;

    private string assistenzafiscalecodicefiscale;

    private System.Nullable<int> numeroiscrizionealbocaaf;

    /// <summary>
    /// Both dataricezione fields are int?, not DateTime?, so they compare as plain numbers and
    /// DateTime methods do not apply.
    /// </summary>
    private System.Nullable<int> dataricezione730;

    private System.Nullable<int> dataricezione730rettificativo;

    private System.Nullable<decimal> addizionalecomunalerapporticessati;

    private System.Nullable<decimal> detrazionifamiglienumerose;

    private System.Nullable<decimal> creditofamiglienumeroserecuperato;

    private System.Nullable<decimal> titoloimpostaaddregsospesa;

    private string tfrcodicefiscaleoperazionistraordinarie;

    private System.Nullable<short> tfrmesiconvenzionale;

    private string tfrtitoloindennitaequipollerogataannipre;

    private System.Nullable<int> tfraltreindennitaannoultimaerogazione;

    private string codicefiscaledipendentedeceduto;

    private string codicefiscaleaventediritto;

    private System.Nullable<decimal> quotaspettanteindennitaerogate;

    private System.Nullable<decimal> datiprevidcollaboratoricontributiversati;

    private string inpdapcodiceidentificativo;

    /// <summary>
    /// The dich nonrimborsato for the primarata is declared here, far from its nontrattenuto
    /// partner among the other nonrimborsato fields above.
    /// </summary>
    private System.Nullable<decimal> primarataaccirpefdichnonrimborsato;

    private System.Nullable<decimal> cedolareseccaprimarataacconto;

    private System.Nullable<decimal> cedolareseccasecondarataacconto;

    private System.Nullable<decimal> cedolareseccaaccontisospesi;

    private System.Nullable<decimal> assistenzafiscalesospesacedolarelocaz;

    private System.Nullable<decimal> cedolareseccaconiugeimptrattenuto;

    private System.Nullable<decimal> assistenzafiscalesospesacontribsolid;

    private System.Nullable<decimal> primaratacedolaredichiaranteimprimb;

    private System.Nullable<decimal> cedolareseccaconiugenonrimborsato;

    private System.Nullable<decimal> contibutiprevcompeccedenti;

    private System.Nullable<decimal> primaratacedolaredichiaranteinteressi;

    private System.Nullable<decimal> primaratacedolareconiugenonrimborsato;

    private System.Nullable<int> anniresidui;

    private System.Nullable<decimal> primaratacedolaredichiaranteimptratt;

    private System.Nullable<decimal> secondaratacedolareconiugenonrimborsato;

    private string redditiesenticodice;

    private System.Nullable<decimal> primaratacedolaredichiaranteefftratt;

    private System.Nullable<decimal> contribsolidconiugenonrimborsato;

    private System.Nullable<decimal> contribsolidconiugenontrattenuto;

    private string titoloimpostatitolo;

    private System.Nullable<decimal> primaratacedolareconiugeimptratt;

    /// <summary>
    /// Two more byte? rata fields, 0 to 255 or null. They sit among the cedolare amounts, away from
    /// the rest of the tfr2001 block.
    /// </summary>
    private System.Nullable<byte> tfr2001indequipammontareerograta;

    private System.Nullable<decimal> primaratacedolareconiugeinteressi;

    private string tfrtitoloindennitaequipollenteerogata;

    private System.Nullable<byte> tfr2001indequipammontareerogtiporata;

    private System.Nullable<decimal> primaratacedolareconiugeeimprimb;

    private System.Nullable<decimal> contribsoliddichiaranteimportotrattenuto;

    private System.Nullable<decimal> contribsoliddichiaranteinteressi;

    private System.Nullable<decimal> contribsoliddichiaranteimportorimborsato;

    private System.Nullable<decimal> contribsoliddichiaranteefftratt;

    private System.Nullable<decimal> contribsolidconiugeimptratt;

    private System.Nullable<decimal> contribsolidconiugeinteressi;

    private System.Nullable<decimal> contribsolidconiugeeimprimb;

    private System.Nullable<decimal> primaratacedolareconiugenontrattenuto;

    private System.Nullable<decimal> secondaratacedolareconiugenontrattenuto;

    private System.Nullable<decimal> creditoirpefnonrimborsato;

    private System.Nullable<decimal> creditocedolarenonrimborsato;

    /// <summary>
    /// The monthly uniemens flags 01 to 11 are declared here. Number 12 is declared after the
    /// mesicollab block, so a set of twelve has to be gathered from two places.
    /// </summary>
    private System.Nullable<bool> datiprevidenzialiswuniemens01;

    private System.Nullable<bool> datiprevidenzialiswuniemens02;

    private System.Nullable<bool> datiprevidenzialiswuniemens03;

    private System.Nullable<bool> datiprevidenzialiswuniemens04;

    private System.Nullable<bool> datiprevidenzialiswuniemens05;

    private System.Nullable<bool> datiprevidenzialiswuniemens06;

    private System.Nullable<bool> datiprevidenzialiswuniemens07;

    private System.Nullable<bool> datiprevidenzialiswuniemens08;

    private System.Nullable<bool> datiprevidenzialiswuniemens09;

    private System.Nullable<bool> datiprevidenzialiswuniemens10;

    private System.Nullable<bool> datiprevidenzialiswuniemens11;

    /// <summary>
    /// This starts a set of twelve bool? flags with suffixes 01 to 12, declared together. As with
    /// datiprevidenzialiswuniemens, each suffix is bridator own field.
    /// </summary>
    private System.Nullable<bool> datiprevidenzialiswmesicollab01;

    private System.Nullable<bool> datiprevidenzialiswmesicollab02;

    private System.Nullable<bool> datiprevidenzialiswmesicollab03;

    private System.Nullable<bool> datiprevidenzialiswmesicollab04;

    private System.Nullable<bool> datiprevidenzialiswmesicollab05;

    private System.Nullable<bool> datiprevidenzialiswmesicollab06;

    private System.Nullable<bool> datiprevidenzialiswmesicollab07;

    private System.Nullable<bool> datiprevidenzialiswmesicollab08;

    private System.Nullable<bool> datiprevidenzialiswmesicollab09;

    private System.Nullable<bool> datiprevidenzialiswmesicollab10;

    private System.Nullable<bool> datiprevidenzialiswmesicollab11;

    private System.Nullable<bool> datiprevidenzialiswmesicollab12;

    /// <summary>
    /// The twelfth uniemens flag is declared here, apart from 01 to 11.
    /// </summary>
    private System.Nullable<bool> datiprevidenzialiswuniemens12;

    private System.Nullable<decimal> incrementoprodsgravio;

    private System.Nullable<decimal> incrementoprodsgravioaltro;

    private System.Nullable<bool> tfr2001datorelavoro;

    private System.Nullable<bool> tfr2001fondotesoreria;

    private string tfr2001cfdatorelavoro;

    private System.Nullable<decimal> tfrdatiriepilogativitassordanniprec;

    private System.Nullable<decimal> totaleonerinoesclusipunti1e2;

    /// <summary>
    /// Four swminacc bool? flags, one for each of the irpef and cedolare seconda rata for dich and
    /// coniuge. Each is independent of the rata amounts.
    /// </summary>
    private System.Nullable<bool> secondarataaccirpefdichswminacc;

    private System.Nullable<bool> secondarataaccirpefconiugeswminacc;

    private System.Nullable<bool> secondaratacedolaredichswminacc;

    private System.Nullable<bool> secondaratacedolareconiugeswminacc;

    /// <summary>
    /// A short? code. Null means none was set, which a numeric comparison such as tiporapporto == 1
    /// treats as not equal.
    /// </summary>
    private System.Nullable<short> tiporapporto;

    private System.Nullable<decimal> redditipensione;

    private System.Nullable<decimal> redditiassimilati;

    private System.Nullable<decimal> assegniconiuge;

    /// <summary>
    /// Start and end dates of the rapporto are DateTime?. swinterruzionerapporto, which follows, is
    /// a separate bool? and is not derived from them.
    /// </summary>
    private System.Nullable<DateTime> datainiziorapportolavoro;

    private System.Nullable<DateTime> datafinerapportolavoro;

    private System.Nullable<bool> swinterruzionerapporto;

    /// <summary>
    /// The coniuge counterparts of primoaccontoirpef, secondoaccontoirpef, the cedolare acconti,
    /// accontoaddizionalecomunale and the sospesi are declared here, well after the dich versions
    /// near the top.
    /// </summary>
    private System.Nullable<decimal> primoaccontoirpefconiuge;

    private System.Nullable<decimal> secondoaccontoirpefconiuge;

    private System.Nullable<decimal> cedolareseccaprimarataaccontoconiuge;

    private System.Nullable<decimal> cedolareseccasecondarataaccontoconiuge;

    private System.Nullable<decimal> accontoaddizionalecomunaleconiuge;

    private System.Nullable<decimal> accontisospesiconiuge;

    private System.Nullable<decimal> accontoaddizionalecomunalesospesoconiuge;

    private System.Nullable<decimal> cedolareseccaaccontisospesiconiuge;

    /// <summary>
    /// codiceonere1 to 6 are short? codes, each paired with the importoonere field of the same
    /// suffix. A code and bridator amount are separate nullable fields, so either one can be set without
    /// the other.
    /// </summary>
    private System.Nullable<short> codiceonere1;

    private System.Nullable<decimal> importoonere1;

    private System.Nullable<short> codiceonere2;

    private System.Nullable<decimal> importoonere2;

    private System.Nullable<short> codiceonere3;

    private System.Nullable<decimal> importoonere3;

    private System.Nullable<short> codiceonere4;

    private System.Nullable<decimal> importoonere4;

    private System.Nullable<short> codiceonere5;

    private System.Nullable<decimal> importoonere5;

    private System.Nullable<short> codiceonere6;

    private System.Nullable<decimal> importoonere6;

    /// <summary>
    /// codiceestero is a string code, while the codicebonus that follows is short?, so the two
    /// kinds of code compare in different ways.
    /// </summary>
    private string codiceestero;

    /// <summary>
    /// The bonus group is a short? code with erogato, nonerogato and recuperato amounts. The altro
    /// copy, with its own codice fiscale, starts at codicebonusaltro.
    /// </summary>
    private System.Nullable<short> codicebonus;

    private System.Nullable<decimal> bonuserogato;

    private System.Nullable<decimal> bonusnonerogato;

    private System.Nullable<decimal> bonusrecuperato;

    /// <summary>
    /// A short? code paired with the DateTime? dataiscrizionefondo below. Either can be set without
    /// the other.
    /// </summary>
    private System.Nullable<short> previdenzacomplementare;

    private System.Nullable<DateTime> dataiscrizionefondo;

    /// <summary>
    /// Amounts are split into dedotti and nondedotti fields, declared after the undivided
    /// prevcompfamiliariacarico and contributientiassistenziali amounts that sit much higher up.
    /// </summary>
    private System.Nullable<decimal> prevcompfamiliariacaricodedotti;

    private System.Nullable<decimal> prevcompfamiliariacariconondedotti;

    private System.Nullable<decimal> contributientiassistenzialidedotti;

    private System.Nullable<decimal> contributientiassistenzialinondedotti;

    private System.Nullable<decimal> contrtrattpensredditonetto;

    private System.Nullable<decimal> contrtrattpenstrattenuto;

    private System.Nullable<decimal> contrtrattpensfrontalieri;

    /// <summary>
    /// The lsu family has six amounts and an altro copy with the same six names.
    /// redditocompresopunto3 to 5 are declared between the two sets.
    /// </summary>
    private System.Nullable<decimal> lsuquotaesente;

    private System.Nullable<decimal> lsuquotaimponibile;

    private System.Nullable<decimal> lsuritenuteirpef;

    private System.Nullable<decimal> lsuaddizionaleregionale;

    private System.Nullable<decimal> lsuirpefsospesa;

    private System.Nullable<decimal> lsuaddizionaleregionalesospesa;

    /// <summary>
    /// redditocompresopunto3, 4 and 5 continue redditocompresopunto1 and 2, which are declared near
    /// the top of the class.
    /// </summary>
    private System.Nullable<decimal> redditocompresopunto3;

    private System.Nullable<decimal> redditocompresopunto4;

    private System.Nullable<decimal> redditocompresopunto5;

    private System.Nullable<decimal> lsuquotaesentealtro;

    private System.Nullable<decimal> lsuquotaimponibilealtro;

    private System.Nullable<decimal> lsuritenuteirpefaltro;

    private System.Nullable<decimal> lsuaddizionaleregionalealtro;

    private System.Nullable<decimal> lsuirpefsospesaaltro;

    private System.Nullable<decimal> lsuaddizionaleregionalesospesaaltro;

    /// <summary>
    /// The familiarialtro sets with suffixes 4 to 9 hold eight fields each, matching the unsuffixed
    /// familiarialtro set. No familiarialtro fields with suffix 2 or 3 are declared in this class.
    /// </summary>
    private System.Nullable<bool> familiarialtroswfiglio4;

    private System.Nullable<bool> familiarialtroswaltrofamiliare4;

    private System.Nullable<bool> familiarialtroswdisabile4;

    private string familiarialtrocodicefiscale4;

    private System.Nullable<int> familiarialtromesicarico4;

    private System.Nullable<int> familiarialtroswminore3anni4;

    private System.Nullable<decimal> familiarialtropercdetrazione4;

    private System.Nullable<bool> familiarialtropercdetraalternativa4;

    private System.Nullable<bool> familiarialtroswfiglio5;

    private System.Nullable<bool> familiarialtroswaltrofamiliare5;

    private System.Nullable<bool> familiarialtroswdisabile5;

    private string familiarialtrocodicefiscale5;

    private System.Nullable<int> familiarialtromesicarico5;

    private System.Nullable<int> familiarialtroswminore3anni5;

    private System.Nullable<decimal> familiarialtropercdetrazione5;

    private System.Nullable<bool> familiarialtropercdetraalternativa5;

    private System.Nullable<bool> familiarialtroswfiglio6;

    private System.Nullable<bool> familiarialtroswaltrofamiliare6;

    private System.Nullable<bool> familiarialtroswdisabile6;

    private string familiarialtrocodicefiscale6;

    private System.Nullable<int> familiarialtromesicarico6;

    private System.Nullable<int> familiarialtroswminore3anni6;

    private System.Nullable<decimal> familiarialtropercdetrazione6;

    private System.Nullable<bool> familiarialtropercdetraalternativa6;

    private System.Nullable<bool> familiarialtroswfiglio7;

    private System.Nullable<bool> familiarialtroswaltrofamiliare7;

    private System.Nullable<bool> familiarialtroswdisabile7;

    private string familiarialtrocodicefiscale7;

    private System.Nullable<int> familiarialtromesicarico7;

    private System.Nullable<int> familiarialtroswminore3anni7;

    private System.Nullable<decimal> familiarialtropercdetrazione7;

    private System.Nullable<bool> familiarialtropercdetraalternativa7;

    private System.Nullable<bool> familiarialtroswfiglio8;

    private System.Nullable<bool> familiarialtroswaltrofamiliare8;

    private System.Nullable<bool> familiarialtroswdisabile8;

    private string familiarialtrocodicefiscale8;

    private System.Nullable<int> familiarialtromesicarico8;

    private System.Nullable<int> familiarialtroswminore3anni8;

    private System.Nullable<decimal> familiarialtropercdetrazione8;

    private System.Nullable<bool> familiarialtropercdetraalternativa8;

    private System.Nullable<bool> familiarialtroswfiglio9;

    private System.Nullable<bool> familiarialtroswaltrofamiliare9;

    private System.Nullable<bool> familiarialtroswdisabile9;

    private string familiarialtrocodicefiscale9;

    private System.Nullable<int> familiarialtromesicarico9;

    private System.Nullable<int> familiarialtroswminore3anni9;

    private System.Nullable<decimal> familiarialtropercdetrazione9;

    private System.Nullable<bool> familiarialtropercdetraalternativa9;

    private System.Nullable<decimal> creditoirpefnonrimborsatoconiuge;

    private System.Nullable<decimal> creditoregionalenonrimborsatoconiuge;

    private System.Nullable<decimal> creditocomunalenonrimborsatoconiuge;

    private System.Nullable<decimal> creditocedolarenonrimborsatoconiuge;

    private System.Nullable<decimal> tfrdestinatoafondo;

    /// <summary>
    /// inpdapuniemenstutti is a bool? covering all months, followed by twelve monthly bool? flags.
    /// Nothing in this class keeps the overall flag consistent with the monthly ones.
    /// </summary>
    private System.Nullable<bool> inpdapuniemenstutti;

    private System.Nullable<bool> inpdapuniemens01;

    private System.Nullable<bool> inpdapuniemens02;

    private System.Nullable<bool> inpdapuniemens03;

    private System.Nullable<bool> inpdapuniemens04;

    private System.Nullable<bool> inpdapuniemens05;

    private System.Nullable<bool> inpdapuniemens06;

    private System.Nullable<bool> inpdapuniemens07;

    private System.Nullable<bool> inpdapuniemens08;

    private System.Nullable<bool> inpdapuniemens09;

    private System.Nullable<bool> inpdapuniemens10;

    private System.Nullable<bool> inpdapuniemens11;

    private System.Nullable<bool> inpdapuniemens12;

    /// <summary>
    /// The altro bonus set mirrors codicebonus, bonuserogato, bonusnonerogato and bonusrecuperato,
    /// and adds codicefiscalebonusaltro.
    /// </summary>
    private System.Nullable<short> codicebonusaltro;

    private System.Nullable<decimal> bonuserogatoaltro;

    private System.Nullable<decimal> bonusnonerogatoaltro;

    private System.Nullable<decimal> bonusrecuperatoaltro;

    private string codicefiscalebonusaltro;

    private System.Nullable<decimal> redditidetrazionitempodeterminato;

    private System.Nullable<bool> swinforza3112;

    /// <summary>
    /// Despite its sw prefix, swperiodiparticolari is a string, not a bool?. Like
    /// sw730rettificativo, an sw name does not fix the type.
    /// </summary>
    private string swperiodiparticolari;

    private System.Nullable<bool> assistenzafiscaleswdiretta;

    private string previdenzacompcodicefiscale1;

    private string previdenzacompcodicefiscale2;

    private string previdenzacompcodicefiscale3;

    /// <summary>
    /// Three codice and importo pairs for deducibili, alongside the six codiceonere pairs above.
    /// Each code is short? and each amount decimal?, set independently.
    /// </summary>
    private System.Nullable<short> codiceonerededucibile1;

    private System.Nullable<decimal> importoonerededucibile1;

    private System.Nullable<short> codiceonerededucibile2;

    private System.Nullable<decimal> importoonerededucibile2;

    private System.Nullable<short> codiceonerededucibile3;

    private System.Nullable<decimal> importoonerededucibile3;

    private System.Nullable<decimal> onerideducibilisommerestituite;

    private System.Nullable<decimal> onerideducibiliresiduoannoprecedente;

    private System.Nullable<decimal> campionelavorodipendente;

    private System.Nullable<decimal> campionepensione;

    /// <summary>
    /// The second redditiesenti pair, codice and amount, is declared here. The first pair is split,
    /// redditiesenti near the top and redditiesenticodice much later.
    /// </summary>
    private string redditiesenticodice2;

    private System.Nullable<decimal> redditiesenti2;

    private System.Nullable<decimal> altridatiquotatfr;

    private System.Nullable<decimal> redditoconguagliato2;

    private System.Nullable<bool> operazionistraordinarievedereistruzioni;

    private System.Nullable<decimal> accontotasssepnontrattenuta;

    private System.Nullable<bool> swminoraccontoirpefdichiarante;

    private System.Nullable<bool> swminoraccontocedolaredichiarante;

    /// <summary>
    /// Six decimal? interest amounts, one for each of rateazione and rettifica with erario, regione
    /// and comune. They are stored separately and not added up here.
    /// </summary>
    private System.Nullable<decimal> interessirateazioneerario;

    private System.Nullable<decimal> interessirateazioneregione;

    private System.Nullable<decimal> interessirateazionecomune;

    private System.Nullable<decimal> interessirettificaerario;

    private System.Nullable<decimal> interessirettificaregione;

    private System.Nullable<decimal> interessirettificacomune;

    private System.Nullable<bool> swminoraccontoirpefconiuge;

    private System.Nullable<bool> swminoraccontocedolareconiuge;

    private string redditiesenticodice1altro;

    private System.Nullable<decimal> redditiesentiammontare1altro;

    private string redditiesenticodice2altro;

    private System.Nullable<decimal> redditiesentiammontare2altro;

    private string operazionistraordinariecodicefiscale;

    /// <summary>
    /// The altrienti family mixes strings for ente, codice azienda, categoria, codice fiscale and
    /// denominazione with decimal? amounts and a bool? switch for altri contributi.
    /// </summary>
    private string altrientiente;

    private string altrienticodiceazienda;

    private string altrienticategoria;

    private System.Nullable<decimal> altrientiimponibile;

    private System.Nullable<decimal> altrienticontributidovuti;

    private System.Nullable<decimal> altrienticontributitrattenuti;

    private System.Nullable<decimal> altrienticontributiversati;

    private System.Nullable<bool> altrientiswaltricontributi;

    private System.Nullable<decimal> altrientiimportoaltricontributi;

    private System.Nullable<decimal> campionelavorodipendentetd;

    private System.Nullable<decimal> redditifrontalieritd;

    private string altrienticodicefiscale;

    private string altrientidenominazione;

    private System.Nullable<bool> assistenzafiscalevedereistruzioni;

    private System.Nullable<decimal> ritenutebonusstockoption;

    /// <summary>
    /// The premi set holds a short? code and three decimal? amounts, with an altro copy below. A
    /// second set with suffix 2 starts later at premicodice2.
    /// </summary>
    private System.Nullable<short> premicodice;

    private System.Nullable<decimal> premiassoggettati;

    private System.Nullable<decimal> premibenefit;

    private System.Nullable<decimal> premitassazioneordinaria;

    private string premicodicefiscale;

    private System.Nullable<short> premicodicealtro;

    private System.Nullable<decimal> premiassoggettatialtro;

    private System.Nullable<decimal> premibenefitaltro;

    private System.Nullable<decimal> premitassazioneordinariaaltro;

    private System.Nullable<int> rimborsibenianno;

    private System.Nullable<short> rimborsibenicodicedetraibile;

    /// <summary>
    /// Both detraibile and deducibile codes are short?, so a record can carry either, both or
    /// neither.
    /// </summary>
    private System.Nullable<short> rimborsibenicodicededucibile;

    private System.Nullable<decimal> rimborsibeniimporto;

    private string rimborsibenicodicefiscale;

    private System.Nullable<bool> rimborsibeniswdipendente;

    /// <summary>
    /// impostasostitutivaacconto and impostasostitutivasaldo are separate from the
    /// impostasostitutiva amount near the top. Nothing here makes them add up to it.
    /// </summary>
    private System.Nullable<decimal> impostasostitutivaacconto;

    private System.Nullable<decimal> impostasostitutivasaldo;

    private string datiprevidenzialitipoparasubordinato;

    private string datiprevidenzialicodicefiscaleppaa;

    private System.Nullable<short> inpdapcassaenam;

    private System.Nullable<decimal> inpdapcontributipensionisticitrattenuti;

    private System.Nullable<decimal> inpdapcontributitfstrattenuti;

    private System.Nullable<decimal> inpdapcontributicassacreditotrattenuti;

    private System.Nullable<decimal> inpdapcontributienpdeptrattenuti;

    private System.Nullable<decimal> inpdapimponibileenam;

    private System.Nullable<decimal> inpdapcontributienam;

    private System.Nullable<decimal> inpdapcontributienamtrattenuti;

    private string inpdapcodicefiscalesoggetto;

    /// <summary>
    /// Twelve monthly inpdapperiododenuncia bool? flags, a set separate from the inpdapuniemens
    /// flags above. The two sets are not linked in this class.
    /// </summary>
    private System.Nullable<bool> inpdapperiododenuncia01;

    private System.Nullable<bool> inpdapperiododenuncia02;

    private System.Nullable<bool> inpdapperiododenuncia03;

    private System.Nullable<bool> inpdapperiododenuncia04;

    private System.Nullable<bool> inpdapperiododenuncia05;

    private System.Nullable<bool> inpdapperiododenuncia06;

    private System.Nullable<bool> inpdapperiododenuncia07;

    private System.Nullable<bool> inpdapperiododenuncia08;

    private System.Nullable<bool> inpdapperiododenuncia09;

    private System.Nullable<bool> inpdapperiododenuncia10;

    private System.Nullable<bool> inpdapperiododenuncia11;

    private System.Nullable<bool> inpdapperiododenuncia12;

    private string inpdapcodicefiscaleconguaglio;

    private System.Nullable<decimal> inpdapimponibileconguaglio;

    private System.Nullable<decimal> impostasostitutivasospesa;

    private System.Nullable<bool> sw730integrativo;

    /// <summary>
    /// premicodice2 starts a second premi set with suffix 2. Bridator first counterpart is premicodice,
    /// with premiassoggettati, premibenefit and premitassazioneordinaria declared earlier.
    /// </summary>
    private System.Nullable<short> premicodice2;

    private System.Nullable<decimal> premiassoggettati2;

    private System.Nullable<decimal> premibenefit2;

    private System.Nullable<decimal> impostasostitutiva2;

    private System.Nullable<decimal> impostasostitutivasospesa2;

    private System.Nullable<decimal> premitassazioneordinaria2;

    /// <summary>
    /// daordinariaasostitutivaaltro and dasostitutivaaordinariaaltro are separate amounts. Swapping
    /// one for the other changes the direction of the value, and the type cannot catch it.
    /// </summary>
    private System.Nullable<decimal> dasostitutivaaordinariaaltro;

    private System.Nullable<decimal> daordinariaasostitutivaaltro;

    /// <summary>
    /// sw730rettificativo is short?, while sw730integrativo is bool?. The two cannot be read with
    /// the same flag test, since a short? holds any number in bridator range.
    /// </summary>
    private System.Nullable<short> sw730rettificativo;

    private System.Nullable<decimal> assistenzafiscalesospesaimpsost;

    private System.Nullable<decimal> campionepensioneorfani;

    private System.Nullable<decimal> pensioneorfani;

    /// <summary>
    /// The premibenefit parts, pensione complementare, assistenza sanitaria and articolo51, come as
    /// unsuffixed and 2 versions, each declared on its own.
    /// </summary>
    private System.Nullable<decimal> premibenefitpensionecomp;

    private System.Nullable<decimal> premibenefitassistenzasanitaria;

    private System.Nullable<decimal> premibenefitpensionecomp2;

    private System.Nullable<decimal> premibenefitassistenzasanitaria2;

    private System.Nullable<decimal> premibenefitarticolo51;

    private System.Nullable<decimal> premibenefit2articolo51;

    private System.Nullable<decimal> premibenefitarticolo51altro;

    private System.Nullable<bool> operazionistraordinarienoncontinuativo;

    private string rimborsibenicodicefiscalealtro;

    private System.Nullable<int> rimborsibeniannoaltro;

    private System.Nullable<short> rimborsibenicodicedetraibilealtro;

    private System.Nullable<short> rimborsibenicodicededucibilealtro;

    private System.Nullable<decimal> rimborsibeniimportoaltro;

    private string rimborsibenicodicefiscalespesaaltro;

    private System.Nullable<bool> rimborsibeniswdipendentealtro;

    private System.Nullable<bool> noipadichiarante;

    private string codicefiscaleperdenuncia;

    /// <summary>
    /// A further set of twelve monthly bool? flags, tied to codicefiscaleperdenuncia by name only.
    /// </summary>
    private System.Nullable<bool> periodiretributividenuncia01;

    private System.Nullable<bool> periodiretributividenuncia02;

    private System.Nullable<bool> periodiretributividenuncia03;

    private System.Nullable<bool> periodiretributividenuncia04;

    private System.Nullable<bool> periodiretributividenuncia05;

    private System.Nullable<bool> periodiretributividenuncia06;

    private System.Nullable<bool> periodiretributividenuncia07;

    private System.Nullable<bool> periodiretributividenuncia08;

    private System.Nullable<bool> periodiretributividenuncia09;

    private System.Nullable<bool> periodiretributividenuncia10;

    private System.Nullable<bool> periodiretributividenuncia11;

    private System.Nullable<bool> periodiretributividenuncia12;

    /// <summary>
    /// integrativo730 is short?, while sw730integrativo above is bool?. Code that reads one cannot
    /// read the other with the same test.
    /// </summary>
    private System.Nullable<short> integrativo730;

    private System.Nullable<decimal> creditoapeutilizzato;

    private System.Nullable<decimal> creditoaperimborsato;

    private System.Nullable<decimal> erogazionenatura;

    /// <summary>
    /// Start, end and titoloimpostagiorni are stored separately, so giorni is not derived from the
    /// dates. If it were taken as (titoloimpostafine - titoloimpostainizio)?.Days, an end nine days
    /// after the start would give 9, one less than an inclusive count of 10.
    /// </summary>
    private System.Nullable<DateTime> titoloimpostainizio;

    private System.Nullable<DateTime> titoloimpostafine;

    private System.Nullable<int> titoloimpostagiorni;

    private System.Nullable<decimal> premibenefitnatura;

    private System.Nullable<decimal> premibenefit2natura;

    /// <summary>
    /// The sommerestituite fields split deducibili and detraibili amounts, each with an int? year
    /// and an altro copy that also carries a codice fiscale string.
    /// </summary>
    private System.Nullable<int> sommerestituiteanno;

    private System.Nullable<decimal> sommerestituiteonerideducibili;

    private System.Nullable<decimal> sommerestituiteoneridetraibili;

    private string sommerestituitecodicefiscalealtro;

    private System.Nullable<int> sommerestituiteannoaltro;

    private System.Nullable<decimal> sommerestituiteonerideducibilialtro;

    private System.Nullable<decimal> sommerestituiteoneridetraibilialtro;

    /// <summary>
    /// Three particolaritipologie code and amount pairs; the first has no suffix and the others use
    /// 2 and 3.
    /// </summary>
    private System.Nullable<short> particolaritipologiecodice;

    private System.Nullable<decimal> particolaritipologieimporto;

    private System.Nullable<short> particolaritipologiecodice2;

    private System.Nullable<decimal> particolaritipologieimporto2;

    private System.Nullable<short> particolaritipologiecodice3;

    private System.Nullable<decimal> particolaritipologieimporto3;

    private System.Nullable<decimal> detrazionenocompartosicurezza;

    private System.Nullable<decimal> tassseparatasicurezza;

    private System.Nullable<decimal> tassseparatasicurezzadetrazioni;

    private System.Nullable<decimal> tassseparatasicurezzaap;

    private System.Nullable<decimal> tassseparatasicurezzadetrazioniap;

    private System.Nullable<decimal> premibenefitlaurea;

    private System.Nullable<decimal> premibenefit2laurea;

    private System.Nullable<decimal> premibenefitnaturaaltro;

    private System.Nullable<decimal> premibenefitformepensap;

    private System.Nullable<decimal> premibenefitctrassistap;

    private string detassazionetfscoddetr;

    /// <summary>
    /// This field is decimal?, while most other fields with anno in the name, such as
    /// sommerestituiteanno, are int?.
    /// </summary>
    private System.Nullable<decimal> detassazionetfsanno;

    private System.Nullable<decimal> detassazionetfstotale;

    private System.Nullable<decimal> detrazionecompartosicurezzaap;

    private System.Nullable<decimal> compensocompartosicurezzaap;

    private System.Nullable<decimal> detrazionenocompartosicurezzaap;

    private System.Nullable<decimal> redditiinfranchi;

    /// <summary>
    /// Day counts for each semester are int?. They are not derived from any date fields in this
    /// class.
    /// </summary>
    private System.Nullable<int> giorniprimosemestre;

    private System.Nullable<int> giornisecondosemestre;

    private System.Nullable<decimal> ulterioredetrazionedl32020;

    private System.Nullable<decimal> impostanetta;

    /// <summary>
    /// codicetrattamento is int?, while codicebonus is short?. The trattamento set repeats with an
    /// altro copy and a codice fiscale string.
    /// </summary>
    private System.Nullable<int> codicetrattamento;

    private System.Nullable<decimal> trattamentoerogato;

    private System.Nullable<decimal> trattamentononerogato;

    private System.Nullable<decimal> trattamentorecuperatonorate;

    private System.Nullable<decimal> trattamentorecuperatorateizzato;

    private System.Nullable<int> codicetrattamentoaltro;

    private System.Nullable<decimal> trattamentoerogatoaltro;

    private System.Nullable<decimal> trattamentononerogatoaltro;

    private System.Nullable<decimal> trattamentorecuperatonoratealtro;

    private System.Nullable<decimal> trattamentorecuperatorateizzatoaltro;

    private string trattamentocodicefiscale;

    private System.Nullable<decimal> altridatisommerestituite;

    private System.Nullable<decimal> premiomarzo2020;

    /// <summary>
    /// An int?, unlike the decimal? premiomarzo2020 above. It holds whole numbers only, and an
    /// explicit (int?) cast from a decimal truncates, so 12.75m becomes 12.
    /// </summary>
    private System.Nullable<int> premiomarzo2020recuperato;

    /// <summary>
    /// A bool? switch followed by two decimal? amounts, percepito and contrattuale, which are set
    /// independently of it.
    /// </summary>
    private System.Nullable<bool> clausolasalvaguardiasostreddito;

    private System.Nullable<decimal> clausolasalvaguardiaredditopercepito;

    private System.Nullable<decimal> clausolasalvaguardiaredditocontrattuale;

    private System.Nullable<decimal> inpdapimponibiletfrultelem;

    private System.Nullable<decimal> inpdapcontributitfrultelem;

    /// <summary>
    /// From here on the fields use the short forms DateTime?, decimal?, int? and bool?. These are
    /// the same types as System.Nullable&lt;T&gt;, so nothing changes in behavior.
    /// </summary>
    private DateTime? sociartigianiinizio;

    private DateTime? sociartigianifine;

    private decimal? sociartigianireddito;

    private decimal? trattamentoaprecuperato;

    private decimal? altridatinaspi;

    private decimal? bonuscarburante;

    private decimal? premibenefitbonuscarburante;

    private decimal? premibenefit2bonuscarburante;

    /// <summary>
    /// The gennaiofebbraio and marzo fields are int? for the primofiglio, for the unsuffixed altro
    /// and for altro 4 to 9. They are declared grouped by name rather than by family member.
    /// </summary>
    private int? familiariprimofigliogennaiofebbraio;

    private int? familiariprimofigliomarzo;

    private int? familiarialtrogennaiofebbraio;

    private int? familiarialtromarzo;

    private int? familiarialtrogennaiofebbraio4;

    private int? familiarialtrogennaiofebbraio5;

    private int? familiarialtrogennaiofebbraio6;

    private int? familiarialtrogennaiofebbraio7;

    private int? familiarialtrogennaiofebbraio8;

    private int? familiarialtrogennaiofebbraio9;

    private int? familiarialtromarzo4;

    private int? familiarialtromarzo5;

    private int? familiarialtromarzo6;

    private int? familiarialtromarzo7;

    private int? familiarialtromarzo8;

    private int? familiarialtromarzo9;

    /// <summary>
    /// The minore3anni counts for gennaio and febbraio are int?, matching the
    /// familiariprimofiglioswminore3anni fields above in type.
    /// </summary>
    private int? familiariprimofigliomin3annigenfeb;

    private int? familiarialtrominore3annigenfeb;

    private int? familiarialtrominore3annigenfeb4;

    private int? familiarialtrominore3annigenfeb5;

    private int? familiarialtrominore3annigenfeb6;

    private int? familiarialtrominore3annigenfeb7;

    private int? familiarialtrominore3annigenfeb8;

    private int? familiarialtrominore3annigenfeb9;

    private decimal? erogazionenaturafigliacarico;

    private decimal? trattamentointegrativospeciale;

    private decimal? premibenefitcomma3;

    private decimal? premibenefitcomma3figliacarico;

    private decimal? premibenefit2comma3;

    private decimal? premibenefit2comma3figliacarico;

    private decimal? redditoturistico;

    /// <summary>
    /// Mance amounts are split into assoggettate, imposta sostitutiva, sospesa and ordinaria, with
    /// two transfer amounts between ordinaria and sostitutiva. The altro copy follows at
    /// manceassoggettatealtro.
    /// </summary>
    private decimal? manceassoggettate;

    private decimal? manceimpostasostitutiva;

    private decimal? manceimpostasostitutivasospesa;

    private decimal? manceordinaria;

    private decimal? mancesostordaltro;

    private decimal? manceordsostaltro;

    private string mancecodicefiscale;

    /// <summary>
    /// The lavsport amounts split ti and td with u23 and punto variants. The redditolavorosportivo
    /// set further down uses similar suffixes but is a separate set of fields.
    /// </summary>
    private decimal? lavsportredditoti;

    private decimal? lavsportredditotiu23;

    private decimal? lavsportredditotipunto1;

    private decimal? lavsportredditotd;

    private decimal? lavsportredditotdu23;

    private decimal? lavsportredditotdpunto2;

    private decimal? datiprevidsportivicompensi;

    private decimal? datiprevidsportiviimponcontr;

    private decimal? datiprevidsportiviimponivs;

    private decimal? datiprevidsportivicontributidovuti;

    private decimal? datiprevidsportivicontributitratten;

    private decimal? datiprevidsportivicontributiversati;

    /// <summary>
    /// Twelve monthly bool? flags for sportivi, with a separate tutti-mesi flag after them. No code
    /// in this class ties the two together.
    /// </summary>
    private bool? datiprevidenzialiswmesisport01;

    private bool? datiprevidenzialiswmesisport02;

    private bool? datiprevidenzialiswmesisport03;

    private bool? datiprevidenzialiswmesisport04;

    private bool? datiprevidenzialiswmesisport05;

    private bool? datiprevidenzialiswmesisport06;

    private bool? datiprevidenzialiswmesisport07;

    private bool? datiprevidenzialiswmesisport08;

    private bool? datiprevidenzialiswmesisport09;

    private bool? datiprevidenzialiswmesisport10;

    private bool? datiprevidenzialiswmesisport11;

    private bool? datiprevidenzialiswmesisport12;

    private bool? datiprevidsportiviswmesituttiemens;

    /// <summary>
    /// Two string fields for the sportivi tipo. Null and "" are different values for each.
    /// </summary>
    private string datiprevidenzialitiposportivi;

    private string datiprevidenzialialtrotiposportivi;

    /// <summary>
    /// A second set of six sportivo amounts, independent of the lavsport fields: writing one does
    /// not update the other.
    /// </summary>
    private decimal? redditolavorosportivo;

    private decimal? redditolavorosportivou23;

    private decimal? redditolavorosportivopunto1;

    private decimal? redditolavorosportivotd;

    private decimal? redditolavorosportivou23td;

    private decimal? redditolavorosportivopunto2;

    private decimal? redditoturisticoaltro;

    private decimal? manceassoggettatealtro;

    private decimal? manceimpostasostitutivaaltro;

    private decimal? manceimpostasostitutivasospesaaltro;

    private decimal? manceordinariaaltro;

    /// <summary>
    /// Compenso, imposta sostitutiva and sospesa for personale sanitario are three separate
    /// decimal? amounts.
    /// </summary>
    private decimal? personalesanitariocompenso;

    private decimal? personalesanitarioimpsost;

    private decimal? personalesanitarioimpsostsospesa;

    /// <summary>
    /// The indtredicesima set holds reddito, erogata, non erogata and recuperata amounts, with an
    /// altro copy and a codice fiscale string.
    /// </summary>
    private decimal? indtredicesimareddito;

    private decimal? indtredicesimaerogata;

    private decimal? indtredicesimanonerogata;

    private decimal? indtredicesimarecuperata;

    private decimal? indtredicesimaredditoaltro;

    private decimal? indtredicesimaerogataaltro;

    private decimal? indtredicesimanonerogataaltro;

    private decimal? indtredicesimarecuperataaltro;

    private string indtredicesimacodicefiscalealtro;

    /// <summary>
    /// The last field is a short? day count, while the semester day counts above are int?. Copying
    /// one into the other needs a cast.
    /// </summary>
    private short? indtredicesimagiorni;

}
