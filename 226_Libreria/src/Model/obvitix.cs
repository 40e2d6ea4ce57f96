/*
 * Holds a single wide row of settings. It carries ids of related records (a cancellation policy,
 * ctrhotel, five canali and several reparti), colour strings for booking and tableau views, print
 * margins, telephone charge values, and login and key strings for outside services. Almost every
 * column is nullable, so readers must treat null as unset rather than as zero or false. DataLavoro
 * is the one DateTime without a ?; on a new instance it holds DateTime.MinValue until assigned.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella obvitix
    /// </summary>
    public class obvitix
    {
        public int Id { get; set; }
        public int? IdCancellationPolicy { get; set; }
        public int? IdCtrHotel { get; set; }
        public int? IdCanalePassanti { get; set; }
        public int? IdCanaleEventi { get; set; }
        public int? IdCanalePortali { get; set; }
        public int? IdCanaleBookingEngine { get; set; }
        public int? IdCanale { get; set; }
        public int? IdArrangiamentoDefault { get; set; }
        public string CodiceIvaServiziAlberghieri { get; set; }
        /// <summary>
        /// These are nullable decimals. Null means nothing is configured, not 0, and multiplying by
        /// a null TelefonoMoltiplicatoreCosto yields null rather than a number.
        /// </summary>
        public decimal? TelefonoValoreScatto { get; set; }
        public decimal? TelefonoMoltiplicatoreCosto { get; set; }
        /// <summary>
        /// These flags are bool? with three states. Tests must use == true or GetValueOrDefault(),
        /// because a plain if on a bool? does not compile.
        /// </summary>
        public bool? swBuildingAutomation { get; set; }
        public bool? swCentralinoAttivo { get; set; }
        public bool? swPayTV { get; set; }
        public string IdURW { get; set; }
        public bool? swAutomatismoCamereDaRifare { get; set; }
        public DateTime DataLavoro { get; set; }
        public string ColoreBookingOccupata { get; set; }
        public string ColoreBookingPrenotata { get; set; }
        public string ColoreTableauOccupata { get; set; }
        public string ColoreTableauLibera { get; set; }
        public string ColoreTableauArrivo { get; set; }
        public string ColoreTableauPartenza { get; set; }
        public string ColoreTableauPartenzaArrivo { get; set; }
        public string ColoreTableauChiusa { get; set; }
        /// <summary>
        /// These print layout values for the conto are int?. This class enforces no range on them.
        /// </summary>
        public int? ContoMargineSuperiore { get; set; }
        public int? ContoNumeroRighe { get; set; }
        public int? ContoMargineSinistro { get; set; }
        public int? ContoMargineDestro { get; set; }
        public int? EnowebIdAzienda { get; set; }
        public string EnowebLogin { get; set; }
        public string EnowebPassword { get; set; }
        /// <summary>
        /// The four reparti ids, numbered 1 to 4, and IdRepartoFrigobar have no navigation
        /// properties here. Only the raw id is available.
        /// </summary>
        public int? IdRepartoQuota1 { get; set; }
        public int? IdRepartoQuota2 { get; set; }
        public int? IdRepartoQuota3 { get; set; }
        public int? IdRepartoQuota4 { get; set; }
        public string ColoreBookingPartita { get; set; }
        public string ColoreBookingPassante { get; set; }
        public string PrivateKeyPassportScan { get; set; }
        public string PublicKeyPassportScan { get; set; }
        public int? owneridFacileCheckin { get; set; }
        public string userFacileCheckin { get; set; }
        public string pwdFacileCheckin { get; set; }
        public int? POTipo { get; set; }
        public string POId { get; set; }
        public string POAlias { get; set; }
        public string POChiaveSegreta { get; set; }
        public string TelefonoCodiceAddebito { get; set; }
        public int? TelefonoIdPiano { get; set; }
        public string TelefonoAreaLocale { get; set; }
        public int? TelefonoIdPianoLocale { get; set; }
        public int? TelefonoArrotondamentoAddebito { get; set; }
        public int? IdRepartoFrigobar { get; set; }
        /// <summary>
        /// byte? limits the copy count to 0–255 when it is set.
        /// </summary>
        public byte? NumeroCopieBuono { get; set; }
        public virtual cancellationpolicy cancellationpolicy { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        /// <summary>
        /// These are five navigations of the same type canali. Each matches one of the five canali
        /// ids above by its suffix, so type alone does not tell them apart.
        /// </summary>
        public virtual canali canali_IdCanalePassanti { get; set; }
        public virtual canali canali_IdCanaleEventi { get; set; }
        public virtual canali canali_IdCanalePortali { get; set; }
        public virtual canali canali_IdCanaleBookingEngine { get; set; }
        public virtual canali canali_IdCanale { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual codiciiva codiciiva { get; set; }
    }
}
