/*
 * Plain data carriers with no logic, each shaped as one row of a report's data source. Rows of
 * different classes are tied together only by their Gruppo text: the detail lines and the totals
 * of one group carry the same Gruppo, and so do a registration of collections or payments and its
 * accounts. Amounts that may be absent are decimal?, so a report can tell an empty value from
 * zero. AllegatiIva instead uses plain decimal, whose fields start at 0.
 */
using System;

namespace RegistriIva.Model
{
    /// <summary>
    /// Rigo del registro IVA stampato (report RegistriIva.rdlc): un rigo per ogni rigo IVA della
    /// registrazione, raggruppato per attività, sezionale e periodo (Gruppo).
    /// </summary>
    public class RegistriIva
    {
        /// <summary>
        /// Several lines share this Id when a registration has more than one VAT line.
        /// </summary>
        public int IdPrimaNotaIva { get; set; }
        /// <summary>
        /// Key shared with the totals of the same group in TotaliRegistriIva and TotaliStampa.
        /// </summary>
        public string Gruppo { get; set; }
        public int CodiceAttivita { get; set; }
        public string DescrizioneAttivita { get; set; }
        public string DescrizioneAtecoFin { get; set; }
        public string RegistroIva { get; set; }
        public string DescrizioneRegistroIva { get; set; }
        public int Sezionale { get; set; }
        public string DescrizioneSezionale { get; set; }
        public int ProtocolloIva { get; set; }
        /// <summary>
        /// Nullable, so it may be absent, while ProtocolloIva, a plain int, always has a value.
        /// </summary>
        public int? ProtocolloIvaBis { get; set; }
        public int Mese { get; set; }
        public int Rigo { get; set; }
        /// <summary>
        /// A string, not a DateTime, so the date reaches the report already as text.
        /// </summary>
        public string DataStampa { get; set; }
        public int Sottoconto { get; set; }
        public string DescrizioneRigo { get; set; }
        /// <summary>
        /// Nullable like the amounts below, so an empty cell stays distinct from a zero amount.
        /// </summary>
        public decimal? TotaleRegistrazione { get; set; }
        public string CodiceIva { get; set; }
        public decimal? AliquotaIva { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Imposta { get; set; }
        public decimal? IndetraibilitaIva { get; set; }
        /// <summary>
        /// The same flag is carried over to the totals as swOmaggio in TotaliRegistriIva and
        /// TotaliStampa.
        /// </summary>
        public bool swOmaggio { get; set; }
        public string Note { get; set; }
    }

    /// <summary>
    /// Totale di un codice IVA per gruppo e tipo di totale ("P" periodo, "A" annuale).
    /// </summary>
    public class TotaliRegistriIva
    {
        public string Gruppo { get; set; }
        /// <summary>
        /// Together with Gruppo and CodiceIva it singles out one total, so a code of a group can
        /// appear once as a "P" total and once as an "A" total.
        /// </summary>
        public string TipoTotali { get; set; }
        public string CodiceIva { get; set; }
        public string DescrizioneCodiceIva { get; set; }
        public decimal? AliquotaIva { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Imposta { get; set; }
        public decimal? ImpostaIndetraibile { get; set; }
        public bool swOmaggio { get; set; }
    }

    /// <summary>
    /// Rigo dei totali stampati: due codici IVA affiancati.
    /// </summary>
    public class TotaliStampa
    {
        /// <summary>
        /// Fields ending in 01 hold the first code of the printed line and those ending in 02 the
        /// second; a group with five codes would need three lines.
        /// </summary>
        public string Gruppo { get; set; }
        public string TipoTotali { get; set; }
        public string DescrizioneTitolo { get; set; }
        /// <summary>
        /// Plain DateTime values, so every totals line always carries a start and an end date.
        /// </summary>
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string CodiceIva01 { get; set; }
        public decimal? AliquotaIva01 { get; set; }
        public string DescrizioneCodiceIva01 { get; set; }
        public decimal? Imponibile01 { get; set; }
        public decimal? Imposta01 { get; set; }
        public decimal? ImpostaIndetraibile01 { get; set; }
        public bool swOmaggio01 { get; set; }
        public string CodiceIva02 { get; set; }
        public decimal? AliquotaIva02 { get; set; }
        public string DescrizioneCodiceIva02 { get; set; }
        public decimal? Imponibile02 { get; set; }
        public decimal? Imposta02 { get; set; }
        public decimal? ImpostaIndetraibile02 { get; set; }
        public bool swOmaggio02 { get; set; }
    }

