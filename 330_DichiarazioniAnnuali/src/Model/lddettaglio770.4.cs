/*
 * Holds one detail record of the annual return as a long run of nullable public properties, each
 * backed by its own lowercase field. By name prefix they fall into TFR2000, TFR2001, FormaCapitale
 * (with 2001 and 2007 subsets), TFRRapportiCessati, TFRDatiRiepilogativi, TitoloImposta and
 * Familiari entries. Each accessor pair works alone: the getter returns its field untouched, and
 * the setter writes only that field and then calls OnPropertyChanged with one fixed string. No
 * property reads, derives or refreshes another, and no call order is required. The attributes on
 * amounts and codes only annotate the properties, and no setter applies them. The class declares
 * IDataErrorInfo, whose indexer is keyed by property name, so the notification strings double as
 * the names an error lookup is asked about.
 */
using System;
using Libreria;

namespace DichiarazioniAnnuali.Model
{
    using System;

    public partial class Lddettaglio770 : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Each setter stores the value and raises OnPropertyChanged with the property's own name.
        /// The string must match the property name exactly, so renaming a property means editing
        /// bridator literal too, or bound controls stop refreshing. The setters never compare against
        /// the old value, so assigning the same value still raises the notification.
        /// </summary>
        public System.Nullable<int> TFR2000AltreIndenAnnoUltimaErogazione
        {
            // The getter returns the stored nullable int unchanged. Null stays distinct from 0, so
            // a caller that needs a number must test HasValue and must not let null fall through
            // as zero.
            get
            {
                return this.tfr2000altreindenannoultimaerogazione;
            }
            set
            {
                // The field is written before OnPropertyChanged runs. A listener that reads the
                // property while handling the notification therefore already sees the new value.
                // Swapping the two lines would hand every listener the old one.
                this.tfr2000altreindenannoultimaerogazione = value;
                OnPropertyChanged("TFR2000AltreIndenAnnoUltimaErogazione");
            }
        }
    
        /// <summary>
        /// The two digit attributes are metadata only. The setter below neither rounds nor rejects,
        /// so 12.345m is stored as 12.345m, and a value with eight integer digits is kept as given.
        /// Any limit applies only where something reads these attributes.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2000IncentivoEsodoErogato
        {
            get
            {
                return this.tfr2000incentivoesodoerogato;
            }
            set
            {
                // There is no null branch, so assigning null clears the amount and still calls
                // OnPropertyChanged with the same name as any other assignment.
                this.tfr2000incentivoesodoerogato = value;
                OnPropertyChanged("TFR2000IncentivoEsodoErogato");
            }
        }
    
        /// <summary>
        /// The setter does not apply LunghezzaMax(16). A 17-character string, an empty string or
        /// null is stored exactly as passed, with no trimming, padding or change of case.
        /// </summary>
        [LunghezzaMax(16)]
        public string TFR2000AltreIndenCodFiscSostituto
        {
            get
            {
                return this.tfr2000altreindencodfiscsostituto;
            }
            set
            {
                // Strings are reference values, and the setter keeps the reference it is handed.
                // Because strings are immutable, a caller that later builds a new string does not
                // change what this property returns.
                this.tfr2000altreindencodfiscsostituto = value;
                OnPropertyChanged("TFR2000AltreIndenCodFiscSostituto");
            }
        }
    
        /// <summary>
        /// This property is annotated for one character, yet the setter accepts any length. "AB" is
        /// stored whole, so a single-character rule holds only if the code reading the LunghezzaMax
        /// attribute checks it.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFR2000IncentivoEsodoErogatoTitolo
        {
            get
            {
                return this.tfr2000incentivoesodoerogatotitolo;
            }
            set
            {
                this.tfr2000incentivoesodoerogatotitolo = value;
                OnPropertyChanged("TFR2000IncentivoEsodoErogatoTitolo");
            }
        }
    
        /// <summary>
        /// This field is kept apart from TFR2000IncentivoEsodoErogato. Setting one never changes or
        /// notifies the other, so any sum across the two has to be computed by the caller.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2000IncentivoEsodoErogatoAnniPrec
        {
            get
            {
                return this.tfr2000incentivoesodoerogatoanniprec;
            }
            set
            {
                this.tfr2000incentivoesodoerogatoanniprec = value;
                OnPropertyChanged("TFR2000IncentivoEsodoErogatoAnniPrec");
            }
        }
    
        /// <summary>
        /// This 16-character code belongs to the TFR2000IncentivoEsodo set. It shares nothing with
        /// TFR2000AltreIndenCodFiscSostituto: two separate fields and two separate notification
        /// strings.
        /// </summary>
        [LunghezzaMax(16)]
        public string TFR2000IncentivoEsodoCodFiscSostituto
        {
            get
            {
                return this.tfr2000incentivoesodocodfiscsostituto;
            }
            set
            {
                this.tfr2000incentivoesodocodfiscsostituto = value;
                OnPropertyChanged("TFR2000IncentivoEsodoCodFiscSostituto");
            }
        }
    
