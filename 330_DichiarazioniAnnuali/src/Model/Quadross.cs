/*
 * Holds one QuadroSS record as a flat set of bindable properties: a few integer keys, a fiscal
 * code string, a nullable integer and many nullable decimal amounts. Each public property wraps
 * one private field. Its setter stores the incoming value and then calls OnPropertyChanged,
 * inherited from ZENRELORModel, with the property's own name. No setter validates, rounds,
 * converts or derives anything. Limits such as maximum length and digit counts are only declared
 * as attributes on the properties, for whatever code reads them. The class declares no constructor
 * and no method, so its state is exactly the fields below, and properties can be assigned in any
 * order without affecting one another.
 */
using Libreria;
using System;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    ///  Modello per gestire semplicemente i valori di QuadroSS
    /// </summary>
    public class Quadross : ZENRELORModel
    {


        #region Variabili

        /// <summary>
        /// As a plain int this starts at 0 on a new instance. From this field alone, a record whose
        /// Id was never assigned cannot be told apart from one explicitly set to 0.
        /// </summary>
        private int id;
        /// <summary>
        /// Int16 holds only -32768 to 32767. Assigning from an int needs an explicit cast, which in
        /// an unchecked context wraps silently: for example, (short)40000 becomes -25536 rather
        /// than failing.
        /// </summary>
        private Int16 idazienda;
        /// <summary>
        /// Like id, anno and progressivo are non-nullable and default to 0, so a new instance
        /// reports year 0 and progressive 0 until they are assigned.
        /// </summary>
        private Int32 anno;
        private Int32 progressivo;
        /// <summary>
        /// Starts null. The 16-character limit declared on the property does not reach this field,
        /// so whatever string the setter receives, of any length or null, is stored here.
        /// </summary>
        private string codicefiscalesostituto;
        /// <summary>
        /// Every decimal? amount field starts null, so an amount never assigned reads as null
        /// rather than 0. In C#, arithmetic with a null operand yields null (100.00m + null is
        /// null), so code summing these amounts must decide how to treat unset values.
        /// </summary>
        private decimal? ritenuteirpef;
        private decimal? ritenuteirpefsospese;
        private decimal? creditirecuperati;
        private decimal? addizionaleregionaleannoprec;
        private decimal? addizionaleregionalerapporticessati;
        private decimal? addizionaleregionalesospesa;
        private decimal? irpefpost2802;
        private decimal? addizionalecomunaleannoprec;
        private decimal? addizionalecomunaleacconto;
        private decimal? addizionalecomunalerapporticessati;
        private decimal? addizionalecomunalesaldosospesa;
        private decimal? addizionalecomunaleaccontosospesa;
        private decimal? contributosolidarieta;
        private decimal? contributosolidarietasospesa;
        private decimal? ritenuteoperate;
        private decimal? ritenutesospese;
        private decimal? ritenuteirpefimposta;
        private decimal? addizionaleregionaleimposta;
        private decimal? ritenuteirpefimpostasospese;
        private decimal? addizionaleregionaleimpostasospese;
        private decimal? ritenuteoperatetassazioneseparata;
        private decimal? ritenutesospesetassazioneseparata;
        private decimal? ritenuteoperatetfr;
        private decimal? ritenutesospesetfr;
        private decimal? afsaldoirpefannoprecedente;
        private decimal? afsaldoirpefannoprecedenteinteressi;
        private decimal? afprimoaccontoirpef;
        private decimal? afprimoaccontoirpefinteressi;
        private decimal? afaddizionaleregionaleannoprecedente;
        private decimal? afaddizionaleregionaleannoprecinteressi;
        private decimal? afsaldoaddcomunaleannoprec;
        private decimal? afsaldoaddcomunaleannoprecinteressi;
        private decimal? afaddizionalecomunale;
        private decimal? afaddizionalecomunaleinteressi;
        private decimal? afsecondoaccontoirpef;
        private decimal? afsecondoaccontoirpefinteressi;
        private decimal? afaccontotassseparata;
        private decimal? afaccontotassseparatainteressi;
        private decimal? afimpostapremi;
        private decimal? afimpostapremiinteressi;
        private decimal? afcedolareseccaannoprec;
        private decimal? afcedolareseccaannoprecinteressi;
        private decimal? afcedolareseccaprimarata;
        private decimal? afcedolareseccaprimaratainteressi;
        private decimal? afcontributosolidarieta;
        private decimal? afcontributosolidarietainteressi;
        private decimal? afsecondaratacedolaresecca;
        private decimal? afsecondaratacedolareseccainteressi;
        /// <summary>
        /// The la and os fields are declared in the same order as their properties. The three
        /// laaddizionalecomunale fields sit further down, after the os group, matching where their
        /// properties appear.
        /// </summary>
        private decimal? laritenuteacconto;
        private decimal? laritenuteimposta;
        private decimal? laritenutesospese;
        private decimal? laaddizionaleregionaleacconto;
        private decimal? laaddizionaleregionaleimposta;
        private decimal? laaddizionaleregionalesospesa;
        private decimal? osaddizregionaleannoprecnontratt;
        private decimal? osaddizcomsaldoannoprecnontratt;
        private decimal? osaddizionalecomunaleacconto;
        private decimal? ossaldoirpefannoprec;
        private decimal? osprimoaccontoirpef;
        private decimal? osaddizionaleregionaleannoprec;
        private decimal? ossaldoaddizcomunaleannoprec;
        private decimal? osaccontoaddizcomunale;
        private decimal? ossecondoaccontoirpef;
        private decimal? osaccontotassazioneseparata;
        private decimal? osimpostasostitutivapremi;
        private decimal? oscedolareseccaannoprec;
        private decimal? osprimaratacedolaresecca;
        private decimal? ossecondaratacedolaresecca;
        private decimal? oscontributosolidarieta;
        /// <summary>
        /// Backing fields for the three properties whose integer digit count is declared as 5
        /// rather than 7.
        /// </summary>
        private decimal? laaddizionalecomunaleacconto;
        private decimal? laaddizionalecomunaleimposta;
        private decimal? laaddizionalecomunalesospesa;
        /// <summary>
        /// Backing fields for the four LSU properties, which carry no digit-count attributes at
        /// all.
        /// </summary>
        private decimal? lsuritenuteirpef;
        private decimal? lsuirpefsospesa;
        private decimal? lsuaddizionaleregionale;
        private decimal? lsuaddizionaleregionalesospesa;
        /// <summary>
        /// Nullable, unlike the four integer keys above: it reads null until assigned, so "no
        /// value" is distinguishable from 0 here.
        /// </summary>
        private int? idestinto;
        #endregion

        #region Proprietà

        /// <summary>
        /// Every setter raises OnPropertyChanged unconditionally, even when the new value equals
        /// the old one, so each assignment refreshes bound screens. The string passed must match
        /// the property name exactly; if a property is renamed without updating bridator string,
        /// bindings stop refreshing and the compiler reports nothing. nameof would keep the two in
        /// step.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// The field is written before OnPropertyChanged is called. A handler that reads IdAzienda
        /// while handling the notification therefore already sees the new value; swapping the two
        /// statements would hand handlers the old one.
        /// </summary>
        public Int16 IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        /// <summary>
        /// Any Int32 is accepted, including 0 and negative years. Nothing in this class compares
        /// Anno with other fields or with the current date.
        /// </summary>
        public Int32 Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        /// <summary>
        /// Accepts any Int32, including 0 and negatives. Uniqueness of Progressivo within an Anno
        /// or IdAzienda is not enforced anywhere in this class.
        /// </summary>
        public Int32 Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }
        /// <summary>
        /// LunghezzaMax(16) only records a 16-character maximum. Assigning null or a 20-character
        /// string still succeeds and still raises the notification, because the setter just stores
        /// and notifies.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscaleSostituto { get { return codicefiscalesostituto; } set { codicefiscalesostituto = value; OnPropertyChanged("CodiceFiscaleSostituto"); } }
        /// <summary>
        /// Every amount from here to OSContributoSolidarieta carries the same pair CifreIntere(7),
        /// CifreDecimali(2). Adding a new amount in this group should copy both attributes so it is
        /// validated like bridator neighbours.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteIrpef { get { return ritenuteirpef; } set { ritenuteirpef = value; OnPropertyChanged("RitenuteIrpef"); } }
        /// <summary>
        /// Setters keep the decimal exactly as given. A value like 12.345 keeps its third decimal
        /// place even though CifreDecimali(2) is declared. Any rounding or rejection depends on
        /// code that reads these attributes.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteIrpefSospese { get { return ritenuteirpefsospese; } set { ritenuteirpefsospese = value; OnPropertyChanged("RitenuteIrpefSospese"); } }
        /// <summary>
        /// Amounts are independent fields with no computed totals. Setting RitenuteIrpef or its
        /// Sospese twin never changes any other property, so keeping related amounts consistent is
        /// up to the callers.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? CreditiRecuperati { get { return creditirecuperati; } set { creditirecuperati = value; OnPropertyChanged("CreditiRecuperati"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleRegionaleAnnoPrec { get { return addizionaleregionaleannoprec; } set { addizionaleregionaleannoprec = value; OnPropertyChanged("AddizionaleRegionaleAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleRegionaleRapportiCessati { get { return addizionaleregionalerapporticessati; } set { addizionaleregionalerapporticessati = value; OnPropertyChanged("AddizionaleRegionaleRapportiCessati"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleRegionaleSospesa { get { return addizionaleregionalesospesa; } set { addizionaleregionalesospesa = value; OnPropertyChanged("AddizionaleRegionaleSospesa"); } }
        /// <summary>
        /// Declared with the same 7 and 2 digit counts as its neighbours. A value such as
        /// 1234567.89 matches those counts; 12345678.00 has eight integer digits and does not,
        /// though the setter stores both.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? IrpefPost2802 { get { return irpefpost2802; } set { irpefpost2802 = value; OnPropertyChanged("IrpefPost2802"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleComunaleAnnoPrec { get { return addizionalecomunaleannoprec; } set { addizionalecomunaleannoprec = value; OnPropertyChanged("AddizionaleComunaleAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleComunaleAcconto { get { return addizionalecomunaleacconto; } set { addizionalecomunaleacconto = value; OnPropertyChanged("AddizionaleComunaleAcconto"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleComunaleRapportiCessati { get { return addizionalecomunalerapporticessati; } set { addizionalecomunalerapporticessati = value; OnPropertyChanged("AddizionaleComunaleRapportiCessati"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleComunaleSaldoSospesa { get { return addizionalecomunalesaldosospesa; } set { addizionalecomunalesaldosospesa = value; OnPropertyChanged("AddizionaleComunaleSaldoSospesa"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleComunaleAccontoSospesa { get { return addizionalecomunaleaccontosospesa; } set { addizionalecomunaleaccontosospesa = value; OnPropertyChanged("AddizionaleComunaleAccontoSospesa"); } }
        /// <summary>
        /// Assigning null to any of these nullable amounts is allowed and raises the notification
        /// like any other value. Clearing a field is how an amount returns to "not set".
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? ContributoSolidarieta { get { return contributosolidarieta; } set { contributosolidarieta = value; OnPropertyChanged("ContributoSolidarieta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? ContributoSolidarietaSospesa { get { return contributosolidarietasospesa; } set { contributosolidarietasospesa = value; OnPropertyChanged("ContributoSolidarietaSospesa"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteOperate { get { return ritenuteoperate; } set { ritenuteoperate = value; OnPropertyChanged("RitenuteOperate"); } }
        /// <summary>
        /// Operate and Sospese amounts recur in twins throughout this section, for example
        /// RitenuteOperate and RitenuteSospese here. Each twin is a separate field, so copying or
        /// clearing one leaves the other untouched.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteSospese { get { return ritenutesospese; } set { ritenutesospese = value; OnPropertyChanged("RitenuteSospese"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteIrpefImposta { get { return ritenuteirpefimposta; } set { ritenuteirpefimposta = value; OnPropertyChanged("RitenuteIrpefImposta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleRegionaleImposta { get { return addizionaleregionaleimposta; } set { addizionaleregionaleimposta = value; OnPropertyChanged("AddizionaleRegionaleImposta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteIrpefImpostaSospese { get { return ritenuteirpefimpostasospese; } set { ritenuteirpefimpostasospese = value; OnPropertyChanged("RitenuteIrpefImpostaSospese"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AddizionaleRegionaleImpostaSospese { get { return addizionaleregionaleimpostasospese; } set { addizionaleregionaleimpostasospese = value; OnPropertyChanged("AddizionaleRegionaleImpostaSospese"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteOperateTassazioneSeparata { get { return ritenuteoperatetassazioneseparata; } set { ritenuteoperatetassazioneseparata = value; OnPropertyChanged("RitenuteOperateTassazioneSeparata"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteSospeseTassazioneSeparata { get { return ritenutesospesetassazioneseparata; } set { ritenutesospesetassazioneseparata = value; OnPropertyChanged("RitenuteSospeseTassazioneSeparata"); } }
        /// <summary>
        /// The TFR twins follow the same Operate/Sospese shape as the tassazione separata twins
        /// just above. Each twin has its own field and its own notification name.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteOperateTFR { get { return ritenuteoperatetfr; } set { ritenuteoperatetfr = value; OnPropertyChanged("RitenuteOperateTFR"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? RitenuteSospeseTFR { get { return ritenutesospesetfr; } set { ritenutesospesetfr = value; OnPropertyChanged("RitenuteSospeseTFR"); } }
        /// <summary>
        /// The AF amounts come in pairs, a value followed by bridator matching Interessi property. Keep
        /// new entries paired and adjacent so the layout stays consistent.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSaldoIRPEFAnnoPrecedente { get { return afsaldoirpefannoprecedente; } set { afsaldoirpefannoprecedente = value; OnPropertyChanged("AFSaldoIRPEFAnnoPrecedente"); } }
        /// <summary>
        /// Each Interessi partner carries the same CifreIntere(7), CifreDecimali(2) pair as its
        /// value. Interest amounts are therefore declared with the same digit counts as the amounts
        /// they accompany.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSaldoIRPEFAnnoPrecedenteInteressi { get { return afsaldoirpefannoprecedenteinteressi; } set { afsaldoirpefannoprecedenteinteressi = value; OnPropertyChanged("AFSaldoIRPEFAnnoPrecedenteInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFPrimoAccontoIRPEF { get { return afprimoaccontoirpef; } set { afprimoaccontoirpef = value; OnPropertyChanged("AFPrimoAccontoIRPEF"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFPrimoAccontoIRPEFInteressi { get { return afprimoaccontoirpefinteressi; } set { afprimoaccontoirpefinteressi = value; OnPropertyChanged("AFPrimoAccontoIRPEFInteressi"); } }
        /// <summary>
        /// The partner of this property is AFAddizionaleRegionaleAnnoPrecInteressi, spelled with
        /// the shorter Prec. The two names of a pair do not always share an identical stem.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAddizionaleRegionaleAnnoPrecedente { get { return afaddizionaleregionaleannoprecedente; } set { afaddizionaleregionaleannoprecedente = value; OnPropertyChanged("AFAddizionaleRegionaleAnnoPrecedente"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAddizionaleRegionaleAnnoPrecInteressi { get { return afaddizionaleregionaleannoprecinteressi; } set { afaddizionaleregionaleannoprecinteressi = value; OnPropertyChanged("AFAddizionaleRegionaleAnnoPrecInteressi"); } }
        /// <summary>
        /// Here both members of the pair use the short AnnoPrec form, unlike the regional pair just
        /// above. Match pairs by their position in the list rather than by assuming a fixed
        /// spelling.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSaldoAddComunaleAnnoPrec { get { return afsaldoaddcomunaleannoprec; } set { afsaldoaddcomunaleannoprec = value; OnPropertyChanged("AFSaldoAddComunaleAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSaldoAddComunaleAnnoPrecInteressi { get { return afsaldoaddcomunaleannoprecinteressi; } set { afsaldoaddcomunaleannoprecinteressi = value; OnPropertyChanged("AFSaldoAddComunaleAnnoPrecInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAddizionaleComunale { get { return afaddizionalecomunale; } set { afaddizionalecomunale = value; OnPropertyChanged("AFAddizionaleComunale"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAddizionaleComunaleInteressi { get { return afaddizionalecomunaleinteressi; } set { afaddizionalecomunaleinteressi = value; OnPropertyChanged("AFAddizionaleComunaleInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSecondoAccontoIRPEF { get { return afsecondoaccontoirpef; } set { afsecondoaccontoirpef = value; OnPropertyChanged("AFSecondoAccontoIRPEF"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSecondoAccontoIRPEFInteressi { get { return afsecondoaccontoirpefinteressi; } set { afsecondoaccontoirpefinteressi = value; OnPropertyChanged("AFSecondoAccontoIRPEFInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAccontoTassSeparata { get { return afaccontotassseparata; } set { afaccontotassseparata = value; OnPropertyChanged("AFAccontoTassSeparata"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFAccontoTassSeparataInteressi { get { return afaccontotassseparatainteressi; } set { afaccontotassseparatainteressi = value; OnPropertyChanged("AFAccontoTassSeparataInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFImpostaPremi { get { return afimpostapremi; } set { afimpostapremi = value; OnPropertyChanged("AFImpostaPremi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFImpostaPremiInteressi { get { return afimpostapremiinteressi; } set { afimpostapremiinteressi = value; OnPropertyChanged("AFImpostaPremiInteressi"); } }
        /// <summary>
        /// The cedolare secca pairs appear in a different order here: AnnoPrec first, then
        /// PrimaRata. The SecondaRata pair comes only after the contributo pair.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFCedolareSeccaAnnoPrec { get { return afcedolareseccaannoprec; } set { afcedolareseccaannoprec = value; OnPropertyChanged("AFCedolareSeccaAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFCedolareSeccaAnnoPrecInteressi { get { return afcedolareseccaannoprecinteressi; } set { afcedolareseccaannoprecinteressi = value; OnPropertyChanged("AFCedolareSeccaAnnoPrecInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFCedolareSeccaPrimaRata { get { return afcedolareseccaprimarata; } set { afcedolareseccaprimarata = value; OnPropertyChanged("AFCedolareSeccaPrimaRata"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFCedolareSeccaPrimaRataInteressi { get { return afcedolareseccaprimaratainteressi; } set { afcedolareseccaprimaratainteressi = value; OnPropertyChanged("AFCedolareSeccaPrimaRataInteressi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFContributoSolidarieta { get { return afcontributosolidarieta; } set { afcontributosolidarieta = value; OnPropertyChanged("AFContributoSolidarieta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFContributoSolidarietaInteressi { get { return afcontributosolidarietainteressi; } set { afcontributosolidarietainteressi = value; OnPropertyChanged("AFContributoSolidarietaInteressi"); } }
        /// <summary>
        /// The word order differs from AFCedolareSeccaPrimaRata: SecondaRata comes before
        /// CedolareSecca. A search on the stem AFCedolareSecca will not find this pair.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSecondaRataCedolareSecca { get { return afsecondaratacedolaresecca; } set { afsecondaratacedolaresecca = value; OnPropertyChanged("AFSecondaRataCedolareSecca"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? AFSecondaRataCedolareSeccaInteressi { get { return afsecondaratacedolareseccainteressi; } set { afsecondaratacedolareseccainteressi = value; OnPropertyChanged("AFSecondaRataCedolareSeccaInteressi"); } }
        /// <summary>
        /// The LA group begins here. Unlike the AF section, these amounts have no Interessi
        /// partners; they come as acconto, imposta and sospesa triples, first for ritenute, then
        /// for the regional addizionale.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LARitenuteAcconto { get { return laritenuteacconto; } set { laritenuteacconto = value; OnPropertyChanged("LARitenuteAcconto"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LARitenuteImposta { get { return laritenuteimposta; } set { laritenuteimposta = value; OnPropertyChanged("LARitenuteImposta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LARitenuteSospese { get { return laritenutesospese; } set { laritenutesospese = value; OnPropertyChanged("LARitenuteSospese"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LAAddizionaleRegionaleAcconto { get { return laaddizionaleregionaleacconto; } set { laaddizionaleregionaleacconto = value; OnPropertyChanged("LAAddizionaleRegionaleAcconto"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LAAddizionaleRegionaleImposta { get { return laaddizionaleregionaleimposta; } set { laaddizionaleregionaleimposta = value; OnPropertyChanged("LAAddizionaleRegionaleImposta"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? LAAddizionaleRegionaleSospesa { get { return laaddizionaleregionalesospesa; } set { laaddizionaleregionalesospesa = value; OnPropertyChanged("LAAddizionaleRegionaleSospesa"); } }
        /// <summary>
        /// The OS group holds single amounts with no Interessi partners. Several of its names echo
        /// AF properties, such as OSSaldoIRPEFAnnoPrec and AFSaldoIRPEFAnnoPrecedente, but each is
        /// a separate field that no setter links to the other.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAddizRegionaleAnnoPrecNonTratt { get { return osaddizregionaleannoprecnontratt; } set { osaddizregionaleannoprecnontratt = value; OnPropertyChanged("OSAddizRegionaleAnnoPrecNonTratt"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAddizComSaldoAnnoPrecNonTratt { get { return osaddizcomsaldoannoprecnontratt; } set { osaddizcomsaldoannoprecnontratt = value; OnPropertyChanged("OSAddizComSaldoAnnoPrecNonTratt"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAddizionaleComunaleAcconto { get { return osaddizionalecomunaleacconto; } set { osaddizionalecomunaleacconto = value; OnPropertyChanged("OSAddizionaleComunaleAcconto"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSSaldoIRPEFAnnoPrec { get { return ossaldoirpefannoprec; } set { ossaldoirpefannoprec = value; OnPropertyChanged("OSSaldoIRPEFAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSPrimoAccontoIRPEF { get { return osprimoaccontoirpef; } set { osprimoaccontoirpef = value; OnPropertyChanged("OSPrimoAccontoIRPEF"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAddizionaleRegionaleAnnoPrec { get { return osaddizionaleregionaleannoprec; } set { osaddizionaleregionaleannoprec = value; OnPropertyChanged("OSAddizionaleRegionaleAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSSaldoAddizComunaleAnnoPrec { get { return ossaldoaddizcomunaleannoprec; } set { ossaldoaddizcomunaleannoprec = value; OnPropertyChanged("OSSaldoAddizComunaleAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAccontoAddizComunale { get { return osaccontoaddizcomunale; } set { osaccontoaddizcomunale = value; OnPropertyChanged("OSAccontoAddizComunale"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSSecondoAccontoIRPEF { get { return ossecondoaccontoirpef; } set { ossecondoaccontoirpef = value; OnPropertyChanged("OSSecondoAccontoIRPEF"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSAccontoTassazioneSeparata { get { return osaccontotassazioneseparata; } set { osaccontotassazioneseparata = value; OnPropertyChanged("OSAccontoTassazioneSeparata"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSImpostaSostitutivaPremi { get { return osimpostasostitutivapremi; } set { osimpostasostitutivapremi = value; OnPropertyChanged("OSImpostaSostitutivaPremi"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSCedolareSeccaAnnoPrec { get { return oscedolareseccaannoprec; } set { oscedolareseccaannoprec = value; OnPropertyChanged("OSCedolareSeccaAnnoPrec"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSPrimaRataCedolareSecca { get { return osprimaratacedolaresecca; } set { osprimaratacedolaresecca = value; OnPropertyChanged("OSPrimaRataCedolareSecca"); } }
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSSecondaRataCedolareSecca { get { return ossecondaratacedolaresecca; } set { ossecondaratacedolaresecca = value; OnPropertyChanged("OSSecondaRataCedolareSecca"); } }
        /// <summary>
        /// This is the last property declared with seven integer digits. The properties after it
        /// change their declared widths or drop the attributes entirely.
        /// </summary>
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? OSContributoSolidarieta { get { return oscontributosolidarieta; } set { oscontributosolidarieta = value; OnPropertyChanged("OSContributoSolidarieta"); } }
        /// <summary>
        /// CifreIntere(5) narrows these three comunale LA amounts. 99999.99 matches 5 integer and 2
        /// decimal digits, while 123456.00, which fits the 7-digit properties above, does not. The
        /// setter itself accepts both.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LAAddizionaleComunaleAcconto { get { return laaddizionalecomunaleacconto; } set { laaddizionalecomunaleacconto = value; OnPropertyChanged("LAAddizionaleComunaleAcconto"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LAAddizionaleComunaleImposta { get { return laaddizionalecomunaleimposta; } set { laaddizionalecomunaleimposta = value; OnPropertyChanged("LAAddizionaleComunaleImposta"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? LAAddizionaleComunaleSospesa { get { return laaddizionalecomunalesospesa; } set { laaddizionalecomunalesospesa = value; OnPropertyChanged("LAAddizionaleComunaleSospesa"); } }
        /// <summary>
        /// The four LSU amounts carry no CifreIntere, CifreDecimali or other attribute. Anything
        /// driven by those attributes has nothing to apply to them, and only decimal's own range
        /// bounds them.
        /// </summary>
        public decimal? LSURitenuteIrpef { get { return lsuritenuteirpef; } set { lsuritenuteirpef = value; OnPropertyChanged("LSURitenuteIrpef"); } }
        public decimal? LSUIrpefSospesa { get { return lsuirpefsospesa; } set { lsuirpefsospesa = value; OnPropertyChanged("LSUIrpefSospesa"); } }
        public decimal? LSUAddizionaleRegionale { get { return lsuaddizionaleregionale; } set { lsuaddizionaleregionale = value; OnPropertyChanged("LSUAddizionaleRegionale"); } }
        public decimal? LSUAddizionaleRegionaleSospesa { get { return lsuaddizionaleregionalesospesa; } set { lsuaddizionaleregionalesospesa = value; OnPropertyChanged("LSUAddizionaleRegionaleSospesa"); } }
        /// <summary>
        /// Nullable, so it reads null until assigned. Unlike the decimal amounts, it carries no
        /// attribute, and any int, including 0 or a negative number, is stored as given.
        /// </summary>
        public int? IdEstinto { get { return idestinto; } set { idestinto = value; OnPropertyChanged("IdEstinto"); } }

        #endregion
    }
}
