/*
 * EF entity for table aziendeenti, a row owned by one aziende record through the required short
 * IdAziende. It has optional IdCasseEdili and IdIbanCassaedile values beside its casseedili and
 * casseediliconticorrenti navigations. Apart from Id and IdAziende, TipoEnte is the only
 * non-nullable value-type column, so unset flags and codes read as null. Eleven collection
 * navigations list dependent rows, such as uniemensazienda, uniemensdipendenti, autorizzazionicig,
 * datiedililavoratore and rapportilavoroanf. The three reference navigations stay null until EF
 * loads them or code assigns them.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aziendeenti
    /// </summary>
    public class aziendeenti
    {
        public int Id { get; set; }
        /// <summary>
        /// A short key, so IdAziende ranges from -32768 to 32767, as in the other aziende tables
        /// here.
        /// </summary>
        public short IdAziende { get; set; }
        public int? IdCasseEdili { get; set; }
        public int? IdIbanCassaedile { get; set; }
        /// <summary>
        /// FondoSanitarioNazionaleImpiegati is the only decimal column, and it is nullable.
        /// </summary>
        public decimal? FondoSanitarioNazionaleImpiegati { get; set; }
        public string Matricola { get; set; }
        public bool? swTfrTesoreria { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// TipoEnte is a required int that starts at 0. This class does not restrict it to any set
        /// of values, so readers must handle any int.
        /// </summary>
        public int TipoEnte { get; set; }
        public bool? swEsclusioneInvio { get; set; }
        public string DAComune { get; set; }
        public int? DACida { get; set; }
        public int? DATipoDitta2 { get; set; }
        public string Csc { get; set; }
        public string CodAutorizzazione { get; set; }
        public int? DATipoDitta1 { get; set; }
        public bool? swCtrMalattiaSeparati { get; set; }
        public int? ForzaSemestrePrecedente { get; set; }
        public bool? swRiduzioneIscrittiIvs { get; set; }
        public bool? swCtrMalattiaAggiuntivi { get; set; }
        public string EnpalsCategoria { get; set; }
        public string EnpalsSede { get; set; }
        public int? DAProgressivo { get; set; }
        public bool? DAswAccentramento { get; set; }
        /// <summary>
        /// DAswRiallineamento is an int? although the sw-prefixed flags around it are bool?, so it
        /// can hold any integer rather than only two states.
        /// </summary>
        public int? DAswRiallineamento { get; set; }
        public string TipoPosizione { get; set; }
        public string DATipoRegistro { get; set; }
        /// <summary>
        /// The Nave string columns from here to LuogoIscrizioneNave, and the two Nave flags after
        /// them, are separate optional values with no cross-check in this class.
        /// </summary>
        public string DenominazioneNave { get; set; }
        public string NrIscrizioneNave { get; set; }
        public string ClassificazioneNave { get; set; }
        public string TipoNave { get; set; }
        public string NumeroImoNave { get; set; }
        public string LuogoIscrizioneNave { get; set; }
        public bool? swCinqueTonnellateNave { get; set; }
        public bool? swInternazionaleNave { get; set; }
        public bool? swRapportoATerra { get; set; }
        public bool? swEsclusioneAnfDm { get; set; }
        public string DATipoAgevolazione { get; set; }
        public string ContoExIpsema { get; set; }
        public string CertificatoExIpsema { get; set; }
        public bool? swFondoResiduale { get; set; }
        public bool? swIndicazioneRS { get; set; }
        public byte? DACodiceAssociazione { get; set; }
        public bool? swBloccaForza { get; set; }
        public bool? swANFCigDeroga { get; set; }
        public bool? swFondoBilaterale { get; set; }
        public bool? swVersamentoCIGS { get; set; }
        public int? IdFondoSolidarietaINPS { get; set; }
        public int? CodiceTravaso { get; set; }
        public virtual List<uniemensazienda>? uniemensazienda { get; set; }
        public virtual List<uniemensdipendenti>? uniemensdipendenti { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual casseedili casseedili { get; set; }
        /// <summary>
        /// The third reference navigation. Like aziende and casseedili, the constructor leaves it
        /// null.
        /// </summary>
        public virtual casseediliconticorrenti casseediliconticorrenti { get; set; }
        public virtual List<aziendeappaltocommessa>? aziendeappaltocommessa { get; set; }
        public virtual List<aziendeattivitaenti>? aziendeattivitaenti { get; set; }
        public virtual List<aziendeentiintegrazioni>? aziendeentiintegrazioni { get; set; }
        public virtual List<autorizzazionicig>? autorizzazionicig { get; set; }
        public virtual List<datiedililavoratore>? datiedililavoratore { get; set; }
        public virtual List<uniemensenpals>? uniemensenpals { get; set; }
        public virtual List<aziendeentireferenteunico>? aziendeentireferenteunico { get; set; }
        public virtual List<uniemenspaposizione>? uniemenspaposizione { get; set; }
        public virtual List<rapportilavoroanf>? rapportilavoroanf { get; set; }

        /// <summary>
        /// Starts all eleven collections as empty lists so dependent rows can be added to a new
        /// instance without null checks.
        /// </summary>
        public aziendeenti()
        {
            this.uniemensazienda = new List<uniemensazienda>();
            this.uniemensdipendenti = new List<uniemensdipendenti>();
            this.aziendeappaltocommessa = new List<aziendeappaltocommessa>();
            this.aziendeattivitaenti = new List<aziendeattivitaenti>();
            this.aziendeentiintegrazioni = new List<aziendeentiintegrazioni>();
            this.autorizzazionicig = new List<autorizzazionicig>();
            this.datiedililavoratore = new List<datiedililavoratore>();
            this.uniemensenpals = new List<uniemensenpals>();
            this.aziendeentireferenteunico = new List<aziendeentireferenteunico>();
            this.uniemenspaposizione = new List<uniemenspaposizione>();
            this.rapportilavoroanf = new List<rapportilavoroanf>();
        }
    }
}