        /// <summary>
        /// This whole-number count is a nullable int. The setter accepts zero and negative values
        /// alike, because no bound is checked anywhere in the accessor.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipAnniCommisurazione
        {
            get
            {
                return this.tfr2001indequipannicommisurazione;
            }
            set
            {
                this.tfr2001indequipannicommisurazione = value;
                OnPropertyChanged("TFR2001IndEquipAnniCommisurazione");
            }
        }
    
        /// <summary>
        /// Its 2000 counterpart, TFR2000IndEquipMesiCommisurazione, is a nullable short, while this
        /// one is a nullable int. Copying this value into the 2000 property needs an explicit cast.
        /// By default that cast wraps above 32767, and in a checked context it throws
        /// OverflowException.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipMesiCommisurazione
        {
            get
            {
                return this.tfr2001indequipmesicommisurazione;
            }
            set
            {
                this.tfr2001indequipmesicommisurazione = value;
                OnPropertyChanged("TFR2001IndEquipMesiCommisurazione");
            }
        }
    
        public System.Nullable<int> TFR2001IndEquipAnniConvenzionali
        {
            get
            {
                return this.tfr2001indequipanniconvenzionali;
            }
            set
            {
                this.tfr2001indequipanniconvenzionali = value;
                OnPropertyChanged("TFR2001IndEquipAnniConvenzionali");
            }
        }
    
        /// <summary>
        /// As a nullable short this property holds only -32768 to 32767. Assigning an int?
        /// expression to it does not compile without an explicit (short?) cast.
        /// </summary>
        public System.Nullable<short> TFR2000IndEquipMesiCommisurazione
        {
            get
            {
                return this.tfr2000indequipmesicommisurazione;
            }
            set
            {
                this.tfr2000indequipmesicommisurazione = value;
                OnPropertyChanged("TFR2000IndEquipMesiCommisurazione");
            }
        }
    
        /// <summary>
        /// The name spells "Mesii" with a doubled i, and the notification string repeats that
        /// spelling exactly. Code that builds names from the pattern of the neighbouring "Mesi"
        /// properties would look for a name that does not exist here.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipMesiiConvenzionali
        {
            get
            {
                return this.tfr2001indequipmesiiconvenzionali;
            }
            set
            {
                this.tfr2001indequipmesiiconvenzionali = value;
                OnPropertyChanged("TFR2001IndEquipMesiiConvenzionali");
            }
        }
    
        /// <summary>
        /// This count and TFR2001IndEquipMesiPartTime below are separate ints. The setters never
        /// carry one into the other, so storing 14 in the second leaves this one as it was.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipAnniPartTime
        {
            get
            {
                return this.tfr2001indequipanniparttime;
            }
            set
            {
                this.tfr2001indequipanniparttime = value;
                OnPropertyChanged("TFR2001IndEquipAnniPartTime");
            }
        }
    
        /// <summary>
        /// No bound is applied, so a caller that needs an upper limit on this count must check it
        /// before assigning.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipMesiPartTime
        {
            get
            {
                return this.tfr2001indequipmesiparttime;
            }
            set
            {
                this.tfr2001indequipmesiparttime = value;
                OnPropertyChanged("TFR2001IndEquipMesiPartTime");
            }
        }
    
        /// <summary>
        /// The setter places no lower or upper bound on this decimal, so 150m or -5m is stored as
        /// given. Only the digit annotation describes its expected shape.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IndEquipPercentualePartTime
        {
            get
            {
                return this.tfr2001indequippercentualeparttime;
            }
            set
            {
                this.tfr2001indequippercentualeparttime = value;
                OnPropertyChanged("TFR2001IndEquipPercentualePartTime");
            }
        }
    
        /// <summary>
        /// This value is stored, not computed. It is not derived from the commisurazione,
        /// convenzionali or part-time counts above it, and changing those counts does not notify
        /// it.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IndEquipImportoMaturato
        {
            get
            {
                return this.tfr2001indequipimportomaturato;
            }
            set
            {
                this.tfr2001indequipimportomaturato = value;
                OnPropertyChanged("TFR2001IndEquipImportoMaturato");
            }
        }
    
        /// <summary>
        /// Amount paid in the year, limited to 9,999,999.99 by bridator declared digits.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IndEquipAmmontareErogato
        {
            get
            {
                return this.tfr2001indequipammontareerogato;
            }
            // Assigning 0m and assigning null leave different states, and both call
            // OnPropertyChanged, so a listener cannot tell from the event alone which one
            // happened.
            set
            {
                this.tfr2001indequipammontareerogato = value;
                OnPropertyChanged("TFR2001IndEquipAmmontareErogato");
            }
        }
    
        [LunghezzaMax(1)]
        public string TFR2001IndEquipAmmontareErogatoTitolo
        {
            get
            {
                return this.tfr2001indequipammontareerogatotitolo;
            }
            set
            {
                this.tfr2001indequipammontareerogatotitolo = value;
                OnPropertyChanged("TFR2001IndEquipAmmontareErogatoTitolo");
            }
        }
    
