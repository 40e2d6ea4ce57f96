/*
 * Carries one employment relationship's figures for the printed report: identity and region data,
 * deduction amounts, cost components, day counts and the monthly payslip rows in ListaCedolini.
 * Four read-only properties derive totals on every read by chaining the stored nullable amounts
 * through FunzioniNumeriche.AggiungiValore and SottraiValore, so the totals reflect the current
 * field values and are never stored. The constructor creates an empty ListaCedolini, so callers
 * can add rows without a null check.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace Irap.Model
{
    public class IrapStampa
    {
        public bool swApprendista { get; set; }
        public int IdRegione { get; set; }
        public string Regione { get; set; }
        public int Sede { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public bool swDeduzioneIrapStagionali { get; set; }
        public DateTime DataAssunzione { get; set; }
        public string CodiceFiscale { get; set; }
        public string RagionprineVane { get; set; }
        public string TipoAssunzione { get; set; }
        public decimal? PercentualePartTime { get; set; }
        public decimal? Deduzione1850 { get; set; }
        public decimal? DeduzioneApprendisti { get; set; }
        public decimal? DeduzioneDisabili { get; set; }
        public decimal? DeduzioneCfl { get; set; }
        public decimal? DeduzioneInfortuni { get; set; }
        public bool swSvantaggiatoDlgs21623 { get; set; }
        /// <summary>
        /// Combines Deduzione1850, DeduzioneApprendisti, DeduzioneDisabili and DeduzioneCfl in that
        /// order. How null amounts are treated depends on AggiungiValore.
        /// </summary>
        public decimal? Deduzione1Totale
        {
            get
            {
                decimal? n = Deduzione1850;
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneApprendisti);
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneDisabili);
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneCfl);
                return n;
            }
        }
        /// <summary>
        /// Uses the same chain as Deduzione1Totale but starts from DeduzioneApprendisti, so
        /// Deduzione1850 is left out.
        /// </summary>
        public decimal? DeduzioneIS4
        {
            get
            {
                decimal? n = DeduzioneApprendisti;
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneDisabili);
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneCfl);
                return n;
            }
        }
        /// <summary>
        /// Deduzioni1, Deduzioni2 and Deduzioni3 are plain integers set by callers and are not
        /// derived from the decimal totals around them.
        /// </summary>
        public int Deduzioni1 { get; set; }
        public decimal? DeduzioneForfettaria { get; set; }
        public decimal? DeduzioniContributive { get; set; }
        /// <summary>
        /// Combines only DeduzioneForfettaria and DeduzioniContributive.
        /// </summary>
        public decimal? Deduzione2Totale
        {
            get
            {
                decimal? n = DeduzioneForfettaria;
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioniContributive);
                return n;
            }
        }
        public int Deduzioni2 { get; set; }
        public decimal? CtrInailCaricoCollaboratori { get; set; }
        public decimal? Retribuzioni { get; set; }
        public decimal? Contributi { get; set; }
        public decimal? Incentivi { get; set; }
        public decimal? AddizionaliCIG { get; set; }
        public decimal? Tfr { get; set; }
        public decimal? Inail { get; set; }
        public decimal? CostoDipendente { get; set; }
        public decimal? DeduzioneIncrementoOccupazionale { get; set; }
        public int Deduzioni3 { get; set; }
        public decimal? DeduzioniNette { get; set; }
        public decimal? GiorniD { get; set; }
        public decimal? GiorniI { get; set; }
        public decimal? GiorniEffettivi { get; set; }
        public decimal? Rivalutazione { get; set; }
        public decimal? RivalutazioneTesoreria { get; set; }
        public decimal? CtrEnpaia { get; set; }
        public decimal? Eccedenze { get; set; }
        public int? NumeroCostoResiduo { get; set; }
        public decimal? CostoResiduo { get; set; }
        public decimal? CostoResiduoStagionali { get; set; }
        /// <summary>
        /// Starts from DeduzioneInfortuni, adds the four first-group deductions and CostoResiduo,
        /// and subtracts Eccedenze last. Deduzione2Totale and DeduzioneIncrementoOccupazionale are
        /// not part of this value.
        /// </summary>
        public decimal? ValoreNetto
        {
            get
            {
                decimal? n = DeduzioneInfortuni;
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneApprendisti);
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneDisabili);
                n = FunzioniNumeriche.AggiungiValore(n, DeduzioneCfl);
                n = FunzioniNumeriche.AggiungiValore(n, Deduzione1850);
                n = FunzioniNumeriche.AggiungiValore(n, CostoResiduo);
                n = FunzioniNumeriche.SottraiValore(n, Eccedenze);
                return n;
            }
        }
        /// <summary>
        /// The property has a public setter, so a caller can replace the list created by the
        /// constructor, including with null.
        /// </summary>
        public ObservableCollection<IrapMese> ListaCedolini { get; set; }

        public IrapStampa()
        {
            ListaCedolini = new ObservableCollection<IrapMese>();
        }
    }
}
