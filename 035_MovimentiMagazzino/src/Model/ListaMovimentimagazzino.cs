/*
 * Plain row types for warehouse movement lists and lookups: document rows with totals, state and
 * colours, draft rows, per-article movement lines, substitute articles, order quantities and stock
 * per deposit. They carry data only. Nullable members mark values that may be missing, and the
 * Brush members let a row hold its own colours for a WPF view.
 */
using System;
using System.Windows.Media;
using Libreria;

#nullable disable
namespace MovimentiMagazzino.Model
{
    public class ListaMovimentimagazzino
    {
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string NumeroDocumentoDx { get; set; }
        public int IdDocumentoMagazzino { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string SottoTipoDocumento { get; set; }
        public string TipoDocumento { get; set; }
        public string TipoRichiesta { get; set; }
        /// <summary>
        /// Nullable, unlike IdDocumentoMagazzino, so a row can exist with no request type id.
        /// </summary>
        public int? IdTipoRichiesta { get; set; }
        public string Descrizione { get; set; }
        public decimal TotaleDocumento { get; set; }
        public decimal TotaleImponibile { get; set; }
        public decimal TotaleImposta { get; set; }
        /// <summary>
        /// Non-nullable decimals such as this one read as 0 when never set, so a missing balance
        /// cannot be told apart from a zero one.
        /// </summary>
        public decimal SaldoPArtita { get; set; }
        public string Deposito { get; set; }
        public string DepositoCollegato { get; set; }
        public string StatoEvasione { get; set; }
        /// <summary>
        /// Nullable bool: true, false and null are three distinct states, and null is what an unset
        /// row holds.
        /// </summary>
        public bool? swImpegnoFatturato { get; set; }
        public bool swSelezione { get; set; }
        public int? IdDestinazione { get; set; }
        public string RiferimentiDocumento { get; set; }
        public string NumeroColli { get; set; }
        public string TipoGiornoConsegna { get; set; }
        public DateTime? GiornoConsegna { get; set; }
        /// <summary>
        /// Brush from System.Windows.Media; it stays null unless assigned, and then a bound view
        /// gets no colour from the row.
        /// </summary>
        public Brush ColoreLock { get; set; }
        public bool? swCopiaDocumentoFirmata { get; set; }
        public string Utente { get; set; }
        public string UtenteModifica { get; set; }
        public string UtenteVisualizza { get; set; }
        public Brush ColoreSaldoBack { get; set; }
    }

    public class ListaBozze
    {
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string RiferimentiDocumento { get; set; }
    }

    public class Movimentiarticolo
    {
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string DescrizioneRichiesta { get; set; }
        public string Deposito { get; set; }
        public int Rigo { get; set; }
        public string TipoRigo { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? QuantitaEvasa { get; set; }
        /// <summary>
        /// Stored as given; nothing here derives it from Quantita and QuantitaEvasa, so whoever
        /// fills the row must keep the three consistent.
        /// </summary>
        public decimal? QuantitaDaEvadere { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? TotaleImponibile { get; set; }
    }

    /// <summary>
    /// Unlike the other list rows, this one derives from ZENRELORModel.
    /// </summary>
    public class ListaArticoliSostitutivi : ZENRELORModel
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Nullable, so an unknown stock stays null rather than reading as zero.
        /// </summary>
        public decimal? Esistenza { get; set; }
    }

    public class ListaOrdini
    {
        public int Id { get; set; }
        public decimal? QuantitaImputata { get; set; }
        public decimal? Evaso { get; set; }
    }

    public class Giacenzaarticolo
    {
        public string Deposito { get; set; }
        public string DescrizioneDeposito { get; set; }
        public decimal EsistenzaIniziale { get; set; }
    }
}