        /// <summary>
        /// This property joins the words as "AmmontErogato", and its backing field as
        /// "ammonterogato". The neighbouring TFR2001IndEquipAmmontareErogato is spelled out in
        /// full. Only the property spelling appears in the notification string, and that is the
        /// name bindings and lookups must use.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IndEquipAmmontErogatoAnniPrec
        {
            get
            {
                return this.tfr2001indequipammonterogatoanniprec;
            }
            set
            {
                this.tfr2001indequipammonterogatoanniprec = value;
                OnPropertyChanged("TFR2001IndEquipAmmontErogatoAnniPrec");
            }
        }
    
        /// <summary>
        /// This year-like int is not range-checked, so 0 or a negative number is stored as given.
        /// </summary>
        public System.Nullable<int> TFR2001IndEquipAnnoUltimaErogazione
        {
            get
            {
                return this.tfr2001indequipannoultimaerogazione;
            }
            set
            {
                this.tfr2001indequipannoultimaerogazione = value;
                OnPropertyChanged("TFR2001IndEquipAnnoUltimaErogazione");
            }
        }
    
        /// <summary>
        /// This amount is independent of TFR2001IndEquipAmmontareErogato. Setting either one leaves
        /// the other's value and notifications untouched.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IndEquipAmmontareDestinatoFondo
        {
            get
            {
                return this.tfr2001indequipammontaredestinatofondo;
            }
            set
            {
                this.tfr2001indequipammontaredestinatofondo = value;
                OnPropertyChanged("TFR2001IndEquipAmmontareDestinatoFondo");
            }
        }
    
        /// <summary>
        /// The TFR2001AltreInden set has the same accessor shape as the IndEquip set, but with its
        /// own fields. A change here never reaches an IndEquip property.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001AltreIndenAmmontareErogato
        {
            get
            {
                return this.tfr2001altreindenammontareerogato;
            }
            set
            {
                this.tfr2001altreindenammontareerogato = value;
                OnPropertyChanged("TFR2001AltreIndenAmmontareErogato");
            }
        }
    
        /// <summary>
        /// This name ends in "Titoli", while the matching one-character properties elsewhere in the
        /// class end in "Titolo". The notification string keeps "Titoli", and any lookup by name
        /// must use it too.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFR2001AltreIndenAmmontareErogatoTitoli
        {
            get
            {
                return this.tfr2001altreindenammontareerogatotitoli;
            }
            set
            {
                this.tfr2001altreindenammontareerogatotitoli = value;
                OnPropertyChanged("TFR2001AltreIndenAmmontareErogatoTitoli");
            }
        }
    
        /// <summary>
        /// "Ammontar" without the final "e" appears in both the property name and bridator literal.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001AltreIndenAmmontarErogatoAnniPrec
        {
            get
            {
                return this.tfr2001altreindenammontarerogatoanniprec;
            }
            set
            {
                // The backing field is used only inside this accessor. Its spelling plays no part
                // in notification, so renaming the field alone does not affect listeners, but
                // renaming the property does.
                this.tfr2001altreindenammontarerogatoanniprec = value;
                OnPropertyChanged("TFR2001AltreIndenAmmontarErogatoAnniPrec");
            }
        }
    
        public System.Nullable<int> TFR2001AltreIndenAnnoUltimaErogazione
        {
            get
            {
                return this.tfr2001altreindenannoultimaerogazione;
            }
            set
            {
                this.tfr2001altreindenannoultimaerogazione = value;
                OnPropertyChanged("TFR2001AltreIndenAnnoUltimaErogazione");
            }
        }
    
        /// <summary>
        /// The TFR2001IncentivoEsodo set repeats the shape of the TFR2000IncentivoEsodo set: an
        /// amount, a one-character code, a prior-years amount and a 16-character code. Each has its
        /// own field and notification string.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IncentivoEsodoErogato
        {
            get
            {
                return this.tfr2001incentivoesodoerogato;
            }
            set
            {
                this.tfr2001incentivoesodoerogato = value;
                OnPropertyChanged("TFR2001IncentivoEsodoErogato");
            }
        }
    
        [LunghezzaMax(1)]
        public string TFR2001IncentivoEsodoErogatoTitolo
        {
            get
            {
                return this.tfr2001incentivoesodoerogatotitolo;
            }
            set
            {
                this.tfr2001incentivoesodoerogatotitolo = value;
                OnPropertyChanged("TFR2001IncentivoEsodoErogatoTitolo");
            }
        }
    
        /// <summary>
        /// This amount is independent of TFR2001IncentivoEsodoErogato, and neither setter reads the
        /// other.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFR2001IncentivoEsodoErogatoAnniPrec
        {
            get
            {
                return this.tfr2001incentivoesodoerogatoanniprec;
            }
            set
            {
                this.tfr2001incentivoesodoerogatoanniprec = value;
                OnPropertyChanged("TFR2001IncentivoEsodoErogatoAnniPrec");
            }
        }
    
        [LunghezzaMax(16)]
        public string TFR2001IncentivoEsodoCodFiscSostituto
        {
            get
            {
                return this.tfr2001incentivoesodocodfiscsostituto;
            }
            set
            {
                this.tfr2001incentivoesodocodfiscsostituto = value;
                OnPropertyChanged("TFR2001IncentivoEsodoCodFiscSostituto");
            }
        }
    
