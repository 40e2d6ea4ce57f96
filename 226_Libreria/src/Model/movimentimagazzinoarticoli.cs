/*
 * Entity Framework entity for the movimentimagazzinoarticoli table, a line under one
 * movimentimagazzino row, numbered by the int Rigo. It holds optional links to deposito,
 * documentimagazzino, articoli (a second time through IdArticoloSian), unitamisure, annotazioni
 * and tecnici, plus a required IdSottoconto beside a schedecontabili navigation. Nullable decimals
 * hold quantities, prices, discounts, totals and the utif, sian and Conai figures, and five child
 * lists are started empty by the constructor.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella movimentimagazzinoarticoli
    /// </summary>
    public class movimentimagazzinoarticoli
    {
        public int Id { get; set; }
        public int? IdAnnotazioni { get; set; }
        /// <summary>
        /// IdMovimentoMagazzino is required, so every line belongs to one movimentimagazzino, which
        /// lists it in movimentimagazzinoarticoli.
        /// </summary>
        public int IdMovimentoMagazzino { get; set; }
        public int? IdDeposito { get; set; }
        public int? IdDocumentoMagazzino { get; set; }
        public int? IdArticolo { get; set; }
        public int? IdUnitaMisura { get; set; }
        /// <summary>
        /// CodiceIva is a string code, not an int id.
        /// </summary>
        public string CodiceIva { get; set; }
        public int IdSottoconto { get; set; }
        public int? IdArticoloSian { get; set; }
        public int? IdTecnicoFirma { get; set; }
        /// <summary>
        /// CoefficienteCaricoScarico and the Imputata quantity and price sit beside the plain
        /// Quantita and PrezzoUnitario, so a line carries two quantity and price pairs; nothing in
        /// this class keeps them in step.
        /// </summary>
        public decimal? CoefficienteCaricoScarico { get; set; }
        public decimal? QuantitaImputata { get; set; }
        public decimal? QuantitaMisura01 { get; set; }
        public decimal? QuantitaMisura02 { get; set; }
        public decimal? QuantitaMisura03 { get; set; }
        public decimal? PrezzoUnitarioImputato { get; set; }
        /// <summary>
        /// These line discounts are stored separately from the parent row's own Sconto01 to
        /// Sconto03.
        /// </summary>
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? PrezzoUnitarioIvato { get; set; }
        /// <summary>
        /// TotaleImponibile, TotaleImposta and Totale are stored and not computed here, so a change
        /// to Quantita or PrezzoUnitario leaves them as they were.
        /// </summary>
        public decimal? TotaleImponibile { get; set; }
        public decimal? TotaleImposta { get; set; }
        public decimal? Totale { get; set; }
        /// <summary>
        /// The utif and sian fields are all nullable, so lines that do not use them can leave them
        /// null.
        /// </summary>
        public decimal? utifCapacita { get; set; }
        public decimal? utifGrado01 { get; set; }
        public decimal? utifGrado02 { get; set; }
        public decimal? utifLitriAnidri { get; set; }
        public decimal? utifLitriIdrati { get; set; }
        public decimal? utifValoreUnitarioAccise { get; set; }
        public decimal? utifValoreAccise { get; set; }
        public decimal? sianQuantitaPerditeCali { get; set; }
        public decimal? sianCapacitaConfezione { get; set; }
        /// <summary>
        /// The Conai fields repeat the same pattern of a quantity, a unit price and three totals in
        /// their own columns.
        /// </summary>
        public decimal? QuantitaConai { get; set; }
        public decimal? PrezzoUnitarioConai { get; set; }
        public decimal? TotaleImponibileConai { get; set; }
        public decimal? TotaleImpostaConai { get; set; }
        public decimal? TotaleConai { get; set; }
        /// <summary>
        /// FERiferimentoNumero is a decimal?, while the reference fields that follow are nullable
        /// ints.
        /// </summary>
        public decimal? FERiferimentoNumero { get; set; }
        /// <summary>
        /// IdEvasione and IdProvenienza are nullable ints with no navigation in this class.
        /// </summary>
        public int? IdEvasione { get; set; }
        public int? IdProvenienza { get; set; }
        public string TipoRigo { get; set; }
        public string DescrizioneRigo { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public int Rigo { get; set; }
        public DateTime? DataAbbattimento { get; set; }
        public int? DurataAbbattimento { get; set; }
        public DateTime? DataStoccaggio { get; set; }
        public int? Temperatura { get; set; }
        public virtual List<movimentimagazzinodistinta>? movimentimagazzinodistinta { get; set; }
        public virtual List<movimentazionearticoli>? movimentazionearticoli { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual movimentimagazzino movimentimagazzino { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual documentimagazzino documentimagazzino { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        /// <summary>
        /// articoli_IdArticoloSian is the second articoli navigation, told apart from articoli by
        /// its suffix.
        /// </summary>
        public virtual articoli articoli_IdArticoloSian { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual List<movimentitagliecolori>? movimentitagliecolori { get; set; }
        public virtual List<datiferighimovimenti>? datiferighimovimenti { get; set; }
        public virtual List<movimentimagazzinoesistenza>? movimentimagazzinoesistenza { get; set; }

        /// <summary>
        /// The constructor starts all five lists empty, so a new line can take child rows without
        /// null checks.
        /// </summary>
        public movimentimagazzinoarticoli()
        {
            this.movimentimagazzinodistinta = new List<movimentimagazzinodistinta>();
            this.movimentazionearticoli = new List<movimentazionearticoli>();
            this.movimentitagliecolori = new List<movimentitagliecolori>();
            this.datiferighimovimenti = new List<datiferighimovimenti>();
            this.movimentimagazzinoesistenza = new List<movimentimagazzinoesistenza>();
        }
    }
}
