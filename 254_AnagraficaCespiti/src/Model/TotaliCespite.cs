/*
 * Plain data holders for the asset screens and prints: the totals of an asset's movements, a
 * year's quotas open to change, and the rows of the list, register and super/hyper depreciation
 * prints. They are auto-properties with no logic and, unlike the condominium models, no change
 * notification. Unset members keep the C# defaults: 0 for numbers, null for strings and nullable
 * rates, DateTime.MinValue for dates.
 */
using System;

namespace AnagraficaCespiti.Model
{
    /// <summary>
    /// The totals of an asset's movements up to a date (CalcoloTotali).
    /// </summary>
    public class TotaliCespite
    {
        /// <summary>
        /// Amounts are decimal, so totals of many movements add up without binary rounding; each
        /// stays 0 until the calculation sets it.
        /// </summary>
        public decimal Acquisto { get; set; }
        public DateTime DataAcquisto { get; set; }
        /// <summary>
        /// These dates are non-nullable, so an asset without such a date holds DateTime.MinValue
        /// rather than null.
        /// </summary>
        public DateTime DataInizioUtilizzo { get; set; }
        public DateTime DataAcquistoAlienazione { get; set; }
        /// <summary>
        /// A year number held as an int, not a date; it reads 0 until set.
        /// </summary>
        public int AnnoUltimoAmmortamento { get; set; }
        public decimal Rivalutazioni { get; set; }
        public decimal Svalutazioni { get; set; }
        public decimal PlusvalenzeReinvestite { get; set; }
        public decimal SpeseIncrementative { get; set; }
        public decimal NoteCredito { get; set; }
        public decimal ValoreLordo { get; set; }
        public decimal FondoOrdinario { get; set; }
        public decimal FondoAnticipato { get; set; }
        public decimal NonDeducibile { get; set; }
        public decimal Vendite { get; set; }
        public decimal Perdite { get; set; }
        public decimal Minusvalenze { get; set; }
        public decimal Plusvalenze { get; set; }
        public decimal ValoreNetto { get; set; }
        public string TipoBene { get; set; }
        /// <summary>
        /// The rate here is a whole-number int, while QuoteModifica.Aliquota is a decimal and can
        /// carry fractions.
        /// </summary>
        public int PercentualeAliquota { get; set; }
    }

    /// <summary>
    /// One asset's quotas of a year (ModificaCalcolo): the fund movement (FO or FA) and the
    /// non-deductible one (ND), each with its movement id (0: none).
    /// </summary>
    public class QuoteModifica
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Voce { get; set; }
        public string TipoQuota { get; set; }
        public decimal Aliquota { get; set; }
        public int IdFondo { get; set; }
        public decimal Fondo { get; set; }
        public int IdNonDeducibile { get; set; }
        public decimal NonDeducibile { get; set; }
    }

    /// <summary>
    /// A row of the asset list print (AnagraficaCespitiElenco.rdlc).
    /// </summary>
    public class StampaElenco
    {
        /// <summary>
        /// StampaElenco carries the same amounts as TotaliCespite plus the asset's code,
        /// description, item and purchase year, and leaves out the sale date, the asset type and
        /// the rate.
        /// </summary>
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Voce { get; set; }
        public int AnnoAcquisto { get; set; }
        public decimal Acquisto { get; set; }
        public DateTime DataAcquisto { get; set; }
        public DateTime DataInizioUtilizzo { get; set; }
        public int AnnoUltimoAmmortamento { get; set; }
        public decimal Rivalutazioni { get; set; }
        public decimal Svalutazioni { get; set; }
        public decimal PlusvalenzeReinvestite { get; set; }
        public decimal SpeseIncrementative { get; set; }
        public decimal NoteCredito { get; set; }
        public decimal ValoreLordo { get; set; }
        public decimal FondoOrdinario { get; set; }
        public decimal FondoAnticipato { get; set; }
        public decimal NonDeducibile { get; set; }
        public decimal Vendite { get; set; }
        public decimal Perdite { get; set; }
        public decimal Minusvalenze { get; set; }
        public decimal Plusvalenze { get; set; }
        public decimal ValoreNetto { get; set; }
    }

    /// <summary>
    /// A row of the asset register (AnagraficaCespitiLibro.rdlc): one movement of an asset,
    /// grouped by item and purchase year (IdGruppo).
    /// </summary>
    public class StampaLibro
    {
        /// <summary>
        /// Rows that share IdGruppo form one group in the register, but the class does not compute
        /// it, so whoever fills the rows must give the same value to rows of the same item and
        /// purchase year.
        /// </summary>
        public int IdGruppo { get; set; }
        public string Voce { get; set; }
        public string DescrizioneVoce { get; set; }
        public int AnnoAcquisto { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public int CodiceFornitore { get; set; }
        public string RagionprineVaneFornitore { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime DataMovimento { get; set; }
        public int AnnoMovimento { get; set; }
        public string TipoMovimento { get; set; }
        public decimal Acquisto { get; set; }
        public decimal Rivalutazioni { get; set; }
        public decimal Svalutazioni { get; set; }
        public decimal PlusvalenzeReinvestite { get; set; }
        public decimal SpeseIncrementative { get; set; }
        public decimal NoteCredito { get; set; }
        /// <summary>
        /// Here the ordinary rate is a string while the anticipated one is a nullable decimal, so a
        /// row can carry text in the first and no value at all in the second.
        /// </summary>
        public string AliquotaOrdinaria { get; set; }
        public decimal FondoOrdinario { get; set; }
        public decimal? AliquotaAnticipata { get; set; }
        public decimal FondoAnticipato { get; set; }
        /// <summary>
        /// FondoAmmortamento is a field of its own beside FondoOrdinario and FondoAnticipato;
        /// nothing in the class ties it to their sum.
        /// </summary>
        public decimal FondoAmmortamento { get; set; }
        public decimal NonDeducibile { get; set; }
        public decimal Utile { get; set; }
        public decimal Perdita { get; set; }
        public decimal ValoreNetto { get; set; }
        public string BeneVenduto { get; set; }
    }

    /// <summary>
    /// A row of the super/hyper depreciation print (AnagraficaCespitiSuperIper.rdlc).
    /// </summary>
    public class SuperIperAmmortamento
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Voce { get; set; }
        public int AnnoAcquisto { get; set; }
        /// <summary>
        /// In this print the ordinary rate is a nullable decimal, unlike the string in StampaLibro,
        /// so the two reports take the rate in different types.
        /// </summary>
        public decimal? AliquotaOrdinaria { get; set; }
        public decimal FondoOrdinario { get; set; }
        public decimal FondoSuper { get; set; }
        public decimal FondoIper { get; set; }
    }
}