        /// <summary>
        /// This nullable short is stored as given. No set of allowed values is checked, so any
        /// short, including 0 and negatives, is accepted.
        /// </summary>
        public System.Nullable<short> FormaCapitaleNaturaIscritto
        {
            get
            {
                return this.formacapitalenaturaiscritto;
            }
            set
            {
                this.formacapitalenaturaiscritto = value;
                OnPropertyChanged("FormaCapitaleNaturaIscritto");
            }
        }
    
        /// <summary>
        /// This count and FormaCapitaleMesiContribuzione are separate shorts. Storing 14 in the
        /// second does not carry anything into this one, so keeping the two consistent is left to
        /// the caller.
        /// </summary>
        public System.Nullable<short> FormaCapitaleAnniContribuzione
        {
            get
            {
                return this.formacapitaleannicontribuzione;
            }
            set
            {
                this.formacapitaleannicontribuzione = value;
                OnPropertyChanged("FormaCapitaleAnniContribuzione");
            }
        }
    
        public System.Nullable<short> FormaCapitaleMesiContribuzione
        {
            get
            {
                return this.formacapitalemesicontribuzione;
            }
            set
            {
                this.formacapitalemesicontribuzione = value;
                OnPropertyChanged("FormaCapitaleMesiContribuzione");
            }
        }
    
        /// <summary>
        /// Like every decimal setter here, this one stores the value with its given scale. 5m and
        /// 5.00m are equal in comparisons, but they keep their own scale when formatted.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitaleAmmontareErogato
        {
            get
            {
                return this.formacapitaleammontareerogato;
            }
            set
            {
                this.formacapitaleammontareerogato = value;
                OnPropertyChanged("FormaCapitaleAmmontareErogato");
            }
        }
    
