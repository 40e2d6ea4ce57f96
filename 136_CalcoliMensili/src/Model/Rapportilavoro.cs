/*
 * Holds the data of one employment relationship as a bindable record. Each private field backs one
 * public property, and each setter stores the value and then calls the inherited OnPropertyChanged
 * with that property's name. No property computes, converts or checks anything: a setter accepts
 * whatever value it is given, even one beyond the limit in the attribute above it. Other records
 * are linked in two ways: by integer identifiers such as IdAzienda and IdAnagrafica, and by three
 * child objects held by reference (DatiAnnuali, DatiAnnualiAP and Dati730). Properties can be set
 * in any order, and every assignment raises exactly one notification, even when the new value
 * equals the old one.
 */
using Libreria;
using System;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// OnPropertyChanged comes from ZENRELORModel. The class declares no constructor, so a new
    /// instance starts with zero for every non-nullable number, DateTime.MinValue for
    /// DataAssunzione, and null for every nullable value, string and child record.
    /// </summary>
    public class Rapportilavoro : ZENRELORModel
    {
        /// <summary>
        /// Only the matching property in this class reads or writes each field. Code that assigns a
        /// field directly from inside the class skips the change notification.
        /// </summary>
        private int id;
        private short idazienda;
        private int idanagrafica;
        /// <summary>
        /// This is the only DateTime field that is not nullable. An unset hiring date therefore
        /// reads as DateTime.MinValue rather than null, and checking for "no value" has to compare
        /// against that default.
        /// </summary>
        private DateTime dataassunzione;
        /// <summary>
        /// For this and the other DateTime? fields, null means no value. A consumer cannot treat
        /// null and DateTime.MinValue the same way it would for DataAssunzione.
        /// </summary>
        private DateTime? datalicenziamento;
        private DateTime? dataanzianita;
        private DateTime? datatermineprevista;
        private DateTime? dataproroga;
        private string stato;
        private bool? swattesadocumentazioneanf;
        private int progressivoassunzione;
        private int? identificativopresenze;
        private int? idprofilosindacato;
        private int? idsindacato;
        private string tipomaturazioneferie;
        private string tipomaturazionepermessi;
        private int? feriepersonali;
        private int? permessipersonali;
        private string tipoassunzioneuniemens;
        private string tipolicenziamentouniemens;
        private string tipolavoratoreuniemens;
        private string tipolavoratorestatisticouniemens;
        private DateTime? datasceltatfr;
        private string tiposceltatfr;
        private DateTime? dataiscrizioneprevidenzaobbligatoria;
        private int? idprofilofondo;
        private DateTime? dataiscrizionefondo;
        private string numeroiscrizionefondo;
        private string tipoiscrizionefondo;
        private int? meseinizioversamentotesoreria;
        private bool? swesenzionetesoreria;
        private decimal? arretratitesoreria;
        private decimal? interessiarretratitesoreria;
        private decimal? riduzionectrarretratitesoreria;
        private int? idattivitatesoreria;
        private string matricolaprovenienza;
        private bool? swsociolavoratore;
        private decimal? accantonamentoazienda2000;
        private decimal? accantonamentofondi2000;
        private int? mesianzianita2000tempopieno;
        private decimal? mesianzianita2000tempoparziale;
        private decimal? mesianzianita2000tempoparzialeutili;
        /// <summary>
        /// All three child references start as null and stay null until assigned. Reading
        /// DatiAnnuali.Anno or any member of Dati730 on a fresh instance throws
        /// NullReferenceException unless the caller checks for null first.
        /// </summary>
        private Rapportilavorodatiannuali datiannuali;
        private Rapportilavorodatiannuali datiannualiap;
        private Rapportilavoro730 dati730;
        private int? codicecovip;
        private decimal? percTFR;
        private decimal? percdipendente;
        private string incentivotipo;
        private string incentivocodiceente;
        private decimal? incentivoimporto;
        private decimal? incentivoarretrati;
        private int? incentivodecorrenza;
        private int? incentivoscadenza;
        private string tipostagionali;
        private DateTime? datatrasformazioneti;
        private bool? swrsa;
        private string incentivotipo2;
        private string incentivocodiceente2;
        private decimal? incentivoimporto2;
        private decimal? incentivoarretrati2;
        private int? incentivodecorrenza2;
        private int? incentivoscadenza2;
        private decimal? percentualetfr;
        private string dmagunilavcodice;
        private byte? numerorinnovo;
        private bool? swbonuscovid19;
        private bool? swesclusionedecontribuzionesud;
        private bool? swdid;
        private string cp2011;
        private DateTime? datarientromaternita;
        private string codicefiscaledecuius;
        private string incentivoprotocollo;
        private string incentivoprotocollo2;

        /// <summary>
        /// The string passed to OnPropertyChanged is a literal that equals the property name. If a
        /// property is renamed and this literal is left as it is, listeners receive the old name.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// IdAzienda is a short, so it holds values from -32768 to 32767. An int key has to be cast
        /// to assign it, and in an unchecked context 32768 wraps to -32768.
        /// </summary>
        public short IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); } }
        /// <summary>
        /// The setter has no equality check. Assigning the same date twice raises two
        /// "DataAssunzione" notifications.
        /// </summary>
        public DateTime DataAssunzione { get { return dataassunzione; } set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); } }
        public DateTime? DataLicenziamento { get { return datalicenziamento; } set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); } }
        public DateTime? DataAnzianita { get { return dataanzianita; } set { dataanzianita = value; OnPropertyChanged("DataAnzianita"); } }
        public DateTime? DataTerminePrevista { get { return datatermineprevista; } set { datatermineprevista = value; OnPropertyChanged("DataTerminePrevista"); } }
        public DateTime? DataProroga { get { return dataproroga; } set { dataproroga = value; OnPropertyChanged("DataProroga"); } }
        /// <summary>
        /// The setter does not enforce LunghezzaMax(1). Null, an empty string or "ABC" are all
        /// stored exactly as given.
        /// </summary>
        [LunghezzaMax(1)]
        public string Stato { get { return stato; } set { stato = value; OnPropertyChanged("Stato"); } }
        /// <summary>
        /// The sw properties are bool?, so each has three states. A test such as
        /// swAttesaDocumentazioneAnf == true is false for both false and null, while !(x == false)
        /// is true for null.
        /// </summary>
        public bool? swAttesaDocumentazioneAnf { get { return swattesadocumentazioneanf; } set { swattesadocumentazioneanf = value; OnPropertyChanged("swAttesaDocumentazioneAnf"); } }
        public int ProgressivoAssunzione { get { return progressivoassunzione; } set { progressivoassunzione = value; OnPropertyChanged("ProgressivoAssunzione"); } }
        public int? IdentificativoPresenze { get { return identificativopresenze; } set { identificativopresenze = value; OnPropertyChanged("IdentificativoPresenze"); } }
        public int? IdProfiloSindacato { get { return idprofilosindacato; } set { idprofilosindacato = value; OnPropertyChanged("IdProfiloSindacato"); } }
        public int? IdSindacato { get { return idsindacato; } set { idsindacato = value; OnPropertyChanged("IdSindacato"); } }
        [LunghezzaMax(1)]
        public string TipoMaturazioneFerie { get { return tipomaturazioneferie; } set { tipomaturazioneferie = value; OnPropertyChanged("TipoMaturazioneFerie"); } }
        [LunghezzaMax(1)]
        public string TipoMaturazionePermessi { get { return tipomaturazionepermessi; } set { tipomaturazionepermessi = value; OnPropertyChanged("TipoMaturazionePermessi"); } }
        public int? FeriePersonali { get { return feriepersonali; } set { feriepersonali = value; OnPropertyChanged("FeriePersonali"); } }
        public int? PermessiPersonali { get { return permessipersonali; } set { permessipersonali = value; OnPropertyChanged("PermessiPersonali"); } }

        /// <summary>
        /// The four Uniemens codes share one pattern: the first three declare LunghezzaMax(2) and
        /// the statistical one declares LunghezzaMax(4). Nothing here checks that the values fit
        /// either limit.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoAssunzioneUniemens { get { return tipoassunzioneuniemens; } set { tipoassunzioneuniemens = value; OnPropertyChanged("TipoAssunzioneUniemens"); } }
        [LunghezzaMax(2)]
        public string TipoLicenziamentoUniemens { get { return tipolicenziamentouniemens; } set { tipolicenziamentouniemens = value; OnPropertyChanged("TipoLicenziamentoUniemens"); } }
        [LunghezzaMax(2)]
        public string TipoLavoratoreUniemens { get { return tipolavoratoreuniemens; } set { tipolavoratoreuniemens = value; OnPropertyChanged("TipoLavoratoreUniemens"); } }
        [LunghezzaMax(4)]
        public string TipoLavoratoreStatisticoUniemens { get { return tipolavoratorestatisticouniemens; } set { tipolavoratorestatisticouniemens = value; OnPropertyChanged("TipoLavoratoreStatisticoUniemens"); } }
        /// <summary>
        /// DataSceltaTfr and TipoSceltaTfr are independent fields. Setting one neither sets nor
        /// clears the other, so either can be null while the other holds a value.
        /// </summary>
        public DateTime? DataSceltaTfr { get { return datasceltatfr; } set { datasceltatfr = value; OnPropertyChanged("DataSceltaTfr"); } }
        [LunghezzaMax(2)]
        public string TipoSceltaTfr { get { return tiposceltatfr; } set { tiposceltatfr = value; OnPropertyChanged("TipoSceltaTfr"); } }
        public DateTime? DataIscrizionePrevidenzaObbligatoria { get { return dataiscrizioneprevidenzaobbligatoria; } set { dataiscrizioneprevidenzaobbligatoria = value; OnPropertyChanged("DataIscrizionePrevidenzaObbligatoria"); } }
        public int? IdProfiloFondo { get { return idprofilofondo; } set { idprofilofondo = value; OnPropertyChanged("IdProfiloFondo"); } }
        public DateTime? DataIscrizioneFondo { get { return dataiscrizionefondo; } set { dataiscrizionefondo = value; OnPropertyChanged("DataIscrizioneFondo"); } }
        [LunghezzaMax(10)]
        public string NumeroIscrizioneFondo { get { return numeroiscrizionefondo; } set { numeroiscrizionefondo = value; OnPropertyChanged("NumeroIscrizioneFondo"); } }
        [LunghezzaMax(2)]
        public string TipoIscrizioneFondo { get { return tipoiscrizionefondo; } set { tipoiscrizionefondo = value; OnPropertyChanged("TipoIscrizioneFondo"); } }
        /// <summary>
        /// No attribute restricts this value. Any int, including zero or a negative number, or null
        /// is stored unchanged.
        /// </summary>
        public int? MeseInizioVersamentoTesoreria { get { return meseinizioversamentotesoreria; } set { meseinizioversamentotesoreria = value; OnPropertyChanged("MeseInizioVersamentoTesoreria"); } }
        public bool? swEsenzioneTesoreria { get { return swesenzionetesoreria; } set { swesenzionetesoreria = value; OnPropertyChanged("swEsenzioneTesoreria"); } }

        /// <summary>
        /// The three amounts in this group all declare CifreDecimali(2) but differ in CifreIntere:
        /// 5 here, 3 for the two properties that follow. The decimal values themselves are stored
        /// with whatever scale the caller passes.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ArretratiTesoreria { get { return arretratitesoreria; } set { arretratitesoreria = value; OnPropertyChanged("ArretratiTesoreria"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? InteressiArretratiTesoreria { get { return interessiarretratitesoreria; } set { interessiarretratitesoreria = value; OnPropertyChanged("InteressiArretratiTesoreria"); } }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RiduzioneCtrArretratiTesoreria { get { return riduzionectrarretratitesoreria; } set { riduzionectrarretratitesoreria = value; OnPropertyChanged("RiduzioneCtrArretratiTesoreria"); } }
        public int? IdAttivitaTesoreria { get { return idattivitatesoreria; } set { idattivitatesoreria = value; OnPropertyChanged("IdAttivitaTesoreria"); } }
        [LunghezzaMax(10)]
        public string MatricolaProvenienza { get { return matricolaprovenienza; } set { matricolaprovenienza = value; OnPropertyChanged("MatricolaProvenienza"); } }
        public bool? swSocioLavoratore { get { return swsociolavoratore; } set { swsociolavoratore = value; OnPropertyChanged("swSocioLavoratore"); } }

        /// <summary>
        /// AccantonamentoAzienda2000 and AccantonamentoFondi2000 are single values on the
        /// relationship. They are separate from the per-year AccantonamentoAzienda and
        /// AccantonamentoFondi in Rapportilavorodatiannuali, and nothing here keeps the two sets in
        /// step.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoAzienda2000 { get { return accantonamentoazienda2000; } set { accantonamentoazienda2000 = value; OnPropertyChanged("AccantonamentoAzienda2000"); } }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoFondi2000 { get { return accantonamentofondi2000; } set { accantonamentofondi2000 = value; OnPropertyChanged("AccantonamentoFondi2000"); } }

        /// <summary>
        /// An integer digit limit is declared here on an int? field, with no decimal attribute,
        /// unlike bridator part-time counterparts below.
        /// </summary>
        [CifreIntere(3)]
        public int? MesiAnzianita2000TempoPieno { get { return mesianzianita2000tempopieno; } set { mesianzianita2000tempopieno = value; OnPropertyChanged("MesiAnzianita2000TempoPieno"); } }

        /// <summary>
        /// Unlike the int? full-time count, the two part-time counts are decimals that declare
        /// three decimal digits, so a value such as 7.125 can be stored.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2000TempoParziale { get { return mesianzianita2000tempoparziale; } set { mesianzianita2000tempoparziale = value; OnPropertyChanged("MesiAnzianita2000TempoParziale"); } }

        [CifreIntere(3)]
        [CifreDecimali(3)]
        public decimal? MesiAnzianita2000TempoParzialeUtili { get { return mesianzianita2000tempoparzialeutili; } set { mesianzianita2000tempoparzialeutili = value; OnPropertyChanged("MesiAnzianita2000TempoParzialeUtili"); } }
        /// <summary>
        /// DatiAnnuali and DatiAnnualiAP share the same type and are independent references.
        /// Replacing one does not touch the other, and each raises bridator own notification.
        /// </summary>
        public Rapportilavorodatiannuali DatiAnnuali { get { return datiannuali; } set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); } }
        /// <summary>
        /// Assigning this property replaces the reference and raises "DatiAnnualiAP" on this
        /// object. Setting a property inside the referenced record raises on that record instead,
        /// so listeners here see nothing. The same object can also be assigned to both DatiAnnuali
        /// and DatiAnnualiAP.
        /// </summary>
        public Rapportilavorodatiannuali DatiAnnualiAP { get { return datiannualiap; } set { datiannualiap = value; OnPropertyChanged("DatiAnnualiAP"); } }
        /// <summary>
        /// Dati730 follows the same rule: only replacing the reference raises "Dati730" here.
        /// </summary>
        public Rapportilavoro730 Dati730 { get { return dati730; } set { dati730 = value; OnPropertyChanged("Dati730"); } }
        public int? CodiceCovip { get { return codicecovip; } set { codicecovip = value; OnPropertyChanged("CodiceCovip"); } }
        /// <summary>
        /// PercTFR and PercentualeTFR at the later property are two distinct decimal fields with no
        /// attributes. Setting one leaves the other unchanged, and neither declares digit limits.
        /// </summary>
        public decimal? PercTFR { get { return percTFR; } set { percTFR = value; OnPropertyChanged("PercTFR"); } }
        public decimal? PercDipendente { get { return percdipendente; } set { percdipendente = value; OnPropertyChanged("PercDipendente"); } }
        [LunghezzaMax(4)]
        public string IncentivoTipo { get { return incentivotipo; } set { incentivotipo = value; OnPropertyChanged("IncentivoTipo"); } }
        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte { get { return incentivocodiceente; } set { incentivocodiceente = value; OnPropertyChanged("IncentivoCodiceEnte"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? IncentivoImporto { get { return incentivoimporto; } set { incentivoimporto = value; OnPropertyChanged("IncentivoImporto"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? IncentivoArretrati { get { return incentivoarretrati; } set { incentivoarretrati = value; OnPropertyChanged("IncentivoArretrati"); } }

        /// <summary>
        /// Only this start field carries RiempiConZeri(true); IncentivoScadenza below declares just
        /// CifreIntere(6). Because the value is an int, leading zeros cannot be kept here: 001234
        /// is held as 1234.
        /// </summary>
        [CifreIntere(6)]
        [RiempiConZeri(true)]
        public int? IncentivoDecorrenza { get { return incentivodecorrenza; } set { incentivodecorrenza = value; OnPropertyChanged("IncentivoDecorrenza"); } }

        /// <summary>
        /// With no RiempiConZeri attribute, this end value declares only the six-digit limit. The
        /// setter still accepts any int.
        /// </summary>
        [CifreIntere(6)]
        public int? IncentivoScadenza { get { return incentivoscadenza; } set { incentivoscadenza = value; OnPropertyChanged("IncentivoScadenza"); } }
        /// <summary>
        /// TipoStagionali carries no LunghezzaMax, unlike most of the other string codes in this
        /// class.
        /// </summary>
        public string TipoStagionali { get { return tipostagionali; } set { tipostagionali = value; OnPropertyChanged("TipoStagionali"); } }
        public DateTime? DataTrasformazioneTI { get { return datatrasformazioneti; } set { datatrasformazioneti = value; OnPropertyChanged("DataTrasformazioneTI"); } }
        public bool? swRSA { get { return swrsa; } set { swrsa = value; OnPropertyChanged("swRSA"); } }
        /// <summary>
        /// The second incentive block mirrors the first field for field, including bridator attributes.
        /// Changes to one block's limits are not applied to the other automatically.
        /// </summary>
        [LunghezzaMax(4)]
        public string IncentivoTipo2 { get { return incentivotipo2; } set { incentivotipo2 = value; OnPropertyChanged("IncentivoTipo2"); } }
        [LunghezzaMax(3)]
        public string IncentivoCodiceEnte2 { get { return incentivocodiceente2; } set { incentivocodiceente2 = value; OnPropertyChanged("IncentivoCodiceEnte2"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? IncentivoImporto2 { get { return incentivoimporto2; } set { incentivoimporto2 = value; OnPropertyChanged("IncentivoImporto2"); } }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? IncentivoArretrati2 { get { return incentivoarretrati2; } set { incentivoarretrati2 = value; OnPropertyChanged("IncentivoArretrati2"); } }

        /// <summary>
        /// In the second block the same asymmetry holds: IncentivoDecorrenza2 carries
        /// RiempiConZeri(true) and IncentivoScadenza2 does not.
        /// </summary>
        [CifreIntere(6)]
        [RiempiConZeri(true)]
        public int? IncentivoDecorrenza2 { get { return incentivodecorrenza2; } set { incentivodecorrenza2 = value; OnPropertyChanged("IncentivoDecorrenza2"); } }

        [CifreIntere(6)]
        public int? IncentivoScadenza2 { get { return incentivoscadenza2; } set { incentivoscadenza2 = value; OnPropertyChanged("IncentivoScadenza2"); } }
        public decimal? PercentualeTFR { get { return percentualetfr; } set { percentualetfr = value; OnPropertyChanged("PercentualeTFR"); } }
        /// <summary>
        /// LunghezzaMax(16) is the largest string limit declared in this class. As elsewhere, the
        /// setter stores longer strings unchanged.
        /// </summary>
        [LunghezzaMax(16)]
        public string DmagUnilavCodice { get { return dmagunilavcodice; } set { dmagunilavcodice = value; OnPropertyChanged("DmagUnilavCodice"); } }
        /// <summary>
        /// NumeroRinnovo is a byte?, so it ranges from 0 to 255 or null. Assigning an int needs a
        /// cast, and in an unchecked context (byte)256 becomes 0.
        /// </summary>
        public byte? NumeroRinnovo { get { return numerorinnovo; } set { numerorinnovo = value; OnPropertyChanged("NumeroRinnovo"); } }
        public bool? swBonusCovid19 { get { return swbonuscovid19; } set { swbonuscovid19 = value; OnPropertyChanged("swBonusCovid19"); } }
        public bool? swEsclusioneDecontribuzioneSUD { get { return swesclusionedecontribuzionesud; } set { swesclusionedecontribuzionesud = value; OnPropertyChanged("swEsclusioneDecontribuzioneSUD"); } }
        public bool? swDID { get { return swdid; } set { swdid = value; OnPropertyChanged("swDID"); } }
        /// <summary>
        /// CP2011, CodiceFiscaleDecuius and the two IncentivoProtocollo strings declare no length
        /// attribute, so no limit is recorded for them anywhere in this class.
        /// </summary>
        public string CP2011 { get { return cp2011; } set { cp2011 = value; OnPropertyChanged("CP2011"); } }
        public DateTime? DataRientroMaternita { get { return datarientromaternita; } set { datarientromaternita = value; OnPropertyChanged("DataRientroMaternita"); } }
        public string CodiceFiscaleDecuius { get { return codicefiscaledecuius; } set { codicefiscaledecuius = value; OnPropertyChanged("CodiceFiscaleDecuius"); } }
        public string IncentivoProtocollo { get { return incentivoprotocollo; } set { incentivoprotocollo = value; OnPropertyChanged("IncentivoProtocollo"); } }
        /// <summary>
        /// The class ends with plain properties only. It has no methods, overrides or computed
        /// members, so any cross-field rule must be applied by callers.
        /// </summary>
        public string IncentivoProtocollo2 { get { return incentivoprotocollo2; } set { incentivoprotocollo2 = value; OnPropertyChanged("IncentivoProtocollo2"); } }


    }
}
