/*
 * Handles the follow-up work after a journal entry (PNCorrente) is entered: linking an open
 * advance to it, warning about account balances, asking about blocked customers and running the
 * cash-basis VAT calls. ctrAnticipi takes the chosen payment type. It either applies an advance
 * picked by the user, through the selection dialog and an amount box, or falls back to ctrPartita.
 * AltreGestioni runs the balance warnings, then BloccoZENRELOR, then GestioneIvaPerCassa, in that
 * order. The methods share view-model state: PartiteAnticipi, IdPartitaAnticipo, PartitaAperta,
 * SaldoContabile and the current entry, company, causal and sezionale.
 */
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Primanota.DataAccess;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;



namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {

        #region [Metodi]

        /// <summary>
        /// Links the current entry to an open advance item of the same counterpart when the payment
        /// type is not "AN". The typed amount is compared with the entry total to choose one of
        /// three outcomes. When no advance is applied, it calls ctrPartita. For type "AN" it
        /// instead re-points the receipt of the already loaded item.
        /// </summary>
        private void ctrAnticipi(Libreria.GestioneTabelle.Tabelle tipopagamento)
        {
            // Becomes true only when one of the three amount branches ran. It decides whether
            // ctrPartita still has to be called afterwards.
            bool sw = false;

            // With code "AN" the whole advance search is skipped, and control goes to the
            // ctrPartita call and the re-linking block below.
            if (tipopagamento.Codice != "AN")
            {
                // Reads the advances by counterpart type and code, so only items of the same
                // customer or supplier are offered. A null or empty result skips the dialog.
                PartiteAnticipi = Libreria.PartiteAperte.LeggiAnticipi(PNCorrente.TipoContropartita, PNCorrente.Contropartita);
                if (PartiteAnticipi != null && PartiteAnticipi.Count() != 0)
                {
                    // Reset before the dialog, which receives this view model. A value that is
                    // still 0 when the dialog closes means no advance was chosen.
                    IdPartitaAnticipo = 0;
                    WPFPrimanotaAnticipi wanticipi = new WPFPrimanotaAnticipi(this);
                    wanticipi.ShowDialog();
                    if (IdPartitaAnticipo != 0)
                    {
                        // First() throws if no loaded advance has the chosen Id. PartitaAperta is
                        // the shared field used from here on.
                        PartitaAperta = PartiteAnticipi.Where(dati => dati.Id == IdPartitaAnticipo).First();
                        // The box is limited to positive amounts with 8 integer and 2 decimal
                        // digits, and it is prefilled with the item's amount.
                        InputBox input = new InputBox("Imputare importo anticipo", TipoTexbox.PrezzoPositivo, 8, 2);
                        input.Valore = PartitaAperta.Importo;
                        input.ShowDialog();
                        if (input != null && !String.IsNullOrEmpty(input.Valore.ToString()))
                        {
                            // The typed amount picks the branch. With an entry total of 500:
                            // typing 500 relinks the item as is, 300 relinks it and resets its
                            // amounts to 500, and 700 splits off a residual item.
                            decimal importo = Libreria.FunzioniNumeriche.ToDecimal(input.ValoreDecimale);
                            if (importo == PNCorrente.TotaleRegistrazione)
                            {
                                //Acquisisco la prima nota associata al conto di anticipo
                                int IdPrimaNotaAnticipo = (int)PartitaAperta.IdPrimaNota;
                                // The advance's own entry loses bridator payment code, and the open
                                // item is then re-pointed to the current entry.
                                LibreriaContabilita.Model.Primanota pc = LibreriaContabilita.MovimentiContabili.GetPN(IdPrimaNotaAnticipo);

                                //In questo caso devo cancellare il codice pagamento e collegare quella scrittura alla partita
                                pc.CodicePagamento = null;
                                MovimentiContabili.AggiornaPN(pc);

                                PartitaAperta.IdPrimaNota = PNCorrente.Id;
                                PartitaAperta.DataDocumento = (DateTime)PNCorrente.DataDocumento;
                                PartitaAperta.NumeroDocumento = PNCorrente.NumeroDocumento;
                                // Due dates now start from the current document date, so the
                                // advance keeps no dates of bridator own.
                                PartitaAperta.DataDecorrenzaScadenze = (DateTime)PNCorrente.DataDocumento;
                                PartitaAperta.Descrizione = string.Empty;
                                if (!string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione))
                                {
                                    // Descriptions are cut to at most 50 characters. An
                                    // 80-character description keeps bridator first 50; a 30-character
                                    // one is kept whole.
                                    int n = 50;
                                    if (n > PNCorrente.DescrizioneRegistrazione.Length)
                                        n = PNCorrente.DescrizioneRegistrazione.Length;
                                    PartitaAperta.Descrizione = PNCorrente.DescrizioneRegistrazione.Substring(0, n);
                                }
                                PartitaAperta.TipoPagamento = tipopagamento.Codice;
                                // Only the first installment is re-dated. The item amount and
                                // installment amount stay as they were, since in this branch they
                                // already equal the entry total. First() throws if the item has no
                                // installments.
                                Libreria.PartiteAperte.Partitescadenze scad = PartitaAperta.ListaScadenze.Select(dati => dati).First();
                                scad.Data = (DateTime)PNCorrente.DataDocumento;
                                Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
                                sw = true;
                            }
                            else if (importo <= PNCorrente.TotaleRegistrazione)
                            {
                                //Acquisisco la prima nota associata al conto di anticipo
                                int IdPrimaNotaAnticipo = (int)PartitaAperta.IdPrimaNota;
                                // The advance's own entry has its payment code cleared and is
                                // saved before the open item is moved onto the current entry.
                                LibreriaContabilita.Model.Primanota pc = LibreriaContabilita.MovimentiContabili.GetPN(IdPrimaNotaAnticipo);

                                //In questo caso devo cancellare il codice pagamento e collegare quella scrittura alla partita
                                pc.CodicePagamento = null;
                                MovimentiContabili.AggiornaPN(pc);

                                // Same relinking as above. Here the typed amount is below the
                                // entry total, so the item and bridator first installment also take the
                                // entry total.
                                PartitaAperta.IdPrimaNota = PNCorrente.Id;
                                PartitaAperta.DataDocumento = (DateTime)PNCorrente.DataDocumento;
                                PartitaAperta.NumeroDocumento = PNCorrente.NumeroDocumento;
                                PartitaAperta.DataDecorrenzaScadenze = (DateTime)PNCorrente.DataDocumento;
                                PartitaAperta.Descrizione = string.Empty;
                                if (!string.IsNullOrEmpty(PNCorrente.DescrizioneRegistrazione))
                                {
                                    int n = 50;
                                    if (n > PNCorrente.DescrizioneRegistrazione.Length)
                                        n = PNCorrente.DescrizioneRegistrazione.Length;
                                    PartitaAperta.Descrizione = PNCorrente.DescrizioneRegistrazione.Substring(0, n);
                                }
                                PartitaAperta.TipoPagamento = tipopagamento.Codice;
                                // For example, an entry total of 500 with 300 typed leaves the
                                // item at 500. The typed value itself is not stored.
                                PartitaAperta.Importo = (decimal)PNCorrente.TotaleRegistrazione;

                                // Only the first installment takes the new date and amount. Any
                                // further installments keep theirs.
                                Libreria.PartiteAperte.Partitescadenze scad = PartitaAperta.ListaScadenze.Select(dati => dati).First();
                                scad.Data = (DateTime)PNCorrente.DataDocumento;
                                scad.Importo = (decimal)PNCorrente.TotaleRegistrazione;

                                Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
                                sw = true;
                            }
                            else if (importo >= PNCorrente.TotaleRegistrazione)
                            {
                                //Acquisisco la prima nota associata al conto di anticipo
                                int IdPrimaNotaAnticipo = (int)PartitaAperta.IdPrimaNota;
                                // Here the advance's entry is read only for its registration date
                                // and account lines. Its payment code is left as it is.
                                LibreriaContabilita.Model.Primanota pc = LibreriaContabilita.MovimentiContabili.GetPN(IdPrimaNotaAnticipo);

                                // The typed amount exceeds the entry total. A copy of the item,
                                // with bridator installments and receipts, is built by hand so the
                                // residual can be saved apart from the original.
                                Libreria.PartiteAperte.Partite newpartita = new Libreria.PartiteAperte.Partite();
                                // The copy is deep for installments and receipts: new lists are
                                // filled with property copies. Changing the copy's amounts below
                                // therefore does not alter PartitaAperta's installments or
                                // receipts.
                                GestioneDB.CopiaProprieta<Libreria.PartiteAperte.Partite, Libreria.PartiteAperte.Partite>(PartitaAperta, newpartita);
                                newpartita.ListaScadenze = new ObservableCollection<Libreria.PartiteAperte.Partitescadenze>();
                                foreach (Libreria.PartiteAperte.Partitescadenze itemscad in PartitaAperta.ListaScadenze)
                                {
                                    Libreria.PartiteAperte.Partitescadenze newscad = new Libreria.PartiteAperte.Partitescadenze();
                                    GestioneDB.CopiaProprieta<Libreria.PartiteAperte.Partitescadenze, Libreria.PartiteAperte.Partitescadenze>(itemscad, newscad);
                                    newscad.ListaIncassi = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>();
                                    foreach (Libreria.PartiteAperte.Partiteincassi itemincasso in itemscad.ListaIncassi)
                                    {
                                        Libreria.PartiteAperte.Partiteincassi newincasso = new Libreria.PartiteAperte.Partiteincassi();
                                        GestioneDB.CopiaProprieta<Libreria.PartiteAperte.Partiteincassi, Libreria.PartiteAperte.Partiteincassi>(itemincasso, newincasso);
                                        newscad.ListaIncassi.Add(newincasso);
                                    }
                                    newpartita.ListaScadenze.Add(newscad);
                                }
                                // ctrPartita runs before the receipt is attached. The installment
                                // used next is read from whatever PartitaAperta holds after this
                                // call.
                                ctrPartita();

                                Libreria.PartiteAperte.Partitescadenze scad = PartitaAperta.ListaScadenze.Select(dati => dati).First();

                                Libreria.PartiteAperte.Partiteincassi incassi = new Libreria.PartiteAperte.Partiteincassi();
                                // Records a receipt of type "D" against the first installment for
                                // the full entry total. It is dated with the advance entry's
                                // registration date and saved before being added to the in-memory
                                // list.
                                incassi.IdScadenza = scad.Id;
                                incassi.Data = pc.DataRegistrazione;
                                incassi.Tipo = "D";
                                incassi.Importo = (decimal)PNCorrente.TotaleRegistrazione;
                                // Links the receipt to the first account line of the advance entry
                                // that is not of type "G". This throws if that entry has only "G"
                                // lines.
                                incassi.IdPrimaNotaConti = pc.ListaConti.Where(dati => dati.TipoConto != "G").First().Id;
                                Libreria.PartiteAperte.AggiornaIncassoPagamento(incassi);
                                scad.ListaIncassi.Add(incassi);

                                //Sistemo le partite
                                newpartita.Importo = newpartita.Importo - (decimal)PNCorrente.TotaleRegistrazione;
                                // The residual is the copied item amount minus the entry total,
                                // not the typed value. An item of 1000 with an entry total of 600
                                // gives 400, whatever amount above 600 was typed. That 400 goes to
                                // the copy's first installment and first receipt.
                                Libreria.PartiteAperte.Partitescadenze pagscad = newpartita.ListaScadenze.Select(dati => dati).First();
                                pagscad.Importo = newpartita.Importo;
                                Libreria.PartiteAperte.Partiteincassi pagincasso = pagscad.ListaIncassi.Select(dati => dati).First();
                                pagincasso.Importo = newpartita.Importo;

                                // The item is saved before its receipt. First() above throws if
                                // the copied first installment has no receipts.
                                Libreria.PartiteAperte.AggiornaPartita(newpartita);
                                Libreria.PartiteAperte.AggiornaIncassoPagamento(pagincasso);
                                sw = true;
                            }                            
                        }
                    }
                }
            }

            // Reached when the type is "AN", no advances exist, the dialog was closed without a
            // choice, or the amount box gave no value.
            if (!sw)
                ctrPartita();

            // When editing an entry paid as "AN" whose item already exists (Id not 0), the first
            // receipt of the first installment is re-linked to the current entry, so the receipt
            // follows the current account lines.
            if (tipopagamento.Codice == "AN" && PartitaAperta != null && PartitaAperta.Id != 0)
            {
                //Se modifico la prima nota devo aggiornare i dati collegati
                Libreria.PartiteAperte.Partitescadenze scadenza = PartitaAperta.ListaScadenze.Select(dati => dati).First();
                Libreria.PartiteAperte.Partiteincassi incassi = scadenza.ListaIncassi.Select(dati => dati).First();
                // Uses the first non-"G" line of the current entry. This throws if there is none,
                // or if the item has no installment or receipt.
                incassi.IdPrimaNotaConti = PNCorrente.ListaConti.Where(dati => dati.TipoConto != "G").First().Id;
                Libreria.PartiteAperte.AggiornaIncassoPagamento(incassi);
            }
        }

        /// <summary>
        /// The balance warnings run first, then the blocked-customer check, then the cash-basis VAT
        /// calls. The VAT calls always run, whether or not any warning was shown.
        /// </summary>
        private void AltreGestioni()
        {
            #region [Schede contabili]
            // Balance checks run only when the model has an AggiornamentoPco value and its type is
            // neither "BC" nor "PP".
            if (!String.IsNullOrEmpty(ModelloCorrente.AggiornamentoPco) && ModelloCorrente.TipoModello != "BC" && ModelloCorrente.TipoModello != "PP")
            {
                foreach (Primanotaconti itemc in PNCorrente.ListaConti)
                {
                    // Only general-ledger lines ("G") with a nonzero IdScheda are checked, and
                    // null lines are skipped.
                    if (itemc != null && itemc.TipoConto == "G" && itemc.IdScheda != 0)
                    {
                        // A line whose IdScheda is not in ListaSottoconti is skipped, as is a
                        // sub-account with no ControlloSaldo.
                        Pianoconti sottoconto = ListaSottoconti.Where(dati => dati.Id == itemc.IdScheda).FirstOrDefault();
                        if (sottoconto != null && sottoconto.SchedaContabile.ControlloSaldo != null)
                        {
                            // The balance is computed up to 31 December of the year after
                            // Esercizio. With Esercizio N, the cut-off falls at the end of year
                            // N+1.
                            SaldoContabile = LibreriaContabilita.MovimentiContabili.CalcoloSaldi((int)PNCorrente.IdAttivita, PNCorrente.Esercizio, itemc.TipoConto, itemc.IdScheda, new DateTime(PNCorrente.Esercizio + 1, 12, 31));
                            // "P" warns on a positive balance, "N" on a negative one, and "S" on
                            // either. A zero balance or any other code shows nothing. One message
                            // box appears per matching line.
                            switch (sottoconto.SchedaContabile.ControlloSaldo)
                            {
                                //POSITIVO
                                case "P":
                                    // The amount format has no fixed integer digit: 1234.5 shows
                                    // as "1234.50", 0.5 as ".50" and -250 as "-250.00".
                                    if (SaldoContabile.Saldo > 0)
                                        System.Windows.MessageBox.Show("Il conto " + sottoconto.Descrizione + " risulta con saldo POSITIVO di " + SaldoContabile.Saldo.ToString("#########.00"), Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                                    break;
                                //NEGATIVO
                                case "N":
                                    if (SaldoContabile.Saldo < 0)
                                        System.Windows.MessageBox.Show("Il conto " + sottoconto.Descrizione + " risulta con saldo NEGATIVO di " + SaldoContabile.Saldo.ToString("#########.00"), Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                                    break;
                                //SEGNALA
                                case "S":
                                    if (SaldoContabile.Saldo > 0)
                                        System.Windows.MessageBox.Show("Il conto " + sottoconto.Descrizione + " risulta con saldo POSITIVO di " + SaldoContabile.Saldo.ToString("#########.00"), Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                                    if (SaldoContabile.Saldo < 0)
                                        System.Windows.MessageBox.Show("Il conto " + sottoconto.Descrizione + " risulta con saldo NEGATIVO di " + SaldoContabile.Saldo.ToString("#########.00"), Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                                    break;
                            }
                        }
                    }
                }
            }
            #endregion

            BloccoZENRELOR();

            GestioneIvaPerCassa();
        }

        /// <summary>
        /// Asks about blocked customers, but only for new entries of one fixed company tax code
        /// whose causal has GestionePartite "D".
        /// </summary>
        private void BloccoZENRELOR()
        {
            // swModifica false means a new entry. Edits of existing entries are not checked here.
            if (!swModifica && AziendaCorrente.CodiceFiscale == "01234567890")
            {
                if (CausaleCorrente.GestionePartite == "D")
                {
                    // Only customer lines ("C") with a nonzero IdScheda are checked. Each one can
                    // raise its own question.
                    foreach (Primanotaconti itemc in PNCorrente.ListaConti.Where(x => x.TipoConto == "C" && x.IdScheda != 0))
                    {
                        // First() throws if the line's IdScheda is missing from
                        // ListaClientiFornitori. The internal customer is looked up by that
                        // entry's IdAnagrafica.
                        Primanota.Model.Clientiinterno cin = provider.GetClienteInterno(ListaClientiFornitori.Where(x => x.Id == itemc.IdScheda).First().IdAnagrafica);
                        // A null ContrattoBloccato counts as not blocked, so no question is asked.
                        if (cin != null && cin.ContrattoBloccato.GetValueOrDefault())
                        {
                            // The question defaults to No. Only an explicit Yes leads to the
                            // provider call.
                            if (System.Windows.MessageBox.Show("Il cliente risulta bloccato lo sblocco ?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.Yes)
                            {
                                // The record is passed on exactly as it was read. Nothing is
                                // changed on it here.
                                provider.AggiornaClienteInterno(cin);
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Makes the two cash-basis VAT library calls with the same causal, causal list, balance
        /// structure, company code, activity code, entry and sezionale.
        /// </summary>
        private void GestioneIvaPerCassa()
        {

            // CancellaIvaPerCassa, with false as its first argument, always runs before
            // GestioneIvaPerCassa. Swapping the two would run the cancel step after the generate
            // step.
            MovimentiContabili.CancellaIvaPerCassa(false, CausaleCorrente, ListaCausali, AziendaCorrente.StrutturaBilancio, AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente, SezionaleCorrente);
            MovimentiContabili.GestioneIvaPerCassa(CausaleCorrente, ListaCausali, AziendaCorrente.StrutturaBilancio, AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente, SezionaleCorrente);
        }

        #endregion

    }
}
