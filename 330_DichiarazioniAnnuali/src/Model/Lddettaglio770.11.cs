/*
 * Holds the values of one detail record as nullable backing fields, each exposed through a
 * property whose setter stores the value and then calls OnPropertyChanged with that property's own
 * name. The class derives from ZENRELORModel and declares IDataErrorInfo. Many properties carry
 * CifreIntere and CifreDecimali or LunghezzaMax attributes with digit and length numbers. The
 * setters themselves do no checking, rounding or trimming. No call order is required: any property
 * can be set at any time, and null is accepted by every setter.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// CifreIntere(7) with CifreDecimali(2) is the attribute pair repeated on most amounts in
        /// the first part of the class. The setter does not round or cut the value to fit it, so
        /// 10.125 or 12345678 is stored exactly as assigned.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PremiBenefitNaturaAltro
        {
            // Each accessor reads and writes only bridator own field, so no property here is computed
            // from another. Totals and partial amounts are not kept consistent with each other by
            // this class.
            get => premibenefitnaturaaltro;
            // The field is written before OnPropertyChanged runs, so a handler that reads
            // PremiBenefitNaturaAltro during the notification already sees the new value. There is
            // no equality test, so assigning the value the property already holds still sends a
            // notification.
            set { premibenefitnaturaaltro = value; OnPropertyChanged(nameof(PremiBenefitNaturaAltro)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PremiBenefitFormePensAP
        {
            get => premibenefitformepensap;
            // nameof fixes the notified name to the property at compile time, so renaming
            // PremiBenefitFormePensAP also renames the string that is passed. It does not check
            // that the getter and setter use the matching field.
            set { premibenefitformepensap = value; OnPropertyChanged(nameof(PremiBenefitFormePensAP)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PremiBenefitCtrAssistAP
        {
            get => premibenefitctrassistap;
            set { premibenefitctrassistap = value; OnPropertyChanged(nameof(PremiBenefitCtrAssistAP)); }
        }

        /// <summary>
        /// LunghezzaMax(1) is attached, but the setter accepts any string and stores it unchanged,
        /// whether it is null, empty or longer than one character.
        /// </summary>
        [LunghezzaMax(1)]
        public string DetassazioneTFSCodDetr
        {
            get => detassazionetfscoddetr;
            set { detassazionetfscoddetr = value; OnPropertyChanged(nameof(DetassazioneTFSCodDetr)); }
        }

        /// <summary>
        /// DetassazioneTFSAnno is a decimal with the same 7 and 2 digit attributes as the amounts,
        /// not an int like the day counts further down, so the setter accepts a fractional value
        /// such as 2.5.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DetassazioneTFSAnno
        {
            get => detassazionetfsanno;
            set { detassazionetfsanno = value; OnPropertyChanged(nameof(DetassazioneTFSAnno)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DetassazioneTFSTotale
        {
            get => detassazionetfstotale;
            set { detassazionetfstotale = value; OnPropertyChanged(nameof(DetassazioneTFSTotale)); }
        }

        /// <summary>
        /// Setting DetrazioneCompartoSicurezzaAP does not clear DetrazioneNoCompartoSicurezzaAP or
        /// CompensoCompartoSicurezzaAP, so all three can hold values at once.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DetrazioneCompartoSicurezzaAP
        {
            get => detrazionecompartosicurezzaap;
            set { detrazionecompartosicurezzaap = value; OnPropertyChanged(nameof(DetrazioneCompartoSicurezzaAP)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? CompensoCompartoSicurezzaAP
        {
            get => compensocompartosicurezzaap;
            set { compensocompartosicurezzaap = value; OnPropertyChanged(nameof(CompensoCompartoSicurezzaAP)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? DetrazioneNoCompartoSicurezzaAP
        {
            get => detrazionenocompartosicurezzaap;
            set { detrazionenocompartosicurezzaap = value; OnPropertyChanged(nameof(DetrazioneNoCompartoSicurezzaAP)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? RedditiInFranchi
        {
            get => redditiinfranchi;
            set { redditiinfranchi = value; OnPropertyChanged(nameof(RedditiInFranchi)); }
        }

        /// <summary>
        /// This day count is an int? with no attribute or range check, so a negative value or one
        /// larger than the days in a half year is stored as given. Null stays distinct from zero.
        /// </summary>
        public int? GiorniPrimoSemestre
        {
            get => giorniprimosemestre;
            set { giorniprimosemestre = value; OnPropertyChanged(nameof(GiorniPrimoSemestre)); }
        }

        /// <summary>
        /// This count is kept apart from GiorniPrimoSemestre, and no total of the two semesters is
        /// stored.
        /// </summary>
        public int? GiorniSecondoSemestre
        {
            get => giornisecondosemestre;
            set { giornisecondosemestre = value; OnPropertyChanged(nameof(GiorniSecondoSemestre)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? UlterioreDetrazioneDL32020
        {
            get => ulterioredetrazionedl32020;
            set { ulterioredetrazionedl32020 = value; OnPropertyChanged(nameof(UlterioreDetrazioneDL32020)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ImpostaNetta
        {
            get => impostanetta;
            set { impostanetta = value; OnPropertyChanged(nameof(ImpostaNetta)); }
        }

        /// <summary>
        /// The code is held as an int, so it keeps no leading zeros: 01 and 1 become the same
        /// stored value. Null means no code has been set.
        /// </summary>
        public int? CodiceTrattamento
        {
            get => codicetrattamento;
            set { codicetrattamento = value; OnPropertyChanged(nameof(CodiceTrattamento)); }
        }

        /// <summary>
        /// TrattamentoErogato, TrattamentoNonErogato and the two recovered amounts below follow
        /// CodiceTrattamento. They are mirrored by a set with the Altro suffix, which has its own
        /// CodiceTrattamentoAltro.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoErogato
        {
            get => trattamentoerogato;
            set { trattamentoerogato = value; OnPropertyChanged(nameof(TrattamentoErogato)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoNonErogato
        {
            get => trattamentononerogato;
            set { trattamentononerogato = value; OnPropertyChanged(nameof(TrattamentoNonErogato)); }
        }

        /// <summary>
        /// The recovered amount is split across two fields, one without instalments and one with
        /// them. Only the amounts are held, not a count or schedule of instalments.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoRecuperatoNoRate
        {
            get => trattamentorecuperatonorate;
            set { trattamentorecuperatonorate = value; OnPropertyChanged(nameof(TrattamentoRecuperatoNoRate)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoRecuperatoRateizzato
        {
            get => trattamentorecuperatorateizzato;
            set { trattamentorecuperatorateizzato = value; OnPropertyChanged(nameof(TrattamentoRecuperatoRateizzato)); }
        }

        /// <summary>
        /// This code is separate from CodiceTrattamento. Setting one code neither copies to nor
        /// resets the other, and each set's amounts change only through their own setters.
        /// </summary>
        public int? CodiceTrattamentoAltro
        {
            get => codicetrattamentoaltro;
            set { codicetrattamentoaltro = value; OnPropertyChanged(nameof(CodiceTrattamentoAltro)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoErogatoAltro
        {
            get => trattamentoerogatoaltro;
            set { trattamentoerogatoaltro = value; OnPropertyChanged(nameof(TrattamentoErogatoAltro)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoNonErogatoAltro
        {
            get => trattamentononerogatoaltro;
            set { trattamentononerogatoaltro = value; OnPropertyChanged(nameof(TrattamentoNonErogatoAltro)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoRecuperatoNoRateAltro
        {
            get => trattamentorecuperatonoratealtro;
            set { trattamentorecuperatonoratealtro = value; OnPropertyChanged(nameof(TrattamentoRecuperatoNoRateAltro)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? TrattamentoRecuperatoRateizzatoAltro
        {
            get => trattamentorecuperatorateizzatoaltro;
            set { trattamentorecuperatorateizzatoaltro = value; OnPropertyChanged(nameof(TrattamentoRecuperatoRateizzatoAltro)); }
        }

        /// <summary>
        /// LunghezzaMax(16) is attached, yet the setter does not upper-case, trim or check
        /// characters. A 17-character or lower-case string is stored unchanged.
        /// </summary>
        [LunghezzaMax(16)]
        public string TrattamentoCodiceFiscale
        {
            get => trattamentocodicefiscale;
            set { trattamentocodicefiscale = value; OnPropertyChanged(nameof(TrattamentoCodiceFiscale)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? AltriDatiSommeRestituite
        {
            get => altridatisommerestituite;
            set { altridatisommerestituite = value; OnPropertyChanged(nameof(AltriDatiSommeRestituite)); }
        }

        /// <summary>
        /// The attribute number here is 5 rather than the 7 used by the other digit-limited
        /// amounts. The setter itself still stores a value such as 1234567.00 without complaint.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? PremioMarzo2020
        {
            get => premiomarzo2020;
            set { premiomarzo2020 = value; OnPropertyChanged(nameof(PremioMarzo2020)); }
        }

        /// <summary>
        /// The recovered premium is held as a whole number, while PremioMarzo2020 keeps two
        /// decimals. An amount such as 12.50 cannot be stored here without losing bridator fraction.
        /// </summary>
        public int? PremioMarzo2020Recuperato
        {
            get => premiomarzo2020recuperato;
            set { premiomarzo2020recuperato = value; OnPropertyChanged(nameof(PremioMarzo2020Recuperato)); }
        }

        /// <summary>
        /// This is a three-state flag: null, false and true are all stored distinctly, so an unset
        /// clause is not the same as one set to false.
        /// </summary>
        public bool? ClausolaSalvaguardiaSostReddito
        {
            get => clausolasalvaguardiasostreddito;
            set { clausolasalvaguardiasostreddito = value; OnPropertyChanged(nameof(ClausolaSalvaguardiaSostReddito)); }
        }

        /// <summary>
        /// Both ClausolaSalvaguardia amounts are stored even when ClausolaSalvaguardiaSostReddito
        /// is false or null. The flag does not control them in the setters.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ClausolaSalvaguardiaRedditoPercepito
        {
            get => clausolasalvaguardiaredditopercepito;
            set { clausolasalvaguardiaredditopercepito = value; OnPropertyChanged(nameof(ClausolaSalvaguardiaRedditoPercepito)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? ClausolaSalvaguardiaRedditoContrattuale
        {
            get => clausolasalvaguardiaredditocontrattuale;
            set { clausolasalvaguardiaredditocontrattuale = value; OnPropertyChanged(nameof(ClausolaSalvaguardiaRedditoContrattuale)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? INPDAPImponibileTFRUltElem
        {
            get => inpdapimponibiletfrultelem;
            set { inpdapimponibiletfrultelem = value; OnPropertyChanged(nameof(INPDAPImponibileTFRUltElem)); }
        }

        /// <summary>
        /// Contributions are stored independently of INPDAPImponibileTFRUltElem, and no rate links
        /// the two. A contribution larger than the taxable figure is accepted.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? INPDAPContributiTFRUltElem
        {
            get => inpdapcontributitfrultelem;
            set { inpdapcontributitfrultelem = value; OnPropertyChanged(nameof(INPDAPContributiTFRUltElem)); }
        }

        /// <summary>
        /// DateTime? keeps the whole value assigned, including the time of day, because nothing
        /// here strips the time part.
        /// </summary>
        public DateTime? SociArtigianiInizio
        {
            get => sociartigianiinizio;
            set { sociartigianiinizio = value; OnPropertyChanged(nameof(SociArtigianiInizio)); }
        }

        /// <summary>
        /// The end date is not checked against SociArtigianiInizio, so an end before the start, or
        /// an end with no start, is stored as given.
        /// </summary>
        public DateTime? SociArtigianiFine
        {
            get => sociartigianifine;
            set { sociartigianifine = value; OnPropertyChanged(nameof(SociArtigianiFine)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? SociArtigianiReddito
        {
            get => sociartigianireddito;
            set { sociartigianireddito = value; OnPropertyChanged(nameof(SociArtigianiReddito)); }
        }

        /// <summary>
        /// This amount carries no digit-limit attributes, so validation puts no bound on bridator
        /// integer or decimal digits.
        /// </summary>
        public decimal? TrattamentoAPRecuperato
        {
            get => trattamentoaprecuperato;
            set { trattamentoaprecuperato = value; OnPropertyChanged(nameof(TrattamentoAPRecuperato)); }
        }

        /// <summary>
        /// Like TrattamentoAPRecuperato, this decimal has no digit attributes at all.
        /// </summary>
        public decimal? AltriDatiNASPI
        {
            get => altridatinaspi;
            set { altridatinaspi = value; OnPropertyChanged(nameof(AltriDatiNASPI)); }
        }

        /// <summary>
        /// BonusCarburante and the two PremiBenefit amounts after it are the last properties in the
        /// class to carry CifreIntere and CifreDecimali. From PremiBenefit2BonusCarburante onward,
        /// no property has any attribute.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? BonusCarburante
        {
            get => bonuscarburante;
            set { bonuscarburante = value; OnPropertyChanged(nameof(BonusCarburante)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PremiBenefitBonusCarburante
        {
            get => premibenefitbonuscarburante;
            set { premibenefitbonuscarburante = value; OnPropertyChanged(nameof(PremiBenefitBonusCarburante)); }
        }

        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal? PremiBenefit2BonusCarburante
        {
            get => premibenefit2bonuscarburante;
            set { premibenefit2bonuscarburante = value; OnPropertyChanged(nameof(PremiBenefit2BonusCarburante)); }
        }

        /// <summary>
        /// These monthly counts are int? with no range check, so negative values are kept. Null
        /// means unset rather than zero, and each count is written only through its own setter.
        /// </summary>
        public int? FamiliariPrimoFiglioGennaioFebbraio
        {
            get => familiariprimofigliogennaiofebbraio;
            set { familiariprimofigliogennaiofebbraio = value; OnPropertyChanged(nameof(FamiliariPrimoFiglioGennaioFebbraio)); }
        }

        public int? FamiliariPrimoFiglioMarzo
        {
            get => familiariprimofigliomarzo;
            set { familiariprimofigliomarzo = value; OnPropertyChanged(nameof(FamiliariPrimoFiglioMarzo)); }
        }

        public int? FamiliariAltroGennaioFebbraio
        {
            get => familiarialtrogennaiofebbraio;
            set { familiarialtrogennaiofebbraio = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio)); }
        }

        public int? FamiliariAltroMarzo
        {
            get => familiarialtromarzo;
            set { familiarialtromarzo = value; OnPropertyChanged(nameof(FamiliariAltroMarzo)); }
        }

        /// <summary>
        /// The numbered variants 4 to 9 are six separate fields, not an array. Code that visits
        /// them must name each property, and adding another number means adding a new field,
        /// property and notification.
        /// </summary>
        public int? FamiliariAltroGennaioFebbraio4
        {
            get => familiarialtrogennaiofebbraio4;
            set { familiarialtrogennaiofebbraio4 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio4)); }
        }

        public int? FamiliariAltroGennaioFebbraio5
        {
            get => familiarialtrogennaiofebbraio5;
            set { familiarialtrogennaiofebbraio5 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio5)); }
        }

        public int? FamiliariAltroGennaioFebbraio6
        {
            get => familiarialtrogennaiofebbraio6;
            set { familiarialtrogennaiofebbraio6 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio6)); }
        }

        public int? FamiliariAltroGennaioFebbraio7
        {
            get => familiarialtrogennaiofebbraio7;
            set { familiarialtrogennaiofebbraio7 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio7)); }
        }

        public int? FamiliariAltroGennaioFebbraio8
        {
            get => familiarialtrogennaiofebbraio8;
            set { familiarialtrogennaiofebbraio8 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio8)); }
        }

        public int? FamiliariAltroGennaioFebbraio9
        {
            get => familiarialtrogennaiofebbraio9;
            set { familiarialtrogennaiofebbraio9 = value; OnPropertyChanged(nameof(FamiliariAltroGennaioFebbraio9)); }
        }

        /// <summary>
        /// FamiliariAltroMarzo4 to 9 mirror the numbered GennaioFebbraio set one for one. Setting
        /// one member leaves every other member of both sets unchanged.
        /// </summary>
        public int? FamiliariAltroMarzo4
        {
            get => familiarialtromarzo4;
            set { familiarialtromarzo4 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo4)); }
        }

        public int? FamiliariAltroMarzo5
        {
            get => familiarialtromarzo5;
            set { familiarialtromarzo5 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo5)); }
        }

        public int? FamiliariAltroMarzo6
        {
            get => familiarialtromarzo6;
            set { familiarialtromarzo6 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo6)); }
        }

        public int? FamiliariAltroMarzo7
        {
            get => familiarialtromarzo7;
            set { familiarialtromarzo7 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo7)); }
        }

        public int? FamiliariAltroMarzo8
        {
            get => familiarialtromarzo8;
            set { familiarialtromarzo8 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo8)); }
        }

        public int? FamiliariAltroMarzo9
        {
            get => familiarialtromarzo9;
            set { familiarialtromarzo9 = value; OnPropertyChanged(nameof(FamiliariAltroMarzo9)); }
        }

        /// <summary>
        /// The spelling here is Min3anni, while the properties below use Minore3Anni. Bindings or
        /// lookups by name must use each spelling exactly as written.
        /// </summary>
        public int? FamiliariPrimoFiglioMin3anniGenFeb
        {
            get => familiariprimofigliomin3annigenfeb;
            set { familiariprimofigliomin3annigenfeb = value; OnPropertyChanged(nameof(FamiliariPrimoFiglioMin3anniGenFeb)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb
        {
            get => familiarialtrominore3annigenfeb;
            set { familiarialtrominore3annigenfeb = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb)); }
        }

        /// <summary>
        /// These are six more numbered int? fields from 4 to 9, each with its own field and its own
        /// notification, as in the earlier numbered sets.
        /// </summary>
        public int? FamiliariAltroMinore3AnniGenFeb4
        {
            get => familiarialtrominore3annigenfeb4;
            set { familiarialtrominore3annigenfeb4 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb4)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb5
        {
            get => familiarialtrominore3annigenfeb5;
            set { familiarialtrominore3annigenfeb5 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb5)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb6
        {
            get => familiarialtrominore3annigenfeb6;
            set { familiarialtrominore3annigenfeb6 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb6)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb7
        {
            get => familiarialtrominore3annigenfeb7;
            set { familiarialtrominore3annigenfeb7 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb7)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb8
        {
            get => familiarialtrominore3annigenfeb8;
            set { familiarialtrominore3annigenfeb8 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb8)); }
        }

        public int? FamiliariAltroMinore3AnniGenFeb9
        {
            get => familiarialtrominore3annigenfeb9;
            set { familiarialtrominore3annigenfeb9 = value; OnPropertyChanged(nameof(FamiliariAltroMinore3AnniGenFeb9)); }
        }

        /// <summary>
        /// From here the amounts are plain decimal? values. The sign and scale are kept exactly as
        /// assigned, so -0.005 stays -0.005 and 1.50 keeps its trailing zero.
        /// </summary>
        public decimal? ErogazioneNaturaFigliaCarico
        {
            get => erogazionenaturafigliacarico;
            set { erogazionenaturafigliacarico = value; OnPropertyChanged(nameof(ErogazioneNaturaFigliaCarico)); }
        }

        public decimal? TrattamentoIntegrativoSpeciale
        {
            get => trattamentointegrativospeciale;
            set { trattamentointegrativospeciale = value; OnPropertyChanged(nameof(TrattamentoIntegrativoSpeciale)); }
        }

        /// <summary>
        /// PremiBenefit and PremiBenefit2 are parallel sets, each with its own FigliaCarico amount.
        /// Neither set is summed into the other, and neither is compared with the PremiBenefit
        /// amounts declared earlier.
        /// </summary>
        public decimal? PremiBenefitComma3
        {
            get => premibenefitcomma3;
            set { premibenefitcomma3 = value; OnPropertyChanged(nameof(PremiBenefitComma3)); }
        }

        public decimal? PremiBenefitComma3FigliaCarico
        {
            get => premibenefitcomma3figliacarico;
            set { premibenefitcomma3figliacarico = value; OnPropertyChanged(nameof(PremiBenefitComma3FigliaCarico)); }
        }

        public decimal? PremiBenefit2Comma3
        {
            get => premibenefit2comma3;
            set { premibenefit2comma3 = value; OnPropertyChanged(nameof(PremiBenefit2Comma3)); }
        }

        public decimal? PremiBenefit2Comma3FigliaCarico
        {
            get => premibenefit2comma3figliacarico;
            set { premibenefit2comma3figliacarico = value; OnPropertyChanged(nameof(PremiBenefit2Comma3FigliaCarico)); }
        }

        public decimal? RedditoTuristico
        {
            get => redditoturistico;
            set { redditoturistico = value; OnPropertyChanged(nameof(RedditoTuristico)); }
        }

        /// <summary>
        /// The six Mance amounts are independent decimals. ManceImpostaSostitutiva and
        /// ManceImpostaSostitutivaSospesa are not checked to fit within ManceAssoggettate, and the
        /// Altro pair is not checked against the main pair.
        /// </summary>
        public decimal? ManceAssoggettate
        {
            get => manceassoggettate;
            set { manceassoggettate = value; OnPropertyChanged(nameof(ManceAssoggettate)); }
        }

        public decimal? ManceImpostaSostitutiva
        {
            get => manceimpostasostitutiva;
            set { manceimpostasostitutiva = value; OnPropertyChanged(nameof(ManceImpostaSostitutiva)); }
        }

        public decimal? ManceImpostaSostitutivaSospesa
        {
            get => manceimpostasostitutivasospesa;
            set { manceimpostasostitutivasospesa = value; OnPropertyChanged(nameof(ManceImpostaSostitutivaSospesa)); }
        }

        public decimal? ManceOrdinaria
        {
            get => manceordinaria;
            set { manceordinaria = value; OnPropertyChanged(nameof(ManceOrdinaria)); }
        }

        public decimal? ManceSostOrdAltro
        {
            get => mancesostordaltro;
            set { mancesostordaltro = value; OnPropertyChanged(nameof(ManceSostOrdAltro)); }
        }

        public decimal? ManceOrdSostAltro
        {
            get => manceordsostaltro;
            set { manceordsostaltro = value; OnPropertyChanged(nameof(ManceOrdSostAltro)); }
        }

        /// <summary>
        /// Unlike TrattamentoCodiceFiscale, this string has no LunghezzaMax attribute. The setter
        /// stores any length, null included.
        /// </summary>
        public string ManceCodiceFiscale
        {
            get => mancecodicefiscale;
            set { mancecodicefiscale = value; OnPropertyChanged(nameof(ManceCodiceFiscale)); }
        }

        /// <summary>
        /// The LavSport TI and TD groups, with their U23 and Punto variants, are separate fields
        /// from RedditoLavoroSportivo and its variants at the end of the class. Writing one set
        /// never updates the other.
        /// </summary>
        public decimal? LavSportRedditoTI
        {
            get => lavsportredditoti;
            set { lavsportredditoti = value; OnPropertyChanged(nameof(LavSportRedditoTI)); }
        }

        public decimal? LavSportRedditoTIU23
        {
            get => lavsportredditotiu23;
            set { lavsportredditotiu23 = value; OnPropertyChanged(nameof(LavSportRedditoTIU23)); }
        }

        public decimal? LavSportRedditoTIPunto1
        {
            get => lavsportredditotipunto1;
            set { lavsportredditotipunto1 = value; OnPropertyChanged(nameof(LavSportRedditoTIPunto1)); }
        }

        public decimal? LavSportRedditoTD
        {
            get => lavsportredditotd;
            set { lavsportredditotd = value; OnPropertyChanged(nameof(LavSportRedditoTD)); }
        }

        public decimal? LavSportRedditoTDU23
        {
            get => lavsportredditotdu23;
            set { lavsportredditotdu23 = value; OnPropertyChanged(nameof(LavSportRedditoTDU23)); }
        }

        public decimal? LavSportRedditoTDPunto2
        {
            get => lavsportredditotdpunto2;
            set { lavsportredditotdpunto2 = value; OnPropertyChanged(nameof(LavSportRedditoTDPunto2)); }
        }

        /// <summary>
        /// The DatiPrevidSportivi amounts are stored separately. Figures where paid exceeds due, or
        /// withheld exceeds paid, are accepted as given.
        /// </summary>
        public decimal? DatiPrevidSportiviCompensi
        {
            get => datiprevidsportivicompensi;
            set { datiprevidsportivicompensi = value; OnPropertyChanged(nameof(DatiPrevidSportiviCompensi)); }
        }

        public decimal? DatiPrevidSportiviImponContr
        {
            get => datiprevidsportiviimponcontr;
            set { datiprevidsportiviimponcontr = value; OnPropertyChanged(nameof(DatiPrevidSportiviImponContr)); }
        }

        public decimal? DatiPrevidSportiviImponIVS
        {
            get => datiprevidsportiviimponivs;
            set { datiprevidsportiviimponivs = value; OnPropertyChanged(nameof(DatiPrevidSportiviImponIVS)); }
        }

        public decimal? DatiPrevidSportiviContributiDovuti
        {
            get => datiprevidsportivicontributidovuti;
            set { datiprevidsportivicontributidovuti = value; OnPropertyChanged(nameof(DatiPrevidSportiviContributiDovuti)); }
        }

        public decimal? DatiPrevidSportiviContributiTratten
        {
            get => datiprevidsportivicontributitratten;
            set { datiprevidsportivicontributitratten = value; OnPropertyChanged(nameof(DatiPrevidSportiviContributiTratten)); }
        }

        public decimal? DatiPrevidSportiviContributiVersati
        {
            get => datiprevidsportivicontributiversati;
            set { datiprevidsportivicontributiversati = value; OnPropertyChanged(nameof(DatiPrevidSportiviContributiVersati)); }
        }

        /// <summary>
        /// There is one bool? per month from 01 to 12, each in its own field. A month left null
        /// differs from one set to false, and code that scans the year must read all twelve
        /// properties by name.
        /// </summary>
        public bool? DatiPrevidenzialiswMesiSport01
        {
            get => datiprevidenzialiswmesisport01;
            set { datiprevidenzialiswmesisport01 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport01)); }
        }

        public bool? DatiPrevidenzialiswMesiSport02
        {
            get => datiprevidenzialiswmesisport02;
            set { datiprevidenzialiswmesisport02 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport02)); }
        }

        public bool? DatiPrevidenzialiswMesiSport03
        {
            get => datiprevidenzialiswmesisport03;
            set { datiprevidenzialiswmesisport03 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport03)); }
        }

        public bool? DatiPrevidenzialiswMesiSport04
        {
            get => datiprevidenzialiswmesisport04;
            set { datiprevidenzialiswmesisport04 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport04)); }
        }

        public bool? DatiPrevidenzialiswMesiSport05
        {
            get => datiprevidenzialiswmesisport05;
            set { datiprevidenzialiswmesisport05 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport05)); }
        }

        public bool? DatiPrevidenzialiswMesiSport06
        {
            get => datiprevidenzialiswmesisport06;
            set { datiprevidenzialiswmesisport06 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport06)); }
        }

        public bool? DatiPrevidenzialiswMesiSport07
        {
            get => datiprevidenzialiswmesisport07;
            set { datiprevidenzialiswmesisport07 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport07)); }
        }

        public bool? DatiPrevidenzialiswMesiSport08
        {
            get => datiprevidenzialiswmesisport08;
            set { datiprevidenzialiswmesisport08 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport08)); }
        }

        public bool? DatiPrevidenzialiswMesiSport09
        {
            get => datiprevidenzialiswmesisport09;
            set { datiprevidenzialiswmesisport09 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport09)); }
        }

        public bool? DatiPrevidenzialiswMesiSport10
        {
            get => datiprevidenzialiswmesisport10;
            set { datiprevidenzialiswmesisport10 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport10)); }
        }

        public bool? DatiPrevidenzialiswMesiSport11
        {
            get => datiprevidenzialiswmesisport11;
            set { datiprevidenzialiswmesisport11 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport11)); }
        }

        /// <summary>
        /// Changing any monthly flag sends a notification only for that month's property name,
        /// never for DatiPrevidSportiviswMesiTuttiEmens.
        /// </summary>
        public bool? DatiPrevidenzialiswMesiSport12
        {
            get => datiprevidenzialiswmesisport12;
            set { datiprevidenzialiswmesisport12 = value; OnPropertyChanged(nameof(DatiPrevidenzialiswMesiSport12)); }
        }

        /// <summary>
        /// This flag is set on bridator own and is not derived from the twelve monthly flags. It can
        /// disagree with them without any error being raised here.
        /// </summary>
        public bool? DatiPrevidSportiviswMesiTuttiEmens
        {
            get => datiprevidsportiviswmesituttiemens;
            set { datiprevidsportiviswmesituttiemens = value; OnPropertyChanged(nameof(DatiPrevidSportiviswMesiTuttiEmens)); }
        }

        /// <summary>
        /// These are free strings with no length attribute and no allowed-value check, so any text,
        /// empty or null, is stored.
        /// </summary>
        public string DatiPrevidenzialiTipoSportivi
        {
            get => datiprevidenzialitiposportivi;
            set { datiprevidenzialitiposportivi = value; OnPropertyChanged(nameof(DatiPrevidenzialiTipoSportivi)); }
        }

        public string DatiPrevidenzialiAltroTipoSportivi
        {
            get => datiprevidenzialialtrotiposportivi;
            set { datiprevidenzialialtrotiposportivi = value; OnPropertyChanged(nameof(DatiPrevidenzialiAltroTipoSportivi)); }
        }

        public decimal? RedditoLavoroSportivo
        {
            get => redditolavorosportivo;
            set { redditolavorosportivo = value; OnPropertyChanged(nameof(RedditoLavoroSportivo)); }
        }

        public decimal? RedditoLavoroSportivoU23
        {
            get => redditolavorosportivou23;
            set { redditolavorosportivou23 = value; OnPropertyChanged(nameof(RedditoLavoroSportivoU23)); }
        }

        /// <summary>
        /// This is the last property of the class. Like the others, it writes the field before
        /// notifying and keeps no link to LavSportRedditoTIPunto1.
        /// </summary>
        public decimal? RedditoLavoroSportivoPunto1
        {
            get => redditolavorosportivopunto1;
            set { redditolavorosportivopunto1 = value; OnPropertyChanged(nameof(RedditoLavoroSportivoPunto1)); }
        }
    }
}
