/*
 * Represents one rapportilavoro row with a required company short key, a required anagrafica key,
 * a DataAssunzione and a ProgressivoAssunzione. Around them sit optional end, proroga and TFR
 * dates, tesoreria and fund amounts, two parallel incentive slots, Uniemens codes and many
 * nullable switches. Navigations reach aziende, anagrafica, the sindacati and fondi pensione
 * profiles and aziendeattivita. Nineteen collections hold child rows such as presenze,
 * cedolinieventi and rapportilavoroanf that point back here, and the constructor starts every one
 * of them as an empty list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella rapportilavoro
    /// </summary>
    public class rapportilavoro
    {
        /// <summary>
        /// By Entity Framework convention, a property named Id becomes the primary key.
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// IdAzienda is a short like the other company keys in these tables, so it holds values
        /// only from -32768 to 32767. It and IdAnagrafica are required and default to 0 when unset.
        /// </summary>
        public short IdAzienda { get; set; }
        public int IdAnagrafica { get; set; }
        public int? IdProfiloSindacato { get; set; }
        public int? IdProfiloFondo { get; set; }
        public int? IdAttivitaTesoreria { get; set; }
        /// <summary>
        /// Amounts are decimal?, so null (nothing entered) stays distinct from 0m. Code combining
        /// them with + should coalesce with ?? 0 first, since 100m + null gives null.
        /// </summary>
        public decimal? ArretratiTesoreria { get; set; }
        public decimal? InteressiArretratiTesoreria { get; set; }
        public decimal? RiduzioneCtrArretratiTesoreria { get; set; }
        public decimal? AccantonamentoAzienda2000 { get; set; }
        public decimal? AccantonamentoFondi2000 { get; set; }
        /// <summary>
        /// The tempo parziale month counts are decimal? and can hold fractions, while
        /// MesiAnzianita2000TempoPieno is int? and holds whole months only. Mixing them in one
        /// expression promotes the int to decimal.
        /// </summary>
        public decimal? MesiAnzianita2000TempoParziale { get; set; }
        public decimal? MesiAnzianita2000TempoParzialeUtili { get; set; }
        public decimal? AccantonamentoFondi2006 { get; set; }
        public decimal? FAgricoliImporto { get; set; }
        public decimal? FAgricoliImportoStr { get; set; }
        public decimal? IncentivoImporto { get; set; }
        public decimal? IncentivoArretrati { get; set; }
        public decimal? ImportoExtra { get; set; }
        public decimal? CompensoTirocinio { get; set; }
        public decimal? IncentivoImporto2 { get; set; }
        public decimal? IncentivoArretrati2 { get; set; }
        public decimal? PercentualeTFR { get; set; }
        public decimal? RestituzioneDecontribuzioneSUD { get; set; }
        public decimal? InpdapAspettativaSindacaleL30070 { get; set; }
        public int? MesiAnzianita2000TempoPieno { get; set; }
        /// <summary>
        /// The sw switches are bool? and have three states. A check written as == true treats null
        /// like false, so an unset switch behaves as off.
        /// </summary>
        public bool? swEsclusioneBonusDL662014 { get; set; }
        public bool? swBonusAConguaglio { get; set; }
        public bool? swEsclusioneBonusFiscale { get; set; }
        public bool? swBonusFiscaleAConguaglio { get; set; }
        public DateTime? DataIscrizionePrevidenzaObbligatoria { get; set; }
        public string TipoIscrizioneFondo { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        /// <summary>
        /// DataAssunzione is the only non-nullable date here; unset, it is DateTime.MinValue.
        /// DataLicenziamento and the other dates are nullable, so null means no date stored.
        /// </summary>
        public DateTime DataAssunzione { get; set; }
        public string Stato { get; set; }
        /// <summary>
        /// ProgressivoAssunzione is a required int stored beside DataAssunzione. It defaults to 0
        /// when not set.
        /// </summary>
        public int ProgressivoAssunzione { get; set; }
        public string CodiceFiscaleDecuius { get; set; }
        public DateTime? DataTerminePrevista { get; set; }
        public int? IdentificativoPresenze { get; set; }
        public DateTime? DataAnzianita { get; set; }
        public DateTime? DataTrasformazioneTI { get; set; }
        public int? IdContoCorrenteAzienda { get; set; }
        public int? MeseInizioVersamentoTesoreria { get; set; }
        public string TipoStagionali { get; set; }
        /// <summary>
        /// DataProroga through DataProroga5 are five separate nullable columns, so a row can hold
        /// at most five proroga dates. A sixth would need a new property and column.
        /// </summary>
        public DateTime? DataProroga { get; set; }
        public DateTime? DataProroga2 { get; set; }
        public DateTime? DataProroga3 { get; set; }
        public DateTime? DataProroga4 { get; set; }
        public DateTime? DataProroga5 { get; set; }
        public string FAgricoliGruppo { get; set; }
        /// <summary>
        /// Incentive data comes in two parallel slots, the plain names and those ending in 2: Tipo,
        /// CodiceEnte, Scadenza, Decorrenza, Protocollo, Importo and Arretrati. Nothing here links
        /// the slots, so each must be read and written on its own.
        /// </summary>
        public string IncentivoTipo { get; set; }
        public string IncentivoCodiceEnte { get; set; }
        public int? IncentivoScadenza { get; set; }
        public string IncentivoTipo2 { get; set; }
        public string IncentivoCodiceEnte2 { get; set; }
        public int? IncentivoScadenza2 { get; set; }
        public bool? swEsclusioneForzaDisabili { get; set; }
        /// <summary>
        /// TipoPresenze is a byte?, limited to null or 0 to 255.
        /// </summary>
        public byte? TipoPresenze { get; set; }
        public bool? swEsclusioneDetrazione { get; set; }
        public int? IdSindacato { get; set; }
        public string TipoAssunzioneUniemens { get; set; }
        public string TipoLicenziamentoUniemens { get; set; }
        public string TipoLavoratoreUniemens { get; set; }
        public string TipoLavoratoreStatisticoUniemens { get; set; }
        public DateTime? DataSceltaTfr { get; set; }
        public string TipoSceltaTfr { get; set; }
        public string MatricolaProvenienza { get; set; }
        public int? IncentivoDecorrenza { get; set; }
        public bool? swRSA { get; set; }
        public int? IncentivoDecorrenza2 { get; set; }
        public string DmagUnilavCodice { get; set; }
        public DateTime? DataRientroMaternita { get; set; }
        public string IncentivoProtocollo { get; set; }
        public string IncentivoProtocollo2 { get; set; }
        public string TipoMaturazioneFerie { get; set; }
        public string TipoMaturazionePermessi { get; set; }
        /// <summary>
        /// These reference navigations give the single related row for each key column. They are
        /// virtual so Entity Framework can override them in lazy-loading proxies when that feature
        /// is on.
        /// </summary>
        public virtual aziende aziende { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual sindacatiprofili sindacatiprofili { get; set; }
        public virtual fondipensioneprofili fondipensioneprofili { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        /// <summary>
        /// Each child list holds the rows of another table that refer to this rapportilavoro;
        /// rapportilavoroanf, for example, points back through IdRapportoLavoro. A list is filled
        /// only when those rows are loaded or added by code.
        /// </summary>
        public virtual List<rapportilavorovarianti>? rapportilavorovarianti { get; set; }
        public virtual List<rapportilavorodatiannuali>? rapportilavorodatiannuali { get; set; }
        public virtual List<rapportilavororatei>? rapportilavororatei { get; set; }
        public virtual List<presenze>? presenze { get; set; }
        public virtual List<cedolinieventi>? cedolinieventi { get; set; }
        public virtual List<giustificativiassenze>? giustificativiassenze { get; set; }
        public virtual List<prospetticontabili>? prospetticontabili { get; set; }
        public virtual List<datiedililavoratore>? datiedililavoratore { get; set; }
        public virtual List<acconticedolini>? acconticedolini { get; set; }
        public virtual List<noteweb>? noteweb { get; set; }
        public virtual List<dgpresenze>? dgpresenze { get; set; }
        public virtual List<gprapportilavoro>? gprapportilavoro { get; set; }
        public virtual List<gpdatigiornalieri>? gpdatigiornalieri { get; set; }
        public virtual List<rapportilavoroincentivi>? rapportilavoroincentivi { get; set; }
        public virtual List<presenzecommesse>? presenzecommesse { get; set; }
        public virtual List<rapportilavoroanf>? rapportilavoroanf { get; set; }
        public virtual List<rapportilavoronote>? rapportilavoronote { get; set; }
        public virtual List<presenzeriposi>? presenzeriposi { get; set; }
        public virtual List<ferieassoggettate>? ferieassoggettate { get; set; }

        /// <summary>
        /// Gives all nineteen collections an empty list, so code can call Add or iterate without a
        /// null check. Entity Framework adds loaded children into these same instances.
        /// </summary>
        public rapportilavoro()
        {
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.rapportilavorodatiannuali = new List<rapportilavorodatiannuali>();
            this.rapportilavororatei = new List<rapportilavororatei>();
            this.presenze = new List<presenze>();
            this.cedolinieventi = new List<cedolinieventi>();
            this.giustificativiassenze = new List<giustificativiassenze>();
            this.prospetticontabili = new List<prospetticontabili>();
            this.datiedililavoratore = new List<datiedililavoratore>();
            this.acconticedolini = new List<acconticedolini>();
            this.noteweb = new List<noteweb>();
            this.dgpresenze = new List<dgpresenze>();
            this.gprapportilavoro = new List<gprapportilavoro>();
            this.gpdatigiornalieri = new List<gpdatigiornalieri>();
            this.rapportilavoroincentivi = new List<rapportilavoroincentivi>();
            this.presenzecommesse = new List<presenzecommesse>();
            this.rapportilavoroanf = new List<rapportilavoroanf>();
            this.rapportilavoronote = new List<rapportilavoronote>();
            this.presenzeriposi = new List<presenzeriposi>();
            this.ferieassoggettate = new List<ferieassoggettate>();
        }
    }
}