    /// <summary>
    /// Totali riepilogativi annuali dei sezionali, nella forma di TotaliStampa.
    /// </summary>
    public class TotaliStampaAnnuali : TotaliStampa
    {
    }

    /// <summary>
    /// Registrazione del registro incassi/pagamenti (report RegistriIncassiPagamenti.rdlc).
    /// </summary>
    public class RegistriIncassiPagamenti
    {
        public int IdPrimaNota { get; set; }
        public string Gruppo { get; set; }
        public int Protocollo { get; set; }
        public int CodiceAttivita { get; set; }
        public string DescrizioneAttivita { get; set; }
        public string DescrizioneAtecoFin { get; set; }
        public DateTime DataRegistrazione { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string TipoPartita { get; set; }
        public int CodicePartita { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        /// <summary>
        /// Both nullable, so a registration can fill one column and leave the other empty.
        /// </summary>
        public decimal? Incasso { get; set; }
        public decimal? Pagamento { get; set; }
    }

    /// <summary>
    /// Conti della registrazione di incasso/pagamento, legati a essa da Gruppo.
    /// </summary>
    public class RegistriIncassiPagamentiDettagli
    {
        public string Gruppo { get; set; }
        public string TipoPartita { get; set; }
        public int CodicePartita { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// One account's amount; the accounts of a registration share its Gruppo.
        /// </summary>
        public decimal? Importo { get; set; }
    }

    /// <summary>
    /// Rigo IVA di prima nota di un cliente o fornitore (RegistriIvaProvider.GetListaEC).
    /// </summary>
    public class ListaIva
    {
        public int IdPriman { get; set; }
        public DateTime DataRegistrazione { get; set; }
        public DateTime? DataDocumento { get; set; }
        public int NumeroRegistrazione { get; set; }
        /// <summary>
        /// Contropartita, TipoContropartita and IdCausaleContabile may be missing, unlike
        /// DataRegistrazione and NumeroRegistrazione, which always have a value.
        /// </summary>
        public int? Contropartita { get; set; }
        public string TipoContropartita { get; set; }
        public int? IdCausaleContabile { get; set; }
        public string CodiceIva { get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Imposta { get; set; }
    }

    /// <summary>
    /// Totali annuali di un cliente o fornitore per tipo di operazione (report AllegatiIva.rdlc).
    /// </summary>
    public class AllegatiIva
    {
        public string TipoClifor { get; set; }
        public int IdClifor { get; set; }
        public string RagionprineVane { get; set; }
        public string ParivaCodfis { get; set; }
        public int NumeroDocumenti { get; set; }
        /// <summary>
        /// Every amount is a non-nullable decimal starting at 0, so a kind of operation the party
        /// never had prints 0 rather than an empty cell.
        /// </summary>
        public decimal Imponibile { get; set; }
        public decimal Imposta { get; set; }
        public decimal NonImponibile { get; set; }
        public decimal Esente { get; set; }
        public decimal Escluso { get; set; }
        public decimal ImpostaNonEsposta { get; set; }
        public decimal ReverseCharge { get; set; }
        public decimal ImpostaNonAfferente { get; set; }
        public decimal Art8 { get; set; }
        /// <summary>
        /// Totale is a field of its own; nothing here computes it from the other amounts.
        /// </summary>
        public decimal Totale { get; set; }
    }
}
