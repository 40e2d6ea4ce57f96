/*
 * Holds one activity record of a company as a bindable model. Each property keeps its value in a
 * private backing field. On every set it stores the value and then passes its own name, as a
 * string literal, to the inherited OnPropertyChanged, with no equality check, so assigning an
 * unchanged value still notifies. Setters never check, trim or convert. Limits such as
 * LunghezzaMax(50) or CifreIntere(2) are attached only as attributes and nothing in this class
 * applies them. Related records appear either as object references (Azienda, CespitiGruppo,
 * CespitiSpecie) or as nullable int ids (IdUfficioIva, IdSede, IdCentroCosto, IdRitenuteEnti).
 */
using System;
using Libreria;
using System.Runtime.CompilerServices;

namespace Aziende.Model
{
    /// <summary>
    /// Activity of a company with bridator payroll defaults. Properties with the "def" prefix hold
    /// default values. Properties with the "sw" prefix are nullable flags, where null means never
    /// set, distinct from false. There is no IDataErrorInfo, so no field is reported as required.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        /// <summary>
        /// Key of the record. It is 0 until assigned, and the setter accepts any int, including 0
        /// or a negative value.
        /// </summary>
        private int id = default(int);
        /// <summary>
        /// Id
        /// </summary>
        public int Id
        {
            get { return id; }
            // Every setter in this class has this shape: store first, then notify. Anything that
            // OnPropertyChanged triggers and that reads Id therefore already gets the new value.
            // The literal "Id" must be renamed together with the property, or notifications will
            // carry a name that no longer exists.
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// The owning company is held as a whole Aziende object, not as an id. It starts null and
        /// the setter accepts null, so code reading Azienda must handle a record with no company
        /// attached.
        /// </summary>
        private Aziende azienda = null;
        /// <summary>
        /// Azienda
        /// </summary>
        public Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        /// <summary>
        /// Codice is a byte, so it holds only 0 to 255. An int such as 300 needs an explicit cast
        /// to be assigned; unchecked, (byte)300 becomes 44, which is 300 minus 256.
        /// </summary>
        private byte codice = default(byte);
        /// <summary>
        /// Codice
        /// </summary>
        public byte Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        /// <summary>
        /// Descrizione carries LunghezzaMax(50), but the setter stores the string whole. A
        /// 60-character value is kept as it is here, and any cut or rejection must happen in code
        /// that reads the attribute.
        /// </summary>
        private string descrizione = default(string);
        /// <summary>
        /// Descrizione
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Start and end of the activity are independent nullable dates that start as null. Nothing
        /// here compares them, so an end earlier than the start is stored unchanged.
        /// </summary>
        private DateTime? datainizioattivita = default(DateTime?);
        /// <summary>
        /// DataInizioAttivita
        /// </summary>
        public DateTime? DataInizioAttivita
        {
            get { return datainizioattivita; }
            set { datainizioattivita = value; OnPropertyChanged("DataInizioAttivita"); }
        }

        /// <summary>
        /// Setting DataFineAttivita never touches DataInizioAttivita, and the reverse is also true.
        /// Clearing one to null leaves the other as it was.
        /// </summary>
        private DateTime? datafineattivita = default(DateTime?);
        /// <summary>
        /// DataFineAttivita
        /// </summary>
        public DateTime? DataFineAttivita
        {
            get { return datafineattivita; }
            set { datafineattivita = value; OnPropertyChanged("DataFineAttivita"); }
        }

        /// <summary>
        /// Three classification codes are kept side by side, each with bridator own description: 2004,
        /// 2007 and 2025. Setting one leaves the others unchanged.
        /// </summary>
        private string atecofin2004 = default(string);
        /// <summary>
        /// Atecofin2004
        /// </summary>
        public string Atecofin2004
        {
            // Atecofin2004 is a plain string with no attribute, so any length or format is stored.
            // A value in the wrong format is caught nowhere in this class.
            get { return atecofin2004; }
            set { atecofin2004 = value; OnPropertyChanged("Atecofin2004"); }
        }

        private string descrizioneattivita = default(string);
        /// <summary>
        /// DescrizioneAttivita
        /// </summary>
        [LunghezzaMax(50)]
        public string DescrizioneAttivita
        {
            // DescrizioneAttivita follows Atecofin2004 and is the only one of the three activity
            // descriptions with a LunghezzaMax(50) tag. The 2007 and 2025 descriptions carry none.
            get { return descrizioneattivita; }
            set { descrizioneattivita = value; OnPropertyChanged("DescrizioneAttivita"); }
        }

        private string atecofin2007 = default(string);
        /// <summary>
        /// Atecofin2007
        /// </summary>
        public string Atecofin2007
        {
            // Atecofin2007 and its description DescrizioneAttivita2007 have no attribute limits.
            // Either can be set while the other stays null.
            get { return atecofin2007; }
            set { atecofin2007 = value; OnPropertyChanged("Atecofin2007"); }
        }

        private string descrizioneattivita2007 = default(string);
        /// <summary>
        /// DescrizioneAttivita2007
        /// </summary>
        public string DescrizioneAttivita2007
        {
            get { return descrizioneattivita2007; }
            set { descrizioneattivita2007 = value; OnPropertyChanged("DescrizioneAttivita2007"); }
        }

        private int? idufficioiva = default(int?);
        /// <summary>
        /// IdUfficioIva
        /// </summary>
        public int? IdUfficioIva
        {
            // The office is referenced by a nullable int id rather than an object. Null means no
            // office is assigned, and no lookup or check happens on set.
            get { return idufficioiva; }
            set { idufficioiva = value; OnPropertyChanged("IdUfficioIva"); }
        }

        private bool? swanticipoinfortunio = default(bool?);
        /// <summary>
        /// swAnticipoInfortunio
        /// </summary>
        public bool? swAnticipoInfortunio
        {
            // Like every sw and defsw flag here, this is a bool? with three states. In C# a plain
            // if on a bool? does not compile, so callers test it with == true or
            // GetValueOrDefault().
            get { return swanticipoinfortunio; }
            set { swanticipoinfortunio = value; OnPropertyChanged("swAnticipoInfortunio"); }
        }

        private bool? swarrotondamento = default(bool?);
        /// <summary>
        /// swArrotondamento
        /// </summary>
        public bool? swArrotondamento
        {
            get { return swarrotondamento; }
            set { swarrotondamento = value; OnPropertyChanged("swArrotondamento"); }
        }

        private bool? swintegrazionemalattia = default(bool?);
        /// <summary>
        /// swIntegrazioneMalattia
        /// </summary>
        public bool? swIntegrazioneMalattia
        {
            // In C#, a null bool? makes both == true and == false evaluate to false. A never-set
            // swIntegrazioneMalattia therefore fails a check for false as well as a check for
            // true.
            get { return swintegrazionemalattia; }
            set { swintegrazionemalattia = value; OnPropertyChanged("swIntegrazioneMalattia"); }
        }

        private int? tab1modap1 = default(int?);
        /// <summary>
        /// Tab1ModAP1
        /// </summary>
        [CifreIntere(2)]
        public int? Tab1ModAP1
        {
            // Tab1ModAP1 carries CifreIntere(2) and Tab2ModAP1 carries CifreIntere(3). Both are
            // int? with no range check in the setter, so for example 123 is stored in Tab1ModAP1
            // as given.
            get { return tab1modap1; }
            set { tab1modap1 = value; OnPropertyChanged("Tab1ModAP1"); }
        }

        private int? tab2modap1 = default(int?);
        /// <summary>
        /// Tab2ModAP1
        /// </summary>
        [CifreIntere(3)]
        public int? Tab2ModAP1
        {
            get { return tab2modap1; }
            set { tab2modap1 = value; OnPropertyChanged("Tab2ModAP1"); }
        }

        private bool? swcalcoloratei = default(bool?);
        /// <summary>
        /// swCalcoloRatei
        /// </summary>
        public bool? swCalcoloRatei
        {
            // swCalcoloRatei, like the flags above, starts null for a new record until something
            // assigns it.
            get { return swcalcoloratei; }
            set { swcalcoloratei = value; OnPropertyChanged("swCalcoloRatei"); }
        }

        private bool? swnoststudiocedolino = default(bool?);
        /// <summary>
        /// swNoStStudioCedolino
        /// </summary>
        public bool? swNoStStudioCedolino
        {
            get { return swnoststudiocedolino; }
            set { swnoststudiocedolino = value; OnPropertyChanged("swNoStStudioCedolino"); }
        }

        private string laserautorizzazione = default(string);
        /// <summary>
        /// LaserAutorizzazione
        /// </summary>
        [LunghezzaMax(10)]
        public string LaserAutorizzazione
        {
            // LaserAutorizzazione (LunghezzaMax(10)), LaserAutoData, LaserSede (LunghezzaMax(5))
            // and LaserNumeratore (CifreIntere(4)) are separate properties. Setting one leaves the
            // rest as they were, so a record can hold some of them and not others.
            get { return laserautorizzazione; }
            set { laserautorizzazione = value; OnPropertyChanged("LaserAutorizzazione"); }
        }

        private DateTime? laserautodata = default(DateTime?);
        /// <summary>
        /// LaserAutoData
        /// </summary>
        public DateTime? LaserAutoData
        {
            get { return laserautodata; }
            set { laserautodata = value; OnPropertyChanged("LaserAutoData"); }
        }

        private string lasersede = default(string);
        /// <summary>
        /// LaserSede
        /// </summary>
        [LunghezzaMax(5)]
        public string LaserSede
        {
            get { return lasersede; }
            set { lasersede = value; OnPropertyChanged("LaserSede"); }
        }

        private int? lasernumeratore = default(int?);
        /// <summary>
        /// LaserNumeratore
        /// </summary>
        [CifreIntere(4)]
        public int? LaserNumeratore
        {
            // The setter takes any int. For example, 12345 is stored despite the CifreIntere(4)
            // tag, because only the attribute records the digit count.
            get { return lasernumeratore; }
            set { lasernumeratore = value; OnPropertyChanged("LaserNumeratore"); }
        }

        private DateTime? dataconferimento = default(DateTime?);
        /// <summary>
        /// DataConferimento
        /// </summary>
        public DateTime? DataConferimento
        {
            get { return dataconferimento; }
            set { dataconferimento = value; OnPropertyChanged("DataConferimento"); }
        }

        private string inailindicpat = default(string);
        /// <summary>
        /// InailIndicPat
        /// </summary>
        [LunghezzaMax(4)]
        public string InailIndicPat
        {
            // InailIndicPat is tagged LunghezzaMax(4) and, like the other strings here, is stored
            // without trimming, so leading spaces count toward its length.
            get { return inailindicpat; }
            set { inailindicpat = value; OnPropertyChanged("InailIndicPat"); }
        }

        private int? entibilateralisigla = default(int?);
        /// <summary>
        /// EntiBilateraliSigla
        /// </summary>
        public int? EntiBilateraliSigla
        {
            // EntiBilateraliSigla is a nullable int with no digit attribute. Any int value or null
            // is accepted.
            get { return entibilateralisigla; }
            set { entibilateralisigla = value; OnPropertyChanged("EntiBilateraliSigla"); }
        }

        private int? unitarls = default(int?);
        /// <summary>
        /// UnitaRls
        /// </summary>
        [CifreIntere(3)]
        public int? UnitaRls
        {
            // UnitaRls is tagged CifreIntere(3). As an int? it still accepts any int, or null for
            // not set.
            get { return unitarls; }
            set { unitarls = value; OnPropertyChanged("UnitaRls"); }
        }

        private bool? swanft4 = default(bool?);
        /// <summary>
        /// swAnft4
        /// </summary>
        public bool? swAnft4
        {
            get { return swanft4; }
            set { swanft4 = value; OnPropertyChanged("swAnft4"); }
        }


        private int? idsede = default(int?);
        /// <summary>
        /// IdSede
        /// </summary>
        public int? IdSede
        {
            // The site is held as a nullable id. Aziendesedi rows point to their company through
            // an Aziende object, and nothing here checks that IdSede names a site of this record's
            // Azienda.
            get { return idsede; }
            set { idsede = value; OnPropertyChanged("IdSede"); }
        }

        private CespitiGruppi cespitigruppo = null;
        /// <summary>
        /// CespitiGruppo
        /// </summary>
        public CespitiGruppi CespitiGruppo
        {
            // CespitiGruppo and CespitiSpecie are both typed CespitiGruppi, so the compiler cannot
            // stop a group from being assigned where a species is expected, or the reverse. Only
            // the property name tells them apart. Both start null.
            get { return cespitigruppo; }
            set { cespitigruppo = value; OnPropertyChanged("CespitiGruppo"); }
        }

        private CespitiGruppi cespitispecie = null;
        /// <summary>
        /// CespitiSpecie
        /// </summary>
        public CespitiGruppi CespitiSpecie
        {
            get { return cespitispecie; }
            set { cespitispecie = value; OnPropertyChanged("CespitiSpecie"); }
        }

        private string tipopaghe = default(string);
        /// <summary>
        /// TipoPaghe
        /// </summary>
        public string TipoPaghe
        {
            // TipoPaghe and TipoVersamentoANCE are strings with no length attribute, so any length
            // is stored.
            get { return tipopaghe; }
            set { tipopaghe = value; OnPropertyChanged("TipoPaghe"); }
        }

        private string tipoversamentoance = default(string);
        /// <summary>
        /// TipoVersamentoANCE
        /// </summary>
        public string TipoVersamentoANCE
        {
            get { return tipoversamentoance; }
            set { tipoversamentoance = value; OnPropertyChanged("TipoVersamentoANCE"); }
        }

        private string criteriocassa = default(string);
        /// <summary>
        /// CriterioCassa
        /// </summary>
        [LunghezzaMax(1)]
        public string CriterioCassa
        {
            // CriterioCassa is tagged LunghezzaMax(1). Because it is a string, null, "" and a
            // one-character value are three distinct states, and the setter takes any of them.
            get { return criteriocassa; }
            set { criteriocassa = value; OnPropertyChanged("CriterioCassa"); }
        }


        private byte? tipopresenze = default(byte?);
        /// <summary>
        /// TipoPresenze
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoPresenze
        {
            // TipoPresenze is a byte? tagged CifreIntere(1). The type itself admits 0 to 255, so
            // 10 to 255 also fit and are stored.
            get { return tipopresenze; }
            set { tipopresenze = value; OnPropertyChanged("TipoPresenze"); }
        }

        private bool? swraggruppamentocedolini = default(bool?);
        /// <summary>
        /// swRaggruppamentoCedolini
        /// </summary>
        public bool? swRaggruppamentoCedolini
        {
            get { return swraggruppamentocedolini; }
            set { swraggruppamentocedolini = value; OnPropertyChanged("swRaggruppamentoCedolini"); }
        }

        private string tipostamparatei = default(string);
        /// <summary>
        /// TipoStampaRatei
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoStampaRatei
        {
            // TipoStampaRatei is tagged LunghezzaMax(1), like CriterioCassa, and is stored exactly
            // as given.
            get { return tipostamparatei; }
            set { tipostamparatei = value; OnPropertyChanged("TipoStampaRatei"); }
        }

        private bool? swattivitanocontabile = default(bool?);
        /// <summary>
        /// swAttivitaNoContabile
        /// </summary>
        public bool? swAttivitaNoContabile
        {
            get { return swattivitanocontabile; }
            set { swattivitanocontabile = value; OnPropertyChanged("swAttivitaNoContabile"); }
        }

        private string dacomunelavoro = default(string);
        /// <summary>
        /// DAComuneLavoro
        /// </summary>
        [LunghezzaMax(4)]
        public string DAComuneLavoro
        {
            // DAComuneLavoro (LunghezzaMax(4)) and DAComuneDescrizione are set separately.
            // Changing the code does not refresh the description, so the two can disagree until
            // both are assigned.
            get { return dacomunelavoro; }
            set { dacomunelavoro = value; OnPropertyChanged("DAComuneLavoro"); }
        }

        private string dacomunedescrizione = default(string);
        /// <summary>
        /// DAComuneDescrizione
        /// </summary>
        public string DAComuneDescrizione
        {
            get { return dacomunedescrizione; }
            set { dacomunedescrizione = value; OnPropertyChanged("DAComuneDescrizione"); }
        }

        private bool? swnopresenzecedolinodomestici = default(bool?);
        /// <summary>
        /// swNoPresenzeCedolinoDomestici
        /// </summary>
        public bool? swNoPresenzeCedolinoDomestici
        {
            get { return swnopresenzecedolinodomestici; }
            set { swnopresenzecedolinodomestici = value; OnPropertyChanged("swNoPresenzeCedolinoDomestici"); }
        }

        private string deftipostagionali = default(string);
        /// <summary>
        /// defTipoStagionali
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoStagionali
        {
            // The def-prefixed properties from here on are only stored. Nothing in this class
            // copies them anywhere, so applying them to other records is left to callers.
            // defTipoStagionali is tagged LunghezzaMax(1).
            get { return deftipostagionali; }
            set { deftipostagionali = value; OnPropertyChanged("defTipoStagionali"); }
        }

        private bool? defswattesadocumentazioneanf = default(bool?);
        /// <summary>
        /// defswAttesaDocumentazioneAnf
        /// </summary>
        public bool? defswAttesaDocumentazioneAnf
        {
            get { return defswattesadocumentazioneanf; }
            // defswAttesaDocumentazioneAnf and defswDID are three-state like the sw flags. A null
            // default differs from a default of false.
            set { defswattesadocumentazioneanf = value; OnPropertyChanged("defswAttesaDocumentazioneAnf"); }
        }

        private bool? defswdid = default(bool?);
        /// <summary>
        /// defswDID
        /// </summary>
        public bool? defswDID
        {
            get { return defswdid; }
            set { defswdid = value; OnPropertyChanged("defswDID"); }
        }

        private string deftipomaturazioneferie = default(string);
        /// <summary>
        /// defTipoMaturazioneFerie
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoMaturazioneFerie
        {
            // defTipoMaturazioneFerie and defTipoMaturazionePermessi each carry LunghezzaMax(1)
            // and are independent of each other.
            get { return deftipomaturazioneferie; }
            set { deftipomaturazioneferie = value; OnPropertyChanged("defTipoMaturazioneFerie"); }
        }

        private string deftipomaturazionepermessi = default(string);
        /// <summary>
        /// defTipoMaturazionePermessi
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoMaturazionePermessi
        {
            get { return deftipomaturazionepermessi; }
            set { deftipomaturazionepermessi = value; OnPropertyChanged("defTipoMaturazionePermessi"); }
        }

        private string deftipolicenziamentouniemens = default(string);
        /// <summary>
        /// defTipoLicenziamentoUniemens
        /// </summary>
        [LunghezzaMax(2)]
        public string defTipoLicenziamentoUniemens
        {
            // defTipoLicenziamentoUniemens and defTipoSceltaTfr are tagged LunghezzaMax(2). A
            // three-character string is still stored by the setter.
            get { return deftipolicenziamentouniemens; }
            set { deftipolicenziamentouniemens = value; OnPropertyChanged("defTipoLicenziamentoUniemens"); }
        }

        private string deftiposceltatfr = default(string);
        /// <summary>
        /// defTipoSceltaTfr
        /// </summary>
        [LunghezzaMax(2)]
        public string defTipoSceltaTfr
        {
            get { return deftiposceltatfr; }
            set { deftiposceltatfr = value; OnPropertyChanged("defTipoSceltaTfr"); }
        }

        private int? defidstrutturavoci = default(int?);
        /// <summary>
        /// defIdStrutturaVoci
        /// </summary>
        public int? defIdStrutturaVoci
        {
            // defIdStrutturaVoci is a plain nullable id. Null means no default is set, and no
            // lookup happens on assignment.
            get { return defidstrutturavoci; }
            set { defidstrutturavoci = value; OnPropertyChanged("defIdStrutturaVoci"); }
        }

        private string deftiporetribuzione = default(string);
        /// <summary>
        /// defTipoRetribuzione
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoRetribuzione
        {
            // defTipoRetribuzione and defTipoOrarioSettimanale are each tagged LunghezzaMax(1).
            get { return deftiporetribuzione; }
            set { deftiporetribuzione = value; OnPropertyChanged("defTipoRetribuzione"); }
        }

        private string deftipoorariosettimanale = default(string);
        /// <summary>
        /// defTipoOrarioSettimanale
        /// </summary>
        [LunghezzaMax(1)]
        public string defTipoOrarioSettimanale
        {
            get { return deftipoorariosettimanale; }
            set { deftipoorariosettimanale = value; OnPropertyChanged("defTipoOrarioSettimanale"); }
        }

        private string deftipologiaunilav = default(string);
        /// <summary>
        /// defTipologiaUnilav
        /// </summary>
        [LunghezzaMax(7)]
        public string defTipologiaUnilav
        {
            // defTipologiaUnilav has the longest def code limit here, LunghezzaMax(7).
            get { return deftipologiaunilav; }
            set { deftipologiaunilav = value; OnPropertyChanged("defTipologiaUnilav"); }
        }

        private int? darucida = default(int?);
        /// <summary>
        /// DARUCida
        /// </summary>
        [CifreIntere(11)]
        public int? DARUCida
        {
            get { return darucida; }
            set { darucida = value; OnPropertyChanged("DARUCida"); }
        }

        private string darucodicefiscale = default(string);
        /// <summary>
        /// DARUCodiceFiscale
        /// </summary>
        [LunghezzaMax(16)]
        public string DARUCodiceFiscale
        {
            get { return darucodicefiscale; }
            // DARUCodiceFiscale is tagged LunghezzaMax(16) and is set independently of DARUCida.
            // Neither setter checks or changes the other.
            set { darucodicefiscale = value; OnPropertyChanged("DARUCodiceFiscale"); }
        }

        private bool? swcalendariosfasato = default(bool?);
        /// <summary>
        /// swCalendarioSfasato
        /// </summary>
        public bool? swCalendarioSfasato
        {
            get { return swcalendariosfasato; }
            // swCalendarioSfasato and swMensilitaAggiuntiveSeparate are separate three-state
            // flags. Nothing ties one to the other.
            set { swcalendariosfasato = value; OnPropertyChanged("swCalendarioSfasato"); }
        }

        private bool? swmensilitaaggiuntiveseparate = default(bool?);
        /// <summary>
        /// swMensilitaAggiuntiveSeparate
        /// </summary>
        public bool? swMensilitaAggiuntiveSeparate
        {
            get { return swmensilitaaggiuntiveseparate; }
            set { swmensilitaaggiuntiveseparate = value; OnPropertyChanged("swMensilitaAggiuntiveSeparate"); }
        }

        private int? defidintegrazione = default(int?);
        /// <summary>
        /// defIdIntegrazione
        /// </summary>
        public int? defIdIntegrazione
        {
            get { return defidintegrazione; }
            // defIdIntegrazione is a nullable id default. Null and 0 are different values to the
            // setter.
            set { defidintegrazione = value; OnPropertyChanged("defIdIntegrazione"); }
        }

        private bool? defswesclusionebonusdl662014 = default(bool?);
        /// <summary>
        /// defswEsclusioneBonusDL662014
        /// </summary>
        public bool? defswEsclusioneBonusDL662014
        {
            get { return defswesclusionebonusdl662014; }
            // defswEsclusioneBonusDL662014 and defswEsclusioneBonusFiscale are separate flags.
            // Setting one leaves the other, including a null, untouched.
            set { defswesclusionebonusdl662014 = value; OnPropertyChanged("defswEsclusioneBonusDL662014"); }
        }

        private int? idritenuteenti = default(int?);
        /// <summary>
        /// IdRitenuteEnti
        /// </summary>
        public int? IdRitenuteEnti
        {
            get { return idritenuteenti; }
            // IdRitenuteEnti and IdCentroCosto are nullable ids with no object counterpart in this
            // class.
            set { idritenuteenti = value; OnPropertyChanged("IdRitenuteEnti"); }
        }

        private int? idcentrocosto = default(int?);
        /// <summary>
        /// IdCentroCosto
        /// </summary>
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); }
        }

        private bool? swsettoreturistico = default(bool?);
        /// <summary>
        /// swSettoreTuristico
        /// </summary>
        public bool? swSettoreTuristico
        {
            get { return swsettoreturistico; }
            // swSettoreTuristico follows the same three-state rule as the other sw flags.
            set { swsettoreturistico = value; OnPropertyChanged("swSettoreTuristico"); }
        }

        private string atecofin2025 = default(string);
        /// <summary>
        /// Atecofin2025
        /// </summary>
        public string Atecofin2025
        {
            get { return atecofin2025; }
            // Atecofin2025 and DescrizioneAttivita2025 have no attribute limits, unlike
            // DescrizioneAttivita. Their setters store any string.
            set { atecofin2025 = value; OnPropertyChanged("Atecofin2025"); }
        }

        private string descrizioneattivita2025 = default(string);
        /// <summary>
        /// DescrizioneAttivita2025
        /// </summary>
        public string DescrizioneAttivita2025
        {
            get { return descrizioneattivita2025; }
            set { descrizioneattivita2025 = value; OnPropertyChanged("DescrizioneAttivita2025"); }
        }

        private bool? defswesclusionebonusfiscale = default(bool?);
        /// <summary>
        /// defswEsclusioneBonusFiscale
        /// </summary>
        public bool? defswEsclusioneBonusFiscale
        {
            get { return defswesclusionebonusfiscale; }
            // As with every setter here, assigning the same value twice calls OnPropertyChanged
            // twice.
            set { defswesclusionebonusfiscale = value; OnPropertyChanged("defswEsclusioneBonusFiscale"); }
        }

    }
}
