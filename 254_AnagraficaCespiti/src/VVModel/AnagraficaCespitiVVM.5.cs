/*
 * Computes the yearly depreciation entries of the selected assets for AnnoCalcolo and prepares
 * them for review. InizioCalcoloQuote stops under the minimum VAT regime and works out the day
 * count of the period. It then deletes the year's earlier FO, FA and ND movements. For each
 * eligible asset it derives a rate, writes an FO quota and possibly an ND quota, and records a
 * gain or loss for assets sold in the period. After each change CalcoloTotali refreshes
 * TotaliCespiti, which is copied into the asset's TotaliCespite for the checks that follow.
 * ModificaCalcolo later gathers the year's quotas into one row per asset code for the editing
 * page.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using LibreriaContabilita;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;
using System.Windows.Controls;
using static Libreria.InfoPage;
using static Libreria.FunzioniNumeriche;
using static Libreria.InfoGlobali;
using static Libreria.FunzioniStringhe;
using static LibreriaContabilita.Varie;
using static Main.MainWindow;
using Libreria.Model;
using System.Windows;
using System.Collections.ObjectModel;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Calcola le quote di Ammortamento
        /// </summary>
        private void InizioCalcoloQuote()
        {
            //
            // Calcola l'ammortamento quello civilistico e quello fiscale
            // L'annotazione viene fatta solo secondo le impostazioni dell'attività
            //
            decimal aliquota1 = 100;
            // aliquota1 serves both as the full 100% rate and as the percentage base; aliquota2 is
            // the divisor that halves the rate when swCoefficiente2020 is set.
            decimal aliquota2 = 2;
            //
            DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == AnnoCalcolo);
            // Notes are reset here and then built up line by line, so the user sees how far the
            // calculation got and why it stopped.
            CalcoloQuoteNote = String.Empty;
            // DatiAnnuali is read from the year entry that matches AnnoCalcolo, and its regime is
            // checked before anything is deleted or written.
            if (DatiAnnuali.RegimeIVA == "M")
            {
                CalcoloQuoteNote += "Regime IVA dei minimi. Calcolo interrotto" + Environment.NewLine;
                return;
            }
            // dal1 and al1 are filled by CalcoloPeriodoSolare; al keeps al1's day and month but is
            // moved into AnnoCalcolo, and it is the end date used by every later comparison.
            DateTime dal1 = new DateTime(), al1 = new DateTime();
            DateTime al = new DateTime();
            int nGiorni;
            bool swPlus;
            //
            CalcoloPeriodoSolare((int)AnnoCalcolo, ref dal1, ref al1, true);
            //
            al = new DateTime((int)AnnoCalcolo, al1.Month, al1.Day);
            //
            nGiorni = 365;
            // Starting in the period counts days from the start to al without adding one, e.g.
            // start 1 July and al 31 December give 183. Ending in the period counts from dal1 to
            // the end date instead, and that check comes second, so it wins when both dates fall
            // in the period.
            if (AttivitaCorrente.DataInizioAttivita >= dal1 &&
                AttivitaCorrente.DataInizioAttivita <= al)
                nGiorni = (al - (DateTime)AttivitaCorrente.DataInizioAttivita).Days;
            if (AttivitaCorrente.DataFineAttivita >= dal1 &&
                AttivitaCorrente.DataFineAttivita <= al)
                nGiorni = ((DateTime)AttivitaCorrente.DataFineAttivita - dal1).Days;
            //
            swPlus = false;
            // Only when the activity ends inside the period is the user asked about a gain; a Yes
            // sets swPlus, which later books the whole net value as a gain in place of any quota.
            if (AttivitaCorrente.DataFineAttivita >= dal1 &&
                AttivitaCorrente.DataFineAttivita <= al)
            {
                if (MessageBox.Show("Azienda cessata, creo plusvalenza?", TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    swPlus = true;
            }
            //
            // Rilegge dopo scrittura/cancellazione cespiti
            //
            CalcoloQuoteNote = "Selezione cespiti" + Environment.NewLine;
            // ElencoCespiti, which both loops below walk, is read after this selection for the
            // year, the chosen item and the unused-assets flag.
            SelezioneCespiti(null, AnnoCalcolo, null, BeniNonUtilizzatiCalcolo, IdVoceCalcolo, false);
            //
            // Cancella RQ e NDQ del calcolo precedente
            //
            CalcoloQuoteNote += "Cancellazione calcolo precedente" + Environment.NewLine;
            // Movements are removed by searching again after each removal, not by a foreach over
            // ListaMovimenti, because removing from a list while a foreach walks it throws.
            foreach (var cespite in ElencoCespiti)
            {
                while (cespite.ListaMovimenti.FirstOrDefault(x => x.DataMovimento.Year == AnnoCalcolo &&
                        (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND")) != null)
                {
                    var movimento = cespite.ListaMovimenti.FirstOrDefault(x => x.DataMovimento.Year == AnnoCalcolo &&
                        (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND"));
                    // A quota already printed on the register must not be rewritten, so the whole
                    // calculation ends here and nothing further is computed.
                    if (movimento.swRegistro == true)
                    {
                        CalcoloQuoteNote += "Già effettuato stampa su registro. Calcolo interrotto" + Environment.NewLine;
                        return;
                    }
                    cespite.ListaMovimenti.Remove(movimento);
                    provider.CancellaCespiteMovimento(movimento);
                    // Totals are recomputed to 31 December after each removal so that the
                    // ValoreNetto and fund sums read later no longer include the deleted quota.
                    CalcoloTotali((DateTime?)new DateTime((int)AnnoCalcolo, 12, 31), new DateTime((int)AnnoCalcolo, 12, 31), cespite);
                    cespite.TotaliCespite = TotaliCespiti;
                }
            }
            //
            //
            foreach (var item in ElencoCespiti)
            {
                // swElimina starts true and means the asset still gets a quota; each check below
                // can only turn it off.
                var swElimina = true;
                //
                // Imputa se alienato
                //
                var movim = item.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PE" || x.TipoMovimento == "VE" && x.swVenditaParziale != true && x.DataMovimento.Year == AnnoCalcolo);
                // Because && binds tighter than ||, a PE movement matches whatever its year, while
                // a VE movement must also be a full sale dated in AnnoCalcolo.
                if (movim != null)
                {
                    // A disposal outside dal1..al excludes the asset. A disposal inside the period
                    // is handled only when CespitiQuoteAlienato has a value; otherwise the asset
                    // is excluded too.
                    if (movim.DataMovimento < dal1 || movim.DataMovimento > al)
                        swElimina = false;
                    else
                    {
                        // Only the first MV and the first PV of the year are removed, so the gain
                        // or loss written at the end of this run does not sit beside the one from
                        // an earlier run.
                        if (DgContabilita.CespitiQuoteAlienato != null)
                        {
                            //
                            // Cancella eventuali movimenti di minusvalenza/plusvalenza
                            //
                            var mov = item.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV" && x.DataMovimento.Year == AnnoCalcolo);
                            if (mov != null)
                            {
                                item.ListaMovimenti.Remove(mov);
                                provider.CancellaCespiteMovimento(mov);
                            }
                            var mov1 = item.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV" && x.DataMovimento.Year == AnnoCalcolo);
                            if (mov1 != null)
                            {
                                item.ListaMovimenti.Remove(mov1);
                                provider.CancellaCespiteMovimento(mov1);
                            }
                            CalcoloTotali((DateTime?)new DateTime((int)AnnoCalcolo, 12, 31), new DateTime((int)AnnoCalcolo, 12, 31), item);
                            item.TotaliCespite = TotaliCespiti;

                        }
                        else
                            swElimina = false;
                    }
                }
                //
                // Imputa se prima nota di alienazione
                //
                if (item.swBeneNonUtilizzato==true)
                    swElimina = false;
                // Assets flagged as unused, assets with BeneMinore516 equal to "S", and assets
                // first used after AnnoCalcolo receive no quota.
                if (item.BeneMinore516 == "S")
                    swElimina = false;
                if (item.TotaliCespite.DataInizioUtilizzo.Year > AnnoCalcolo)
                    swElimina = false;
                //
                if (swElimina)
                {
                    // This only adds a warning; an asset used for fewer than 10 days still gets
                    // its quota.
                    if ((al - item.TotaliCespite.DataInizioUtilizzo).Days < 10)
                        CalcoloQuoteNote += $"Il bene {item.CodiceCespite} {item.Descrizione} è utilizzato per meno di 10 giorni" + Environment.NewLine;
                    // giorni starts from the activity-wide day count and is only narrowed per
                    // asset when the quota-from-start setting applies.
                    int giorni = nGiorni;
                    // With quotas from the start of activity, an asset never depreciated gets days
                    // counted from bridator first use. Example: first use 1 October and al on 31
                    // December give 91 + 1 = 92 days.
                    if (DgContabilita.CespitiswQuoteInizioAttivita == true &&
                        giorni == 365 &&
                        item.TotaliCespite.AnnoUltimoAmmortamento == 0)
                        giorni = (al - item.TotaliCespite.DataInizioUtilizzo).Days + 1;
                    //
                    if (item.TotaliCespite.AnnoUltimoAmmortamento <= AnnoCalcolo && item.TotaliCespite.DataAcquisto <= al)
                    {
                        //
                        // Calcola quote
                        //
                        if (item.TotaliCespite.ValoreNetto == 0)
                            continue;
                        //
                        if (swPlus)
                        {
                            // On cessation the whole net value becomes a PV dated at the end of
                            // the activity, and the totals are zeroed in memory so that no FO or
                            // ND quota follows for this asset.
                            Cespitimovimenti mov = new Cespitimovimenti {
                                IdCespite = item.Id,
                                TipoMovimento = "PV",
                                Descrizione = "Plusvalenza per cessione attivita",
                                DataMovimento = (DateTime)AttivitaCorrente.DataFineAttivita,
                                ValoreMovimento = item.TotaliCespite.ValoreNetto };
                            provider.AggiornaCespiteMovimento(mov);
                            item.ListaMovimenti.Add(mov);
                            item.TotaliCespite.Plusvalenze = item.TotaliCespite.ValoreNetto;
                            item.TotaliCespite.ValoreNetto = 0;
                            continue;
                        }
                        //
                        var fondi = item.TotaliCespite.FondoOrdinario +
                            item.TotaliCespite.FondoAnticipato +
                            item.TotaliCespite.NonDeducibile;
                        // When the ordinary, anticipated and non-deductible funds together already
                        // reach the gross value, the asset is fully depreciated and is skipped.
                        if (fondi >= item.TotaliCespite.ValoreLordo)
                            continue;
                        //
                        var voce = ListaCespitiVoci.First(x => x.Id == item.IdVoce);
                        // The coefficient used is the latest one whose Anno is not after
                        // AnnoCalcolo; First throws if the item has none for that range.
                        var coefficiente2 = voce.ListaCoefficienti.Where(x => x.Anno <= AnnoCalcolo)
                            .OrderByDescending(x => x.Anno).First();
                        // Aliquota RedditoImpresa
                        var aliquota = coefficiente2.Aliquota;
                        // Each adjustment below works on the result of the one before, so a later
                        // rule overrides an earlier one. For example, AnniFitto of 6 replaces any
                        // earlier rate with 100/6 = 16.67.
                        if (item.BeneMinore516 == "A")
                            aliquota = aliquota1;
                        // The reduced rate halves the coefficient except in the year of first use,
                        // e.g. 20 becomes 10.
                        if (item.swAliquotaRidotta == true && item.BeneMinore516 != "A" &&
                                item.TotaliCespite.DataInizioUtilizzo.Year != AnnoCalcolo)
                            aliquota = Arrotonda((decimal)aliquota / 2, 2);
                        if (item.AnniFitto != null && item.AnniFitto != 0)
                            aliquota = Arrotonda(100 / (decimal)item.AnniFitto, 2);
                        // MinorUtilizzo scales the rate as a percentage, e.g. rate 20 with
                        // MinorUtilizzo 50 gives 20 × 50 / 100 = 10.
                        if (MinorUtilizzo != null && MinorUtilizzo != 0)
                            aliquota = Arrotonda((decimal)(aliquota * MinorUtilizzo / aliquota1), 2);
                        if (swCoefficiente2020)
                            aliquota = Arrotonda((decimal)(aliquota / aliquota2), 2);
                        // Only for 2020, 2021 and 2022 can swAzzeraFondo force a zero rate, which
                        // still writes an FO movement with value 0.
                        if (AnnoCalcolo==2020 || AnnoCalcolo==2021 || AnnoCalcolo==2022)
                        {
                            if (swAzzeraFondo)
                                aliquota = 0;
                        }
                        //
                        Cespitimovimenti rq = new Cespitimovimenti {
                            IdCespite = item.Id,
                            TipoMovimento = "FO",
                            Descrizione = "Fondo ordinario",
                            DataMovimento = new DateTime((int)AnnoCalcolo, 12, 31),
                            Aliquota = aliquota };
                        // Both movements are dated 31 December of AnnoCalcolo, the same date the
                        // deletion step above looks for by year.
                        Cespitimovimenti ndq = new Cespitimovimenti {
                            IdCespite = item.Id,
                            TipoMovimento = "ND",
                            Descrizione = "Non deducibile",
                            DataMovimento = new DateTime((int)AnnoCalcolo, 12, 31) };
                        // PercentualeAliquota acts as a divisor of the quota; 1 gives the full
                        // quota and 2 halves it. It is forced to 1 here for regime "P", and below
                        // for full-rate and rental-years assets.
                        if (DatiAnnuali.RegimeContabile == "P")
                            item.TotaliCespite.PercentualeAliquota = 1;
                        //
                        // Determina aliquota ndq
                        // Se sono personalizzati e sono il 50% rimane aliquota effettiva
                        //
                        var aliquotaMin = ToDecimal(rq.Aliquota) / 2;
                        // aliquotaMin, taken on the line above, is half the rate chosen so far. It
                        // is taken before AnniMinimo can replace rq.Aliquota, so the
                        // worn-out-asset check below compares the minimum-years rate with half the
                        // earlier rate.
                        if (item.TotaliCespite.PercentualeAliquota == 2 && rq.Aliquota == aliquota1)
                            item.TotaliCespite.PercentualeAliquota = 1;
                        if (item.AnniFitto != null && item.AnniFitto != 0)
                            item.TotaliCespite.PercentualeAliquota = 1;
                        if (!IsNullOrZero(coefficiente2.AnniMinimo))
                        {
                            // With a minimum number of years the quota is the gross value split
                            // evenly over those years and ignores PercentualeAliquota, e.g. 9000
                            // over 3 years gives 3000.
                            rq.Aliquota = 100 / coefficiente2.AnniMinimo;
                            rq.ValoreMovimento = (decimal)item.TotaliCespite.ValoreLordo / (decimal)coefficiente2.AnniMinimo;
                        }
                        else
                        {
                            // Otherwise quota = gross × rate / (100 × PercentualeAliquota), e.g.
                            // 10000 × 20 / (100 × 2) = 1000.
                            rq.ValoreMovimento = (decimal)item.TotaliCespite.ValoreLordo *
                                (decimal)rq.Aliquota / (100 * (decimal)item.TotaliCespite.PercentualeAliquota);
                        }
                        // Pro-rating by day only happens with the quota-from-start setting, e.g.
                        // 1000 / 365 × 92 = 252.05 before rounding.
                        if (giorni != 365 &&
                            DgContabilita.CespitiswQuoteInizioAttivita == true)
                            rq.ValoreMovimento = rq.ValoreMovimento / 365 * giorni;
                        rq.ValoreMovimento = ArrotondaValore((decimal)rq.ValoreMovimento);
                        // The ordinary quota is capped at the remaining net value so the asset
                        // cannot go below zero.
                        if (rq.ValoreMovimento > item.TotaliCespite.ValoreNetto)
                            rq.ValoreMovimento = item.TotaliCespite.ValoreNetto;
                        if (item.TotaliCespite.TipoBene == "M" && rq.Aliquota < aliquotaMin &&
                            item.swAliquotaRidotta != true)
                        {
                            //
                            // Bene desueto: il non deducibile porta la quota all'aliquota minima
                            //
                            ndq.ValoreMovimento = (decimal)item.TotaliCespite.ValoreLordo * aliquotaMin /
                                (100 * (decimal)item.TotaliCespite.PercentualeAliquota);
                            // The non-deductible part is the amount needed to lift the deducted
                            // quota up to aliquotaMin, i.e. the minimum-rate quota minus the
                            // ordinary quota.
                            ndq.ValoreMovimento = ndq.ValoreMovimento - rq.ValoreMovimento;
                        }
                        //
                        // Controlla ndq se è a zero perchè il rq arriva alla aliquota piena
                        //
                        if (!IsNullOrZero(item.PercentualeIndetraibilita) &&
                            ndq.ValoreMovimento == 0)
                            ndq.ValoreMovimento = (decimal)(rq.ValoreMovimento * item.PercentualeIndetraibilita) / 100;
                        // The non-deductible quota is rounded like the ordinary one; when it
                        // exceeds the net value it is cut back to the net value minus the ordinary
                        // quota.
                        ndq.ValoreMovimento = ArrotondaValore((decimal)ndq.ValoreMovimento);
                        if (ndq.ValoreMovimento > item.TotaliCespite.ValoreNetto)
                            ndq.ValoreMovimento = item.TotaliCespite.ValoreNetto - rq.ValoreMovimento;
                        // The non-deductible amount is taken out of the ordinary quota, so FO plus
                        // ND equals the quota computed above. For example, 1000 with 40%
                        // non-deductibility becomes FO 600 and ND 400.
                        if (ndq.ValoreMovimento != 0)
                            rq.ValoreMovimento -= ndq.ValoreMovimento;
                        //
                        // Adegua per alienato
                        //
                        if (movim != null)
                        {
                            // With setting "G" a sold asset's quota is pro-rated to the disposal
                            // date counting both ends, e.g. dal1 1 January and a sale on 30 June
                            // in a non-leap year give 180 + 1 = 181 days.
                            if (DgContabilita.CespitiQuoteAlienato == "G")
                            {
                                int giorniCalcolo =
                                (movim.DataMovimento - dal1).Days + 1;
                                rq.ValoreMovimento = rq.ValoreMovimento / 365 * giorniCalcolo;
                                ndq.ValoreMovimento = rq.ValoreMovimento / 365 * giorniCalcolo;
                                rq.ValoreMovimento = ArrotondaValore((decimal)rq.ValoreMovimento);
                                ndq.ValoreMovimento = ArrotondaValore((decimal)ndq.ValoreMovimento);
                            }
                        }
                        //
                        provider.AggiornaCespiteMovimento(rq);
                        item.ListaMovimenti.Add(rq);
                        if (ndq.ValoreMovimento != 0)
                        {
                            provider.AggiornaCespiteMovimento(ndq);
                            item.ListaMovimenti.Add(ndq);
                        }
                        //
                        // Calcolo plus/minusvalenza
                        //
                        if (movim != null)
                        {
                            // Totals are refreshed with the new quota so that the sign of the
                            // residual net value decides between a gain and a loss.
                            CalcoloTotali((DateTime?)new DateTime((int)AnnoCalcolo, 12, 31), new DateTime((int)AnnoCalcolo, 12, 31), item);
                            item.TotaliCespite = TotaliCespiti;
                            // A negative net value is booked as a PV and a positive one as an MV,
                            // both for the absolute amount on 31 December. Unlike FO and ND, these
                            // are only passed to the provider and not added to
                            // item.ListaMovimenti.
                            if (TotaliCespiti.ValoreNetto < 0)
                            {
                                Cespitimovimenti movi = new Cespitimovimenti
                                {
                                    IdCespite = item.Id,
                                    TipoMovimento = "PV",
                                    Descrizione = "Plusvalenza",
                                    DataMovimento = rq.DataMovimento,
                                    ValoreMovimento = Math.Abs((decimal)TotaliCespiti.ValoreNetto)
                                };
                                provider.AggiornaCespiteMovimento(movi);
                            }
                            //
                            if (TotaliCespiti.ValoreNetto > 0)
                            {
                                Cespitimovimenti movi = new Cespitimovimenti
                                {
                                    IdCespite = item.Id,
                                    TipoMovimento = "MV",
                                    Descrizione = "Minusvalenza",
                                    DataMovimento = rq.DataMovimento,
                                    ValoreMovimento = Math.Abs((decimal)TotaliCespiti.ValoreNetto)
                                };
                                provider.AggiornaCespiteMovimento(movi);
                            }
                        }
                    }
                }
            }
            // Rinfresca
            LetturaCespite();

        }
        /// <summary>
        /// Rounds first to two decimals and then, per CespitiArrotondamentoQuote, to one decimal
        /// for "D" or to whole units for "C"; any other value keeps two decimals.
        /// </summary>
        private decimal ArrotondaValore(decimal valore)
        {
            valore = Arrotonda(valore, 2);
            if (DgContabilita.CespitiArrotondamentoQuote == "D")
                valore = Arrotonda(valore, 1);
            if (DgContabilita.CespitiArrotondamentoQuote == "C")
                valore = Arrotonda(valore, 0);
            return valore;
        }

        /// <summary>
        /// Termine del calcolo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>

        private void FineCalcoloQuote(object sender, RunWorkerCompletedEventArgs e)
        {
            //
            // Errore
            //
            if (e.Error != null)
                throw e.Error;
            //
            CalcoloQuoteNote += "Fine calcolo" + Environment.NewLine;
        }
        //
        internal void CalcoloQuotedx()
        {
            // The calculation runs directly on the calling thread, so its MessageBox prompt and
            // notes appear in line with the caller.
            InizioCalcoloQuote();
        }
        /// <summary>
        /// Va alla pagina di modifica calcolo
        /// </summary>
        internal void ModificaCalcolo()
        {
            // The edit list is rebuilt from scratch on every call from ListaCespiti, not
            // ElencoCespiti.
            CespiteModifica = null;
            ListaQuoteModifica = new ObservableCollection<QuoteModifica>();
            QuoteModifica quotaModifica = new QuoteModifica();
            foreach (var cespite in ListaCespiti)
            {
                foreach (var movimento in cespite.ListaMovimenti)
                {
                    // Only FO, FA and ND movements dated in AnnoCalcolo are collected, the same
                    // set the calculation deletes and writes.
                    if((movimento.TipoMovimento == "FO" || movimento.TipoMovimento == "FA" || movimento.TipoMovimento == "ND") &&
                        movimento.DataMovimento.Year == AnnoCalcolo)
                    {
                        // Rows are keyed by CodiceCespite, so the fund and the non-deductible
                        // movements of one asset fill the same row.
                        quotaModifica = ListaQuoteModifica.FirstOrDefault
                            (x=>x.Codice==cespite.CodiceCespite);
                        if (quotaModifica == null)
                        {
                            quotaModifica = new QuoteModifica();
                            quotaModifica.Codice = cespite.CodiceCespite;
                            quotaModifica.Descrizione = cespite.Descrizione;
                            quotaModifica.Voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce).Codice;
                            ListaQuoteModifica.Add(quotaModifica);
                        }
                        //
                        if (movimento.TipoMovimento!="ND")
                        {
                            quotaModifica.TipoQuota = movimento.TipoMovimento;
                            quotaModifica.Aliquota = ToDecimal(movimento.Aliquota);
                            quotaModifica.IdFondo = movimento.Id;
                            quotaModifica.Fondo = movimento.ValoreMovimento;
                        }
                        else
                        {
                            quotaModifica.IdNonDeducibile = movimento.Id;
                            quotaModifica.NonDeducibile = movimento.ValoreMovimento;
                        }

                    }
                }
            }
            // The editing page receives this instance, so it works on ListaQuoteModifica as built
            // above.
            VediPage<UCAnagraficaCespitiCalcoloModifica>(ListaUC, this);
        }
    }
}
