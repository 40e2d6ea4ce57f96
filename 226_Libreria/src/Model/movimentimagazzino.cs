/*
 * Entity Framework entity for the movimentimagazzino table, a parent row with a DataDocumento, a
 * Sezionale, an IdNumeratoreDocumenti and a NumeroDocumento, under a required aziende row, a
 * required clifor and a required agenti. Most other links are nullable ints that sit beside a
 * navigation: two to deposito, clifordestinazioni, listinovendita, two to portospedizioni,
 * referenti, vettori, four to tipiincassi, two to primanota, causalitrasporto, centricosto,
 * aziendeappalto, aziendecantieri and datife. Its child rows sit in six lists that the constructor
 * starts empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentimagazzino
    /// </summary>
    public class movimentimagazzino
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAzienda is a short, unlike the int ids of the other links.
        /// </summary>
        public short IdAzienda { get; set; }
        public int? IdDocumentiMagazzino { get; set; }
        public int IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDepositoCollegato { get; set; }
        public int? IdDestinazione { get; set; }
        public int? IdListinoVendita { get; set; }
        /// <summary>
        /// CodicePagamento and EsenzioneIva are string codes, not int ids.
        /// </summary>
        public string CodicePagamento { get; set; }
        public string EsenzioneIva { get; set; }
        public string Iban { get; set; }
        /// <summary>
        /// IdAgente is a required int, so every row needs an agenti value, unlike most links here,
        /// which are nullable.
        /// </summary>
        public int IdAgente { get; set; }
        public int? IdTipoPorto { get; set; }
        public int? IdTipoSpedizione { get; set; }
        public int? IdReferente { get; set; }
        public int? IdVettore { get; set; }
        /// <summary>
        /// The four incasso slots pair IdTipoIncasso0N with ImportoIncasso0N and the
        /// tipiincassi_IdTipoIncasso0N navigation, for N from 1 to 4.
        /// </summary>
        public int? IdTipoIncasso01 { get; set; }
        public int? IdTipoIncasso02 { get; set; }
        public int? IdTipoIncasso03 { get; set; }
        public int? IdTipoIncasso04 { get; set; }
        /// <summary>
        /// IdPrimaNota and IdPrimaNotaIncassoPagamento both point at primanota, through the
        /// primanota navigation and the primanota_IdPrimaNotaIncassoPagamento navigation
        /// respectively.
        /// </summary>
        public int? IdPrimaNota { get; set; }
        public int? IdCausaleTrasporto { get; set; }
        public int? IdPrimaNotaIncassoPagamento { get; set; }
        public int? IdCentroCosto { get; set; }
        public int? IdAppaltoCommessa { get; set; }
        public int? IdCantiere { get; set; }
        public int? IdDatiFe { get; set; }
        /// <summary>
        /// These three Sconto fields belong to the parent row and are separate from the Sconto01 to
        /// Sconto03 fields on each movimentimagazzinoarticoli line.
        /// </summary>
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? SpeseImponibili01 { get; set; }
        public decimal? SpeseImponibili02 { get; set; }
        public decimal? SpeseIncasso01 { get; set; }
        public decimal? SpeseIncasso02 { get; set; }
        public decimal? SpeseEsente01 { get; set; }
        public decimal? SpeseEsente02 { get; set; }
        /// <summary>
        /// The totals are stored values; nothing in this class recomputes them from the child
        /// lists, so editing lines leaves them as they were unless other code updates them.
        /// </summary>
        public decimal? TotaleImponibile { get; set; }
        public decimal? TotaleImposta { get; set; }
        public decimal? TotaleDocumento { get; set; }
        public decimal? ImportoOfferta { get; set; }
        public decimal? RitenutaAcconto { get; set; }
        public decimal? Peso { get; set; }
        public decimal? Volume { get; set; }
        public decimal? ScontoCassa { get; set; }
        public decimal? ImportoIncasso01 { get; set; }
        public decimal? ImportoIncasso02 { get; set; }
        public decimal? ImportoIncasso03 { get; set; }
        public decimal? ImportoIncasso04 { get; set; }
        public decimal? PesoNetto { get; set; }
        public decimal? HACCPTemperatura { get; set; }
        public decimal? ContributoENPAMMensile { get; set; }
        public decimal? ContributoENPAMConguaglio { get; set; }
        /// <summary>
        /// DataDocumento is required, while OraRegistrazione is a separate nullable TimeSpan rather
        /// than part of the date.
        /// </summary>
        public DateTime DataDocumento { get; set; }
        public TimeSpan? OraRegistrazione { get; set; }
        /// <summary>
        /// IdFatturaDifferita is a nullable int with no navigation in this class.
        /// </summary>
        public int? IdFatturaDifferita { get; set; }
        /// <summary>
        /// Sezionale is a byte from 0 to 255. NumeroDocumento is text, so it sorts as text: for
        /// example, "10" comes before "9".
        /// </summary>
        public byte Sezionale { get; set; }
        public int IdNumeratoreDocumenti { get; set; }
        public string NumeroDocumento { get; set; }
        /// <summary>
        /// Both flags are bool?, so each may be true, false or unset.
        /// </summary>
        public bool? swFatturaRicevuta { get; set; }
        public bool? swSospeso { get; set; }
        /// <summary>
        /// Utente and UtenteModifica are free strings with no navigation to another row.
        /// </summary>
        public string Utente { get; set; }
        public string UtenteModifica { get; set; }
        /// <summary>
        /// EnowebIdMovimento is a nullable int with no navigation here.
        /// </summary>
        public int? EnowebIdMovimento { get; set; }
        /// <summary>
        /// The five utif fields are strings.
        /// </summary>
        public string utifCodiceUfficio { get; set; }
        public string utifPosizioneFiscale { get; set; }
        public string utifRegistro { get; set; }
        public string utifStoccaggio { get; set; }
        public string utifNumeroDasXE { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual documentimagazzino documentimagazzino { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual deposito deposito { get; set; }
        /// <summary>
        /// deposito_IdDepositoCollegato is the second deposito navigation, told apart from deposito
        /// by its suffix.
        /// </summary>
        public virtual deposito deposito_IdDepositoCollegato { get; set; }
        public virtual clifordestinazioni clifordestinazioni { get; set; }
        public virtual listinovendita listinovendita { get; set; }
        public virtual tipipagamenti tipipagamenti { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual agenti agenti { get; set; }
        /// <summary>
        /// Both portospedizioni navigations share one target type and are told apart by their
        /// IdTipoPorto and IdTipoSpedizione suffixes.
        /// </summary>
        public virtual portospedizioni portospedizioni_IdTipoPorto { get; set; }
        public virtual portospedizioni portospedizioni_IdTipoSpedizione { get; set; }
        public virtual referenti referenti { get; set; }
        public virtual vettori vettori { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso01 { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso02 { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso03 { get; set; }
        public virtual tipiincassi tipiincassi_IdTipoIncasso04 { get; set; }
        public virtual primanota primanota { get; set; }
        public virtual causalitrasporto causalitrasporto { get; set; }
        public virtual primanota primanota_IdPrimaNotaIncassoPagamento { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual aziendeappalto aziendeappalto { get; set; }
        public virtual aziendecantieri aziendecantieri { get; set; }
        public virtual datife datife { get; set; }
        /// <summary>
        /// The child lists are virtual, so EF can lazy-load them when proxies are enabled.
        /// </summary>
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual List<movimentimagazzinoconti>? movimentimagazzinoconti { get; set; }
        public virtual List<movimentimagazzinoiva>? movimentimagazzinoiva { get; set; }
        public virtual List<partite>? partite { get; set; }
        public virtual List<provvigioni>? provvigioni { get; set; }
        /// <summary>
        /// movimentiapparticoli rows also belong to a movimentiapp row, so this list holds only the
        /// lines whose IdMovimentiMagazzino points to this row.
        /// </summary>
        public virtual List<movimentiapparticoli>? movimentiapparticoli { get; set; }

        /// <summary>
        /// The constructor starts all six lists empty, so a new parent row can take child rows
        /// before its first save without null checks.
        /// </summary>
        public movimentimagazzino()
        {
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.movimentimagazzinoconti = new List<movimentimagazzinoconti>();
            this.movimentimagazzinoiva = new List<movimentimagazzinoiva>();
            this.partite = new List<partite>();
            this.provvigioni = new List<provvigioni>();
            this.movimentiapparticoli = new List<movimentiapparticoli>();
        }
    }
}
