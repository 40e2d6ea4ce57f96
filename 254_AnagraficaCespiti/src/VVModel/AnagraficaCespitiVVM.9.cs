/*
 * Posts the depreciation and disposals of fixed assets for the fiscal year EsercizioContab as
 * journal entries (Primanota) and links each posted asset movement to the entry that carries it.
 * One pass walks the assets that have unposted FO, FA or ND movements and sends each movement to
 * ctrTipoMovimentoCespite. That call builds a shared header dated DataRegistrazione, or a
 * per-asset header dated on the asset's PE/VE disposal. Per-asset headers are saved inside the
 * loop and the shared ones after it. When swContabPerditeVendite is set, a second pass writes one
 * entry per disposed asset: it closes the funds and records the remaining value, a gain or a loss.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using AnagraficaCespiti.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Libreria;
using System.Windows;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM
    {
        /// <summary>
        /// Works in a fixed order: per-asset headers, then the shared ordinary header, then the
        /// shared anticipated header, then the optional disposal entries. Each step saves a header
        /// before linking its lines and movements, because the links read the header's Id.
        /// </summary>
        internal void ContabilizzazioneCespiti()
        {
            // Yes is the default button; only an explicit No ends the method before anything is
            // changed.
            if (MessageBox.Show("Confermi la contabilizzazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            // The method stops only when both causali are null or zero, so setting either one is
            // enough to continue.
            if (FunzioniNumeriche.IsNullOrZero(DgContabilita.CespitiCausaleAnticipato) && FunzioniNumeriche.IsNullOrZero(DgContabilita.CespitiCausaleOrdinario))
            {
                MessageBox.Show("Impostare causali", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // The two headers without a suffix are shared by all assets with no disposal in the
            // year. The two Locale headers belong to the current asset and take the disposal date.
            Primanota TestataAnticipo = null;
            Primanota TestataOrdinario = null;
            Primanota TestataOrdinarioLocale = null;
            Primanota TestataAnticipoLocale = null;
            Cespitimovimenti mv;

            ContabilizzazioneNote = string.Empty;
            // importo is reused by the depreciation loop and later by the disposal pass, where it
            // holds the sum of the funds.
            decimal importo = 0;
            SbloccoContabilizzazione(false);
            // An asset qualifies when at least one of its FO, FA or ND movements falls in
            // EsercizioContab, has swRegistro set and has no IdPrimaNota yet. The inner loop
            // repeats the same predicate, so movements that already carry an entry Id are not
            // posted again by this pass.
            foreach (Cespitianagrafica cespite in ListaCespiti.Where(x => x.ListaMovimenti.Where(y => (y.TipoMovimento == "FO" || y.TipoMovimento == "FA" || y.TipoMovimento == "ND") && y.DataMovimento.Year == EsercizioContab && y.swRegistro == true && y.IdPrimaNota == null).Count() != 0))
            {
                // First throws InvalidOperationException if the asset's IdVoce has no match in
                // ListaCespitiVoci. FirstOrDefault on the next line can instead return null.
                var voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);
                Cespitiraccordi raccordi = ListaVociRaccordi.FirstOrDefault(x => x.Id == voce.IdCespitiRaccordi);
                // mv is the first PE or VE movement of the year that is not a partial sale.
                // Whether it is null decides, for every movement of this asset, which header is
                // used and which date it carries.
                mv = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE" || x.TipoMovimento == "VE") && x.DataMovimento.Year == EsercizioContab && x.swVenditaParziale != true);


                foreach (Cespitimovimenti ms in cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND") && x.DataMovimento.Year == EsercizioContab && x.swRegistro == true && x.IdPrimaNota == null))
                {
                    // A missing raccordi is replaced by an empty object once per asset, so the
                    // account properties read below give null instead of throwing.
                    if (raccordi == null)
                        raccordi = new Cespitiraccordi();


                    importo = ms.ValoreMovimento;
                    // Each case chooses the causale, the main account, the cost account, the fund
                    // account and the header. Only FA uses the anticipated set.
                    switch (ms.TipoMovimento)
                    {
                        case "FO":

                            if (mv == null)
                            {
                                // The header is passed by ref, so once it is set the same
                                // Primanota gathers the lines of every later asset in this group.
                                ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, importo, DgContabilita.CespitiCausaleOrdinario, DgContabilita.CespitiContoOrdinario, raccordi.ContoCostoAmmortamentoOrdinario, null, raccordi.ContoFondoAmmortamentoOrdinario, ref TestataOrdinario, DataRegistrazione);

                            }
                            else
                            {

                                // With a disposal, the lines go to the asset's own header and take
                                // the disposal date instead of DataRegistrazione.
                                ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, importo, DgContabilita.CespitiCausaleOrdinario, DgContabilita.CespitiContoOrdinario, raccordi.ContoCostoAmmortamentoOrdinario, null, raccordi.ContoFondoAmmortamentoOrdinario, ref TestataOrdinarioLocale, mv.DataMovimento);

                            }

                            break;
                        case "FA":

                            if (mv == null)
                            {
                                ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, importo, DgContabilita.CespitiCausaleAnticipato, DgContabilita.CespitiContoAnticipato, raccordi.ContoCostoAmmortamentoAnticipato, null, raccordi.ContoFondoAmmortamentoAnticipato, ref TestataAnticipo, DataRegistrazione);

                            }
                            else
                            {

                                ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, importo, DgContabilita.CespitiCausaleAnticipato, DgContabilita.CespitiContoAnticipato, raccordi.ContoCostoAmmortamentoAnticipato, null, raccordi.ContoFondoAmmortamentoAnticipato, ref TestataAnticipoLocale, mv.DataMovimento);

                            }

                            break;
                        case "ND":

                            if (mv == null)
                            {

                                // ND passes no cost account and uses the ordinary causale and
                                // headers. Its lines therefore end up in the same entry as the FO
                                // lines.
                                ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, ms.ValoreMovimento, DgContabilita.CespitiCausaleOrdinario, DgContabilita.CespitiContoNonDedicibile, null, null, raccordi.ContoFondoAmmortamentoNonDeducibile, ref TestataOrdinario, DataRegistrazione);

                            }
                            else
                            {
                                // An ND movement is written to the local header only when the
                                // disposal is not after DataRegistrazione. For example, a disposal
                                // on 30 June with a registration date of 31 March writes no ND
                                // line here.
                                if (mv.DataMovimento <= DataRegistrazione)
                                {

                                    ctrTipoMovimentoCespite(ms.TipoMovimento, cespite, voce, ms.ValoreMovimento, DgContabilita.CespitiCausaleOrdinario, DgContabilita.CespitiContoNonDedicibile, null, null, raccordi.ContoFondoAmmortamentoNonDeducibile, ref TestataOrdinarioLocale, mv.DataMovimento);

                                }
                            }
                            break;
                    }
                }

                // Each asset's local headers are saved here, before the next asset starts.
                // Resetting them to null at the end forces every sold or lost asset onto bridator own
                // registration.
                if (mv != null)
                {
                    if (TestataOrdinarioLocale != null)
                    {
                        // The header is saved first so that it has an Id before bridator lines are tied
                        // to it.
                        MovimentiContabili.AggiornaPN(TestataOrdinarioLocale);
                        foreach (var item in TestataOrdinarioLocale.ListaConti)
                        {
                            item.IdPrimaNota = TestataOrdinarioLocale.Id;
                            MovimentiContabili.AggiornoSottoconto(item);
                        }

                        // Ties the asset's FO, FA and ND movements that are still unposted to the
                        // header just saved, and stores each one.
                        foreach (Cespitimovimenti ms in cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND") && x.DataMovimento.Year == EsercizioContab && x.swRegistro == true && x.IdPrimaNota == null))
                        {
                            ms.IdPrimaNota = TestataOrdinarioLocale.Id;
                            provider.AggiornaCespiteMovimento(ms);
                        }

                        TestataOrdinarioLocale = null;
                    }

                    if (TestataAnticipoLocale != null)
                    {
                        MovimentiContabili.AggiornaPN(TestataAnticipoLocale);
                        foreach (var item in TestataAnticipoLocale.ListaConti)
                        {
                            item.IdPrimaNota = TestataAnticipoLocale.Id;
                            MovimentiContabili.AggiornoSottoconto(item);
                        }
                        // Uses the same predicate, so any movement already tied by the block above
                        // is skipped here.
                        foreach (Cespitimovimenti ms in cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "FA" || x.TipoMovimento == "ND") && x.DataMovimento.Year == EsercizioContab && x.swRegistro == true && x.IdPrimaNota == null))
                        {
                            ms.IdPrimaNota = TestataAnticipoLocale.Id;
                            provider.AggiornaCespiteMovimento(ms);
                        }
                        TestataAnticipoLocale = null;
                    }
                }
            }

            // Saved only after the loop, so a single ordinary entry holds the lines of every asset
            // that had no disposal.
            if (TestataOrdinario != null)
            {
                MovimentiContabili.AggiornaPN(TestataOrdinario);
                foreach (var item in TestataOrdinario.ListaConti)
                {
                    item.IdPrimaNota = TestataOrdinario.Id;
                    MovimentiContabili.AggiornoSottoconto(item);
                }

                // The outer filter does not check IdPrimaNota, but the inner one does, so
                // movements already tied to a local header keep their Id.
                foreach (Cespitianagrafica cespite in ListaCespiti.Where(x => x.ListaMovimenti.Where(y => (y.TipoMovimento == "FO" || y.TipoMovimento == "ND") && y.DataMovimento.Year == EsercizioContab && y.swRegistro == true).Count() != 0))
                {
                    foreach (Cespitimovimenti ms in cespite.ListaMovimenti.Where(x => (x.TipoMovimento == "FO" || x.TipoMovimento == "ND") && x.DataMovimento.Year == EsercizioContab && x.swRegistro == true && x.IdPrimaNota == null))
                    {
                        ms.IdPrimaNota = TestataOrdinario.Id;
                        provider.AggiornaCespiteMovimento(ms);
                    }
                }
            }

            // The shared anticipated entry is saved and linked the same way, after the ordinary
            // one.
            if (TestataAnticipo != null)
            {
                MovimentiContabili.AggiornaPN(TestataAnticipo);
                foreach (var item in TestataAnticipo.ListaConti)
                {
                    item.IdPrimaNota = TestataAnticipo.Id;
                    MovimentiContabili.AggiornoSottoconto(item);
                }

                foreach (Cespitianagrafica cespite in ListaCespiti.Where(x => x.ListaMovimenti.Where(y => y.TipoMovimento == "FA" && y.DataMovimento.Year == EsercizioContab && y.swRegistro == true).Count() != 0))
                {
                    foreach (Cespitimovimenti ms in cespite.ListaMovimenti.Where(x => x.TipoMovimento == "FA" && x.DataMovimento.Year == EsercizioContab && x.swRegistro == true))
                    {
                        ms.IdPrimaNota = TestataAnticipo.Id;
                        provider.AggiornaCespiteMovimento(ms);
                    }
                }
            }

            // The disposal pass runs only when swContabPerditeVendite is set and builds a separate
            // entry for each asset sold or lost in the year.
            if (swContabPerditeVendite)
            {
                // First throws if the ordinary causale Id is not in ListaCausali. The same causale
                // is used for every disposal line.
                var cause = ListaCausali.First(x => x.Id == DgContabilita.CespitiCausaleOrdinario);
                foreach (var cespite in ListaCespiti)
                {
                    // Uses the same selection as mv above, so the assets handled here are the ones
                    // whose depreciation went to local headers.
                    Cespitimovimenti mvc = cespite.ListaMovimenti.FirstOrDefault(x => (x.TipoMovimento == "PE" || x.TipoMovimento == "VE") && x.DataMovimento.Year == EsercizioContab && x.swVenditaParziale != true);

                    if (mvc != null)
                    {
                        // Totals are computed at 31 December of the fiscal year. The result is
                        // read from the TotaliCespiti field and copied onto the asset.
                        CalcoloTotali(new DateTime(EsercizioContab, 12, 31), new DateTime(EsercizioContab, 12, 31), cespite);

                        cespite.TotaliCespite = TotaliCespiti;

                        // TestataAnticipo is reused as scratch. The shared anticipated entry was
                        // already saved above, and the reset to null gives each disposed asset a
                        // new header.
                        TestataAnticipo = null;
                        var voce = ListaCespitiVoci.First(x => x.Id == cespite.IdVoce);

                        var raccordi = ListaVociRaccordi.FirstOrDefault(x => x.Id == voce.IdCespitiRaccordi);

                        // Sums all three funds. For example, 1000 ordinary, 200 anticipated and 50
                        // non-deductible give 1250, all closed through the ordinary fund account.
                        importo = cespite.TotaliCespite.FondoOrdinario + cespite.TotaliCespite.FondoAnticipato + cespite.TotaliCespite.NonDeducibile;

                        // The disposal entry takes the date of the PE/VE movement.
                        ImpostaTestataPN(ref TestataAnticipo, DgContabilita.CespitiCausaleOrdinario, mvc.DataMovimento);

                        // Lines are written in D/A pairs of equal amount, so each pair balances:
                        // here the fund is debited and the asset's purchase account credited.
                        ScriviPNC(ref TestataAnticipo, raccordi.ContoFondoAmmortamentoOrdinario.Value, cause, importo, 0, "D", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);

                        ScriviPNC(ref TestataAnticipo, raccordi.ContoAcquistoBene.Value, cause, 0, importo, "A", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);

                        // For PE, the remaining value is taken from the asset's first MV movement
                        // and moved from the purchase account to the insussistenza passiva
                        // account.
                        if (mvc.TipoMovimento == "PE")
                        {
                            Cespitimovimenti mvr = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV");

                            ScriviPNC(ref TestataAnticipo, DgContabilita.CespitiContoInsussistenzaPassiva.Value, cause, mvr.ValoreMovimento, 0, "D", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);

                            ScriviPNC(ref TestataAnticipo, raccordi.ContoAcquistoBene.Value, cause, 0, mvr.ValoreMovimento, "A", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);
                        }
                        else
                        {
                            // For VE, any MV and PV from an earlier run are deleted from both the
                            // list and storage before the net value is recomputed. Without this a
                            // rerun would add a second one.
                            Cespitimovimenti mmv = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV");
                            if (mmv != null)
                            {
                                cespite.ListaMovimenti.Remove(mmv);
                                provider.CancellaCespiteMovimento(mmv);
                            }

                            Cespitimovimenti pmv = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV");
                            if (pmv != null)
                            {
                                cespite.ListaMovimenti.Remove(pmv);
                                provider.CancellaCespiteMovimento(pmv);
                            }

                            // The totals are recomputed after the removal, so ValoreNetto is based
                            // on the current movement list.
                            CalcoloTotali(new DateTime(EsercizioContab, 12, 31), new DateTime(EsercizioContab, 12, 31), cespite);
                            cespite.TotaliCespite = TotaliCespiti;

                            // A negative net value becomes a PV movement for its absolute value.
                            // For example, -300 gives 300, credited to the plusvalenze account and
                            // debited to the purchase account.
                            if (TotaliCespiti.ValoreNetto < 0)
                            {
                                pmv = new Cespitimovimenti();
                                pmv.IdCespite = cespite.Id;
                                pmv.TipoMovimento = "PV";
                                pmv.Descrizione = "Plusvalenza";
                                pmv.DataMovimento = mvc.DataMovimento;
                                pmv.ValoreMovimento = Math.Abs(TotaliCespiti.ValoreNetto);
                                // The new movement is stored before it is added to the list, and
                                // it is linked to the entry after the header is saved below.
                                provider.AggiornaCespiteMovimento(pmv);
                                cespite.ListaMovimenti.Add(pmv);
                                // If no plusvalenze account is configured, the line is written
                                // with account 0.
                                int conto = 0;

                                if (!FunzioniNumeriche.IsNullOrZero(raccordi.ContoPlusvalenze))
                                    conto = (int)raccordi.ContoPlusvalenze;

                                ScriviPNC(ref TestataAnticipo, conto, cause, 0, pmv.ValoreMovimento, "A", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);

                                ScriviPNC(ref TestataAnticipo, raccordi.ContoAcquistoBene.Value, cause, pmv.ValoreMovimento, 0, "D", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);
                            }

                            // A positive net value gives an MV movement and a debit to
                            // minusvalenze. A net value of exactly zero adds neither, and the
                            // entry keeps only the fund lines.
                            if (TotaliCespiti.ValoreNetto > 0)
                            {
                                mmv = new Cespitimovimenti();
                                mmv.IdCespite = cespite.Id;
                                mmv.TipoMovimento = "MV";
                                mmv.Descrizione = "Minusvalenza";
                                mmv.DataMovimento = mvc.DataMovimento;
                                mmv.ValoreMovimento = Math.Abs(TotaliCespiti.ValoreNetto);
                                provider.AggiornaCespiteMovimento(mmv);
                                cespite.ListaMovimenti.Add(mmv);

                                int conto = 0;

                                if (!FunzioniNumeriche.IsNullOrZero(raccordi.ContoMinusvalenze))
                                    conto = (int)raccordi.ContoMinusvalenze;

                                ScriviPNC(ref TestataAnticipo, conto, cause, mmv.ValoreMovimento, 0, "D", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);

                                ScriviPNC(ref TestataAnticipo, raccordi.ContoAcquistoBene.Value, cause, 0, mmv.ValoreMovimento, "A", cespite.IdCentroCosto, cespite.IdCommessa, cespite.IdCantiere);
                            }

                        }

                        // The disposal entry is saved before its lines so that each line can
                        // receive its Id.
                        MovimentiContabili.AggiornaPN(TestataAnticipo);
                        foreach (var item in TestataAnticipo.ListaConti)
                        {
                            item.IdPrimaNota = TestataAnticipo.Id;
                            MovimentiContabili.AggiornoSottoconto(item);
                        }

                        // For PE the disposal movement itself is linked. For VE the link goes on
                        // the first PV or MV found, and none is linked when the net value was
                        // zero.
                        if (mvc.TipoMovimento == "PE")
                        {
                            mvc.IdPrimaNota = TestataAnticipo.Id;
                            provider.AggiornaCespiteMovimento(mvc);
                        }
                        else
                        {
                            var mvcf = cespite.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV" || x.TipoMovimento == "MV");
                            if (mvcf != null)
                            {
                                mvcf.IdPrimaNota = TestataAnticipo.Id;
                                provider.AggiornaCespiteMovimento(mvcf);
                            }
                        }
                    }
                }
            }

            // The completion message appears after every save. EsciPageGestioneStampa is then
            // called to leave the page.
            MessageBox.Show("Contabilizzazione terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            EsciPageGestioneStampa();
        }
    }
}
