/*
 * Describes one row of the warehouse movements print as plain properties with no change
 * notification, so a row is a snapshot: changes made after it is filled are not signalled to a
 * bound view. Rows are filled by property name, so a property renamed here stops receiving its
 * value.
 */
namespace Stampamovimenti.Model
{
    /// <summary>
    /// One row of the movements print: a warehouse movement line with its header's data (copied
    /// by name from the movement read), or an article's total row.
    /// </summary>
    public class ListaStampa
    {
        /// <summary>
        /// Value-type members such as Id, Sezionale, DataDocumento, DocumentoNumero,
        /// IdDocumentoMagazzino and Rigo hold their defaults (zero, or the minimum date) when a row
        /// does not fill them.
        /// </summary>
        public int Id { get; set; }
        public int IdMovimentoMagazzino { get; set; }
        public short Sezionale { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int DocumentoNumero { get; set; }
        /// <summary>
        /// The nullable members stay null where no value is copied in, which keeps them apart from
        /// a real zero.
        /// </summary>
        public int? IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdAgente { get; set; }
        public int? IdDepositoMovmag { get; set; }
        public int? IdDepositoCollegato { get; set; }
        public int IdDocumentoMagazzino { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string TipoDocumento { get; set; }
        public int Rigo { get; set; }
        public string TipoRigo { get; set; }
        public int? IdArticolo { get; set; }
        public string CodiceArticolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public string GruppoMerceologico { get; set; }
        public string GruppoPrimoLivello { get; set; }
        public string GruppoSecondoLivello { get; set; }
        public int? IdUnitaMisura { get; set; }
        public string UnitaMisura { get; set; }
        /// <summary>
        /// The discounts, quantities, prices and totals are all nullable decimals, so a row without
        /// them prints empty rather than as zero.
        /// </summary>
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? QuantitaImputata { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? PrezzoUnitarioImputato { get; set; }
        public decimal? PrezzoUnitarioIvato { get; set; }
        public decimal? TotaleImponibile { get; set; }
        public decimal? TotaleImposta { get; set; }
        public string RagionprineVane { get; set; }
        public string Email { get; set; }
        public string Utente { get; set; }
        public string UtenteModifica { get; set; }
        public int? idDestinazione { get; set; }
        public string DepositoCarico { get; set; }
        public string DepositoScarico { get; set; }
    }
}
