/*
 * Holds part of the Lddettaglio770 record as nullable properties that raise change notifications.
 * The data covers Familiari details, social-security contributions (DatiPrevidenziali,
 * DatiPrevidCollaboratori), INPDAP and INAIL data, and the Saldo, PrimaRata, AddRegionale,
 * SaldoAddComun, AccontoAddizCom and AccontoTassSep amounts for the Dich and spouse groups. Each
 * property reads and writes one backing field. On assignment it first stores the value and then
 * calls OnPropertyChanged with a string literal equal to its own name, so handlers already read
 * the new value. Limits appear only as LunghezzaMax, CifreIntere and CifreDecimali attributes, and
 * no setter here checks, trims or rounds what it receives.
 */
namespace DichiarazioniAnnuali.Model
{
    using System;

    using System.ComponentModel;
    using Libreria;
    using Microsoft.EntityFrameworkCore;

    public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
    {


        /// <summary>
        /// Every setter in this class stores the value and then raises OnPropertyChanged with bridator
        /// own property name. It does not compare the old and new values, so assigning the same
        /// value still notifies bound views.
        /// </summary>
        [LunghezzaMax(16)]
        public string FamiliariAltroCodiceFiscale { get { return familiarialtrocodicefiscale; } set { familiarialtrocodicefiscale = value; OnPropertyChanged("FamiliariAltroCodiceFiscale"); } }
        
        /// <summary>
        /// The setter checks no range, so 15 or -2 is stored as given. Null stays distinct from 0,
        /// which lets code reading this field tell "not entered" apart from "zero months".
        /// </summary>
        public int? FamiliariAltroMesiCarico { get { return familiarialtromesicarico; } set { familiarialtromesicarico = value; OnPropertyChanged("FamiliariAltroMesiCarico"); } }
        
        /// <summary>
        /// This sw field is an int?, not a bool? like the other sw properties in this class. Code
        /// that reads it compares numbers, and any integer can be stored, not only 0 and 1.
        /// </summary>
        public int? FamiliariAltroswMinore3Anni { get { return familiarialtroswminore3anni; } set { familiarialtroswminore3anni = value; OnPropertyChanged("FamiliariAltroswMinore3Anni"); } }
        
        /// <summary>
        /// The setter does no rounding. A value such as 33.333 keeps all three decimals, whatever
        /// the CifreDecimali(2) argument says, until something else evaluates the attribute.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? FamiliariAltroPercDetrazione { get { return familiarialtropercdetrazione; } set { familiarialtropercdetrazione = value; OnPropertyChanged("FamiliariAltroPercDetrazione"); } }
        
        /// <summary>
        /// Being bool?, this has three states: null, true and false. A check such as "== true"
        /// treats null the same as false, while "!= false" treats null the same as true.
        /// </summary>
        public bool? FamiliariAltroPercDetraAlternativa { get { return familiarialtropercdetraalternativa; } set { familiarialtropercdetraalternativa = value; OnPropertyChanged("FamiliariAltroPercDetraAlternativa"); } }
        
        /// <summary>
        /// The literal passed to OnPropertyChanged must equal the property name exactly. If the
        /// property is renamed and the string is not, bound views stop refreshing and the compiler
        /// gives no warning.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? FamiiliariPercentualeFamiglieNumerose { get { return famiiliaripercentualefamiglienumerose; } set { famiiliaripercentualefamiglienumerose = value; OnPropertyChanged("FamiiliariPercentualeFamiglieNumerose"); } }
        
        /// <summary>
        /// LunghezzaMax(10) is only an attribute. The setter accepts null, an empty string or a
        /// 15-character string and stores it unchanged.
        /// </summary>
        [LunghezzaMax(10)]
        public string DatiPrevidenzialiMatricolaAzienda { get { return datiprevidenzialimatricolaazienda; } set { datiprevidenzialimatricolaazienda = value; OnPropertyChanged("DatiPrevidenzialiMatricolaAzienda"); } }
        
        /// <summary>
        /// This flag and DatiPrevidenzialiswAltroEnte are set independently. Nothing here stops
        /// both being true at once, or both null.
        /// </summary>
        public bool? DatiPrevidenzialiswINPS { get { return datiprevidenzialiswinps; } set { datiprevidenzialiswinps = value; OnPropertyChanged("DatiPrevidenzialiswINPS"); } }
        
        public bool? DatiPrevidenzialiswAltroEnte { get { return datiprevidenzialiswaltroente; } set { datiprevidenzialiswaltroente = value; OnPropertyChanged("DatiPrevidenzialiswAltroEnte"); } }
        
        /// <summary>
        /// Each imponibile amount is stored as given. Setting this one does not recompute
        /// DatiPrevidenzialiImponibileIVS or the contributions that follow.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidenzialiImponibilePrevidenziale { get { return datiprevidenzialiimponibileprevidenziale; } set { datiprevidenzialiimponibileprevidenziale = value; OnPropertyChanged("DatiPrevidenzialiImponibilePrevidenziale"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidenzialiImponibileIVS { get { return datiprevidenzialiimponibileivs; } set { datiprevidenzialiimponibileivs = value; OnPropertyChanged("DatiPrevidenzialiImponibileIVS"); } }
        
        /// <summary>
        /// No relation to the two imponibile amounts above is checked. A contribution larger than
        /// either base is accepted.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidenzialiContributiTrattenuti { get { return datiprevidenzialicontributitrattenuti; } set { datiprevidenzialicontributitrattenuti = value; OnPropertyChanged("DatiPrevidenzialiContributiTrattenuti"); } }
        
        /// <summary>
        /// Setting this flag to true does not clear DatiPrevidenzialiMesiEMENS, and filling that
        /// string does not reset the flag. Code reading the pair has to decide which one wins.
        /// </summary>
        public bool? DatiPrevidenzialiswTuttiMesiEMENS { get { return datiprevidenzialiswtuttimesiemens; } set { datiprevidenzialiswtuttimesiemens = value; OnPropertyChanged("DatiPrevidenzialiswTuttiMesiEMENS"); } }
        
        /// <summary>
        /// Only the length is declared, through LunghezzaMax(12). The setter checks neither which
        /// characters the string holds nor their pattern.
        /// </summary>
        [LunghezzaMax(12)]
        public string DatiPrevidenzialiMesiEMENS { get { return datiprevidenzialimesiemens; } set { datiprevidenzialimesiemens = value; OnPropertyChanged("DatiPrevidenzialiMesiEMENS"); } }
        
        /// <summary>
        /// The DatiPrevidCollaboratori block has its own backing fields. Changing the
        /// DatiPrevidenziali amounts above leaves these values untouched, and the reverse is also
        /// true.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidCollaboratoriCompensi { get { return datiprevidcollaboratoricompensi; } set { datiprevidcollaboratoricompensi = value; OnPropertyChanged("DatiPrevidCollaboratoriCompensi"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidCollaboratoriContributiDovuti { get { return datiprevidcollaboratoricontributidovuti; } set { datiprevidcollaboratoricontributidovuti = value; OnPropertyChanged("DatiPrevidCollaboratoriContributiDovuti"); } }
        
        /// <summary>
        /// As with the block above, the setter does not compare this amount with
        /// DatiPrevidCollaboratoriContributiDovuti. A retained figure higher than the amount due is
        /// stored as given.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatiPrevidCollaboratoriContributiTratten { get { return datiprevidcollaboratoricontributitratten; } set { datiprevidcollaboratoricontributitratten = value; OnPropertyChanged("DatiPrevidCollaboratoriContributiTratten"); } }
        
        /// <summary>
        /// The word order here is swMesiTuttiEmens, while the earlier block uses swTuttiMesiEMENS.
        /// Bindings and lookups must use each exact name, because the notification string follows
        /// the property.
        /// </summary>
        public bool? DatiPrevidCollaboratoriswMesiTuttiEmens { get { return datiprevidcollaboratoriswmesituttiemens; } set { datiprevidcollaboratoriswmesituttiemens = value; OnPropertyChanged("DatiPrevidCollaboratoriswMesiTuttiEmens"); } }
        
        /// <summary>
        /// This property has the same LunghezzaMax(12) as DatiPrevidenzialiMesiEMENS, but its value
        /// is kept separately and is never copied from that field.
        /// </summary>
        [LunghezzaMax(12)]
        public string DatiPrevidCollaboratoriMesiEmens { get { return datiprevidcollaboratorimesiemens; } set { datiprevidcollaboratorimesiemens = value; OnPropertyChanged("DatiPrevidCollaboratoriMesiEmens"); } }
        
        /// <summary>
        /// This field is declared with LunghezzaMax(16), the same value used by
        /// FamiliariAltroCodiceFiscale. The setter stores the text with its case and spaces exactly
        /// as given.
        /// </summary>
        [LunghezzaMax(16)]
        public string INPDAPCodiceFiscaleAmministrazione { get { return inpdapcodicefiscaleamministrazione; } set { inpdapcodicefiscaleamministrazione = value; OnPropertyChanged("INPDAPCodiceFiscaleAmministrazione"); } }
        
        /// <summary>
        /// LunghezzaMax(7) is declared, but the setter accepts any length. For example, a
        /// 9-character value is kept as is.
        /// </summary>
        [LunghezzaMax(7)]
        public string INPDAPCodiceIdentificativoMEF { get { return inpdapcodiceidentificativomef; } set { inpdapcodiceidentificativomef = value; OnPropertyChanged("INPDAPCodiceIdentificativoMEF"); } }
        
        /// <summary>
        /// This is a short?, so it can hold -32768 to 32767. Assigning an int needs a cast, and in
        /// an unchecked context (short)40000 wraps silently to -25536 before it reaches the setter.
        /// </summary>
        public short? INPDAPCassaPensionistica { get { return inpdapcassapensionistica; } set { inpdapcassapensionistica = value; OnPropertyChanged("INPDAPCassaPensionistica"); } }
        
        public short? INPDAPCassaPrevidenziale { get { return inpdapcassaprevidenziale; } set { inpdapcassaprevidenziale = value; OnPropertyChanged("INPDAPCassaPrevidenziale"); } }
        
        /// <summary>
        /// Like the other INPDAPCassa codes, this short? is stored without checking it against any
        /// list. Zero, negative values and null are all accepted.
        /// </summary>
        public short? INPDAPCassaPrevidenzialeCodServizio { get { return inpdapcassaprevidenzialecodservizio; } set { inpdapcassaprevidenzialecodservizio = value; OnPropertyChanged("INPDAPCassaPrevidenzialeCodServizio"); } }
        
        public short? INPDAPCassaCredito { get { return inpdapcassacredito; } set { inpdapcassacredito = value; OnPropertyChanged("INPDAPCassaCredito"); } }
        
        /// <summary>
        /// This code and the other INPDAPCassa codes are separate fields. Setting one does not
        /// clear or change the others.
        /// </summary>
        public short? INPDAPCassaENPDEP { get { return inpdapcassaenpdep; } set { inpdapcassaenpdep = value; OnPropertyChanged("INPDAPCassaENPDEP"); } }
        
        /// <summary>
        /// The year is stored as an int? with no range check, so 0, 99 or 20250 are all accepted.
        /// Null means no year was given.
        /// </summary>
        public int? INPDAPAnnoRiferimento { get { return inpdapannoriferimento; } set { inpdapannoriferimento = value; OnPropertyChanged("INPDAPAnnoRiferimento"); } }
        
        /// <summary>
        /// The INPDAP amounts come in pairs: a taxable base (Imponibile) followed by a contribution
        /// (Contributi). Nothing here relates the two values, so a contribution larger than bridator
        /// base is still stored.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPImponibilePensionistico { get { return inpdapimponibilepensionistico; } set { inpdapimponibilepensionistico = value; OnPropertyChanged("INPDAPImponibilePensionistico"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPContributiPensionistici { get { return inpdapcontributipensionistici; } set { inpdapcontributipensionistici = value; OnPropertyChanged("INPDAPContributiPensionistici"); } }
        
        /// <summary>
        /// This is the imponibile half of the TFS pair. As with the pensionistico pair, setting it
        /// does not update INPDAPContributiTFS.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPImponibiliiTFS { get { return inpdapimponibiliitfs; } set { inpdapimponibiliitfs = value; OnPropertyChanged("INPDAPImponibiliiTFS"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPContributiTFS { get { return inpdapcontributitfs; } set { inpdapcontributitfs = value; OnPropertyChanged("INPDAPContributiTFS"); } }
        
        /// <summary>
        /// This is the TFR pair. Imponibile and contributi are two independent nullable decimals,
        /// so one can be set while the other stays null.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPImponibileTFR { get { return inpdapimponibiletfr; } set { inpdapimponibiletfr = value; OnPropertyChanged("INPDAPImponibileTFR"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPContributiTFR { get { return inpdapcontributitfr; } set { inpdapcontributitfr = value; OnPropertyChanged("INPDAPContributiTFR"); } }
        
        /// <summary>
        /// This amount pairs with INPDAPContributiCassaCredito. It does not depend on the short?
        /// code held in INPDAPCassaCredito, and no code here links the two.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPImponibileCassaCredito { get { return inpdapimponibilecassacredito; } set { inpdapimponibilecassacredito = value; OnPropertyChanged("INPDAPImponibileCassaCredito"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPContributiCassaCredito { get { return inpdapcontributicassacredito; } set { inpdapcontributicassacredito = value; OnPropertyChanged("INPDAPContributiCassaCredito"); } }
        
        /// <summary>
        /// This is the last INPDAP pair, ENPDEP, stored separately from the INPDAPCassaENPDEP code
        /// above.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPImponibileENPDEP { get { return inpdapimponibileenpdep; } set { inpdapimponibileenpdep = value; OnPropertyChanged("INPDAPImponibileENPDEP"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? INPDAPContributiENPDEP { get { return inpdapcontributienpdep; } set { inpdapcontributienpdep = value; OnPropertyChanged("INPDAPContributiENPDEP"); } }
        
        /// <summary>
        /// LunghezzaMax(1) suggests a single character, but the setter accepts longer strings as
        /// well as null and empty.
        /// </summary>
        [LunghezzaMax(1)]
        public string INAILQualifica { get { return inailqualifica; } set { inailqualifica = value; OnPropertyChanged("INAILQualifica"); } }
        
        [LunghezzaMax(10)]
        public string INAILPAT { get { return inailpat; } set { inailpat = value; OnPropertyChanged("INAILPAT"); } }
        
        /// <summary>
        /// This date and INAILDataIFine are independent. An end date earlier than the start date is
        /// accepted, and any time-of-day part of the DateTime is kept.
        /// </summary>
        public DateTime? INAILDataInizio { get { return inaildatainizio; } set { inaildatainizio = value; OnPropertyChanged("INAILDataInizio"); } }
        
        public DateTime? INAILDataIFine { get { return inaildataifine; } set { inaildataifine = value; OnPropertyChanged("INAILDataIFine"); } }
        
        /// <summary>
        /// This code is declared with LunghezzaMax(5), while the Comune codes later in the class
        /// use LunghezzaMax(4). A 5-character value accepted here can exceed those limits if it is
        /// copied across.
        /// </summary>
        [LunghezzaMax(5)]
        public string INAILCodiceComune { get { return inailcodicecomune; } set { inailcodicecomune = value; OnPropertyChanged("INAILCodiceComune"); } }
        
        public bool? INAILPersonaleViaggiante { get { return inailpersonaleviaggiante; } set { inailpersonaleviaggiante = value; OnPropertyChanged("INAILPersonaleViaggiante"); } }
        
        /// <summary>
        /// This is a short? with no check in the setter, so 13, 0 or -1 is stored unchanged.
        /// </summary>
        public short? SaldoIrpefAPDichMese { get { return saldoirpefapdichmese; } set { saldoirpefapdichmese = value; OnPropertyChanged("SaldoIrpefAPDichMese"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPDichImportoRimborsato { get { return saldoirpefapdichimportorimborsato; } set { saldoirpefapdichimportorimborsato = value; OnPropertyChanged("SaldoIrpefAPDichImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPDichImpostaTrattenuto { get { return saldoirpefapdichimpostatrattenuto; } set { saldoirpefapdichimpostatrattenuto = value; OnPropertyChanged("SaldoIrpefAPDichImpostaTrattenuto"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPDichInteressi { get { return saldoirpefapdichinteressi; } set { saldoirpefapdichinteressi = value; OnPropertyChanged("SaldoIrpefAPDichInteressi"); } }
        
        /// <summary>
        /// The effective amount is not derived from the others. Setting ImpostaTrattenuto to 100
        /// and Interessi to 5 does not put 105 here, and this field keeps whatever was last
        /// assigned.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPDichImportoEffetTrattenuto { get { return saldoirpefapdichimportoeffettrattenuto; } set { saldoirpefapdichimportoeffettrattenuto = value; OnPropertyChanged("SaldoIrpefAPDichImportoEffetTrattenuto"); } }
        
        /// <summary>
        /// In this block only the Dich group has an ImportoEffetTrattenuto field. The spouse group
        /// declared here has just ImportoRimborsato, ImpostaTrattenuto and Interessi.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPConiugeImportoRimborsato { get { return saldoirpefapconiugeimportorimborsato; } set { saldoirpefapconiugeimportorimborsato = value; OnPropertyChanged("SaldoIrpefAPConiugeImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPConiugeImpostaTrattenuto { get { return saldoirpefapconiugeimpostatrattenuto; } set { saldoirpefapconiugeimpostatrattenuto = value; OnPropertyChanged("SaldoIrpefAPConiugeImpostaTrattenuto"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoIrpefAPConiugeInteressi { get { return saldoirpefapconiugeinteressi; } set { saldoirpefapconiugeinteressi = value; OnPropertyChanged("SaldoIrpefAPConiugeInteressi"); } }
        
        /// <summary>
        /// The naming order here differs from the balance block, with ImpostaTrat listed before
        /// Rimborsato. Each property still notifies under bridator own name, so the order of declaration
        /// does not affect behaviour.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefDichImpostaTrat { get { return primarataaccirpefdichimpostatrat; } set { primarataaccirpefdichimpostatrat = value; OnPropertyChanged("PrimaRataAccIrpefDichImpostaTrat"); } }
        
        /// <summary>
        /// Each PrimaRataAccIrpef amount has its own backing field. Changing the Saldo amounts
        /// above does not touch them.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefDichInteressi { get { return primarataaccirpefdichinteressi; } set { primarataaccirpefdichinteressi = value; OnPropertyChanged("PrimaRataAccIrpefDichInteressi"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefDichImpRimborsato { get { return primarataaccirpefdichimprimborsato; } set { primarataaccirpefdichimprimborsato = value; OnPropertyChanged("PrimaRataAccIrpefDichImpRimborsato"); } }
        
        /// <summary>
        /// As in the Saldo block, this effective amount is set directly and is never computed from
        /// ImpostaTrat, Interessi or ImpRimborsato.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefDichImpEffTrattenuto { get { return primarataaccirpefdichimpefftrattenuto; } set { primarataaccirpefdichimpefftrattenuto = value; OnPropertyChanged("PrimaRataAccIrpefDichImpEffTrattenuto"); } }
        
        /// <summary>
        /// The spouse PrimaRataAccIrpef group has three amounts and no effective-amount field,
        /// matching the spouse Saldo group.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefConiugeImpostaTrat { get { return primarataaccirpefconiugeimpostatrat; } set { primarataaccirpefconiugeimpostatrat = value; OnPropertyChanged("PrimaRataAccIrpefConiugeImpostaTrat"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefConiugeInteressi { get { return primarataaccirpefconiugeinteressi; } set { primarataaccirpefconiugeinteressi = value; OnPropertyChanged("PrimaRataAccIrpefConiugeInteressi"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? PrimaRataAccIrpefConiugeImpRimborsato { get { return primarataaccirpefconiugeimprimborsato; } set { primarataaccirpefconiugeimprimborsato = value; OnPropertyChanged("PrimaRataAccIrpefConiugeImpRimborsato"); } }
        
        /// <summary>
        /// The regional Dich group uses ImportoTrattenuto where the spouse group uses
        /// ImpostaTrattenuta. Code that copies values between the two has to map these names by
        /// hand.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPDichImportoRimborsato { get { return addregionaleapdichimportorimborsato; } set { addregionaleapdichimportorimborsato = value; OnPropertyChanged("AddRegionaleAPDichImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPDichImportoTrattenuto { get { return addregionaleapdichimportotrattenuto; } set { addregionaleapdichimportotrattenuto = value; OnPropertyChanged("AddRegionaleAPDichImportoTrattenuto"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPDichInteressi { get { return addregionaleapdichinteressi; } set { addregionaleapdichinteressi = value; OnPropertyChanged("AddRegionaleAPDichInteressi"); } }
        
        /// <summary>
        /// This field is assigned directly and is not recalculated from the trattenuto, interessi
        /// or rimborsato amounts.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPDichImportoEffTrattenuto { get { return addregionaleapdichimportoefftrattenuto; } set { addregionaleapdichimportoefftrattenuto = value; OnPropertyChanged("AddRegionaleAPDichImportoEffTrattenuto"); } }
        
        /// <summary>
        /// The region code is a short?, not a string, so any leading zero is lost. A value typed as
        /// "05" is stored as 5.
        /// </summary>
        public short? AddRegionaleAPDichCodiceRegione { get { return addregionaleapdichcodiceregione; } set { addregionaleapdichcodiceregione = value; OnPropertyChanged("AddRegionaleAPDichCodiceRegione"); } }
        
        /// <summary>
        /// The spouse regional amounts are separate from the Dich ones. Filling one group does not
        /// copy anything into the other.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPConiugeImportoRimborsato { get { return addregionaleapconiugeimportorimborsato; } set { addregionaleapconiugeimportorimborsato = value; OnPropertyChanged("AddRegionaleAPConiugeImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPConiugeImpostaTrattenuta { get { return addregionaleapconiugeimpostatrattenuta; } set { addregionaleapconiugeimpostatrattenuta = value; OnPropertyChanged("AddRegionaleAPConiugeImpostaTrattenuta"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddRegionaleAPConiugeInteressi { get { return addregionaleapconiugeinteressi; } set { addregionaleapconiugeinteressi = value; OnPropertyChanged("AddRegionaleAPConiugeInteressi"); } }
        
        /// <summary>
        /// This short? code is independent of AddRegionaleAPDichCodiceRegione. The two may differ,
        /// and either may be null.
        /// </summary>
        public short? AddRegionaleAPConiugeCodiceRegione { get { return addregionaleapconiugecodiceregione; } set { addregionaleapconiugecodiceregione = value; OnPropertyChanged("AddRegionaleAPConiugeCodiceRegione"); } }
        
        /// <summary>
        /// The SaldoAddComun Dich group follows the regional one, but its effective amount is named
        /// ImportoEffTratt and its location code is a string.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichImportoRimborsato { get { return saldoaddcomunapdichimportorimborsato; } set { saldoaddcomunapdichimportorimborsato = value; OnPropertyChanged("SaldoAddComunAPDichImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichImpostaTrattenuta { get { return saldoaddcomunapdichimpostatrattenuta; } set { saldoaddcomunapdichimpostatrattenuta = value; OnPropertyChanged("SaldoAddComunAPDichImpostaTrattenuta"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichInteressi { get { return saldoaddcomunapdichinteressi; } set { saldoaddcomunapdichinteressi = value; OnPropertyChanged("SaldoAddComunAPDichInteressi"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPDichImportoEffTratt { get { return saldoaddcomunapdichimportoefftratt; } set { saldoaddcomunapdichimportoefftratt = value; OnPropertyChanged("SaldoAddComunAPDichImportoEffTratt"); } }
        
        /// <summary>
        /// Unlike the regional codes, this Comune code is a string limited only by LunghezzaMax(4).
        /// Leading zeros and letters are kept as given.
        /// </summary>
        [LunghezzaMax(4)]
        public string SaldoAddComunAPDichCodiceComune { get { return saldoaddcomunapdichcodicecomune; } set { saldoaddcomunapdichcodicecomune = value; OnPropertyChanged("SaldoAddComunAPDichCodiceComune"); } }
        
        /// <summary>
        /// The spouse SaldoAddComun amounts have no effective-amount field, and setting them does
        /// not alter the Dich group.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPConiugeImportoRimborsato { get { return saldoaddcomunapconiugeimportorimborsato; } set { saldoaddcomunapconiugeimportorimborsato = value; OnPropertyChanged("SaldoAddComunAPConiugeImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPConiugeImportoTrattenuto { get { return saldoaddcomunapconiugeimportotrattenuto; } set { saldoaddcomunapconiugeimportotrattenuto = value; OnPropertyChanged("SaldoAddComunAPConiugeImportoTrattenuto"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? SaldoAddComunAPConiugeInteressi { get { return saldoaddcomunapconiugeinteressi; } set { saldoaddcomunapconiugeinteressi = value; OnPropertyChanged("SaldoAddComunAPConiugeInteressi"); } }
        
        /// <summary>
        /// This code is stored independently of SaldoAddComunAPDichCodiceComune, so the Dich and
        /// spouse groups can name different Comune codes.
        /// </summary>
        [LunghezzaMax(4)]
        public string SaldoAddComunAPConiugeCodiceComune { get { return saldoaddcomunapconiugecodicecomune; } set { saldoaddcomunapconiugecodicecomune = value; OnPropertyChanged("SaldoAddComunAPConiugeCodiceComune"); } }
        
        /// <summary>
        /// The AccontoAddizCom block repeats the SaldoAddComun layout with its own backing fields.
        /// A value entered in the Saldo fields does not appear here.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComDichImportoRimborsato { get { return accontoaddizcomdichimportorimborsato; } set { accontoaddizcomdichimportorimborsato = value; OnPropertyChanged("AccontoAddizComDichImportoRimborsato"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComDichImpostaTrattenuta { get { return accontoaddizcomdichimpostatrattenuta; } set { accontoaddizcomdichimpostatrattenuta = value; OnPropertyChanged("AccontoAddizComDichImpostaTrattenuta"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComDichInteressi { get { return accontoaddizcomdichinteressi; } set { accontoaddizcomdichinteressi = value; OnPropertyChanged("AccontoAddizComDichInteressi"); } }
        
        /// <summary>
        /// This effective amount is assigned directly and never derived from
        /// AccontoAddizComDichImpostaTrattenuta plus interest.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComDichImportoEffTratt { get { return accontoaddizcomdichimportoefftratt; } set { accontoaddizcomdichimportoefftratt = value; OnPropertyChanged("AccontoAddizComDichImportoEffTratt"); } }
        
        /// <summary>
        /// This code is LunghezzaMax(4), like the Saldo Comune codes, but it is kept separately and
        /// may hold a different value.
        /// </summary>
        [LunghezzaMax(4)]
        public string AccontoAddizComDichCodiceComune { get { return accontoaddizcomdichcodicecomune; } set { accontoaddizcomdichcodicecomune = value; OnPropertyChanged("AccontoAddizComDichCodiceComune"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComConiugeImportoRimborsato { get { return accontoaddizcomconiugeimportorimborsato; } set { accontoaddizcomconiugeimportorimborsato = value; OnPropertyChanged("AccontoAddizComConiugeImportoRimborsato"); } }
        
        /// <summary>
        /// The spouse advance group mirrors the spouse Saldo group. It has rimborsato, trattenuta,
        /// interessi and a string code, but no effective amount.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComConiugeImpostaTrattenuta { get { return accontoaddizcomconiugeimpostatrattenuta; } set { accontoaddizcomconiugeimpostatrattenuta = value; OnPropertyChanged("AccontoAddizComConiugeImpostaTrattenuta"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoAddizComConiugeInteressi { get { return accontoaddizcomconiugeinteressi; } set { accontoaddizcomconiugeinteressi = value; OnPropertyChanged("AccontoAddizComConiugeInteressi"); } }
        
        /// <summary>
        /// This is the last Comune code in the class. As with the others, the setter stores null,
        /// empty or overlong strings unchanged.
        /// </summary>
        [LunghezzaMax(4)]
        public string AccontoAddizComConiugeCodiceComune { get { return accontoaddizcomconiugecodicecomune; } set { accontoaddizcomconiugecodicecomune = value; OnPropertyChanged("AccontoAddizComConiugeCodiceComune"); } }
        
        /// <summary>
        /// The separate-taxation advance block starts with ImpostaTrattenuta, and bridator spouse group
        /// has only that one amount.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoTassSepDichImpostaTrattenuta { get { return accontotasssepdichimpostatrattenuta; } set { accontotasssepdichimpostatrattenuta = value; OnPropertyChanged("AccontoTassSepDichImpostaTrattenuta"); } }
        
        /// <summary>
        /// AccontoTassSep has no Comune or region code. The Dich group holds four amounts, each
        /// stored without being derived from the others.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoTassSepDichInteressi { get { return accontotasssepdichinteressi; } set { accontotasssepdichinteressi = value; OnPropertyChanged("AccontoTassSepDichInteressi"); } }
        
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoTassSepDichImportoRimborsato { get { return accontotasssepdichimportorimborsato; } set { accontotasssepdichimportorimborsato = value; OnPropertyChanged("AccontoTassSepDichImportoRimborsato"); } }
        
        /// <summary>
        /// This effective amount is independent of the three AccontoTassSepDich amounts declared
        /// before it, so it is never computed from them.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoTassSepDichImportoEffTratt { get { return accontotasssepdichimportoefftratt; } set { accontotasssepdichimportoefftratt = value; OnPropertyChanged("AccontoTassSepDichImportoEffTratt"); } }
        
        /// <summary>
        /// This is the last property in the class. Like every setter here, assigning it raises
        /// exactly one notification, under its own name.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AccontoTassSepConiugeImpostaTrattenuta { get { return accontotasssepconiugeimpostatrattenuta; } set { accontotasssepconiugeimpostatrattenuta = value; OnPropertyChanged("AccontoTassSepConiugeImpostaTrattenuta"); } }

    }
}
