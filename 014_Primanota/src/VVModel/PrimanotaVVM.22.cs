/*
 * Covers three editing flows of a journal entry. It spreads a payment total over open instalments,
 * keeps cost-centre lines for the current account line (ListaCosti, checked against
 * ContoCorrente.Saldo), and records fixed-asset purchases and later asset movements. Each flow
 * works on one current object (CostoCorrente, CespiteCorrente with CespiteMovimentoAcquisto, or
 * CespiteMovimento). A flag (swInputCentroCosto or swCespite) opens or closes input. A "Nuovo…" or
 * "Modifica…" method loads the object and sets the flag, the "ctr…" methods validate it, and an
 * "Aggiorna…", "Salva…" or "Cancella…" method saves or deletes it and clears it.
 * ValoreMassimoAcquisto is shared state: CalcoloValoreCespite must run before ctrImportoCespite
 * checks a purchase value.
 */
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Primanota.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Spreads ImportoTotale over the customer instalments first and then over the supplier
        /// ones. It fills only lines that have neither an amount nor a discount yet, and each line
        /// gets at most bridator residual.
        /// </summary>
        internal void SaldoTotaleIncPag()
        {
            // Working remainder of the amount to spread; ImportoTotale itself is only reset at the
            // end.
            decimal TotalePagamento = ImportoTotale;
            foreach (Libreria.PartiteAperte.Scadenze item in ListaScadenze.Where(x => x.TipoClifor == "C"))
            {
                // Lines that already have an amount or a discount are skipped. Each filled line
                // gets the smaller of its Residuo and the absolute remainder. E.g. total 150 with
                // customer residuals 100 and 80 gives 100, then 50, leaving 0.
                if (item.Importo == 0 && item.Abbuono == 0 && TotalePagamento != 0)
                {
                    if (item.Residuo >= Math.Abs(TotalePagamento))
                        item.Importo = Math.Abs(TotalePagamento);
                    else
                        item.Importo = item.Residuo;
                    TotalePagamento -= item.Importo;
                }
            }
            int segno = 1;
            if (ListaScadenze.Where(x => x.TipoClifor == "F").Count() != 0 &&
                ListaScadenze.Where(x => x.TipoClifor == "C").Count() != 0)
                segno = -1;
            foreach (Libreria.PartiteAperte.Scadenze item in ListaScadenze.Where(x => x.TipoClifor == "F"))
            {
                // The supplier loop runs only while a remainder is left. With a remainder of 0
                // after the customer loop, no supplier line is filled.
                if (item.Importo == 0 && item.Abbuono == 0 && TotalePagamento != 0)
                {
                    // Unlike the customer loop, the residual is compared with the signed
                    // remainder, not its absolute value.
                    if (item.Residuo >= TotalePagamento)
                        item.Importo = TotalePagamento;
                    else
                        item.Importo = item.Residuo;
                    TotalePagamento -= item.Importo * segno;
                }
            }
            // Totals are recalculated after the amounts are written, so the displayed sums include
            // the new values.
            CalcoloTotaliScadenze();
            // Any non-zero remainder is the part that could not be placed on the open instalments,
            // and it is shown to the user.
            if (TotalePagamento != 0)
                MessageBox.Show("Sospesi incapienti (" + TotalePagamento.ToString() + ")!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            ImportoTotale = 0;
        }

        /// <summary>
        /// Reloads the cost lines of ContoCorrente from storage and fills their descriptions from
        /// the centre, contract and site lists. Only ids that are not null or zero are looked up.
        /// </summary>
        private void LeggiCentroCosti()
        {
            ListaCosti = MovimentiContabili.LeggiCosti(ContoCorrente.Id);
            foreach (Movimenticosti item in ListaCosti)
            {
                // Centro di Costo - Appalto/Commessa - Cantiere
                if (!item.IdCentroCosto.IsNullOrZero())
                    item.DescrizioneCentroCosto = ListaCentriCosto.Where(dati => dati.Id == item.IdCentroCosto).FirstOrDefault().Descrizione;
                if (!item.IdAppaltoCommessa.IsNullOrZero())
                    item.DescrizioneAppaltoCommessa = ListaCommesse.Where(dati => dati.Id == item.IdAppaltoCommessa).FirstOrDefault().Descrizione;
                if (!item.IdCantiere.IsNullOrZero())
                    item.DescrizioneCantiere = ListaCantieri.Where(dati => dati.Id == item.IdCantiere).FirstOrDefault().Descrizione;
            }
            // Reloading ends input mode, so the cost-centre fields close after every save or
            // delete.
            swInputCentroCosto = false;
        }

        internal void NuovoCosto()
        {
            // Positive or negative difference between the allocated sum and the account balance. A
            // new line is opened only when the account is not fully allocated.
            decimal TotDaimputare = ListaCosti.Select(s => s.Importo).Sum() - ContoCorrente.Saldo;
            if (TotDaimputare != 0)
            {
                decimal TotaleImputati = ListaCosti.Select(x => x.Importo).Sum();
                CostoCorrente = new Movimenticosti();
                CostoCorrente.IdPrimaNotaConti = ContoCorrente.Id;
                // Proposes the unallocated remainder. E.g. balance 1000 with lines of 600 proposes
                // 400.
                CostoCorrente.Importo = ContoCorrente.Saldo - TotaleImputati;
                // Opens input and moves focus to the first cost-centre field.
                swInputCentroCosto = true;
                UCPNG.cmbCommessaCentriCosto.Focus();
            }
        }

        internal void CancellaCosto()
        {
            // Only a saved line (Id not 0) can be deleted. The confirmation defaults to No.
            if (CostoCorrente != null && CostoCorrente.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                MovimentiContabili.CancellaCosti(CostoCorrente);
                // Reload after deletion so the list and descriptions match storage; the current
                // line becomes a blank one.
                LeggiCentroCosti();
                CostoCorrente = new Movimenticosti();
            }
        }

        /// <summary>
        /// Closes the cost-centre panel and returns to the accounts panel on the row after the
        /// current account line.
        /// </summary>
        public void FineCosto()
        {
            UCPNG.taCentriCosto.Visibility = Visibility.Collapsed;
            // Width is also set to 0 besides collapsing the panel.
            UCPNG.taCentriCosto.Width = 0;
            PannelloConti();
            Int32 Scurr = ContoCorrente.Rigo + 1;
            RichiamoConto(Scurr);
        }

        /// <summary>
        /// Validates the analytic keys of CostoCorrente and writes any error to the "CC" message
        /// area, which is cleared first.
        /// </summary>
        internal bool ctrCentroCosto()
        {
            VisualizzaMessaggio(String.Empty, "CC");
            // At least one of centre, contract or site is required.
            if (CostoCorrente.IdCentroCosto.IsNullOrZero() && CostoCorrente.IdAppaltoCommessa.IsNullOrZero() && CostoCorrente.IdCantiere.IsNullOrZero())
            {
                VisualizzaMessaggio("Imputare un centro di costo", "CC", "E");
                return false;
            }
            // Ctr se esiste già
            if (ListaCosti.Where(x => x.IdCentroCosto == CostoCorrente.IdCentroCosto
                                    && x.IdAppaltoCommessa == CostoCorrente.IdAppaltoCommessa
                                    && x.IdCantiere == CostoCorrente.IdCantiere
                                    && x.Id != CostoCorrente.Id).Count() != 0)
            {
                VisualizzaMessaggio("Centro di costo già esistente", "CC", "E");
                return false;
            }
            return true;
        }

        /// <summary>
        /// Validates the amount of CostoCorrente against the account balance, reporting through the
        /// same "CC" message area.
        /// </summary>
        internal bool ctrImportoCentroCosto()
        {
            VisualizzaMessaggio(String.Empty, "CC");
            if (CostoCorrente.Importo == 0)
            {
                VisualizzaMessaggio("Imputare Importo", "CC", "E");
                return false;
            }
            // The line being edited is excluded by Id and counted with bridator current amount, so an
            // edit does not add it twice. A new line has Id 0, so it is excluded only if other
            // unsaved lines also carry Id 0.
            decimal TotaleImputati = ListaCosti.Where(x => x.Id != CostoCorrente.Id).Select(s => s.Importo).Sum() + CostoCorrente.Importo
                                    - ContoCorrente.Saldo;
            if (TotaleImputati > 0)
            {
                VisualizzaMessaggio("Importo imputato non ammesso." + Environment.NewLine + " Somma maggiore importo conto", "CC", "E");
                return false;
            }
            return true;
        }

        internal void SalvaCC()
        {
            // Saves through MovimentiContabili.AggiornaCosti and then reloads, so the list
            // reflects stored Ids and descriptions before a blank line is prepared.
            MovimentiContabili.AggiornaCosti(CostoCorrente);
            LeggiCentroCosti();
            CostoCorrente = new Movimenticosti();
        }

        internal void ModificaCC(object documentoselezionato)
        {
            CostoCorrente = new Movimenticosti();
            // The blank object from the line above is replaced at once. The line is taken from
            // ListaCosti by Id, so edits change the list's own instance. If no Id matches,
            // CostoCorrente becomes null and input stays closed.
            CostoCorrente = ListaCosti.Where(dati => dati.Id == ((Movimenticosti)documentoselezionato).Id).FirstOrDefault();
            if (CostoCorrente != null)
            {
                swInputCentroCosto = true;
                UCPNG.lstCosti.SelectItem(ListaCosti.IndexOf(CostoCorrente));
                UCPNG.cmbCommessaCentriCosto.Focus();
            }
        }

        /// <summary>
        /// Starts a new asset purchase from the current entry. This is allowed only while part of
        /// the invoice's taxable amount is still uncovered and no other asset is being edited.
        /// </summary>
        internal void NuovoCespite()
        {
            bool Permesso = true;
            // First call, with CespiteCorrente still null, computes the uncovered taxable amount
            // over all movements.
            CalcoloValoreCespite();
            if (ValoreMassimoAcquisto == 0)
                Permesso = false;
            if (CespiteCorrente != null)
                Permesso = false;
            if (Permesso)
            {
                CespiteCorrente = new Cespitianagrafica();
                // The asset inherits activity, entry and analytic keys from the entry, so it links
                // back to this journal entry.
                CespiteCorrente.IdAttivita = PNCorrente.IdAttivita;
                CespiteCorrente.IdPrimaNota = PNCorrente.Id;
                CespiteCorrente.IdCommessa = PNCorrente.IdAppaltoCommessa;
                CespiteCorrente.IdCantiere = PNCorrente.IdCantiere;
                CespiteCorrente.IdCentroCosto = PNCorrente.IdCentrocosto;
                CespiteCorrente.ListaMovimenti = new ObservableCollection<Cespitimovimenti>();
                CespiteMovimentoAcquisto = new Cespitimovimenti();
                CespiteMovimentoAcquisto.TipoMovimento = "AC";
                CespiteMovimentoAcquisto.Descrizione = "Acquisto bene";
                // DataDocumento.Value requires the entry to have a document date; a null one
                // throws.
                CespiteMovimentoAcquisto.DataMovimento = PNCorrente.DataDocumento.Value;
                CespiteMovimentoAcquisto.NumeroDocumento = PNCorrente.NumeroDocumento;
                // The document number is cut to bridator first 10 characters. The length test runs on
                // the trimmed string, but the cut is taken from the untrimmed one.
                if (!string.IsNullOrEmpty(PNCorrente.NumeroDocumento) && PNCorrente.NumeroDocumento.Trim().Length > 10)
                    CespiteMovimentoAcquisto.NumeroDocumento = PNCorrente.NumeroDocumento.Substring(0, 10);
                CespiteMovimentoAcquisto.IdClifor = PNCorrente.Contropartita;
                CespiteMovimentoAcquisto.ProtocolloIva = PNCorrente.ProtocolloCEEIva;
                CespiteMovimentoAcquisto.ProtocolloIvaBis = PNCorrente.ProtocolloCEEIvaBis;
                // Recalculated now that CespiteCorrente is set. This branch leaves out movements
                // whose IdCespite equals the new asset's Id, which is 0.
                CalcoloValoreCespite();
                // The proposed purchase value is the whole uncovered amount, and the user may
                // lower it.
                CespiteMovimentoAcquisto.ValoreMovimento = ValoreMassimoAcquisto;
                swCespite = true;
                UCPNG.txtCodiceCespite.Focus();
            }
        }

        internal void ModificaCespite(object cespiteselezionato)
        {
            CespiteCorrente = new Cespitianagrafica();
            CespiteCorrente = ListaCespiti.Where(dati => dati.Id == ((Cespitianagrafica)cespiteselezionato).Id).FirstOrDefault();
            // The purchase movement ("AC") is the one edited here. Without it, input stays closed.
            CespiteMovimentoAcquisto = CespiteCorrente.ListaMovimenti.Where(dati => dati.TipoMovimento == "AC").FirstOrDefault();
            if (CespiteMovimentoAcquisto != null)
            {
                // With CespiteCorrente set, the asset's own movements are excluded, so the maximum
                // allows its current purchase value. E.g. taxable 10000, all movements 6000 of
                // which this asset's 2500 gives 6500.
                CalcoloValoreCespite();
                swCespite = true;
                // A movement already in the register is shown read-only.
                if (CespiteMovimentoAcquisto.swRegistro.GetValueOrDefault())
                    swCespite = false;
                UCPNG.txtCodiceCespite.Focus();
            }
        }

        public void CancellaCespitiAC()
        {
            bool Permesso = true;
            if (CespiteCorrente == null || CespiteCorrente.Id == 0)
                Permesso = false;
            else
            {
                // An asset can be deleted only while bridator purchase is bridator only movement and it is
                // not yet in the register.
                if (CespiteCorrente.ListaMovimenti.Count() > 1)
                    Permesso = false;
                // Relies on CespiteMovimentoAcquisto having been loaded together with
                // CespiteCorrente, as ModificaCespite does.
                if (CespiteMovimentoAcquisto.swRegistro.GetValueOrDefault())
                    Permesso = false;
            }
            if (Permesso)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                // The purchase movement, which points to the asset through IdCespite, is deleted
                // before the asset itself.
                ListaCespiti.Remove(CespiteCorrente);
                provider.CancellaCespiteMovimento(CespiteMovimentoAcquisto);
                provider.CancellaCespite(CespiteCorrente);
                swCespite = false;
                CespiteCorrente = null;
                CespiteMovimentoAcquisto = null;
            }
        }

        public void FineCespitiAC()
        {
            // VAT account lines are created only when the entry has none, so returning from the
            // asset panel does not add them again.
            if (PNCorrente.ListaConti.Count() == 0)
                CreaContiIva();
        }

        private void CalcoloValoreCespite()
        {
            // Taxable amount of the invoice: the sum of the VAT lines' Imponibile.
            decimal ImportoFattura = PNCorrente.ListaIva.Sum(x => x.Imponibile).Value;
            // Uncovered amount = invoice taxable minus all asset movement values in ListaCespiti.
            // While an asset is being edited, its own movements are left out so they do not count
            // against it.
            if (CespiteCorrente != null)
                ValoreMassimoAcquisto = ImportoFattura - ListaCespiti.Sum(x => x.ListaMovimenti.Where(z => z.IdCespite != CespiteCorrente.Id)
                                                    .Sum(y => y.ValoreMovimento));
            else
                ValoreMassimoAcquisto = ImportoFattura - ListaCespiti.Sum(x => x.ListaMovimenti.Sum(y => y.ValoreMovimento));
        }

        internal void AggiornaCespitiAC()
        {
            bool okok = true;
            if (CespiteCorrente == null || CespiteMovimentoAcquisto == null)
                okok = false;
            else
            {
                okok = CespiteCorrente.IsValid;
                if (okok)
                    okok = CespiteMovimentoAcquisto.IsValid;
            }
            if (okok)
            {
                // The new/existing state must be read before saving, because saving is where a new
                // asset gets its Id.
                Boolean swNuovo = false;
                if (CespiteCorrente.Id == 0)
                    swNuovo = true;
                provider.AggiornaCespite(CespiteCorrente);
                // The asset is saved before its purchase movement so the movement can carry the
                // asset's Id.
                CespiteMovimentoAcquisto.IdCespite = CespiteCorrente.Id;
                provider.AggiornaCespiteMovimento(CespiteMovimentoAcquisto);
                // Only new records are added to the in-memory lists. Edited ones are already list
                // instances taken by ModificaCespite.
                if (swNuovo)
                {
                    CespiteCorrente.ListaMovimenti.Add(CespiteMovimentoAcquisto);
                    ListaCespiti.Add(CespiteCorrente);
                }
                // Clearing the edit state closes input and lets NuovoCespite start another asset.
                swCespite = false;
                CespiteCorrente = null;
                CespiteMovimentoAcquisto = null;
            }
        }

        public void LeggiCoefficienteCespite()
        {
            CoefficienteCorrente = new Cespiticoefficienti();
            // The reference year is the document year, replaced by the start-of-use year when one
            // is set.
            Int32 Anno = PNCorrente.DataDocumento.Value.Year;
            // Se presente data inizio
            if (!CespiteMovimentoAcquisto.DataInizioUtilizzo.IsNullOrZero())
                Anno = CespiteMovimentoAcquisto.DataInizioUtilizzo.Value.Year;
            if (CespiteCorrente.IdVoce != 0)
                CoefficienteCorrente = ListaCespitiVoci.Where(dati => dati.Id == CespiteCorrente.IdVoce).First().ListaCoefficienti.OrderByDescending(x => x.Anno).Where(a => a.Anno <= Anno).First();
        }

        internal bool ctrImportoCespite()
        {
            bool ok = true;
            if (CespiteMovimentoAcquisto != null)
            {
                // Only purchase movements are checked, against ValoreMassimoAcquisto computed
                // beforehand. A value equal to the maximum is accepted.
                if (CespiteMovimentoAcquisto.TipoMovimento == "AC")
                {
                    if (CespiteMovimentoAcquisto.ValoreMovimento > ValoreMassimoAcquisto)
                    {
                        MessageBox.Show("Valore di acquisto superiore a valore di fattura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        ok = false;
                    }
                }
            }
            return ok;
        }

        internal bool ctrCantiereCespite(int? idappaltocommessa, int? idcantiere)
        {
            Aziendeappaltocommessa ElementoCorrente = new Aziendeappaltocommessa();
            // The check runs only when both contract and site are given. The site must be the one
            // recorded on the contract.
            if (!idappaltocommessa.IsNullOrZero() && !idcantiere.IsNullOrZero())
            {
                ElementoCorrente = ListaCommesse.Where(dati => dati.Id == idappaltocommessa).First();
                if (idcantiere != ElementoCorrente.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return false;
                }
            }
            return true;
        }

        internal void NuovoCespiteMV()
        {
            CespiteMovimento = new Cespitimovimenti();
            // Unlike a purchase, a later movement is dated with the registration date. It is tied
            // to the entry by Id, and the asset is chosen afterwards in cmbCespite.
            CespiteMovimento.DataMovimento = PNCorrente.DataRegistrazione;
            CespiteMovimento.IdPrimaNota = PNCorrente.Id;
            swCespite = true;
            UCPNG.cmbCespite.Focus();
        }

        internal void ModificaCespiteMovimenti(object cespiteselezionato)
        {
            CespiteMovimento = cespiteselezionato as Cespitimovimenti;
            swCespite = true;
            // Registered movements and "PE" movements are opened read-only.
            if (CespiteMovimento.swRegistro.GetValueOrDefault())
                swCespite = false;
            if (CespiteMovimento.TipoMovimento == "PE")
                swCespite = false;
            UCPNG.cmbCespite.Focus();
        }

        public void CancellaCespitiMV()
        {
            bool Permesso = true;
            // Only a saved movement that is not yet in the register can be deleted.
            if (CespiteMovimento == null || CespiteMovimento.Id == 0)
                Permesso = false;
            else
            {
                if (CespiteMovimento.swRegistro.GetValueOrDefault())
                    Permesso = false;
            }
            if (Permesso)
            {
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                ListaMovimentiCespiti.Remove(CespiteMovimento);
                provider.CancellaCespiteMovimento(CespiteMovimento);
                swCespite = false;
                CespiteCorrente = null;
                CespiteMovimento = null;
            }
        }

        public void FineCespitiMV()
        {
            // Accounts are generated only if no account line has a ledger card (IdScheda not 0)
            // yet.
            if (PNCorrente.ListaConti.Where(x => x.IdScheda != 0).Count() == 0)
                CreaConti();
            PannelloConti();
            // ctrBollato is always evaluated; focus moves to the accounts only when it passes and
            // swCausale is set.
            if (ctrBollato() && swCausale)
                FocusConti();
        }

        internal void AggiornaCespitiMV()
        {
            bool okok = true;
            if (CespiteMovimento == null)
                okok = false;
            else
                okok = CespiteMovimento.IsValid;
            if (okok)
            {
                Boolean swNuovo = false;
                // The new/existing state is read before saving, as in AggiornaCespitiAC.
                if (CespiteMovimento.Id == 0)
                    swNuovo = true;
                provider.AggiornaCespiteMovimento(CespiteMovimento);
                // The code is copied from CespiteCorrente for display, so CespiteCorrente must be
                // set when this runs.
                CespiteMovimento.CodiceCespite = CespiteCorrente.CodiceCespite;
                if (swNuovo)
                {
                    CespiteCorrente.ListaMovimenti.Add(CespiteMovimento);
                    ListaMovimentiCespiti.Add(CespiteMovimento);
                }
                swCespite = false;
                CespiteCorrente = null;
                CespiteMovimento = null;
            }
        }

        /// <summary>
        /// Rebuilds both lists on every call. ElencoCespitiMovimenti holds the assets that can
        /// receive a movement from this entry, and ListaMovimentiCespiti holds the movements this
        /// entry already has.
        /// </summary>
        internal void LetturaCespiti()
        {
            ElencoCespitiMovimenti = new ObservableCollection<Cespitianagrafica>();
            ListaMovimentiCespiti = new ObservableCollection<Cespitimovimenti>();
            ElencoCespiti = provider.LeggiCespitiAttivita(AttivitaCorrente.Id);
            Cespitimovimenti movisel = null;
            foreach (Cespitianagrafica item in ElencoCespiti)
            {
                item.TotaliCespite = CalcoloTotali(item);
                // An asset is offered if it still has net value or already has a movement from
                // this entry, was acquired by the registration date, and has a purchase movement.
                if ((item.TotaliCespite.ValoreNetto != 0 || item.ListaMovimenti.Where(x => x.IdPrimaNota == PNCorrente.Id).Count() != 0) &&
                    item.TotaliCespite.DataAcquisto <= PNCorrente.DataRegistrazione &&
                    item.ListaMovimenti.Where(x => x.TipoMovimento == "AC").Count() != 0)
                    ElencoCespitiMovimenti.Add(item);
                // Only the first movement of this entry per asset is listed, with the asset code
                // copied onto it for display.
                movisel = item.ListaMovimenti.Where(dati => dati.IdPrimaNota == PNCorrente.Id).FirstOrDefault();
                if (movisel != null)
                {
                    movisel.CodiceCespite = item.CodiceCespite;
                    ListaMovimentiCespiti.Add(movisel);
                }
            }
        }

        /// <summary>
        /// Same loading as LetturaCespiti, but with the selection rule used for sales.
        /// </summary>
        internal void LetturaCespitiVE()
        {
            ElencoCespitiMovimenti = new ObservableCollection<Cespitianagrafica>();
            ListaMovimentiCespiti = new ObservableCollection<Cespitimovimenti>();
            ElencoCespiti = provider.LeggiCespitiAttivita(AttivitaCorrente.Id);
            Cespitimovimenti movisel = null;
            foreach (Cespitianagrafica item in ElencoCespiti)
            {
                item.TotaliCespite = CalcoloTotali(item);
                // For a sale, an asset is offered when it has no partial sale yet, or when this
                // entry already holds one of bridator movements.
                if (item.ListaMovimenti.Where(x => x.IdPrimaNota == PNCorrente.Id).Count() != 0 ||
                    item.ListaMovimenti.Where(x => x.TipoMovimento == "VE" && x.swVenditaParziale.GetValueOrDefault()).Count() == 0)
                    ElencoCespitiMovimenti.Add(item);
                // As in LetturaCespiti, each asset contributes at most one movement of this entry.
                movisel = item.ListaMovimenti.Where(dati => dati.IdPrimaNota == PNCorrente.Id).FirstOrDefault();
                if (movisel != null)
                {
                    movisel.CodiceCespite = item.CodiceCespite;
                    ListaMovimentiCespiti.Add(movisel);
                }
            }
        }
    }
}
