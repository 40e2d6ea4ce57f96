/*
 * Builds the account rows of the current journal entry (PNCorrente) from the accounting template
 * in ModelloCorrente, adjusted by the selected register, causal, payment code, VAT lines and any
 * withholding certification. CreaContiIva first walks the template rows and, for the template
 * types MI, FS, ISC and PSF, posts counterpart, VAT, withholding, contribution and settlement rows
 * through Creaconto with one running index. It then posts either cost or revenue rows per VAT
 * line, or asset rows when asset handling applies, followed by suspension, CA and split-payment
 * rows. Finally it reloads the saved rows, optionally nets same-account rows of opposite sign,
 * recomputes totals and switches to the accounts panel. Every step reads shared view-model state
 * (PNCorrente, ModelloCorrente, CertificazioneCorrente, SezionaleCorrente, CausaleCorrente and the
 * lookup lists), so these must be loaded before the call.
 */
using Primanota.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Each Creaconto call gets the next value of indice, which is incremented just before the
        /// call, so the order of the blocks below sets the row order. The PA row sets indice to 1
        /// instead of incrementing it. The rows created here are not read back from the local
        /// collection: they are reloaded through MovimentiContabili.GetPNConti near the end.
        /// </summary>
        public void CreaContiIva()
        {
            // Sentinel compared with IndetraibilitaCosti further down: when a VAT line carries
            // this value, its whole taxable amount goes on a single cost or revenue row and no
            // deductible remainder is split off. Customer entries are forced to it.
            int codiceOmaggio = 100;
            // Starts from an empty collection; at the end it is replaced by the rows returned from
            // GetPNConti for this entry id.
            PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            int indice = 0;
            decimal importoIva = 0m;
            decimal importoIvaRegistrazione = 0m;
            Tipipagamenti datiTipiPagamento = new Tipipagamenti();
            // FirstOrDefault yields null when no payment condition matches CodicePagamento, so the
            // object created on the previous line is discarded in any case. The PF and IC tests
            // read this value only after checking that CodicePagamento is non-empty, because the
            // || short-circuits when the code is empty.
            datiTipiPagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
            // Base amount for the PF, IC and CA rows, taken from the entry total and reduced below
            // when a certification with withholding exists.
            decimal importoTotale = FunzioniNumeriche.ToDecimal(PNCorrente.TotaleRegistrazione);

            //Se è presente una certificazione allora decrementa l'importo totale di RA E RV
            if (CertificazioneCorrente != null)
            {
                // The total is reduced only when RitenutaAcconto is non-zero. A certification with
                // only Enasarco or ENPAM amounts leaves the total unchanged.
                if (CertificazioneCorrente.RitenutaAcconto != 0)
                {
                    // Example: total 1000, RitenutaAcconto 200, Enasarco 50 and no ENPAM amounts
                    // give importoTotale 750, which is then used for the PF, IC and CA rows.
                    importoTotale -= CertificazioneCorrente.RitenutaAcconto + FunzioniNumeriche.ToDecimal(CertificazioneCorrente.Enasarco);
                    importoTotale -= FunzioniNumeriche.ToDecimal(CertificazioneCorrente.ContributoENPAMMensile) + FunzioniNumeriche.ToDecimal(CertificazioneCorrente.ContributoENPAMConguaglio);
                }
            }

            // The template type is tested once per template row, so a template of any other type
            // produces no rows in this loop.
            foreach (Modellicontabiliconti item in ModelloCorrente.ListaConti)
            {
                switch (ModelloCorrente.TipoModello)
                {
                    case "MI":
                    case "FS":
                    case "ISC":
                    case "PSF":
                        // Each template row type produces zero, one or two journal rows. Two-row
                        // cases post an amount on the template account and the same amount on the
                        // entry counterpart with the opposite sign.
                        switch (item.TipoRigo)
                        {
                            case "PA":
                                // The counterpart row uses the full TotaleRegistrazione and not
                                // importoTotale, so withholding deductions appear as separate rows
                                // (RA, EN, EM) instead of reducing this one.
                                indice = 1;
                                Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, item.Segno, PNCorrente.TotaleRegistrazione, false);
                                break;
                            case "IV":
                                indice++;
                                // Starts from the total tax plus the tax on lines flagged
                                // swOmaggio, so gift-line VAT is included in the VAT row.
                                importoIva = PNCorrente.TotaleImposta + FunzioniNumeriche.ToDecimal(PNCorrente.ListaIva.Where(x => x.swOmaggio.GetValueOrDefault()).Sum(x => x.Imposta));
                                importoIvaRegistrazione = importoIva;
                                // Only VAT lines with a code take part. The same lookup of the
                                // code is needed for the reverse-charge flag tested below.
                                foreach (var itemi in PNCorrente.ListaIva.Where(x => x.CodiceIva != null))
                                {
                                    Codiciiva codiva = ListaCodiciIva.Where(dati => dati.Codice == itemi.CodiceIva).FirstOrDefault();
                                    // Both running amounts pass each line's ImpostaIndetraibile
                                    // through SottraiValore. importoIva goes to the VAT row, and
                                    // importoIvaRegistrazione feeds the optional VC row.
                                    importoIva = FunzioniNumeriche.SottraiValore(importoIva, itemi.ImpostaIndetraibile).Value;
                                    importoIvaRegistrazione = FunzioniNumeriche.SottraiValore(importoIvaRegistrazione, itemi.ImpostaIndetraibile).Value;
                                    // For an ordinary register (not intra purchases or sales, not
                                    // VAT-on-cash, not suspended) and a non-reverse-charge code,
                                    // the line's Imposta is also passed through SottraiValore for
                                    // the VC amount. In the special cases the VC amount keeps that
                                    // tax.
                                    if (!SezionaleCorrente.swIntraAcquisti.GetValueOrDefault() && !SezionaleCorrente.swIntraVendite.GetValueOrDefault() && !SezionaleCorrente.swIvaPerCassa.GetValueOrDefault() && !SezionaleCorrente.swSospensioneImposta.GetValueOrDefault() && !codiva.AutofatturaReverseCharge)
                                    {
                                        importoIvaRegistrazione = FunzioniNumeriche.SottraiValore(importoIvaRegistrazione, itemi.Imposta).Value;
                                    }
                                }
                                // The VAT row uses the template's own account and sign.
                                Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, importoIva);
                                //Aggiungo l'ulteriore aliquota dell'IVA
                                if (PNCorrente.ProtocolloCEEIva != null && ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "VC").Count() != 0)
                                {
                                    // Only the first VC template row is used, and it is posted
                                    // only when the entry has a CEE VAT protocol.
                                    Modellicontabiliconti dati = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "VC").FirstOrDefault();
                                    indice++;
                                    Creaconto(indice, dati.TipoConto, dati.IdScheda, dati.Segno, importoIvaRegistrazione);
                                }
                                break;
                            // Handled only for suspended or VAT-on-cash registers. For any other
                            // register an IS template row posts nothing.
                            case "IS":
                                //Solo per iva per cassa/sospensione deve aggiornare il conto
                                if (SezionaleCorrente.swSospensioneImposta.GetValueOrDefault() || SezionaleCorrente.swIvaPerCassa.GetValueOrDefault())
                                {
                                    indice++;
                                    // Restarts from TotaleImposta without the gift-line tax added
                                    // in the IV case, then runs each line's ImpostaIndetraibile
                                    // through SottraiValore.
                                    importoIva = PNCorrente.TotaleImposta;
                                    foreach (var itemi in PNCorrente.ListaIva)
                                    {
                                        importoIva = FunzioniNumeriche.SottraiValore(importoIva, itemi.ImpostaIndetraibile).Value;
                                    }
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, importoIva);
                                }
                                break;
                            case "ID":
                                // When swIvaindeducibileCosto is set, no separate non-deductible
                                // VAT row is posted; the cost section below folds that tax into
                                // the cost base instead, so the two paths exclude each other.
                                if (!DgContabilita.swIvaindeducibileCosto.GetValueOrDefault())
                                {
                                    // Takes the account from the first ID template row but the
                                    // sign from the current row. With several ID rows, each one
                                    // posts on the first row's account.
                                    Modellicontabiliconti dati = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "ID").FirstOrDefault();
                                    if (dati != null)
                                    {
                                        indice++;
                                        importoIva = 0;
                                        foreach (var itemi in PNCorrente.ListaIva)
                                        {
                                            importoIva = FunzioniNumeriche.AggiungiValore(importoIva, itemi.ImpostaIndetraibile).Value;
                                        }
                                        // The amount is the sum of ImpostaIndetraibile over all
                                        // VAT lines, accumulated with AggiungiValore from zero.
                                        Creaconto(indice, dati.TipoConto, dati.IdScheda, item.Segno, importoIva);
                                    }
                                }
                                break;
                            case "RA":
                                // A certification with Id 0 is treated as absent, so no
                                // withholding rows are posted for it.
                                if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0)
                                {
                                    indice++;
                                    // Each withholding is posted twice, once on bridator account and
                                    // once on the counterpart with the opposite sign, so the
                                    // customer or supplier balance is reduced by the same amount.
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, CertificazioneCorrente.RitenutaAcconto);
                                    // Any sign other than "D" gives "D" for the counterpart row;
                                    // only "D" gives "A".
                                    string segno = "D";
                                    if (item.Segno == "D")
                                        segno = "A";
                                    indice++;
                                    Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, CertificazioneCorrente.RitenutaAcconto);
                                }
                                break;
                            case "PF":
                                #region Partite
                                // Looks up the payment type with code "CO" in the payment-type
                                // table; its Id is compared with the entry's payment condition.
                                Libreria.GestioneTabelle.Tabelle datiTipoPagamentoComando = ListaTipiPagamento.Where(dati => dati.Codice == "CO").FirstOrDefault();
                                // Open items are posted when the entry has no payment code or a
                                // "CO" type payment, the causal has no linked collection/payment
                                // causal, and GestionePartite is set to something other than "N".
                                if ((String.IsNullOrEmpty(PNCorrente.CodicePagamento) || datiTipiPagamento.IdTabTipoPagamento == datiTipoPagamentoComando.Id) && String.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) && !string.IsNullOrEmpty(CausaleCorrente.GestionePartite) && CausaleCorrente.GestionePartite != "N")
                                {
                                    if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "PF").Count() != 0)
                                    {
                                        // The first PF template row supplies the account, while
                                        // the sign comes from the row being processed.
                                        Modellicontabiliconti dati = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "PF").FirstOrDefault();
                                        indice++;
                                        // Posts the net total on the open-item account and the
                                        // same net total on the counterpart with the opposite
                                        // sign. Example: total 1000 with withholding 200 posts 800
                                        // on each row.
                                        Creaconto(indice, dati.TipoConto, dati.IdScheda, item.Segno, importoTotale);
                                        // For values other than "D" or "A" the counterpart gets
                                        // "D" here, while the IC case below gives "A" in that
                                        // situation.
                                        string segno = "D";
                                        if (item.Segno == "D")
                                            segno = "A";
                                        indice++;
                                        Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, importoTotale);
                                    }
                                }
                                break;
                            #endregion
                            case "IC":
                                #region INCASSO
                                Libreria.GestioneTabelle.Tabelle datiTipoPagamentoComandoContanti = ListaTipiPagamento.Where(dati => dati.Codice == "CO").FirstOrDefault();
                                // Same gate as the PF case, built from its own lookup of the "CO"
                                // payment type.
                                if ((String.IsNullOrEmpty(PNCorrente.CodicePagamento) || datiTipiPagamento.IdTabTipoPagamento == datiTipoPagamentoComandoContanti.Id) && String.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) && !string.IsNullOrEmpty(CausaleCorrente.GestionePartite) && CausaleCorrente.GestionePartite != "N")
                                {
                                    if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "IC").Count() != 0)
                                    {
                                        //aggiunta per controllo criterio di cassa OK
                                        if (!swCriterioCassa || (swCriterioCassa && PNCorrente.DataIncassoPagamento.IsNullOrZero()))
                                        {
                                            // With swCriterioCassa set, the collection rows are
                                            // posted only while DataIncassoPagamento is null or
                                            // zero.
                                            Modellicontabiliconti dati = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "IC").FirstOrDefault();
                                            indice++;
                                            Creaconto(indice, dati.TipoConto, dati.IdScheda, item.Segno, importoTotale);
                                            // Any sign other than "A" gives "A" for the
                                            // counterpart; only "A" gives "D".
                                            string segno = "A";
                                            if (item.Segno == "A")
                                                segno = "D";
                                            indice++;
                                            Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, importoTotale);
                                        }
                                    }
                                }
                                break;
                                #endregion
                            case "CC":
                                if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0)
                                {
                                    indice++;
                                    // The cash contribution gets a single row with no counterpart
                                    // row.
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, CertificazioneCorrente.ContributoCassa);
                                }
                                break;
                            case "EN":
                                if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0)
                                {
                                    indice++;
                                    // Enasarco follows the same pair pattern as RA: the template
                                    // account plus the counterpart with the opposite sign.
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, CertificazioneCorrente.Enasarco);
                                    string segno = "D";
                                    if (item.Segno == "D")
                                        segno = "A";
                                    indice++;
                                    Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, CertificazioneCorrente.Enasarco);
                                }
                                break;
                            case "EM":
                                // The monthly ENPAM amount and the adjustment amount each post
                                // their own pair on the same template account, and each pair is
                                // skipped when its amount is null or zero.
                                if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0 && !CertificazioneCorrente.ContributoENPAMMensile.IsNullOrZero())
                                {
                                    indice++;
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, CertificazioneCorrente.ContributoENPAMMensile);
                                    string segno = "D";
                                    if (item.Segno == "D")
                                        segno = "A";
                                    indice++;
                                    Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, CertificazioneCorrente.ContributoENPAMMensile);
                                }
                                // Both pairs can be posted for one entry, giving up to four rows
                                // from a single EM template row.
                                if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0 && !CertificazioneCorrente.ContributoENPAMConguaglio.IsNullOrZero())
                                {
                                    indice++;
                                    Creaconto(indice, item.TipoConto, item.IdScheda, item.Segno, CertificazioneCorrente.ContributoENPAMConguaglio);
                                    string segno = "D";
                                    if (item.Segno == "D")
                                        segno = "A";
                                    indice++;
                                    Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, CertificazioneCorrente.ContributoENPAMConguaglio);
                                }
                                break;
                            default:
                                break;
                        }
                        break;
                    default:
                        break;
                }

            }
            #region GESTIONE CESPITI
            // Asset handling replaces the per-VAT-line cost or revenue rows with asset-account
            // rows.
            bool gestioneCespiti = false;
            // "A" needs a non-empty ListaCespiti and "V" needs a non-empty ListaMovimentiCespiti.
            // Any other value, or an empty list, falls back to the VAT-line cost rows.
            if (CausaleCorrente.GestioneCespiti == "A" && ListaCespiti != null && ListaCespiti.Count() != 0)
                gestioneCespiti = true;
            if (CausaleCorrente.GestioneCespiti == "V" && ListaMovimentiCespiti != null && ListaMovimentiCespiti.Count() != 0)
                gestioneCespiti = true;

            // When the flag is false, one cost or revenue row, optionally followed by a second
            // row, is posted per non-gift VAT line with a code. The section applies only to the
            // four template types listed.
            if (!gestioneCespiti)
            {
                switch (ModelloCorrente.TipoModello)
                {
                    case "MI":
                    case "FS":
                    case "ISC":
                    case "PSF":
                        // Lines flagged swOmaggio are skipped here, because their tax is already
                        // carried in the IV row.
                        foreach (var itemi in PNCorrente.ListaIva.Where(x => x.swOmaggio == null || x.swOmaggio == false))
                        {
                            if (!String.IsNullOrEmpty(itemi.CodiceIva))
                            {
                                Codiciiva codiva = ListaCodiciIva.Where(dati => dati.Codice == itemi.CodiceIva).FirstOrDefault();
                                // A code without a counterpart number is set to 1. This changes
                                // the shared ListaCodiciIva entry, not a copy, so later lookups
                                // see 1.
                                if (codiva.NumeroContropartita.IsNullOrZero())
                                    codiva.NumeroContropartita = 1;
                                // Picks the CP template row whose Rigo matches the code's
                                // counterpart number. When none exists, an empty row is used, and
                                // it posts nothing unless the supplier or customer supplies an
                                // account below.
                                Modellicontabiliconti modcon = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CP" && dati.Rigo == codiva.NumeroContropartita).FirstOrDefault();
                                if (modcon == null)
                                    modcon = new Modellicontabiliconti();
                                // For counterpart 1, a supplier's cost sub-account or a customer's
                                // revenue sub-account replaces the template account. When modcon
                                // is a template row, this changes the row held in
                                // ModelloCorrente.ListaConti, so later VAT lines and later calls
                                // see the new values.
                                if (codiva.NumeroContropartita == 1)
                                {
                                    if (PNCorrente.TipoContropartita == "F")
                                    {
                                        if (CliforCorrente.IdSottocontoCosto != null)
                                        {
                                            modcon.TipoConto = "G";
                                            modcon.IdScheda = CliforCorrente.IdSottocontoCosto;
                                            // The sign is derived only when the template gave
                                            // none: with AggiornamentoIva "-" a supplier gets "A"
                                            // and with "+" it gets "D". A customer gets the
                                            // opposite pair below.
                                            if (string.IsNullOrEmpty(modcon.Segno))
                                            {
                                                if (ModelloCorrente.AggiornamentoIva == "-")
                                                    modcon.Segno = "A";
                                                if (ModelloCorrente.AggiornamentoIva == "+")
                                                    modcon.Segno = "D";
                                            }
                                        }
                                    }
                                    if (PNCorrente.TipoContropartita == "C")
                                    {
                                        if (CliforCorrente.IdSottocontoRicavo != null)
                                        {
                                            modcon.TipoConto = "G";
                                            modcon.IdScheda = CliforCorrente.IdSottocontoRicavo;
                                            if (string.IsNullOrEmpty(modcon.Segno))
                                            {
                                                if (ModelloCorrente.AggiornamentoIva == "-")
                                                    modcon.Segno = "D";
                                                if (ModelloCorrente.AggiornamentoIva == "+")
                                                    modcon.Segno = "A";
                                            }
                                        }
                                    }
                                }
                                decimal impostoCostoInd = 0;
                                decimal impostoCostoDed = 0;
                                // A null percentage counts as 0, so the whole base goes to
                                // impostoCostoInd through the percentage formula (0 % of it rounds
                                // to 0), and the remainder row carries it all.
                                if (itemi.IndetraibilitaCosti == null)
                                    itemi.IndetraibilitaCosti = 0;
                                // Customer entries always take the single-row path. This
                                // overwrites IndetraibilitaCosti on the VAT line object itself.
                                if (PNCorrente.TipoContropartita == "C")
                                    itemi.IndetraibilitaCosti = codiceOmaggio;

                                if (itemi.IndetraibilitaCosti == codiceOmaggio)
                                {
                                    // Example: taxable amount 1000, a certification with
                                    // ContributoCassa 40 and a VAT code with a non-zero rate give
                                    // 960 on the row. With a zero-rate code the full 1000 is
                                    // posted.
                                    impostoCostoInd = FunzioniNumeriche.ToDecimal(itemi.Imponibile);
                                    if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0 && !(codiva.Aliquota).IsNullOrZero())
                                        impostoCostoInd -= CertificazioneCorrente.ContributoCassa;
                                }
                                else
                                {
                                    // Explicit cast of the nullable Imponibile. The percentage
                                    // below is applied to this base, unless the flag case rebuilds
                                    // it first.
                                    decimal importoCalcoloBaseImponibile = (decimal)itemi.Imponibile;
                                    if (itemi.IndetraibilitaCosti != null)
                                    {
                                        // When non-deductible VAT is charged to cost, the base is
                                        // rebuilt from Imponibile, AggiungiValore with Imposta,
                                        // and then reduced by the deductible tax.
                                        if (DgContabilita.swIvaindeducibileCosto.GetValueOrDefault())
                                        {
                                            importoCalcoloBaseImponibile = FunzioniNumeriche.ToDecimal(itemi.Imponibile);
                                            importoCalcoloBaseImponibile = FunzioniNumeriche.AggiungiValore(importoCalcoloBaseImponibile, itemi.Imposta).Value;
                                            // Example: Imposta 220 and ImpostaIndetraibile 88 give
                                            // 132, which is taken off the base built on the two
                                            // previous lines.
                                            decimal imposta = FunzioniNumeriche.ToDecimal(itemi.Imposta) - itemi.ImpostaIndetraibile;
                                            importoCalcoloBaseImponibile -= imposta;
                                        }
                                    }
                                    // Example: base 1000 and IndetraibilitaCosti 40 give
                                    // Arrotonda(400, 2) = 400 on the template account, and 600 for
                                    // the second row. The second row is posted only when that
                                    // remainder is non-zero.
                                    impostoCostoInd = FunzioniNumeriche.Arrotonda(importoCalcoloBaseImponibile * (decimal)itemi.IndetraibilitaCosti / 100, 2);
                                    impostoCostoDed = importoCalcoloBaseImponibile - impostoCostoInd;
                                }
                                // Without an account id nothing is posted for this line, including
                                // the suspension rows inside this block.
                                if (modcon.IdScheda != null)
                                {
                                    if (modcon.TipoConto != null)
                                    {
                                        indice++;
                                        Creaconto(indice, modcon.TipoConto, modcon.IdScheda, modcon.Segno, impostoCostoInd);
                                        // The remainder goes to the CostoIndeducibile account of
                                        // the sub-account's ledger card, with the same sign and
                                        // account type, and only when that account is set.
                                        if (impostoCostoDed != 0)
                                        {
                                            // The sub-account is looked up by the id of the
                                            // account just posted, so ListaSottoconti must contain
                                            // it.
                                            Pianoconti pianoconto = ListaSottoconti.Where(dati => dati.Id == modcon.IdScheda).FirstOrDefault();
                                            if (pianoconto.SchedaContabile.CostoIndeducibile != null)
                                            {
                                                indice++;
                                                Creaconto(indice, modcon.TipoConto, pianoconto.SchedaContabile.CostoIndeducibile, modcon.Segno, impostoCostoDed);
                                            }
                                        }
                                    }
                                    // For suspended registers, ISC templates add RC and RS rows
                                    // and PSF templates add CO and CS rows, each with the same
                                    // amount as the first cost row.
                                    if (SezionaleCorrente.swSospensioneImposta.GetValueOrDefault() && (ModelloCorrente.TipoModello == "ISC" || ModelloCorrente.TipoModello == "PSF"))
                                    {
                                        switch (ModelloCorrente.TipoModello)
                                        {
                                            case "ISC":
                                                //carico il rigo RC 
                                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "RC").Count() != 0)
                                                {
                                                    // modcon is reused for the extra template rows. Each
                                                    // row's own account and sign are posted, and only
                                                    // the first row of each type is taken.
                                                    modcon = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "RC").FirstOrDefault();
                                                    indice++;
                                                    Creaconto(indice, modcon.TipoConto, modcon.IdScheda, modcon.Segno, impostoCostoInd);
                                                }
                                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "RS").Count() != 0)
                                                {
                                                    modcon = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "RS").FirstOrDefault();
                                                    indice++;
                                                    Creaconto(indice, modcon.TipoConto, modcon.IdScheda, modcon.Segno, impostoCostoInd);
                                                }
                                                break;
                                            case "PSF":
                                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CO").Count() != 0)
                                                {
                                                    modcon = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CO").FirstOrDefault();
                                                    indice++;
                                                    Creaconto(indice, modcon.TipoConto, modcon.IdScheda, modcon.Segno, impostoCostoInd);
                                                }
                                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CS").Count() != 0)
                                                {
                                                    modcon = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CS").FirstOrDefault();
                                                    indice++;
                                                    Creaconto(indice, modcon.TipoConto, modcon.IdScheda, modcon.Segno, impostoCostoInd);
                                                }
                                                break;
                                            default:
                                                break;
                                        }
                                    }
                                }
                            }
                        }
                        break;
                    default:
                        break;
                }
            }
            else
            {
                // Asset rows use general accounts ("G") from the asset category's link table:
                // purchases post in Dare and sales post in Avere.
                switch (CausaleCorrente.GestioneCespiti)
                {
                    case "A":
                        foreach (var itemc in ListaCespiti)
                        {
                            // The value comes from the asset's first "AC" movement. Assets whose
                            // category link has no purchase account produce no row.
                            Cespitimovimenti movimento = itemc.ListaMovimenti.Where(dati => dati.TipoMovimento == "AC").FirstOrDefault();
                            Cespitivoci voce = ListaCespitiVoci.Where(dati => dati.Id == itemc.IdVoce).FirstOrDefault();
                            Cespitiraccordi tabraccordo = ListaVociRaccordi.Where(dati => dati.Id == voce.IdCespitiRaccordi).FirstOrDefault();
                            if (tabraccordo != null)
                                if (!tabraccordo.ContoAcquistoBene.IsNullOrZero())
                                {
                                    //si carica il conto acquisto
                                    indice++;
                                    // The account and the sign are fixed here rather than taken
                                    // from the template.
                                    Creaconto(indice, "G", tabraccordo.ContoAcquistoBene, "D", movimento.ValoreMovimento);
                                }
                        }
                        break;
                    case "V":
                        foreach (Cespitimovimenti item in ListaMovimentiCespiti)
                        {
                            // For sales each movement is resolved to its asset through
                            // ElencoCespitiMovimenti, and then to its category and link as in the
                            // purchase case.
                            Cespitianagrafica cespite = ElencoCespitiMovimenti.Where(dati => dati.Id == item.IdCespite).FirstOrDefault();
                            Cespitivoci voce = ListaCespitiVoci.Where(dati => dati.Id == cespite.IdVoce).FirstOrDefault();
                            Cespitiraccordi tabraccordo = ListaVociRaccordi.Where(dati => dati.Id == voce.IdCespitiRaccordi).FirstOrDefault();
                            if (tabraccordo != null)
                                if (!tabraccordo.ContoAcquistoBene.IsNullOrZero())
                                {
                                    //si carica il conto acquisto
                                    indice++;
                                    // Posts the movement value in Avere on the link's
                                    // purchase-asset account.
                                    Creaconto(indice, "G", tabraccordo.ContoAcquistoBene, "A", item.ValoreMovimento);
                                }
                        }
                        break;
                    default:
                        break;
                }

            }
            #endregion

            #region Modello rigo CA solo per ISC
            // This runs after the VAT-line and asset sections, so the CA row is posted whichever
            // of the two paths was taken.
            if (SezionaleCorrente.swSospensioneImposta.GetValueOrDefault() && (ModelloCorrente.TipoModello == "ISC" || ModelloCorrente.TipoModello == "PSF"))
            {
                //Regitrazione di saldo Iva se esistono importi in aliquote differenziata del totale imponibile
                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CA").Count() != 0)
                {
                    // The CA row carries the net total from the start of the method, after any
                    // withholding deductions.
                    Modellicontabiliconti ModelloAliquotaCorrispettivi = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CA").FirstOrDefault();
                    indice++;
                    Creaconto(indice, ModelloAliquotaCorrispettivi.TipoConto, ModelloAliquotaCorrispettivi.IdScheda, ModelloAliquotaCorrispettivi.Segno, importoTotale);
                }
            }
            //Elaborazione dell'Iva split
            //Se i campi erano valorizzati significa che l'iva è stata introdotta come split payment quindi la calcola e mette i righi
            decimal importoIvaSplit = MovimentiContabili.CalcoloIvaSplit(PNCorrente, CausaleCorrente);
            // CalcoloIvaSplit works out the split-payment VAT from the entry and the causal; a
            // result of zero posts no rows.
            if (importoIvaSplit != 0)
            {
                // Split-payment VAT reverses both the counterpart and the VAT amount, each with
                // the sign opposite to bridator template row; PA and IV rows must exist, since neither
                // is checked for null.
                Modellicontabiliconti ModelloContoCorrente = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "PA").FirstOrDefault();
                Modellicontabiliconti ModelloIVASplit = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "IV").FirstOrDefault();
                // Sign inversion: "D" becomes "A" and any other value becomes "D", so a blank
                // template sign also yields "D".
                string segno = ModelloContoCorrente.Segno;
                if (segno == "D")
                    segno = "A";
                else
                    segno = "D";
                indice++;
                // The final false argument matches the PA counterpart row posted earlier, and the
                // VAT reversal below passes it too.
                Creaconto(indice, PNCorrente.TipoContropartita, PNCorrente.Contropartita, segno, importoIvaSplit, false);
                segno = ModelloIVASplit.Segno;
                if (segno == "D")
                    segno = "A";
                else
                    segno = "D";

                indice++;
                // Posts the split amount on the IV template account with its sign inverted,
                // offsetting the VAT posted by the IV row.
                Creaconto(indice, ModelloIVASplit.TipoConto, ModelloIVASplit.IdScheda, segno, importoIvaSplit, false);
            }
            #endregion
            //Ricarica la lista conti della PN e controlla la somma degli importi verificando l'eventuale differenza di conto.
            PNCorrente.ListaConti = MovimentiContabili.GetPNConti(PNCorrente.Id);
            // Optional netting of rows that share the same account type and id but have amounts on
            // opposite sides.
            if (DgContabilita.swSommaContiSegnoDiverso.GetValueOrDefault())
            {
                // Keeps only account keys that occur more than once; single rows are left
                // untouched.
                var contoRaggruppato = PNCorrente.ListaConti.GroupBy(appconto => new { appconto.TipoConto, appconto.IdScheda }).Select(gruppo => new { Key = gruppo.Key, Conta = gruppo.Count() }).Where(x => x.Conta > 1);

                foreach (var appconto in contoRaggruppato)
                {
                    // The first row of the group is the running survivor, which is compared in
                    // turn with every row of the group, itself included.
                    Primanotaconti conto = PNCorrente.ListaConti.Where(x => x.TipoConto == appconto.Key.TipoConto && x.IdScheda == appconto.Key.IdScheda).First();
                    foreach (var itemPNConti in PNCorrente.ListaConti.Where(x => x.TipoConto == appconto.Key.TipoConto && x.IdScheda == appconto.Key.IdScheda))
                    {
                        // Example: survivor Dare 100 and another row Avere 30 give survivor Dare
                        // 70, and the other row is deleted. With Dare 30 against Avere 100, the
                        // other row keeps Avere 70 and the survivor is deleted.
                        if (!conto.ImportoDare.IsNullOrZero() && !itemPNConti.ImportoAvere.IsNullOrZero())
                        {
                            // When the amounts are equal, the else branch runs and leaves the
                            // other row with zero in Avere while the survivor is deleted.
                            if (conto.ImportoDare > itemPNConti.ImportoAvere)
                            {
                                conto.ImportoDare = conto.ImportoDare - itemPNConti.ImportoAvere;
                                AggiornaSottoconto(conto);
                                MovimentiContabili.CancellaConto(itemPNConti);
                            }
                            else
                            {
                                itemPNConti.ImportoAvere = itemPNConti.ImportoAvere - conto.ImportoDare;
                                AggiornaSottoconto(itemPNConti);
                                MovimentiContabili.CancellaConto(conto);
                                // After the survivor is deleted, the remaining row becomes the
                                // survivor for the next comparison within the group.
                                conto = itemPNConti; //Reimposta per il giro successivo
                            }
                        }
                        // Mirror case for a survivor in Avere against a row in Dare, using the
                        // same subtract-and-delete rule.
                        if (!conto.ImportoAvere.IsNullOrZero() && !itemPNConti.ImportoDare.IsNullOrZero())
                        {
                            if (conto.ImportoAvere > itemPNConti.ImportoDare)
                            {
                                conto.ImportoAvere = conto.ImportoAvere - itemPNConti.ImportoDare;
                                AggiornaSottoconto(conto);
                                MovimentiContabili.CancellaConto(itemPNConti);
                            }
                            else
                            {
                                itemPNConti.ImportoDare = itemPNConti.ImportoDare - conto.ImportoAvere;
                                AggiornaSottoconto(itemPNConti);
                                MovimentiContabili.CancellaConto(conto);
                                conto = itemPNConti; //Reimposta per il giro successivo
                            }
                        }
                    }
                }
            }
            // Reloads again so the list reflects the updates and deletions made by
            // AggiornaSottoconto and CancellaConto during netting.
            PNCorrente.ListaConti = MovimentiContabili.GetPNConti(PNCorrente.Id);
            // Recomputes the entry totals from the reloaded rows.
            CalcoloTotaliContiPN(0, 0);
            // Opens the accounts panel only when another tab is currently shown.
            if (NumeroTabControl != TipoPannello.Conti)
                PannelloConti();
        }
    }
}
