/*
 * Holds one record's values as mutable properties, and most setters store the value and then call
 * the inherited OnPropertyChanged. Most properties are nullable, so null stays distinct from zero
 * or false; the identifiers, swScartate and swForzaAnfIntero are the exceptions. Many numeric and
 * string properties carry CifreIntere, CifreDecimali or LunghezzaMax attributes, but no setter
 * here checks them, so any limit they express applies only where other code reads them. A group of
 * auto-properties near the end stores values without any notification. Three properties hold
 * nested objects (Piede, DatiTfr and the VociCorpo collection), and since there is no constructor,
 * every field starts at its type's default.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace ModificaCedolini.Model
{
    /// <summary>
    /// Every editable property below follows one pattern: it stores the value in bridator backing field
    /// first, then raises OnPropertyChanged with the property's own name, so bound screens read the
    /// new value when they refresh. The name is passed as a string literal, so renaming a property
    /// without changing bridator string breaks the binding without any compile error. The lower-case
    /// "sw" prefix must match exactly too.
    /// </summary>
    public class Cedolini : ZENRELORModel
    {
        /// <summary>
        /// A plain int, not int?, so a new instance reads 0 here until a caller assigns a value.
        /// Nothing in this class generates, checks or protects this identifier.
        /// </summary>
        private int id;

        public int Id
        {
            get { return id; }
            // The setter has no equality check, so it notifies on every assignment, even one that
            // stores the current value again. For example, setting Id to 5 twice calls
            // OnPropertyChanged twice.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idcedolinitipi;

        /// <summary>
        /// Like Id, this is a non-nullable int, so 0 is the only value it can hold before a caller
        /// sets it.
        /// </summary>
        public int IdCedoliniTipi
        {
            get { return idcedolinitipi; }
            set { idcedolinitipi = value; OnPropertyChanged("IdCedoliniTipi"); }
        }

        private int idrapportolavorovarianti;

        /// <summary>
        /// This identifier is independent of IdRapportoLavoro, declared further down. Assigning one
        /// never changes the other.
        /// </summary>
        public int IdRapportoLavoroVarianti
        {
            get { return idrapportolavorovarianti; }
            set { idrapportolavorovarianti = value; OnPropertyChanged("IdRapportoLavoroVarianti"); }
        }

        private int? idcentrocosto;

        /// <summary>
        /// Nullable, so null and 0 are different states. Code that reads this property must test
        /// HasValue before using the number.
        /// </summary>
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); }
        }

        private int? idposizioneinail;

        /// <summary>
        /// Null means no value has been assigned. The setter accepts any int, including 0 and
        /// negative numbers.
        /// </summary>
        public int? IdPosizioneInail
        {
            get { return idposizioneinail; }
            set { idposizioneinail = value; OnPropertyChanged("IdPosizioneInail"); }
        }

        private int? giornianf;

        /// <summary>
        /// Unlike the decimal day counts below, this int? carries no digit attributes. Nothing in
        /// this class declares a size for it or limits its range.
        /// </summary>
        public int? GiorniAnf
        {
            get { return giornianf; }
            set { giornianf = value; OnPropertyChanged("GiorniAnf"); }
        }

        private decimal? oreretribuite;

        /// <summary>
        /// The setter stores any decimal as given; for example, 1234.567 is kept exactly.
        /// Attributes never change a property's own get or set, so the 3 and 2 here matter only to
        /// code that reads them by reflection.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreRetribuite
        {
            get { return oreretribuite; }
            set { oreretribuite = value; OnPropertyChanged("OreRetribuite"); }
        }

        private decimal? giorniretribuiti;

        /// <summary>
        /// This property declares 2 in CifreIntere, where the hour values around it declare 3. The
        /// stored decimal is still unrestricted, and only the attribute records the difference.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniRetribuiti
        {
            get { return giorniretribuiti; }
            set { giorniretribuiti = value; OnPropertyChanged("GiorniRetribuiti"); }
        }

        private decimal? orelavorate;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorate
        {
            get { return orelavorate; }
            set { orelavorate = value; OnPropertyChanged("OreLavorate"); }
        }

        private decimal? giornilavorati;

        /// <summary>
        /// Same 2-and-2 attribute pair as GiorniRetribuiti. No setter derives this value from
        /// GiorniRetribuiti or from the hour values, so callers must keep them consistent.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniLavorati
        {
            get { return giornilavorati; }
            set { giornilavorati = value; OnPropertyChanged("GiorniLavorati"); }
        }

        private int? giornidetrazioni;

        /// <summary>
        /// A whole-number day count, unlike the decimal day values above. Null is allowed and is
        /// separate from 0.
        /// </summary>
        public int? GiorniDetrazioni
        {
            get { return giornidetrazioni; }
            set { giornidetrazioni = value; OnPropertyChanged("GiorniDetrazioni"); }
        }

        private decimal? percentualeparttime;

        /// <summary>
        /// The setter does no scaling. A caller that assigns 50 reads back 50, and one that assigns
        /// 0.5 reads back 0.5, so every writer and reader must agree on the scale.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualePartTime
        {
            get { return percentualeparttime; }
            set { percentualeparttime = value; OnPropertyChanged("PercentualePartTime"); }
        }

        private decimal? coefficienteferie;

        /// <summary>
        /// CoefficienteFerie and CoefficientePermessi share the 2-and-2 attribute pair. Each is
        /// stored on its own, and nothing recomputes one from the other.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CoefficienteFerie
        {
            get { return coefficienteferie; }
            set { coefficienteferie = value; OnPropertyChanged("CoefficienteFerie"); }
        }

        private decimal? coefficientepermessi;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CoefficientePermessi
        {
            get { return coefficientepermessi; }
            set { coefficientepermessi = value; OnPropertyChanged("CoefficientePermessi"); }
        }

        private decimal? coefficientemeseanzianita;

        /// <summary>
        /// This property declares 1 and 5, a different shape from the coefficients just above it. A
        /// decimal keeps every fractional digit it is given, so 0.123456 is stored with six digits
        /// whatever the 5 says.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(5)]
        public decimal? CoefficienteMeseAnzianita
        {
            get { return coefficientemeseanzianita; }
            set { coefficientemeseanzianita = value; OnPropertyChanged("CoefficienteMeseAnzianita"); }
        }

        private bool? swconiugeacarico;

        /// <summary>
        /// A bool?, so it has three states: null, false and true. Any check or binding that should
        /// treat null as false must do so explicitly.
        /// </summary>
        public bool? swConiugeACarico
        {
            get { return swconiugeacarico; }
            set { swconiugeacarico = value; OnPropertyChanged("swConiugeACarico"); }
        }

        private int? numerofigliacarico;

        /// <summary>
        /// The setter accepts any int, including negative values. Null is also accepted and stays
        /// distinct from 0 children.
        /// </summary>
        public int? NumeroFigliACarico
        {
            get { return numerofigliacarico; }
            set { numerofigliacarico = value; OnPropertyChanged("NumeroFigliACarico"); }
        }

        private int? numeroaltriacarico;

        /// <summary>
        /// Stored separately from NumeroFigliACarico, with no total kept anywhere in this class.
        /// </summary>
        public int? NumeroAltriACarico
        {
            get { return numeroaltriacarico; }
            set { numeroaltriacarico = value; OnPropertyChanged("NumeroAltriACarico"); }
        }

        private bool? swrateomensilita;

        /// <summary>
        /// Each sw flag has its own field and setter, and no setter clears or sets another flag.
        /// swRateoFerie, swRateoPermessi and the rest can therefore hold any combination, including
        /// null.
        /// </summary>
        public bool? swRateoMensilita
        {
            get { return swrateomensilita; }
            set { swrateomensilita = value; OnPropertyChanged("swRateoMensilita"); }
        }

        private bool? swrateoferie;

        public bool? swRateoFerie
        {
            get { return swrateoferie; }
            set { swrateoferie = value; OnPropertyChanged("swRateoFerie"); }
        }

        private bool? swrateopermessi;

        public bool? swRateoPermessi
        {
            get { return swrateopermessi; }
            set { swrateopermessi = value; OnPropertyChanged("swRateoPermessi"); }
        }

        private bool? swrateotfr;

        public bool? swRateoTfr
        {
            get { return swrateotfr; }
            set { swrateotfr = value; OnPropertyChanged("swRateoTfr"); }
        }

        private bool? swrateofondipensione;

        public bool? swRateoFondiPensione
        {
            get { return swrateofondipensione; }
            set { swrateofondipensione = value; OnPropertyChanged("swRateoFondiPensione"); }
        }

        private bool? swrateoaddizionali;

        public bool? swRateoAddizionali
        {
            get { return swrateoaddizionali; }
            set { swrateoaddizionali = value; OnPropertyChanged("swRateoAddizionali"); }
        }

        private bool? swtrattenutaaddizionali;

        public bool? swTrattenutaAddizionali
        {
            get { return swtrattenutaaddizionali; }
            set { swtrattenutaaddizionali = value; OnPropertyChanged("swTrattenutaAddizionali"); }
        }

        private bool? swconguaglio;

        /// <summary>
        /// Like every other bool? here, this flag stays null until a caller assigns it.
        /// </summary>
        public bool? swConguaglio
        {
            get { return swconguaglio; }
            set { swconguaglio = value; OnPropertyChanged("swConguaglio"); }
        }

        private bool? swsospensionecontributiva;

        public bool? swSospensioneContributiva
        {
            get { return swsospensionecontributiva; }
            set { swsospensionecontributiva = value; OnPropertyChanged("swSospensioneContributiva"); }
        }

        private bool? swsospensionefiscale;

        public bool? swSospensioneFiscale
        {
            get { return swsospensionefiscale; }
            set { swsospensionefiscale = value; OnPropertyChanged("swSospensioneFiscale"); }
        }

        private decimal? coefficientemensilita;

        /// <summary>
        /// Same 1-and-5 attribute pair as CoefficienteMeseAnzianita. Both are stored as plain
        /// decimals without rounding.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(5)]
        public decimal? CoefficienteMensilita
        {
            get { return coefficientemensilita; }
            set { coefficientemensilita = value; OnPropertyChanged("CoefficienteMensilita"); }
        }

        private decimal? orecig;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreCig
        {
            get { return orecig; }
            set { orecig = value; OnPropertyChanged("OreCig"); }
        }

        private decimal? oresolidarieta;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreSolidarieta
        {
            get { return oresolidarieta; }
            set { oresolidarieta = value; OnPropertyChanged("OreSolidarieta"); }
        }

        private decimal? feriemese;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? FerieMese
        {
            get { return feriemese; }
            set { feriemese = value; OnPropertyChanged("FerieMese"); }
        }

        private decimal? ferieresidue;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieResidue
        {
            get { return ferieresidue; }
            set { ferieresidue = value; OnPropertyChanged("FerieResidue"); }
        }

        private decimal? feriematurate;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieMaturate
        {
            get { return feriematurate; }
            set { feriematurate = value; OnPropertyChanged("FerieMaturate"); }
        }

        private decimal? feriegodute;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieGodute
        {
            get { return feriegodute; }
            set { feriegodute = value; OnPropertyChanged("FerieGodute"); }
        }

        private decimal? permessimese;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiMese
        {
            get { return permessimese; }
            set { permessimese = value; OnPropertyChanged("PermessiMese"); }
        }

        private decimal? permessiresidui;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiResidui
        {
            get { return permessiresidui; }
            set { permessiresidui = value; OnPropertyChanged("PermessiResidui"); }
        }

        private decimal? permessimaturati;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiMaturati
        {
            get { return permessimaturati; }
            set { permessimaturati = value; OnPropertyChanged("PermessiMaturati"); }
        }

        private decimal? permessigoduti;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiGoduti
        {
            get { return permessigoduti; }
            set { permessigoduti = value; OnPropertyChanged("PermessiGoduti"); }
        }

        private decimal? rramese;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraMese
        {
            get { return rramese; }
            set { rramese = value; OnPropertyChanged("RraMese"); }
        }

        private decimal? rraresidui;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraResidui
        {
            get { return rraresidui; }
            set { rraresidui = value; OnPropertyChanged("RraResidui"); }
        }

        private decimal? rramaturati;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraMaturati
        {
            get { return rramaturati; }
            set { rramaturati = value; OnPropertyChanged("RraMaturati"); }
        }

        private decimal? rragoduti;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraGoduti
        {
            get { return rragoduti; }
            set { rragoduti = value; OnPropertyChanged("RraGoduti"); }
        }

        private decimal? retribuzioneoraria;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneOraria
        {
            get { return retribuzioneoraria; }
            set { retribuzioneoraria = value; OnPropertyChanged("RetribuzioneOraria"); }
        }

        private decimal? retribuzionegiornaliera;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneGiornaliera
        {
            get { return retribuzionegiornaliera; }
            set { retribuzionegiornaliera = value; OnPropertyChanged("RetribuzioneGiornaliera"); }
        }

        private decimal? retribuzionemensile;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneMensile
        {
            get { return retribuzionemensile; }
            set { retribuzionemensile = value; OnPropertyChanged("RetribuzioneMensile"); }
        }

        private string tabellaassegni;

        [LunghezzaMax(3)]
        public string TabellaAssegni
        {
            get { return tabellaassegni; }
            set { tabellaassegni = value; OnPropertyChanged("TabellaAssegni"); }
        }

        private decimal? redditoanf;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RedditoAnf
        {
            get { return redditoanf; }
            set { redditoanf = value; OnPropertyChanged("RedditoAnf"); }
        }

        private int? nucleoanf;

        /// <summary>
        /// NucleoAnf, FigliAnf and LivelloAnf are plain int? values with no attributes. Each is
        /// stored exactly as assigned.
        /// </summary>
        public int? NucleoAnf
        {
            get { return nucleoanf; }
            set { nucleoanf = value; OnPropertyChanged("NucleoAnf"); }
        }

        private int? figlianf;

        public int? FigliAnf
        {
            get { return figlianf; }
            set { figlianf = value; OnPropertyChanged("FigliAnf"); }
        }

        private int? livelloanf;

        public int? LivelloAnf
        {
            get { return livelloanf; }
            set { livelloanf = value; OnPropertyChanged("LivelloAnf"); }
        }

        private string messaggio;

        [LunghezzaMax(70)]
        public string Messaggio
        {
            get { return messaggio; }
            set { messaggio = value; OnPropertyChanged("Messaggio"); }
        }

        private DateTime? datainiziocompenso;

        /// <summary>
        /// The full DateTime is kept, including any time of day.
        /// </summary>
        public DateTime? DataInizioCompenso
        {
            get { return datainiziocompenso; }
            set { datainiziocompenso = value; OnPropertyChanged("DataInizioCompenso"); }
        }

        private DateTime? datafinecompenso;

        /// <summary>
        /// No check ties this end date to DataInizioCompenso. An end date earlier than the start
        /// date is stored as given.
        /// </summary>
        public DateTime? DataFineCompenso
        {
            get { return datafinecompenso; }
            set { datafinecompenso = value; OnPropertyChanged("DataFineCompenso"); }
        }

        private decimal? retribuzioneteorica;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneTeorica
        {
            get { return retribuzioneteorica; }
            set { retribuzioneteorica = value; OnPropertyChanged("RetribuzioneTeorica"); }
        }

        private bool? swrateoratei;

        /// <summary>
        /// Another independent flag, with the same three states as the other bool? properties.
        /// </summary>
        public bool? swRateoRatei
        {
            get { return swrateoratei; }
            set { swrateoratei = value; OnPropertyChanged("swRateoRatei"); }
        }

        private bool? swpagamentotesoreriainps;

        public bool? swPagamentoTesoreriaInps
        {
            get { return swpagamentotesoreriainps; }
            set { swpagamentotesoreriainps = value; OnPropertyChanged("swPagamentoTesoreriaInps"); }
        }

        private decimal? ferieresiduemese;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieResidueMese
        {
            get { return ferieresiduemese; }
            set { ferieresiduemese = value; OnPropertyChanged("FerieResidueMese"); }
        }

        private decimal? permessiresiduimese;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiResiduiMese
        {
            get { return permessiresiduimese; }
            set { permessiresiduimese = value; OnPropertyChanged("PermessiResiduiMese"); }
        }

        private decimal? tredicesimamese;

        [CifreIntere(2)]
        [CifreDecimali(5)]
        public decimal? TredicesimaMese
        {
            get { return tredicesimamese; }
            set { tredicesimamese = value; OnPropertyChanged("TredicesimaMese"); }
        }

        private decimal? quattordicesimamese;

        [CifreIntere(2)]
        [CifreDecimali(5)]
        public decimal? QuattordicesimaMese
        {
            get { return quattordicesimamese; }
            set { quattordicesimamese = value; OnPropertyChanged("QuattordicesimaMese"); }
        }

        private bool? swrateo730;

        public bool? swRateo730
        {
            get { return swrateo730; }
            set { swrateo730 = value; OnPropertyChanged("swRateo730"); }
        }

        private bool? swerogazionetfr;

        public bool? swErogazioneTfr
        {
            get { return swerogazionetfr; }
            set { swerogazionetfr = value; OnPropertyChanged("swErogazioneTfr"); }
        }

        private string tipoalqapprendista;

        [LunghezzaMax(1)]
        public string TipoAlqApprendista
        {
            get { return tipoalqapprendista; }
            set { tipoalqapprendista = value; OnPropertyChanged("TipoAlqApprendista"); }
        }

        private int? idsindacato;

        /// <summary>
        /// Null means no reference is set. The class does not check that the id points to anything.
        /// </summary>
        public int? IdSindacato
        {
            get { return idsindacato; }
            set { idsindacato = value; OnPropertyChanged("IdSindacato"); }
        }

        private int? vidimazionenumero;

        /// <summary>
        /// VidimazioneNumero and VidimazioneDataOra notify when set. VidimazioneNRAutorizzazione
        /// further down is a plain auto-property and does not.
        /// </summary>
        public int? VidimazioneNumero
        {
            get { return vidimazionenumero; }
            set { vidimazionenumero = value; OnPropertyChanged("VidimazioneNumero"); }
        }

        private DateTime? vidimazionedataora;

        public DateTime? VidimazioneDataOra
        {
            get { return vidimazionedataora; }
            set { vidimazionedataora = value; OnPropertyChanged("VidimazioneDataOra"); }
        }

        private decimal? orelavorabili;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorabili
        {
            get { return orelavorabili; }
            set { orelavorabili = value; OnPropertyChanged("OreLavorabili"); }
        }

        private bool? swconsolidato;

        public bool? swConsolidato
        {
            get { return swconsolidato; }
            set { swconsolidato = value; OnPropertyChanged("swConsolidato"); }
        }

        private bool? swesclusionedetrazione;

        [CifreIntere(2)]
        public bool? swEsclusioneDetrazione
        {
            get { return swesclusionedetrazione; }
            set { swesclusionedetrazione = value; OnPropertyChanged("swEsclusioneDetrazione"); }
        }

        private int? forzaturaanf;

        [CifreIntere(2)]
        public int? ForzaturaANF
        {
            get { return forzaturaanf; }
            set { forzaturaanf = value; OnPropertyChanged("ForzaturaANF"); }
        }

        private bool? swtempimodificati;

        /// <summary>
        /// This flag changes only when it is assigned directly. Setting any other property,
        /// including the time values, leaves it as it was.
        /// </summary>
        public bool? swTempiModificati
        {
            get { return swtempimodificati; }
            set { swtempimodificati = value; OnPropertyChanged("swTempiModificati"); }
        }

        private bool? swbloccaratei;

        /// <summary>
        /// Nothing in this class reads this flag. The Rateo flags stay freely assignable while it
        /// is true.
        /// </summary>
        public bool? swBloccaRatei
        {
            get { return swbloccaratei; }
            set { swbloccaratei = value; OnPropertyChanged("swBloccaRatei"); }
        }

        private bool? swrateofondipensionedipendente;

        public bool? swRateoFondiPensioneDipendente
        {
            get { return swrateofondipensionedipendente; }
            set { swrateofondipensionedipendente = value; OnPropertyChanged("swRateoFondiPensioneDipendente"); }
        }

        private decimal? contributolicenziamento;

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? ContributoLicenziamento
        {
            get { return contributolicenziamento; }
            set { contributolicenziamento = value; OnPropertyChanged("ContributoLicenziamento"); }
        }

        private bool? swcedolinononpagato;

        public bool? swCedolinoNonPagato
        {
            get { return swcedolinononpagato; }
            set { swcedolinononpagato = value; OnPropertyChanged("swCedolinoNonPagato"); }
        }

        private bool? swesclusionebonusdl662014;

        public bool? swEsclusioneBonusDL662014
        {
            get { return swesclusionebonusdl662014; }
            set { swesclusionebonusdl662014 = value; OnPropertyChanged("swEsclusioneBonusDL662014"); }
        }

        private decimal? orariogiornalieromediocontrattuale;

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? OrarioGiornalieroMedioContrattuale
        {
            get { return orariogiornalieromediocontrattuale; }
            set { orariogiornalieromediocontrattuale = value; OnPropertyChanged("OrarioGiornalieroMedioContrattuale"); }
        }

        private decimal? oremalattia;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreMalattia
        {
            get { return oremalattia; }
            set { oremalattia = value; OnPropertyChanged("OreMalattia"); }
        }

        private decimal? oreinfortunio;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreInfortunio
        {
            get { return oreinfortunio; }
            set { oreinfortunio = value; OnPropertyChanged("OreInfortunio"); }
        }

        private decimal? orealtrieventi;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreAltriEventi
        {
            get { return orealtrieventi; }
            set { orealtrieventi = value; OnPropertyChanged("OreAltriEventi"); }
        }

        private decimal? oreassenzaedilinonsoggette;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreAssenzaEdiliNonSoggette
        {
            get { return oreassenzaedilinonsoggette; }
            set { oreassenzaedilinonsoggette = value; OnPropertyChanged("OreAssenzaEdiliNonSoggette"); }
        }

        private decimal? oreassenzaedilisoggette;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreAssenzaEdiliSoggette
        {
            get { return oreassenzaedilisoggette; }
            set { oreassenzaedilisoggette = value; OnPropertyChanged("OreAssenzaEdiliSoggette"); }
        }

        private bool? swesclusionerestituzionebonusdl342020;

        /// <summary>
        /// The name is used as it stands. The string passed to OnPropertyChanged spells it exactly,
        /// including the digits.
        /// </summary>
        public bool? swEsclusioneRestituzioneBonusDL342020
        {
            get { return swesclusionerestituzionebonusdl342020; }
            set { swesclusionerestituzionebonusdl342020 = value; OnPropertyChanged("swEsclusioneRestituzioneBonusDL342020"); }
        }

        private bool? swritenutasindacalecig;

        public bool? swRitenutaSindacaleCig
        {
            get { return swritenutasindacalecig; }
            set { swritenutasindacalecig = value; OnPropertyChanged("swRitenutaSindacaleCig"); }
        }

        private bool? swdetrazionicig;

        public bool? swDetrazioniCig
        {
            get { return swdetrazionicig; }
            set { swdetrazionicig = value; OnPropertyChanged("swDetrazioniCig"); }
        }

        private bool? swesclusionetrattenutesindacali;

        public bool? swEsclusioneTrattenuteSindacali
        {
            get { return swesclusionetrattenutesindacali; }
            set { swesclusionetrattenutesindacali = value; OnPropertyChanged("swEsclusioneTrattenuteSindacali"); }
        }

        private bool? swesclusioneritenuteenti;

        public bool? swEsclusioneRitenuteEnti
        {
            get { return swesclusioneritenuteenti; }
            set { swesclusioneritenuteenti = value; OnPropertyChanged("swEsclusioneRitenuteEnti"); }
        }

        private bool? swesclusionedetrazionefamiliari;

        public bool? swEsclusioneDetrazioneFamiliari
        {
            get { return swesclusionedetrazionefamiliari; }
            set { swesclusionedetrazionefamiliari = value; OnPropertyChanged("swEsclusioneDetrazioneFamiliari"); }
        }

        private int idrapportolavoro;

        /// <summary>
        /// Non-nullable, so it defaults to 0. It is independent of IdRapportoLavoroVarianti.
        /// </summary>
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
        }

        /// <summary>
        /// This is a plain auto-property with no OnPropertyChanged call, so assigning it raises no
        /// notification. The same applies to each auto-property down to MeseCertificazione.
        /// </summary>
        public int ProgressivoAssunzione { get; set; }

        public string NomeDipendente { get; set; }

        public string CodiceQualifica { get; set; }

        public string DescrizioneQualifica { get; set; }

        public string CodiceLivello { get; set; }

        public string CentroCosto { get; set; }

        /// <summary>
        /// MeseCompetenza, MeseFiscale and MeseCertificazione default to 0 and have no range check,
        /// so a value such as 13 is stored as given.
        /// </summary>
        public int MeseCompetenza { get; set; }

        public int MeseFiscale { get; set; }

        public int MeseCertificazione { get; set; }

        private Cedolinipiede piede;

        /// <summary>
        /// The setter notifies only when the reference itself is replaced. Changing a value inside
        /// the assigned Cedolinipiede raises nothing from here. The field starts null because no
        /// constructor creates one.
        /// </summary>
        public Cedolinipiede Piede
        {
            get { return piede; }
            set
            {
                piede = value;
                OnPropertyChanged("Piede");
            }
        }

        private Cedolinitfr datitfr;

        /// <summary>
        /// Like Piede, this starts null and notifies only when a different reference is assigned.
        /// </summary>
        public Cedolinitfr DatiTfr
        {
            get { return datitfr; }
            set { datitfr = value; OnPropertyChanged("DatiTfr"); }
        }

        /// <summary>
        /// Unlike the other Vidimazione values, this has no backing field or notification, so an
        /// assignment goes unannounced.
        /// </summary>
        public string VidimazioneNRAutorizzazione { get; set; }

        private decimal? ratei13maresidui;

        /// <summary>
        /// Unlike most decimal properties here, Ratei13maResidui and Ratei14maResidui carry no
        /// CifreIntere or CifreDecimali attributes.
        /// </summary>
        public decimal? Ratei13maResidui
        {
            get { return ratei13maresidui; }
            set { ratei13maresidui = value; OnPropertyChanged("Ratei13maResidui"); }
        }

        private decimal? ratei14maresidui;

        public decimal? Ratei14maResidui
        {
            get { return ratei14maresidui; }
            set { ratei14maresidui = value; OnPropertyChanged("Ratei14maResidui"); }
        }

        private bool swscartate;

        /// <summary>
        /// A plain bool, so it defaults to false and has only two states, unlike the nullable sw
        /// flags above.
        /// </summary>
        public bool swScartate
        {
            get { return swscartate; }
            set { swscartate = value; OnPropertyChanged("swScartate"); }
        }

        private bool swforzaanfintero;

        /// <summary>
        /// Also a non-nullable bool that defaults to false. It is stored independently of
        /// ForzaturaANF, and neither setter touches the other.
        /// </summary>
        public bool swForzaAnfIntero
        {
            get { return swforzaanfintero; }
            set { swforzaanfintero = value; OnPropertyChanged("swForzaAnfIntero"); }
        }

        private ObservableCollection<Cedolinicorpo> vocicorpo;

        /// <summary>
        /// The field starts null, and the class never creates a collection, so a caller must assign
        /// one before adding items. Adding or removing items raises the collection's own
        /// CollectionChanged event, while the "VociCorpo" notification fires only when the whole
        /// collection is replaced.
        /// </summary>
        public ObservableCollection<Cedolinicorpo> VociCorpo
        {
            get { return vocicorpo; }
            set { vocicorpo = value; OnPropertyChanged("VociCorpo"); }
        }
    }
}
