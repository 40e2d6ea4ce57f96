/*
 * Recomputes the older contribution incentives for one employee row of the monthly calculation and
 * books them on the payslip's ordinary accounting prospect. Each incentive family is a separate
 * check on the row's two code slots, IncentivoTipo and IncentivoTipo2, so a row carrying codes of
 * two families goes through both. A family first posts the negated amounts stored last time. Then,
 * when the row has a taxable base, it posts the new amount and writes it back to IncentivoImporto
 * or IncentivoImporto2 so the next run can reverse it. Most families take their amounts from
 * provider methods, subtract what the same person's other rows in PosizioneCalcolo.Dipendenti
 * already hold, and some keep recovery amounts as tags on the row.
 */
using CalcoliMensili.Model;
using Deleghe.Model;
using Libreria;
using Main;
using System.Collections.Generic;
using System.Linq;

namespace CalcoliMensili.VVModel
{
    public partial class CalcoliMensiliVVM
    {
        /// <summary>
        /// Overwrites the row's two incentive amount fields and, for the TRIE, BIEN, BSUD and OCGI
        /// families, replaces the row's recovery tags. The reversal step at the start of each
        /// family is what lets the method run again on the same row: it negates the amounts left on
        /// the row, and for most families on the person's other rows too, before new ones are
        /// posted.
        /// </summary>
        internal void CalcoloIncentiviVecchi(Uniemensdipendenti dipendente, Cedolini cedolino, Posizioni posizione)
        {
            // Every reversal multiplies by this -1. An old amount of 120 is posted as -120 under
            // the same code and number as the entry it cancels.
            int moltiplicatore = -1;
            // Year and month packed as yyyymm for the date gates below. AnnoCorrente 2019 and
            // MeseCorrente 4 give 201904, so a check like >= 201904 passes from April 2019 on.
            int datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;

            // DL76 is checked in the first slot only; a DL76 code in IncentivoTipo2 does not enter
            // this block.
            if (dipendente.IncentivoTipo == "DL76")
            {
                // Every block asks for the prospect of this payslip and posts both its reversal
                // and its new entry to that pc.
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // The reversal is posted before the Imponibile check. With a null or zero base the
                // old amount is removed, nothing new is posted, and IncentivoImporto keeps bridator
                // previous value.
                ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto * moltiplicatore);
                // The new amount is built only from a non-null, non-zero Imponibile.
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    // A third of the taxable base, capped at 650 on the next line. Example:
                    // Imponibile 1500 gives 500, which is kept; Imponibile 2400 gives 800, which
                    // is cut to 650.
                    decimal imp = (decimal)(dipendente.Imponibile.Value / 3);
                    if (imp > 650) imp = 650;
                    // A second cap applies when the contribution type is not "00" or the first
                    // qualification is "5": the amount may not exceed the total contribution minus
                    // the worker's share.
                    if (dipendente.TipoContribuzione != "00" || dipendente.Qualifica1 == "5")
                    {
                        decimal cts = dipendente.Contributo.ToDecimal() - dipendente.ContributoLavoratore.ToDecimal();
                        // Example: Contributo 700 and ContributoLavoratore 150 leave cts 550, so
                        // an imp of 650 drops to 550. Only an upper cap is applied, so a negative
                        // cts makes imp negative too.
                        if (imp > cts) imp = cts;
                    }
                    // Stored on the row before posting, so the next run's reversal above negates
                    // exactly the amount that goes on the prospect now.
                    dipendente.IncentivoImporto = imp;
                    // Posted with the same code and number as the reversal, so the old and new
                    // entries pair up.
                    ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto);
                }
            }
            // These three codes in the first slot share the percentage rule. The second slot is
            // handled separately below with bridator own amount field.
            if (dipendente.IncentivoTipo == "DI79" || dipendente.IncentivoTipo == "DI67" || dipendente.IncentivoTipo == "DI45")
            {
                // As with DL76, the first-slot reversal does not depend on the taxable base.
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto * moltiplicatore);
                // With no taxable base the old amount stays reversed and IncentivoImporto is left
                // unchanged.
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    // 70 percent for DI79 and DI45, 35 percent for DI67.
                    decimal perc = 70;
                    if (dipendente.IncentivoTipo == "DI67") perc = 35;
                    // Percentage of the full taxable base, rounded to two decimals. Example:
                    // Imponibile 1000 gives 700.00 for DI79 or DI45 and 350.00 for DI67.
                    dipendente.IncentivoImporto = Libreria.FunzioniNumeriche.Arrotonda(((decimal)dipendente.Imponibile.Value * perc / 100), 2);
                    ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto);
                }
            }
            // The second slot runs its own check. A row with a DI code in both slots posts two
            // reversals and two new amounts, each computed on the full Imponibile.
            if (dipendente.IncentivoTipo2 == "DI79" || dipendente.IncentivoTipo2 == "DI67" || dipendente.IncentivoTipo2 == "DI45")
            {
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // Reverses IncentivoImporto2 only; the slot-one amount was handled in the block
                // above.
                ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto2 * moltiplicatore);
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal perc = 70;
                    if (dipendente.IncentivoTipo2 == "DI67") perc = 35;
                    // Same percentage rule as slot one, written to the second amount field.
                    dipendente.IncentivoImporto2 = Libreria.FunzioniNumeriche.Arrotonda(((decimal)dipendente.Imponibile.Value * perc / 100), 2);
                    ProspettoContabileAggiungi(pc, "CI", 11, false, dipendente.IncentivoImporto2);
                }
            }
            // TRIE is accepted in either slot, but only when the payslip footer carries
            // AliquotaRiduzioneL1902015. Without it nothing in this block runs, not even the
            // reversal. Unlike the DI blocks, both slots are handled together.
            if ((dipendente.IncentivoTipo == "TRIE" || dipendente.IncentivoTipo2 == "TRIE") && cedolino.Piede.AliquotaRiduzioneL1902015 != null)
            {
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // Sums the slot-one TRIE amounts over every row of the position with the same
                // CodiceFiscale, this row included. LINQ Sum over decimal? skips nulls and returns
                // 0 when no row matches.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == "TRIE").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                // The same sum for rows whose second slot holds TRIE.
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == "TRIE").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                // Both sums make up the total to reverse. Example: this row holds 180 in slot one
                // and another row of the same person holds 120 in slot two, so 300 is reversed.
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                // The reversal is skipped when the combined total is null or zero, so no zero
                // entry reaches the prospect.
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // The recovery amount of the previous run is kept as an L700 tag on the row, not
                // in the incentive fields.
                var recuperorid = dipendente.Tags.FirstOrDefault(x => x.Causale == "L700");
                if (recuperorid != null)
                {
                    // Reverses the previous recovery. Only the first tag with causale L700 is
                    // reversed and removed.
                    ProspettoContabileAggiungi(pc, "CI", 2, false, recuperorid.Importo * moltiplicatore);
                    // The tag is dropped so the new one registered below does not sit next to a
                    // stale one.
                    dipendente.Tags.Remove(recuperorid);
                }

                // With no taxable base the reversals stand and no new amounts or tags are created,
                // while the row's amount fields still hold the values just reversed.
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // The provider fills two ref values for this employment relationship and
                    // month: the amount taken in and the amount recovered. Both start at 0, so if
                    // the provider leaves them untouched, nothing is due.
                    provider.CalcoloIncentivoTRIE(cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    // The posted total is the sum of both parts; only importopresoin is split
                    // across the person's rows.
                    importodovuto = importopresoin + importorecupero;
                    // This row's share starts from the amount taken in and is reduced below by
                    // what the person's other rows already hold.
                    decimal importoinpaga = importopresoin;
                    // Amounts already stored on the person's other rows for the same family.
                    // Excluding this row by reference keeps bridator own stale value out of the
                    // subtraction.
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x=> x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == "TRIE").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == "TRIE").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    // Example: the provider gives 300 taken in and other rows hold 120, leaving
                    // 180 for this row. If the other rows hold more than 300, the result is
                    // negative and is stored as it is.
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    // Slot one is written when it holds TRIE; otherwise the block's entry check
                    // means TRIE is in slot two.
                    if (dipendente.IncentivoTipo == "TRIE")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;

                    // A non-zero recovery becomes a new L700 tag on the row, which the next run
                    // reverses in the tag step above.
                    if (importorecupero != 0)
                    {
                        RegistraTag(posizione, dipendente, "L700", null, null, null, importorecupero);
                    }
                    // Posts the full due amount, recovery included. Example: 300 taken in plus 50
                    // recovered posts 350, while the row stores its share and the tag holds 50.
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // BIEN runs only from April 2016 on: a year above 2016, or 2016 with a month above 3.
            // This gate reads the year and month directly rather than datapagamento.
            if ((dipendente.IncentivoTipo == "BIEN" || dipendente.IncentivoTipo2 == "BIEN") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && ((AnnoCorrente > 2016) || (AnnoCorrente == 2016 && MeseCorrente > 3)))
            {
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // Same person-wide reversal sum as for TRIE, over the BIEN code in either slot.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == "BIEN").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == "BIEN").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                // As for TRIE, a null or zero total posts no reversal.
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // BIEN keeps bridator recovery under causale L702, separate from the TRIE tag, so the
                // two families never reverse each other's recovery.
                var recuperorid = dipendente.Tags.FirstOrDefault(x => x.Causale == "L702");
                if (recuperorid != null)
                {
                    // Reverses and removes the first L702 tag only.
                    ProspettoContabileAggiungi(pc, "CI", 2, false, recuperorid.Importo * moltiplicatore);
                    dipendente.Tags.Remove(recuperorid);
                }
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // The BIEN provider method fills the same pair of ref values as the TRIE one.
                    provider.CalcoloIncentivoBIEN(cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    // Other rows of the same person with BIEN in slot one; this row is excluded by
                    // reference, as for TRIE.
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo == "BIEN").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && x.IncentivoTipo2 == "BIEN").Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "BIEN")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;

                    // Unlike TRIE, the recovery is tagged here but left out of the posting.
                    if (importorecupero != 0)
                    {
                        RegistraTag(posizione, dipendente, "L702", null, null, null, importorecupero);

                        // importodovuto minus importorecupero equals importopresoin, so this posts
                        // only the amount taken in. Example: 300 taken in and 50 recovered posts
                        // 300 and tags 50.
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto - importorecupero);
                    }
                    else
                    {
                        // With no recovery importodovuto equals importopresoin, so both branches
                        // post the amount taken in, where TRIE posts the sum.
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    }
                }
            }
            // BSUD and D367 form one family, accepted in either slot, from April 2017 on (a year
            // above 2017, or 2017 with a month above 3), and only with AliquotaRiduzioneL1902015
            // on the footer.
            if ((dipendente.IncentivoTipo == "BSUD" || dipendente.IncentivoTipo2 == "BSUD" || dipendente.IncentivoTipo == "D367" || dipendente.IncentivoTipo2 == "D367") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && ((AnnoCorrente > 2017) || (AnnoCorrente == 2017 && MeseCorrente > 3)))
            {
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // The reversal sum covers both codes of the family together, so a person whose
                // rows mix BSUD and D367 has all of them reversed at once.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "BSUD" || x.IncentivoTipo == "D367")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "BSUD" || x.IncentivoTipo2 == "D367")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // Recovery causale: L704 by default, L705 when either slot of this row holds D367.
                // Example: BSUD in slot one and D367 in slot two picks L705.
                string causalerecupero = "L704";
                if (dipendente.IncentivoTipo == "D367" || dipendente.IncentivoTipo2 == "D367") causalerecupero = "L705";

                // Only the tag under this row's chosen causale is reversed; a tag under the
                // family's other causale stays on the row.
                var recuperorid = dipendente.Tags.FirstOrDefault(x => x.Causale == causalerecupero);
                if (recuperorid != null)
                {
                    ProspettoContabileAggiungi(pc, "CI", 2, false, recuperorid.Importo * moltiplicatore);
                    dipendente.Tags.Remove(recuperorid);
                }
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // One provider method serves both codes, and the code itself is not passed to
                    // it.
                    provider.CalcoloIncentivoBSUD(cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "BSUD" || x.IncentivoTipo == "D367")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "BSUD" || x.IncentivoTipo2 == "D367")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    // Slot one is written when it holds either family code; otherwise the amount
                    // goes to slot two.
                    if (dipendente.IncentivoTipo == "BSUD" || dipendente.IncentivoTipo == "D367")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;

                    if (importorecupero != 0)
                    {
                        // The new recovery tag uses the same causale that was reversed above, so
                        // the next run finds it.
                        RegistraTag(posizione, dipendente, causalerecupero, null, null, null, importorecupero);

                        // Posts importopresoin, as in the BIEN block.
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto - importorecupero);
                    }
                    else
                    {
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    }
                }
            }
            // OCGI and D394 form one family with the same April 2017 gate and footer condition as
            // BSUD.
            if ((dipendente.IncentivoTipo == "OCGI" || dipendente.IncentivoTipo2 == "OCGI" || dipendente.IncentivoTipo == "D394" || dipendente.IncentivoTipo2 == "D394") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && ((AnnoCorrente > 2017) || (AnnoCorrente == 2017 && MeseCorrente > 3)))
            {
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "OCGI" || x.IncentivoTipo == "D394")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "OCGI" || x.IncentivoTipo2 == "D394")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // L706 by default, L708 when either slot of this row holds D394.
                string causalerecupero = "L706";
                if (dipendente.IncentivoTipo == "D394" || dipendente.IncentivoTipo2 == "D394") causalerecupero = "L708";

                // As for BSUD, only the tag under the chosen causale is reversed and removed.
                var recuperorid = dipendente.Tags.FirstOrDefault(x => x.Causale == causalerecupero);
                if (recuperorid != null)
                {
                    ProspettoContabileAggiungi(pc, "CI", 2, false, recuperorid.Importo * moltiplicatore);
                    dipendente.Tags.Remove(recuperorid);
                }
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // This provider method is the only one in this method that also receives the
                    // row's Qualifica3.
                    provider.CalcoloIncentivoOCGI(cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero, dipendente.Qualifica3);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "OCGI" || x.IncentivoTipo == "D394")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    // The exclusion list matches the reversal sum, both family codes in slot two.
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "OCGI" || x.IncentivoTipo2 == "D394")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "OCGI" || dipendente.IncentivoTipo == "D394")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;

                    if (importorecupero != 0)
                    {
                        RegistraTag(posizione, dipendente, causalerecupero, null, null, null, importorecupero);

                        // Posts importodovuto minus importorecupero, which equals importopresoin.
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto - importorecupero);
                    }
                    else
                    {
                        // With no recovery this is importopresoin as well.
                        ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    }
                }
            }
            // GECO, GAPP and GALT form one family from March 2018 (datapagamento >= 201803). From
            // this family on, no recovery tags are kept: the whole due amount, recovery included,
            // is posted.
            if ((dipendente.IncentivoTipo == "GECO" || dipendente.IncentivoTipo2 == "GECO" || dipendente.IncentivoTipo == "GAPP" || dipendente.IncentivoTipo2 == "GAPP" || dipendente.IncentivoTipo == "GALT" || dipendente.IncentivoTipo2 == "GALT") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201803)
            {
                // riferimA picks the code passed to the provider. It starts from slot one and each
                // later match overwrites it, so GALT in slot two has the last word. Example: slot
                // one GECO and slot two GAPP give GAPP; slot one GAPP and slot two GECO also give
                // GAPP, because the slot-one GAPP check comes after the slot-two GECO check.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "GECO") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "GAPP") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "GAPP") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "GALT") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "GALT") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // The reversal totals cover all three codes for the same person, in both slots.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "GECO" || x.IncentivoTipo == "GAPP" || x.IncentivoTipo == "GALT")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "GECO" || x.IncentivoTipo2 == "GAPP" || x.IncentivoTipo2 == "GALT")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // With no tags in this family, the reversal above covers only the stored amounts.
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // The chosen code is passed first, so one provider method serves all three
                    // codes.
                    provider.CalcoloIncentivoGECO(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "GECO" || x.IncentivoTipo == "GAPP" || x.IncentivoTipo == "GALT")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "GECO" || x.IncentivoTipo2 == "GAPP" || x.IncentivoTipo2 == "GALT")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    // Slot one is written when it holds any of the three codes, otherwise slot
                    // two.
                    if (dipendente.IncentivoTipo == "GECO" || dipendente.IncentivoTipo == "GAPP" || dipendente.IncentivoTipo == "GALT")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    // Posts importopresoin plus importorecupero, while the row keeps only its
                    // share of the amount taken in.
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // NEET, DION, IONC and NETC from April 2018 (datapagamento >= 201804).
            if ((dipendente.IncentivoTipo == "NEET" || dipendente.IncentivoTipo2 == "NEET" || dipendente.IncentivoTipo == "DION" || dipendente.IncentivoTipo2 == "DION" || dipendente.IncentivoTipo == "IONC" || dipendente.IncentivoTipo2 == "IONC" || dipendente.IncentivoTipo == "NETC" || dipendente.IncentivoTipo2 == "NETC") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201804)
            {
                // Same last-match-wins choice as in the GECO block, over four codes; NETC in slot
                // two is checked last.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NEET") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "DION") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "DION") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "IONC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IONC") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "NETC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NETC") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);

                // Reversal totals over the four codes for the same person, in slot one here and
                // slot two on the next line.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "NEET" || x.IncentivoTipo == "DION" || x.IncentivoTipo == "IONC" || x.IncentivoTipo == "NETC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "NEET" || x.IncentivoTipo2 == "DION" || x.IncentivoTipo2 == "IONC" || x.IncentivoTipo2 == "NETC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                // The new amount is built only with a non-zero taxable base; the reversal above
                // has already been posted.
                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // NEET provider, told which of the four codes applies through riferimA.
                    provider.CalcoloIncentivoNEET(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "NEET" || x.IncentivoTipo == "DION" || x.IncentivoTipo == "IONC" || x.IncentivoTipo == "NETC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "NEET" || x.IncentivoTipo2 == "DION" || x.IncentivoTipo2 == "IONC" || x.IncentivoTipo2 == "NETC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "NEET" || dipendente.IncentivoTipo == "DION" || dipendente.IncentivoTipo == "IONC" || dipendente.IncentivoTipo == "NETC")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    // The full due amount is posted, as in the GECO block.
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // This family shares the NEET provider calculation and passes bridator own code through
            // riferimA.
            if ((dipendente.IncentivoTipo == "OMEZ" || dipendente.IncentivoTipo2 == "OMEZ" || dipendente.IncentivoTipo == "DEMO" || dipendente.IncentivoTipo2 == "DEMO" || dipendente.IncentivoTipo == "MEZC" || dipendente.IncentivoTipo2 == "MEZC" || dipendente.IncentivoTipo == "IOMC" || dipendente.IncentivoTipo2 == "IOMC") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201804)
            {
                // Same override order as the NEET block, ending here with IOMC in slot two.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "OMEZ") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "DEMO") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "DEMO") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "MEZC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "MEZC") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "IOMC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IOMC") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);

                // Reversal sum over the four codes of this family, kept apart from the NEET
                // family's sum even though both use the same provider method.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "OMEZ" || x.IncentivoTipo == "DEMO" || x.IncentivoTipo == "MEZC" || x.IncentivoTipo == "IOMC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "OMEZ" || x.IncentivoTipo2 == "DEMO" || x.IncentivoTipo2 == "MEZC" || x.IncentivoTipo2 == "IOMC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // Same provider call as the NEET family; only riferimA differs.
                    provider.CalcoloIncentivoNEET(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    // The exclusion lists the same four codes as the reversal sum, in a different
                    // order, so the sets match.
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "OMEZ" || x.IncentivoTipo == "DEMO" || x.IncentivoTipo == "IOMC" || x.IncentivoTipo == "MEZC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "OMEZ" || x.IncentivoTipo2 == "DEMO" || x.IncentivoTipo2 == "IOMC" || x.IncentivoTipo2 == "MEZC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "OMEZ" || dipendente.IncentivoTipo == "DEMO" || dipendente.IncentivoTipo == "MEZC" || dipendente.IncentivoTipo == "IOMC")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // NE19, NEDE, NEGE and NEC9 from April 2019 (datapagamento >= 201904), again through
            // the NEET provider.
            if ((dipendente.IncentivoTipo == "NE19" || dipendente.IncentivoTipo2 == "NE19" || dipendente.IncentivoTipo == "NEDE" || dipendente.IncentivoTipo2 == "NEDE" || dipendente.IncentivoTipo == "NEGE" || dipendente.IncentivoTipo2 == "NEGE" || dipendente.IncentivoTipo == "NEC9" || dipendente.IncentivoTipo2 == "NEC9") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201904)
            {
                // Last match wins, with NEC9 in slot two checked last.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NE19") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "NEDE") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NEDE") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "NEGE") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NEGE") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "NEC9") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "NEC9") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);

                // Reversal totals over this family's four codes for the same person.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "NE19" || x.IncentivoTipo == "NEDE" || x.IncentivoTipo == "NEGE" || x.IncentivoTipo == "NEC9")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "NE19" || x.IncentivoTipo2 == "NEDE" || x.IncentivoTipo2 == "NEGE" || x.IncentivoTipo2 == "NEC9")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // NEET provider with one of this family's codes.
                    provider.CalcoloIncentivoNEET(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "NE19" || x.IncentivoTipo == "NEDE" || x.IncentivoTipo == "NEGE" || x.IncentivoTipo == "NEC9")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "NE19" || x.IncentivoTipo2 == "NEDE" || x.IncentivoTipo2 == "NEGE" || x.IncentivoTipo2 == "NEC9")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "NE19" || dipendente.IncentivoTipo == "NEDE" || dipendente.IncentivoTipo == "NEGE" || dipendente.IncentivoTipo == "NEC9")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // IOSS and ISOD from July 2019 (datapagamento >= 201907).
            if ((dipendente.IncentivoTipo == "IOSS" || dipendente.IncentivoTipo2 == "IOSS" || dipendente.IncentivoTipo == "ISOD" || dipendente.IncentivoTipo2 == "ISOD") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201907)
            {
                // Only slot two can override the default here: slot one ISOD stays as it is, and
                // slot two ISOD beats slot two IOSS. Example: slot one IOSS and slot two ISOD pass
                // ISOD.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IOSS") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo2 == "ISOD") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);

                // Reversal totals over both codes for the same person.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IOSS" || x.IncentivoTipo == "ISOD")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IOSS" || x.IncentivoTipo2 == "ISOD")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // IOSS provider method, with the chosen code.
                    provider.CalcoloIncentivoIOSS(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IOSS" || x.IncentivoTipo == "ISOD")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IOSS" || x.IncentivoTipo2 == "ISOD")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    // Slot one is written when it holds either code, otherwise slot two.
                    if (dipendente.IncentivoTipo == "IOSS" || dipendente.IncentivoTipo == "ISOD")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // IOLA, ILAV, IOLC and ILAC share the April 2019 start with the NE19 family but use
            // their own provider method.
            if ((dipendente.IncentivoTipo == "IOLA" || dipendente.IncentivoTipo2 == "IOLA" || dipendente.IncentivoTipo == "ILAV" || dipendente.IncentivoTipo2 == "ILAV" || dipendente.IncentivoTipo == "IOLC" || dipendente.IncentivoTipo2 == "IOLC" || dipendente.IncentivoTipo == "ILAC" || dipendente.IncentivoTipo2 == "ILAC") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 201904)
            {
                // Last match wins, with ILAC in slot two checked last.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IOLA") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "ILAV") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "ILAV") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "IOLC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IOLC") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "ILAC") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "ILAC") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);

                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IOLA" || x.IncentivoTipo == "ILAV" || x.IncentivoTipo == "IOLC" || x.IncentivoTipo == "ILAC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IOLA" || x.IncentivoTipo2 == "ILAV" || x.IncentivoTipo2 == "IOLC" || x.IncentivoTipo2 == "ILAC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // IOLA provider method, with the chosen code.
                    provider.CalcoloIncentivoIOLA(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IOLA" || x.IncentivoTipo == "ILAV" || x.IncentivoTipo == "IOLC" || x.IncentivoTipo == "ILAC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IOLA" || x.IncentivoTipo2 == "ILAV" || x.IncentivoTipo2 == "IOLC" || x.IncentivoTipo2 == "ILAC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "IOLA" || dipendente.IncentivoTipo == "ILAV" || dipendente.IncentivoTipo == "IOLC" || dipendente.IncentivoTipo == "ILAC")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // IREC and IRST from January 2020 (datapagamento >= 202001).
            if ((dipendente.IncentivoTipo == "IREC" || dipendente.IncentivoTipo2 == "IREC" || dipendente.IncentivoTipo == "IRST" || dipendente.IncentivoTipo2 == "IRST") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202001)
            {
                // Slot two IREC, then slot one IRST, then slot two IRST override the default in
                // that order.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IREC") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "IRST") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "IRST") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IREC" || x.IncentivoTipo == "IRST")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IREC" || x.IncentivoTipo2 == "IRST")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // IREC provider method, with the chosen code.
                    provider.CalcoloIncentivoIREC(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "IREC" || x.IncentivoTipo == "IRST")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "IREC" || x.IncentivoTipo2 == "IRST")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "IREC" || dipendente.IncentivoTipo == "IRST")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                }
            }
            // RIOC alone, from July 2021 (datapagamento >= 202107).
            if ((dipendente.IncentivoTipo == "RIOC" || dipendente.IncentivoTipo2 == "RIOC") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202107)
            {
                // Since one slot must hold RIOC to get here, riferimA is always RIOC in this
                // block.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "RIOC") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // Reversal totals over the RIOC code for the same person, in both slots.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "RIOC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "RIOC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // RIOC provider method; its two ref values are combined as in the other
                    // families.
                    provider.CalcoloIncentivoRIOC(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "RIOC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "RIOC")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "RIOC")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    // After posting, the row's share is passed with the code and the employment
                    // relationship Id; the literal RIOC here equals riferimA.
                    IncentivoInfoAggCorrente(dipendente, "RIOC", importoinpaga, cedolino.Rapporto.Id);
                }
            }

            // Recomputed from the same AnnoCorrente and MeseCorrente, so it holds the same yyyymm
            // value as at the top.
            datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;
            // GI36 and GI48 from September 2021, and only when the relationship has no
            // DataTrasformazioneTI or the payslip variant's Decorrenza is on or after it. Example:
            // a Decorrenza before the transformation date skips the whole block, reversal
            // included.
            if ((dipendente.IncentivoTipo == "GI36" || dipendente.IncentivoTipo2 == "GI36" || dipendente.IncentivoTipo == "GI48" || dipendente.IncentivoTipo2 == "GI48") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202109 && (cedolino.Rapporto.DataTrasformazioneTI.IsNullOrZero() || (cedolino.Rapporto.DataTrasformazioneTI.IsNullOrZero() == false && cedolino.Variante.Decorrenza >= cedolino.Rapporto.DataTrasformazioneTI)))
            {
                // Slot two GI36, then slot one GI48, then slot two GI48 override the default.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "GI36") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "GI48") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "GI48") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "GI36" || x.IncentivoTipo == "GI48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "GI36" || x.IncentivoTipo2 == "GI48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // GI36 provider method, with the chosen code.
                    provider.CalcoloIncentivoGI36(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "GI36" || x.IncentivoTipo == "GI48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "GI36" || x.IncentivoTipo2 == "GI48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "GI36" || dipendente.IncentivoTipo == "GI48")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    // Passes riferimA, so the recorded code is whichever of GI36 or GI48 was
                    // chosen above.
                    IncentivoInfoAggCorrente(dipendente, riferimA, importoinpaga, cedolino.Rapporto.Id);
                }
            }

            // Same yyyymm value once again.
            datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;
            // EG36 and EG48 from July 2023, with the same DataTrasformazioneTI condition as GI36.
            if ((dipendente.IncentivoTipo == "EG36" || dipendente.IncentivoTipo2 == "EG36" || dipendente.IncentivoTipo == "EG48" || dipendente.IncentivoTipo2 == "EG48") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202307 && (cedolino.Rapporto.DataTrasformazioneTI.IsNullOrZero() || (cedolino.Rapporto.DataTrasformazioneTI.IsNullOrZero() == false && cedolino.Variante.Decorrenza >= cedolino.Rapporto.DataTrasformazioneTI)))
            {
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "EG36") riferimA = dipendente.IncentivoTipo2;
                if (dipendente.IncentivoTipo == "EG48") riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "EG48") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "EG36" || x.IncentivoTipo == "EG48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "EG36" || x.IncentivoTipo2 == "EG48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // EG36 provider method, with the chosen code.
                    provider.CalcoloIncentivoEG36(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "EG36" || x.IncentivoTipo == "EG48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "EG36" || x.IncentivoTipo2 == "EG48")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "EG36" || dipendente.IncentivoTipo == "EG48")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    // Records the share under the chosen EG code for this relationship.
                    IncentivoInfoAggCorrente(dipendente, riferimA, importoinpaga, cedolino.Rapporto.Id);
                }
            }

            // Same yyyymm value once again.
            datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;
            // INDO has bridator own gate and sums, but bridator amount comes from the GI36 provider method
            // with INDO passed as the code.
            if ((dipendente.IncentivoTipo == "INDO" || dipendente.IncentivoTipo2 == "INDO") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202111)
            {
                // INDO from November 2021, with no transformation-date condition.
                string riferimA = dipendente.IncentivoTipo;
                if (dipendente.IncentivoTipo2 == "INDO") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "INDO")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "INDO")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // The GI36 provider method receives INDO as the code.
                    provider.CalcoloIncentivoGI36(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "INDO")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "INDO")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "INDO")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    IncentivoInfoAggCorrente(dipendente, riferimA, importoinpaga, cedolino.Rapporto.Id);
                }
            }

            // Same yyyymm value once again.
            datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;
            // ED23 from November 2021, with no transformation-date condition.
            if ((dipendente.IncentivoTipo == "ED23" || dipendente.IncentivoTipo2 == "ED23") && cedolino.Piede.AliquotaRiduzioneL1902015 != null && datapagamento >= 202111)
            {
                string riferimA = dipendente.IncentivoTipo;
                // Within this block riferimA always ends up ED23.
                if (dipendente.IncentivoTipo2 == "ED23") riferimA = dipendente.IncentivoTipo2;
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "ED23")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "ED23")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // The amount comes from the EG36 provider method with ED23 as the code.
                    provider.CalcoloIncentivoEG36(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "ED23")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "ED23")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    if (dipendente.IncentivoTipo == "ED23")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    // Records the share under ED23 for this relationship.
                    IncentivoInfoAggCorrente(dipendente, riferimA, importoinpaga, cedolino.Rapporto.Id);
                }
            }

            // Same yyyymm value once again.
            datapagamento = (int)(AnnoCorrente * 100) + MeseCorrente;
            // TURI is gated on the employment relationship's incentive codes, not on the row's,
            // and only for payments from July through September 2022 inclusive. Example: 202210
            // fails the upper bound and skips the block entirely.
            if ((cedolino.Rapporto.IncentivoTipo == "TURI" || cedolino.Rapporto.IncentivoTipo2 == "TURI") && (datapagamento >= 202207 && datapagamento <= 202209) && cedolino.Piede.AliquotaRiduzioneL1902015 != null)
            {
                // The code is fixed because the entry check does not say which slot of the
                // relationship holds it.
                string riferimA = "TURI";
                Prospetticontabili pc = IdentificaProspettiContabiliOrdinario(cedolino);
                // The sums still look at the rows' own slots, so rows whose IncentivoTipo fields
                // do not hold TURI add nothing to the reversal even when the block runs.
                var impingrese = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "TURI")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                var impingrese2 = PosizioneCalcolo.Dipendenti.Where(x => x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "TURI")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                decimal? importoinc = impingrese.AggiungiValore(impingrese2);
                if (!importoinc.IsNullOrZero())
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importoinc * moltiplicatore);

                if (!dipendente.Imponibile.IsNullOrZero())
                {
                    decimal importodovuto = 0, importopresoin = 0, importorecupero = 0;
                    // TURI provider method, always with the fixed code.
                    provider.CalcoloIncentivoTURI(riferimA, cedolino.Rapporto, cedolino, AnnoCorrente, MeseCorrente, ref importopresoin, ref importorecupero);
                    importodovuto = importopresoin + importorecupero;
                    decimal importoinpaga = importopresoin;
                    decimal? yaaggiunto = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo == "TURI")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto).Sum();
                    decimal? yaaggiunto2 = PosizioneCalcolo.Dipendenti.Where(x => x != dipendente && x.CodiceFiscale == dipendente.CodiceFiscale && (x.IncentivoTipo2 == "TURI")).Select<Uniemensdipendenti, decimal?>(s => s.IncentivoImporto2).Sum();
                    importoinpaga -= yaaggiunto.ToDecimal();
                    importoinpaga -= yaaggiunto2.ToDecimal();
                    // Slot one is written only when the row itself holds TURI there; in every
                    // other case the share goes to IncentivoImporto2.
                    if (dipendente.IncentivoTipo == "TURI")
                        dipendente.IncentivoImporto = importoinpaga;
                    else
                        dipendente.IncentivoImporto2 = importoinpaga;
                    ProspettoContabileAggiungi(pc, "CI", 2, false, importodovuto);
                    // Records the share under TURI for this relationship, as the blocks above do
                    // with their codes.
                    IncentivoInfoAggCorrente(dipendente, riferimA, importoinpaga, cedolino.Rapporto.Id);
                }
            }

        }

    }
}