        [LunghezzaMax(1)]
        public string FormaCapitaleAmmontareErogatoTitolo
        {
            get
            {
                return this.formacapitaleammontareerogatotitolo;
            }
            set
            {
                this.formacapitaleammontareerogatotitolo = value;
                OnPropertyChanged("FormaCapitaleAmmontareErogatoTitolo");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitaleAmmontareErogatoAnniPrec
        {
            get
            {
                return this.formacapitaleammontareerogatoanniprec;
            }
            set
            {
                this.formacapitaleammontareerogatoanniprec = value;
                OnPropertyChanged("FormaCapitaleAmmontareErogatoAnniPrec");
            }
        }
    
        /// <summary>
        /// The year-like value here is a nullable int, while the contribution counts beside it are
        /// nullable shorts. Code that moves values between them must handle both types.
        /// </summary>
        public System.Nullable<int> FormaCapitaleAnnoUltimaErogazione
        {
            get
            {
                return this.formacapitaleannoultimaerogazione;
            }
            set
            {
                this.formacapitaleannoultimaerogazione = value;
                OnPropertyChanged("FormaCapitaleAnnoUltimaErogazione");
            }
        }
    
        /// <summary>
        /// The annotation is 16, the same as the other code-like strings in the class, but nothing
        /// in this setter checks the length or the characters.
        /// </summary>
        [LunghezzaMax(16)]
        public string FormaCapitaleCodiceFiscaleSostituto
        {
            get
            {
                return this.formacapitalecodicefiscalesostituto;
            }
            set
            {
                this.formacapitalecodicefiscalesostituto = value;
                OnPropertyChanged("FormaCapitaleCodiceFiscaleSostituto");
            }
        }
    
        /// <summary>
        /// The digits are part of the identifier only. The value is a plain nullable short with no
        /// link to any other property.
        /// </summary>
        public System.Nullable<short> FormaCapitaleCasella478
        {
            get
            {
                return this.formacapitalecasella478;
            }
            set
            {
                this.formacapitalecasella478 = value;
                OnPropertyChanged("FormaCapitaleCasella478");
            }
        }
    
        /// <summary>
        /// This amount is stored separately from FormaCapitaleAmmontareErogato. Setting one does
        /// not adjust or notify the other.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitaleTFRDestinatoFondo
        {
            get
            {
                return this.formacapitaletfrdestinatofondo;
            }
            set
            {
                this.formacapitaletfrdestinatofondo = value;
                OnPropertyChanged("FormaCapitaleTFRDestinatoFondo");
            }
        }
    
        /// <summary>
        /// The FormaCapitale2001 properties have their own fields. Changing
        /// FormaCapitaleAnniContribuzione or this property never updates the other, and the same
        /// holds for the 2007 set.
        /// </summary>
        public System.Nullable<short> FormaCapitale2001AnniContribuzione
        {
            get
            {
                return this.formacapitale2001annicontribuzione;
            }
            set
            {
                this.formacapitale2001annicontribuzione = value;
                OnPropertyChanged("FormaCapitale2001AnniContribuzione");
            }
        }
    
        public System.Nullable<short> FormaCapitale2001MesiContribuzione
        {
            get
            {
                return this.formacapitale2001mesicontribuzione;
            }
            set
            {
                this.formacapitale2001mesicontribuzione = value;
                OnPropertyChanged("FormaCapitale2001MesiContribuzione");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitale2001AmmontareErogato
        {
            get
            {
                return this.formacapitale2001ammontareerogato;
            }
            set
            {
                this.formacapitale2001ammontareerogato = value;
                OnPropertyChanged("FormaCapitale2001AmmontareErogato");
            }
        }
    
        [LunghezzaMax(1)]
        public string FormaCapitale2001AmmontareErogatoTitolo
        {
            get
            {
                return this.formacapitale2001ammontareerogatotitolo;
            }
            set
            {
                this.formacapitale2001ammontareerogatotitolo = value;
                OnPropertyChanged("FormaCapitale2001AmmontareErogatoTitolo");
            }
        }
    
        /// <summary>
        /// As with TFR2001IndEquipAmmontErogatoAnniPrec, the name shortens the words to
        /// "AmmontErogato" while the neighbouring amount is spelled in full. The notification
        /// string follows the property exactly.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitale2001AmmontErogatoAnniPrec
        {
            get
            {
                return this.formacapitale2001ammonterogatoanniprec;
            }
            set
            {
                this.formacapitale2001ammonterogatoanniprec = value;
                OnPropertyChanged("FormaCapitale2001AmmontErogatoAnniPrec");
            }
        }
    
        public System.Nullable<int> FormaCapitale2001AnnoUltimaErogazione
        {
            get
            {
                return this.formacapitale2001annoultimaerogazione;
            }
            set
            {
                this.formacapitale2001annoultimaerogazione = value;
                OnPropertyChanged("FormaCapitale2001AnnoUltimaErogazione");
            }
        }
    
        /// <summary>
        /// This amount is stored as entered. It is not subtracted from or added to any other
        /// FormaCapitale2001 amount here.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitale2001RedditiGiaAssoggettati
        {
            get
            {
                return this.formacapitale2001redditigiaassoggettati;
            }
            set
            {
                this.formacapitale2001redditigiaassoggettati = value;
                OnPropertyChanged("FormaCapitale2001RedditiGiaAssoggettati");
            }
        }
    
        /// <summary>
        /// A nullable bool has three states. The expression FormaCapitale2001VecchiIscritti == true
        /// is false for both false and null, while != false is true for null, so each caller has to
        /// decide where null goes.
        /// </summary>
        public System.Nullable<bool> FormaCapitale2001VecchiIscritti
        {
            get
            {
                return this.formacapitale2001vecchiiscritti;
            }
            set
            {
                this.formacapitale2001vecchiiscritti = value;
                OnPropertyChanged("FormaCapitale2001VecchiIscritti");
            }
        }
    
        /// <summary>
        /// This is the first of the FormaCapitale2007 properties. Like the 2001 set, its counts are
        /// shorts and its amounts are decimals, each with its own field and notification string.
        /// </summary>
        public System.Nullable<short> FormaCapitale2007AnniContribuzione
        {
            get
            {
                return this.formacapitale2007annicontribuzione;
            }
            set
            {
                this.formacapitale2007annicontribuzione = value;
                OnPropertyChanged("FormaCapitale2007AnniContribuzione");
            }
        }
    
        public System.Nullable<short> FormaCapitale2007MesiContribuzione
        {
            get
            {
                return this.formacapitale2007mesicontribuzione;
            }
            set
            {
                this.formacapitale2007mesicontribuzione = value;
                OnPropertyChanged("FormaCapitale2007MesiContribuzione");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitale2007AmmontareErogato
        {
            get
            {
                return this.formacapitale2007ammontareerogato;
            }
            set
            {
                this.formacapitale2007ammontareerogato = value;
                OnPropertyChanged("FormaCapitale2007AmmontareErogato");
            }
        }
    
        [LunghezzaMax(1)]
        public string FormaCapitale2007AmmontareErogatoTitolo
        {
            get
            {
                return this.formacapitale2007ammontareerogatotitolo;
            }
            set
            {
                this.formacapitale2007ammontareerogatotitolo = value;
                OnPropertyChanged("FormaCapitale2007AmmontareErogatoTitolo");
            }
        }
    
        /// <summary>
        /// This is another three-state flag, with no connection to FormaCapitale2001VecchiIscritti.
        /// Setting one to true does not set or clear the other.
        /// </summary>
        public System.Nullable<bool> FormaCapitale2007VecchiIscritti
        {
            get
            {
                return this.formacapitale2007vecchiiscritti;
            }
            set
            {
                this.formacapitale2007vecchiiscritti = value;
                OnPropertyChanged("FormaCapitale2007VecchiIscritti");
            }
        }
    
        /// <summary>
        /// The name ends in "Reintegrat", and the notification string matches that spelling.
        /// TitoloImpostaAnticReintegrate further down ends in "e", so the two cannot be matched by
        /// a shared suffix.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitale2007AnticipazioniReintegrat
        {
            get
            {
                return this.formacapitale2007anticipazionireintegrat;
            }
            set
            {
                this.formacapitale2007anticipazionireintegrat = value;
                OnPropertyChanged("FormaCapitale2007AnticipazioniReintegrat");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitaleRetribuzioneBiennio
        {
            get
            {
                return this.formacapitaleretribuzionebiennio;
            }
            set
            {
                this.formacapitaleretribuzionebiennio = value;
                OnPropertyChanged("FormaCapitaleRetribuzioneBiennio");
            }
        }
    
        /// <summary>
        /// This rate-like decimal carries the same seven-plus-two digit annotation as the money
        /// amounts. The setter does not limit it to any range.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FormaCapitaleAliquota
        {
            get
            {
                return this.formacapitalealiquota;
            }
            set
            {
                this.formacapitalealiquota = value;
                OnPropertyChanged("FormaCapitaleAliquota");
            }
        }
    
        /// <summary>
        /// The two TFRRapportiCessati amounts are independent. Setting the erogazione amount does
        /// not recompute or notify TFRRapportiCessatiTotaleImponibile.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRRapportiCessatiErogazione
        {
            get
            {
                return this.tfrrapporticessatierogazione;
            }
            set
            {
                this.tfrrapporticessatierogazione = value;
                OnPropertyChanged("TFRRapportiCessatiErogazione");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRRapportiCessatiTotaleImponibile
        {
            get
            {
                return this.tfrrapporticessatitotaleimponibile;
            }
            set
            {
                this.tfrrapporticessatitotaleimponibile = value;
                OnPropertyChanged("TFRRapportiCessatiTotaleImponibile");
            }
        }
    
        /// <summary>
        /// The TFRDatiRiepilogativi properties are all stored values. For example,
        /// TFRDatiRiepilogativiImpostaComplessiva is not computed from the imponibile or aliquota
        /// properties, and setting those does not notify it.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRedditoRiferimento
        {
            get
            {
                return this.tfrdatiriepilogativiredditoriferimento;
            }
            set
            {
                this.tfrdatiriepilogativiredditoriferimento = value;
                OnPropertyChanged("TFRDatiRiepilogativiRedditoRiferimento");
            }
        }
    
        /// <summary>
        /// This three-state flag gives no meaning to null of its own. Reading it as false is the
        /// caller's choice.
        /// </summary>
        public System.Nullable<bool> TFRDatiRiepilogativiVedereIstruzioni
        {
            get
            {
                return this.tfrdatiriepilogativivedereistruzioni;
            }
            set
            {
                this.tfrdatiriepilogativivedereistruzioni = value;
                OnPropertyChanged("TFRDatiRiepilogativiVedereIstruzioni");
            }
        }
    
        /// <summary>
        /// Aliquota1 with Clausola1, and Aliquota2 with Clausola2, share a numeric suffix, but no
        /// code ties each pair together. Setting either member leaves the other as it was.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiAliquota1
        {
            get
            {
                return this.tfrdatiriepilogativialiquota1;
            }
            set
            {
                this.tfrdatiriepilogativialiquota1 = value;
                OnPropertyChanged("TFRDatiRiepilogativiAliquota1");
            }
        }
    
        /// <summary>
        /// This one-character code is stored without validation, so a lowercase letter, a longer
        /// string or null goes in unchanged.
        /// </summary>
        [LunghezzaMax(1)]
        public string TFRDatiRiepilogativiClausola1
        {
            get
            {
                return this.tfrdatiriepilogativiclausola1;
            }
            set
            {
                this.tfrdatiriepilogativiclausola1 = value;
                OnPropertyChanged("TFRDatiRiepilogativiClausola1");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiAliquota2
        {
            get
            {
                return this.tfrdatiriepilogativialiquota2;
            }
            set
            {
                this.tfrdatiriepilogativialiquota2 = value;
                OnPropertyChanged("TFRDatiRiepilogativiAliquota2");
            }
        }
    
        [LunghezzaMax(1)]
        public string TFRDatiRiepilogativiClausola2
        {
            get
            {
                return this.tfrdatiriepilogativiclausola2;
            }
            set
            {
                this.tfrdatiriepilogativiclausola2 = value;
                OnPropertyChanged("TFRDatiRiepilogativiClausola2");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiAliquota3
        {
            get
            {
                return this.tfrdatiriepilogativialiquota3;
            }
            set
            {
                this.tfrdatiriepilogativialiquota3 = value;
                OnPropertyChanged("TFRDatiRiepilogativiAliquota3");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRiduzioni
        {
            get
            {
                return this.tfrdatiriepilogativiriduzioni;
            }
            set
            {
                this.tfrdatiriepilogativiriduzioni = value;
                OnPropertyChanged("TFRDatiRiepilogativiRiduzioni");
            }
        }
    
        /// <summary>
        /// This property is declared among the TFRDatiRiepilogativi properties but has a different
        /// prefix. Code that selects properties by name prefix would group it apart from them.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TitoloImpostaAliquota
        {
            get
            {
                return this.titoloimpostaaliquota;
            }
            set
            {
                this.titoloimpostaaliquota = value;
                OnPropertyChanged("TitoloImpostaAliquota");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiTotaleImponibile
        {
            get
            {
                return this.tfrdatiriepilogativitotaleimponibile;
            }
            set
            {
                this.tfrdatiriepilogativitotaleimponibile = value;
                OnPropertyChanged("TFRDatiRiepilogativiTotaleImponibile");
            }
        }
    
        /// <summary>
        /// This property keeps the "Reintegrate" spelling with a final "e". The notification string
        /// is spelled the same way, which keeps the binding name and the property name identical.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TitoloImpostaAnticReintegrate
        {
            get
            {
                return this.titoloimpostaanticreintegrate;
            }
            set
            {
                this.titoloimpostaanticreintegrate = value;
                OnPropertyChanged("TitoloImpostaAnticReintegrate");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiImpostaComplessiva
        {
            get
            {
                return this.tfrdatiriepilogativiimpostacomplessiva;
            }
            set
            {
                this.tfrdatiriepilogativiimpostacomplessiva = value;
                OnPropertyChanged("TFRDatiRiepilogativiImpostaComplessiva");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiDetrazioniImposta
        {
            get
            {
                return this.tfrdatiriepilogatividetrazioniimposta;
            }
            set
            {
                this.tfrdatiriepilogatividetrazioniimposta = value;
                OnPropertyChanged("TFRDatiRiepilogativiDetrazioniImposta");
            }
        }
    
        /// <summary>
        /// The digits in this name, and in TFRDatiRiepilogativiCompensaz332003, are part of the
        /// identifiers. The stored values are ordinary decimals and have no relation to those
        /// digits.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiDetrazioni200308
        {
            get
            {
                return this.tfrdatiriepilogatividetrazioni200308;
            }
            set
            {
                this.tfrdatiriepilogatividetrazioni200308 = value;
                OnPropertyChanged("TFRDatiRiepilogativiDetrazioni200308");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRitenuteAnniPrec
        {
            get
            {
                return this.tfrdatiriepilogativiritenuteanniprec;
            }
            set
            {
                this.tfrdatiriepilogativiritenuteanniprec = value;
                OnPropertyChanged("TFRDatiRiepilogativiRitenuteAnniPrec");
            }
        }
    
        /// <summary>
        /// These retention amounts and the suspended ones below are stored separately. Setting a
        /// retention does not move any part of it into its suspended counterpart.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRitenAnniPrecSospese
        {
            get
            {
                return this.tfrdatiriepilogativiritenanniprecsospese;
            }
            set
            {
                this.tfrdatiriepilogativiritenanniprecsospese = value;
                OnPropertyChanged("TFRDatiRiepilogativiRitenAnniPrecSospese");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRitenute
        {
            get
            {
                return this.tfrdatiriepilogativiritenute;
            }
            set
            {
                this.tfrdatiriepilogativiritenute = value;
                OnPropertyChanged("TFRDatiRiepilogativiRitenute");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRitenuteSospese
        {
            get
            {
                return this.tfrdatiriepilogativiritenutesospese;
            }
            set
            {
                this.tfrdatiriepilogativiritenutesospese = value;
                OnPropertyChanged("TFRDatiRiepilogativiRitenuteSospese");
            }
        }
    
        /// <summary>
        /// Like the other summary amounts, this one is not recalculated when its neighbours change.
        /// Its value changes only when this setter is called.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiImportoTassOrdinaria
        {
            get
            {
                return this.tfrdatiriepilogativiimportotassordinaria;
            }
            set
            {
                this.tfrdatiriepilogativiimportotassordinaria = value;
                OnPropertyChanged("TFRDatiRiepilogativiImportoTassOrdinaria");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiCompensaz332003
        {
            get
            {
                return this.tfrdatiriepilogativicompensaz332003;
            }
            set
            {
                this.tfrdatiriepilogativicompensaz332003 = value;
                OnPropertyChanged("TFRDatiRiepilogativiCompensaz332003");
            }
        }
    
        /// <summary>
        /// This decimal is independent of TFRDatiRiepilogativiCompensaz332003. Both can hold values
        /// at once, and neither setter reads the other.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiCompensazPost2007
        {
            get
            {
                return this.tfrdatiriepilogativicompensazpost2007;
            }
            set
            {
                this.tfrdatiriepilogativicompensazpost2007 = value;
                OnPropertyChanged("TFRDatiRiepilogativiCompensazPost2007");
            }
        }
    
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> TFRDatiRiepilogativiRivalAssoggettate
        {
            get
            {
                return this.tfrdatiriepilogativirivalassoggettate;
            }
            set
            {
                this.tfrdatiriepilogativirivalassoggettate = value;
                OnPropertyChanged("TFRDatiRiepilogativiRivalAssoggettate");
            }
        }
    
        /// <summary>
        /// Setting this flag to false does not clear FamiliariConiugeCodiceFiscale or
        /// FamiliariConiugeMesiCarico. Those keep whatever was last assigned until their own
        /// setters are called.
        /// </summary>
        public System.Nullable<bool> FamiliariswConiuge
        {
            get
            {
                return this.familiariswconiuge;
            }
            set
            {
                this.familiariswconiuge = value;
                OnPropertyChanged("FamiliariswConiuge");
            }
        }
    
        /// <summary>
        /// The code is stored as given, so a lowercase or space-padded code is kept as it was
        /// passed.
        /// </summary>
        [LunghezzaMax(16)]
        public string FamiliariConiugeCodiceFiscale
        {
            get
            {
                return this.familiariconiugecodicefiscale;
            }
            set
            {
                this.familiariconiugecodicefiscale = value;
                OnPropertyChanged("FamiliariConiugeCodiceFiscale");
            }
        }
    
        /// <summary>
        /// This count is a nullable int with no bound, so 13 or -1 is stored as given. Any limit
        /// has to be checked before assignment.
        /// </summary>
        public System.Nullable<int> FamiliariConiugeMesiCarico
        {
            get
            {
                return this.familiariconiugemesicarico;
            }
            set
            {
                this.familiariconiugemesicarico = value;
                OnPropertyChanged("FamiliariConiugeMesiCarico");
            }
        }
    
        public System.Nullable<bool> FamiliariswPrimoFiglio
        {
            get
            {
                return this.familiariswprimofiglio;
            }
            set
            {
                this.familiariswprimofiglio = value;
                OnPropertyChanged("FamiliariswPrimoFiglio");
            }
        }
    
        /// <summary>
        /// This flag is independent of FamiliariswPrimoFiglio. Setting it to true does not set that
        /// flag, so a caller can produce a combination that the flags alone do not rule out.
        /// </summary>
        public System.Nullable<bool> FamiliariswPrimoFiglioDisabile
        {
            get
            {
                return this.familiariswprimofigliodisabile;
            }
            set
            {
                this.familiariswprimofigliodisabile = value;
                OnPropertyChanged("FamiliariswPrimoFiglioDisabile");
            }
        }
    
        [LunghezzaMax(16)]
        public string FamiliariPrimoFiglioCodiceFiscale
        {
            get
            {
                return this.familiariprimofigliocodicefiscale;
            }
            set
            {
                this.familiariprimofigliocodicefiscale = value;
                OnPropertyChanged("FamiliariPrimoFiglioCodiceFiscale");
            }
        }
    
        /// <summary>
        /// This count is stored separately from FamiliariConiugeMesiCarico, with the same lack of
        /// bounds.
        /// </summary>
        public System.Nullable<int> FamiliariPrimoFiglioMesiCarico
        {
            get
            {
                return this.familiariprimofigliomesicarico;
            }
            set
            {
                this.familiariprimofigliomesicarico = value;
                OnPropertyChanged("FamiliariPrimoFiglioMesiCarico");
            }
        }
    
        /// <summary>
        /// This is a nullable int, unlike the nullable bool flags around it. Bridator spelling must
        /// match the literal exactly.
        /// </summary>
        public System.Nullable<int> FamiliariPrimoFiglioswMinore3anni
        {
            get
            {
                return this.familiariprimofiglioswminore3anni;
            }
            set
            {
                this.familiariprimofiglioswminore3anni = value;
                OnPropertyChanged("FamiliariPrimoFiglioswMinore3anni");
            }
        }
    
        /// <summary>
        /// This decimal has no bound, so 150m is accepted. It is also not linked to
        /// FamiliariPrimoFiglioPercDetraAlternativa: changing one does not affect the other.
        /// </summary>
        [CifreIntere(7),CifreDecimali(2)]
        public System.Nullable<decimal> FamiliariPrimoFiglioPercDetrazione
        {
            get
            {
                return this.familiariprimofigliopercdetrazione;
            }
            set
            {
                this.familiariprimofigliopercdetrazione = value;
                OnPropertyChanged("FamiliariPrimoFiglioPercDetrazione");
            }
        }
    
        public System.Nullable<bool> FamiliariPrimoFiglioPercDetraAlternativa
        {
            get
            {
                return this.familiariprimofigliopercdetraalternativa;
            }
            set
            {
                this.familiariprimofigliopercdetraalternativa = value;
                OnPropertyChanged("FamiliariPrimoFiglioPercDetraAlternativa");
            }
        }
    
        /// <summary>
        /// The three FamiliariAltro flags are separate nullable bools. The setters do not make them
        /// exclusive, so FamiliariAltroswFiglio and FamiliariAltroswAltroFamiliare can both be true
        /// at once.
        /// </summary>
        public System.Nullable<bool> FamiliariAltroswFiglio
        {
            get
            {
                return this.familiarialtroswfiglio;
            }
            set
            {
                this.familiarialtroswfiglio = value;
                OnPropertyChanged("FamiliariAltroswFiglio");
            }
        }
    
        public System.Nullable<bool> FamiliariAltroswAltroFamiliare
        {
            get
            {
                return this.familiarialtroswaltrofamiliare;
            }
            set
            {
                this.familiarialtroswaltrofamiliare = value;
                OnPropertyChanged("FamiliariAltroswAltroFamiliare");
            }
        }
    
        /// <summary>
        /// This flag stands alone, and the setter does not check whether either of the two flags
        /// above is true.
        /// </summary>
        public System.Nullable<bool> FamiliariAltroswDisabile
        {
            get
            {
                return this.familiarialtroswdisabile;
            }
            set
            {
                // As in every setter here, the field is written first and the notification
                // follows, so the class ends without any shared state between properties.
                this.familiarialtroswdisabile = value;
                OnPropertyChanged("FamiliariAltroswDisabile");
            }
        }
    }
}
