/*
 * Builds and checks the accounting rows, VAT totals and open-item instalments of the journal entry
 * being edited in PNCorrente, as one part of the PrimanotaVVM view model.
 * CreaContiIncassoIvaPerCassa turns the rows of the current accounting model into account rows
 * through Creaconto, then reloads the rows and recomputes totals. CalcoloTotaliIvaPN sums the VAT
 * lines into the entry's totals and imbalance. ctrPartita creates or deletes the open item
 * (PartitaAperta) that matches the payment terms, and RicalcoloScadenza deletes that item and
 * rebuilds it through ctrPartita. The other methods prepare ScadenzaCorrente for new or edited
 * instalments and share the swInputScadenze flag and the UCPNG controls.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;

using LibreriaContabilita;
using LibreriaContabilita.Model;

using Libreria;
using Libreria.PartiteAperte;
using LibreriaMagazzino;
using Primanota.Model;
using Libreria.GestioneTabelle;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Rebuilds the account rows of a suspended-tax or cash-accounting VAT entry from the model
        /// rows tagged "PA", "IV", "IS" and "CA". Example: a total of 1220 with 220 VAT, of which
        /// 20 is non-deductible, gives 1220 on the PA and CA rows and 200 on the IV and IS rows.
        /// </summary>
        public void CreaContiIncassoIvaPerCassa()
        {
            // Starts from an empty list, so Creaconto's lookup for matching rows only sees the
            // rows added by this run.
            PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            // First() needs the model to contain a "PA" row. That row books the whole registration
            // total on the entry's counterpart, using the sign from the model.
            Modellicontabiliconti contomodello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "PA").First();
            Int32 rigo = 0;
            if (contomodello != null)
            {
                rigo++;
                Creaconto(rigo, PNCorrente.TipoContropartita, PNCorrente.Contropartita, contomodello.Segno, PNCorrente.TotaleRegistrazione);
            }
            // The tax and clearing rows are added only when the current ledger has suspended tax
            // or cash-accounting VAT enabled.
            if ((SezionaleCorrente.swSospensioneImposta == true) || (SezionaleCorrente.swIvaPerCassa == true))
            {
                // The tax amount on the tax rows is total VAT minus the non-deductible VAT of
                // every VAT line.
                decimal ImportoImposta = PNCorrente.TotaleImposta;
                foreach (Primanotaiva item in PNCorrente.ListaIva)
                    ImportoImposta = FunzioniNumeriche.SottraiValore(ImportoImposta, item.ImpostaIndetraibile).Value;
                contomodello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "IV").FirstOrDefault();
                if (contomodello != null)
                {
                    rigo++;
                    Creaconto(rigo, contomodello.TipoConto, contomodello.IdScheda, contomodello.Segno, ImportoImposta);
                }
                // The "IS" row gets the same net tax as the "IV" row.
                contomodello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "IS" ).FirstOrDefault();
                if (contomodello != null)
                {
                    rigo++;
                    Creaconto(rigo, contomodello.TipoConto, contomodello.IdScheda, contomodello.Segno, ImportoImposta);
                }
                // The "CA" row is skipped when the causal's open-item setting is "D", even if the
                // model has such a row.
                contomodello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CA" && CausaleCorrente.GestionePartite != "D").FirstOrDefault();
                if (contomodello != null)
                {
                    rigo++;
                    Creaconto(rigo, contomodello.TipoConto, contomodello.IdScheda, contomodello.Segno, PNCorrente.TotaleRegistrazione);
                }
            }
            // Replaces the in-memory rows with the rows that GetPNConti returns for this entry id.
            PNCorrente.ListaConti = MovimentiContabili.GetPNConti(PNCorrente.Id);
            // Zero adjustments, so the account totals come only from the reloaded rows.
            CalcoloTotaliContiPN(Decimal.Zero, Decimal.Zero);
            PannelloConti();
        }
        /// <summary>
        /// Adds one amount to the entry's account rows. It merges into an existing row with the
        /// same account type, sign and account, or else fills ContoCorrente as a new row.
        /// AggiornaSottoconto is then called on the touched row in either case.
        /// </summary>
        void Creaconto(Int32 rigo, String contotipo, Int32? conto, String segno, decimal? importo, Boolean annullabile=false)
        {
            // The account must be set. The amount must be non-zero, unless the causal allows
            // zero-amount invoices and the row is not cancellable. A null amount counts as zero,
            // and a null account type always skips the call.
            if ((conto.IsNullOrZero() == false) && (((importo.IsNullOrZero() == false) && (contotipo != null)) || ((importo.IsNullOrZero() == true) && (CausaleCorrente.swFatturaZero == true) && (annullabile == false) && (contotipo != null))))
            {
                // A negative amount is stored as bridator absolute value on the opposite side, e.g. -50
                // in "D" becomes 50 in "A", so the amount columns never hold negatives.
                if (importo < 0)
                {
                    importo = Math.Abs(importo.Value);
                    if (segno == "D") segno = "A"; else segno = "D";
                }
                // The lookup uses the sign after any flip above. A new row is created whenever the
                // match count is not exactly one, including when there are two or more matches.
                if (PNCorrente.ListaConti.Where(x => x.TipoConto == contotipo && x.SegnoCausale == segno && x.IdScheda == conto).Count() == 1)
                {
                    Primanotaconti conti = PNCorrente.ListaConti.Where(dati => dati.TipoConto == contotipo && dati.SegnoCausale == segno && dati.IdScheda == conto).FirstOrDefault();
                    // The amount is added to the Dare column for sign "D" and to the Avere column
                    // for any other sign.
                    if (segno == "D") conti.ImportoDare = conti.ImportoDare.AggiungiValore(importo); else conti.ImportoAvere = conti.ImportoAvere.AggiungiValore(importo);
                    rigo--;
                    AggiornaSottoconto(conti);
                }
                else
                {
                    // ImpostaNuovoConto gets the row number and type first, then the account,
                    // sign, amount and cancellable flag are set on ContoCorrente.
                    ImpostaNuovoConto(rigo, contotipo);
                    ContoCorrente.TipoConto = contotipo;
                    ContoCorrente.IdScheda = conto.Value;
                    ContoCorrente.SegnoCausale = segno;
                    if (segno == "D") ContoCorrente.ImportoDare = importo; else ContoCorrente.ImportoAvere = importo;
                    ContoCorrente.swAnnullabile = annullabile;
                    AggiornaSottoconto(ContoCorrente);
                }
            }
        }
        /// <summary>
        /// Recomputes taxable, tax and reverse-charge totals from the VAT lines, then derives the
        /// VAT imbalance. The parameters are amounts taken off the totals after the registration
        /// total is fixed.
        /// </summary>
        public void CalcoloTotaliIvaPN(decimal imponibile, decimal imposta)
        {
            // All three totals restart from zero, so calling this twice gives the same result.
            PNCorrente.TotaleImponibile = Decimal.Zero;
            PNCorrente.TotaleImposta = Decimal.Zero;
            PNCorrente.ImportoReverseCee = Decimal.Zero;
            foreach (Primanotaiva itemi in PNCorrente.ListaIva)
            {
                // Lines with no VAT code and lines marked as gifts are left out. A null gift flag
                // counts as not a gift.
                if ((String.IsNullOrEmpty(itemi.CodiceIva) == false) && (itemi.swOmaggio == false || itemi.swOmaggio==null))
                {
                    PNCorrente.TotaleImponibile = FunzioniNumeriche.AggiungiValore(PNCorrente.TotaleImponibile, itemi.Imponibile).Value;
                    PNCorrente.TotaleImposta = FunzioniNumeriche.AggiungiValore(PNCorrente.TotaleImposta, itemi.Imposta).Value; // indipendetemente da tutto posso sommare dichiarazione ed aver successivamente un IVA detraibile o co
                    // If the VAT code is not in ListaCodiciIva, the result is null.
                    Codiciiva codice = ListaCodiciIva.Where(dati => dati.Codice == itemi.CodiceIva).FirstOrDefault();
                    // Reverse-charge VAT is collected for every line of an intra-community
                    // purchase ledger, and otherwise only when both the causal and the VAT code
                    // enable reverse charge.
                    if (SezionaleCorrente.swIntraAcquisti == true || (CausaleCorrente.swReverseCharge == true && codice.AutofatturaReverseCharge))
                    {
                        PNCorrente.ImportoReverseCee = FunzioniNumeriche.AggiungiValore(PNCorrente.ImportoReverseCee, itemi.Imposta).Value; // il reverse charge vale sempre per l'imposta indetraibile
                        PNCorrente.ImportoReverseCee = FunzioniNumeriche.SottraiValore(PNCorrente.ImportoReverseCee, itemi.ImpostaIndetraibile).Value; // sottraggo la parte indetraibile perchè è costo e non va sospesa perchè immediatamente non detraibile
                    }
                }
            }
            // Only causals with an EU VAT ledger have their registration total recalculated here,
            // net of reverse-charge tax. Example: 1000 taxable plus 220 tax, all of it reverse
            // charge, gives a total of 1000.
            if ((CausaleCorrente != null) && (CausaleCorrente.SezionaleIVACEE.IsNullOrZero() == false)) PNCorrente.TotaleRegistrazione = PNCorrente.TotaleImponibile + PNCorrente.TotaleImposta - PNCorrente.ImportoReverseCee;
            // Subtracting the parameters comes after the registration total is set, so they change
            // the imbalance but not the total.
            PNCorrente.TotaleImponibile = PNCorrente.TotaleImponibile - imponibile;
            PNCorrente.TotaleImposta = PNCorrente.TotaleImposta - imposta;
            // Without a registration total the imbalance keeps its previous value.
            if (PNCorrente.TotaleRegistrazione.HasValue)
            {
                PNCorrente.SbilancioIva = Decimal.Zero;
                PNCorrente.SbilancioIva = FunzioniNumeriche.AggiungiValore(PNCorrente.SbilancioIva, PNCorrente.TotaleRegistrazione).Value;
                // Imbalance = total + reverse charge − (taxable + tax). Following the example,
                // 1000 + 220 − 1220 = 0.
                PNCorrente.SbilancioIva += (PNCorrente.ImportoReverseCee - (PNCorrente.TotaleImponibile + PNCorrente.TotaleImposta));
            }
        }
        /// <summary>
        /// Decides whether the instalments of the open item may be recalculated. RicalcoloScadenza
        /// repeats these checks before acting.
        /// </summary>
        Boolean AbilitaRicalcoloScadenzaCommand()
        {
            Boolean abilita = true;
            // With no item, no entry or no payment code, the method returns false and the
            // effect-code rule further down is never reached.
            if ((PartitaAperta == null) || (PNCorrente == null) || (String.IsNullOrEmpty(PNCorrente.CodicePagamento) == true)) return false;
            // A non-zero Srenrilor, or a link to both a cash record and a stock movement, disables
            // the command.
            if (PartitaAperta.Srenrilor != Decimal.Zero || ((PartitaAperta.IdCassa.IsNullOrZero() == false) && (PartitaAperta.IdMovimentimagazzino.IsNullOrZero() == false))) abilita = false;
            Tipipagamenti condizionepagamento = null;
            if (String.IsNullOrEmpty(PNCorrente.CodicePagamento) == false)
            {
                condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                Tabelle tabefferti = ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();
                // For a payment type with sub-type "E" on a type "C" item, the command is disabled
                // when Effetti.ctrEffetti rejects the item.
                if (condizionepagamento != null && tabefferti.Sottotipo == "E")
                {
                    if (PartitaAperta != null && PartitaAperta.Tipo == "C")
                        if (Effetti.ctrEffetti(PartitaAperta) == false) abilita = false;
                }
                // Any unpaid instalment already replaced by a new instalment disables the command.
                if (PartitaAperta.ListaScadenze != null)
                    if (PartitaAperta.ListaScadenze.Where(x => x.swInsoluta == true && x.IdNuovaScadenzaInsoluto.IsNullOrZero() == false).Count() != 0) abilita = false;
                // Effect code "AN" turns the command back on, overriding the Srenrilor, link,
                // effect and unpaid-instalment checks above.
                if (tabefferti.Codice=="AN") abilita = true; // se anticipato sempre modificabile
            }
            return abilita;
        }
        /// <summary>
        /// Prepares ScadenzaCorrente for a new instalment of the open item, sized to the part of
        /// the registration total not yet covered.
        /// </summary>
        internal void NuovoScadenza()
        {
            Boolean abilitato = true;
            if ((PartitaAperta != null) && (PartitaAperta.Id != 0) && (PNCorrente != null))
            {
                // No new instalment when Srenrilor plus DaSaldare already equals the registration
                // total.
                if ((PartitaAperta.Srenrilor + PartitaAperta.DaSaldare) == PNCorrente.TotaleRegistrazione) abilitato = false; else abilitato = true;
            }
            else abilitato = false;
            if (abilitato == true)
            {
                ScadenzaPrecedente = new Partitescadenze();
                ScadenzaCorrente = new Partitescadenze();
                ScadenzaCorrente.IdPartite = PartitaAperta.Id;
                // The first instalment of an item with nothing in Srenrilor is dated on the
                // document date. Any other instalment is dated now.
                if (PartitaAperta.Srenrilor == Decimal.Zero && PartitaAperta.ListaScadenze.Count() == 0)
                {
                    ScadenzaCorrente.Data = PNCorrente.DataDocumento.Value;
                    ScadenzaCorrente.Descrizione = "Rimessa diretta";
                }
                else
                {
                    ScadenzaCorrente.Data = DateTime.Now;
                    ScadenzaCorrente.Descrizione = "Rata";
                }
                // Example: a total of 1000, a Srenrilor of 0 and a DaSaldare of 600 give a new
                // instalment of 400.
                ScadenzaCorrente.Importo = PNCorrente.TotaleRegistrazione.Value - (PartitaAperta.Srenrilor + PartitaAperta.DaSaldare);
                ScadenzaCorrente.ListaIncassi = new ObservableCollection<Partiteincassi>();
                // Turns on instalment input and moves focus to the date field so the user can edit
                // the prepared instalment.
                swInputScadenze = true;
                UCPNG.txtDataScadenze.Focus();
            }
        }
        /// <summary>
        /// Makes sure the open item of the entry matches its payment terms: it creates the item and
        /// its effects when needed, or deletes the item for payment code "CO".
        /// </summary>
        internal void ctrPartita()
        {
            swInputScadenze = false;
            // An entry with no total or a zero total never gets an item.
            if (PNCorrente.TotaleRegistrazione.IsNullOrZero() == false)
            {
                PartitaAperta = new Partite();
                // Loads the entry's type "C" item. An id of zero means no item exists yet, and the
                // creation branch below handles that case.
                PartitaAperta = PartiteAperte.GetPartita(PNCorrente.Id, "C");
                Tipipagamenti condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                Tabelle effetti = new Tabelle();
                if (condizionepagamento != null)
                {
                    effetti = ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault(); // recupero il tipo Pagamento
                    // An item that already exists is left unchanged, except for the "CO" deletion
                    // further down.
                    if (PartitaAperta.Id == 0)
                    {
                        // A payment condition with no matching effect type, or with code "CO",
                        // leaves the entry without an item.
                        if (effetti != null && effetti.Codice != "CO")
                        {
                            DateTime Decorrenza = PNCorrente.DataDocumento.Value;
                            // Starts from the document total; a certification replaces it with bridator
                            // net amount to pay, and split-payment VAT is then subtracted, e.g.
                            // 1220 with 220 split gives 1000.
                            Decimal Importo = PNCorrente.TotaleRegistrazione.ToDecimal();
                            Decimal ImportoIVA = PNCorrente.TotaleImposta;
                            // The start date for the due dates is taken from the first of these
                            // that is set: the view model's DataDecorrenzaScadenze, then the
                            // stored item's date, then the document date.
                            if (PartitaAperta.DataDecorrenzaScadenze.IsNullOrZero() == false)
                                Decorrenza = PartitaAperta.DataDecorrenzaScadenze.Value;
                            if (DataDecorrenzaScadenze.IsNullOrZero() == false)
                                Decorrenza = DataDecorrenzaScadenze.Value;
                            if ((CertificazioneCorrente != null) && (CertificazioneCorrente.Id != 0))
                            {
                                Importo = CertificazioneCorrente.NettoPagare;
                                ImportoIVA = CertificazioneCorrente.Imposta;
                            }
                            // Split-payment VAT is subtracted after any certification override, so
                            // it applies to both the certified amount and the plain total.
                            Decimal totaleIvaSplit = MovimentiContabili.CalcoloIvaSplit(PNCorrente, CausaleCorrente);
                            Importo = Importo - totaleIvaSplit;
                            // A model that decreases VAT turns the item amount and bridator VAT
                            // negative.
                            if (ModelloCorrente.AggiornamentoIva == "-")
                            {
                                Importo = Importo * -1;
                                ImportoIVA = ImportoIVA * -1;
                            }
                            Int32 idclifor = 0;
                            String tipocontropartita = String.Empty;
                            // For code "AN", the customer or supplier comes from the first account
                            // row whose type is not "G"; otherwise it is the entry's counterpart.
                            if (effetti.Codice == "AN")
                            {
                                Primanotaconti conti = PNCorrente.ListaConti.Where(dati => dati.TipoConto != "G").First();
                                idclifor = conti.IdSchedaClifor.Value;
                                tipocontropartita = conti.TipoConto;
                            }
                            else
                            {
                                idclifor = PNCorrente.Contropartita.Value;
                                tipocontropartita = PNCorrente.TipoContropartita;
                            }
                            // The description is padded to 50 characters. Both numeric arguments
                            // passed as 0 are fixed in this call.
                            PartitaAperta = PartiteAperte.CreaPartita(PNCorrente.IdAttivita, idclifor, tipocontropartita, PNCorrente.DataDocumento.Value, PNCorrente.NumeroDocumento, Decorrenza, PNCorrente.DescrizioneRegistrazione.PadRight(50), Importo, 0, 0, PNCorrente.Id, PNCorrente.CodicePagamento, effetti.Codice, ImportoIVA, PNCorrente.ScontoCassa);

                            // Effects are created only for sub-type "E" payments on type "C"
                            // items, using the customer's IBAN and grouping flag.
                            if ((effetti.Sottotipo == "E") && (PartitaAperta.Tipo == "C"))
                                Effetti.CreaEffetti(PartitaAperta, effetti.Codice, CliforCorrente.Iban, CliforCorrente.swRaggruppamentoEffetti);
                        }
                        else PartitaAperta = null;
                    }
                    // An item that already exists under a "CO" payment is deleted after a message,
                    // and the panel is refreshed.
                    if ((effetti != null) && (effetti.Codice == "CO") && (PartitaAperta != null) && (PartitaAperta.Id != 0))
                    {
                        MessageBox.Show("Cancellazione partita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        PartiteAperte.CancellaPartita(PartitaAperta.Id);
                        PannelloConti();
                        PartitaAperta = null;
                    }
                }
            }
        }
        /// <summary>
        /// Rejects an instalment date that another instalment of the same item already uses; the
        /// instalment being edited is excluded by bridator id.
        /// </summary>
        internal Boolean ctrDataScadenza()
        {
            Boolean esito = true;
            // Clears any earlier message, so an old error does not remain after a successful
            // check.
            VisualizzaMessaggio(String.Empty, "S");
            int conta = 0;
            // Dates are compared as exact DateTime values, so the same day with a different time
            // does not count as a duplicate.
            conta = PartitaAperta.ListaScadenze.Where(x => x.Data == ScadenzaCorrente.Data && x.Id!= ScadenzaCorrente.Id).Count();
            if (conta != 0)
            {
                VisualizzaMessaggio("Data già esistente", "S", "E");
                esito = false;
            }
            return esito;
        }
        /// <summary>
        /// Deletes the open item with its effects and rebuilds it through ctrPartita after the user
        /// confirms. For code "AN" it also deletes the item's payments and links the new payment
        /// again.
        /// </summary>
        internal void RicalcoloScadenza() // simile ad AbilitaRicalcoloScadenzaCommand() 
        {
            Boolean ok = true;
            // The checks match AbilitaRicalcoloScadenzaCommand, with one difference: the "AN"
            // override is reached only when the null, Srenrilor and link checks pass, so it cannot
            // undo them.
            if ((PartitaAperta == null) || (PNCorrente == null) || (String.IsNullOrEmpty(PNCorrente.CodicePagamento) == true)) ok = false;
            else if ((PartitaAperta.Srenrilor != Decimal.Zero) || ((PartitaAperta.IdCassa.IsNullOrZero() == false) && (PartitaAperta.IdMovimentimagazzino.IsNullOrZero() == false))) ok = false;
            else // aggiunta di finta variabile per annidare gli if
            {
                Boolean swok = true;
                {
                    Tipipagamenti condizionepagamento = null;
                    if (String.IsNullOrEmpty(PNCorrente.CodicePagamento) == false)
                    {
                        condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                        Tabelle tabefferti = ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();
                        if (condizionepagamento != null && tabefferti.Sottotipo == "E")
                        {
                            if (PartitaAperta != null && PartitaAperta.Tipo == "C")
                                if (Effetti.ctrEffetti(PartitaAperta) == false) ok = false;
                        }
                        if (PartitaAperta.ListaScadenze != null)
                            if (PartitaAperta.ListaScadenze.Where(x => x.swInsoluta == true && x.IdNuovaScadenzaInsoluto.IsNullOrZero() == false).Count() != 0) ok = false;
                        // The override can turn ok back on only after the effect and
                        // unpaid-instalment checks in this branch.
                        if (tabefferti.Codice == "AN") ok = true; // se anticipato sempre modificabile
                    }
                }
            }
            if (ok == true)
            {
                if (PNCorrente != null)
                {
                    Tipipagamenti condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                    Tabelle effetti = new Tabelle();
                    if (condizionepagamento != null)
                    {
                        effetti = ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault(); // recupero il tipo Pagamento
                        if (effetti != null && effetti.Codice != "CO")
                        {
                            // The dialog defaults to No, so closing it or pressing Enter makes no
                            // changes.
                            if (MessageBox.Show("Confermi il ricalcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                                return;
                            // Saving the start date here makes ctrPartita give the rebuilt item
                            // the same start date as the deleted one.
                            DataDecorrenzaScadenze = PartitaAperta.DataDecorrenzaScadenze; // devo tenere la data di decorrenza (visualizzata da utente)
                            // The payments are deleted before their item, instalment by
                            // instalment.
                            if (effetti.Codice == "AN") // cancello anche riferimento incasso se anticipato
                            {
                                foreach (Partitescadenze scadenza in PartitaAperta.ListaScadenze)
                                {
                                    foreach (Partiteincassi incasso in scadenza.ListaIncassi)
                                    {
                                        PartiteAperte.CancellaIncassoPagamento(incasso.Id);
                                    }
                                }
                            }
                            // Effects and the item are deleted before ctrPartita, which creates an
                            // item only when GetPartita finds none for the entry.
                            Effetti.CancellaEffetti(PartitaAperta); // cancello eventuale effetti
                            PartiteAperte.CancellaPartita(PartitaAperta.Id);
                            // An empty item with id zero makes ctrPartita take bridator creation
                            // branch.
                            PartitaAperta = new Partite(); // LasciapulitoItem
                            // ctrPartita also clears swInputScadenze and may leave PartitaAperta
                            // null when no item is needed.
                            ctrPartita();
                            // The payment created with the new "AN" item is tied to the first
                            // account row whose type is not "G", the same row that ctrPartita used
                            // for the customer or supplier.
                            if (effetti.Codice == "AN" && PartitaAperta != null && PartitaAperta.Id != 0) // aggiorno il riferimento incasso
                            {
                                // Only the first payment of the first instalment is updated, so
                                // the rebuilt item must contain at least one of each.
                                Partitescadenze partitascadenze = PartitaAperta.ListaScadenze.Select(dati => dati).First(); // prendo la scadenza
                                Partiteincassi partitaincasso = partitascadenze.ListaIncassi.Select(dati => dati).First(); // prendo l'incasso
                                partitaincasso.IdPrimaNotaConti = PNCorrente.ListaConti.Where(dati => dati.TipoConto != "G").First().Id;
                                PartiteAperte.AggiornaIncassoPagamento(partitaincasso); // lo scrivo
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Handles a selection in the instalment list. Instalments with nothing left to pay are
        /// ignored, and unpaid instalments that were replaced only show a message.
        /// </summary>
        internal void ModificaScadenza(object documentoselezionato)
        {
            ScadenzaCorrente = new Partitescadenze();
            // The instalment is looked up by id in the item's own list, so the selected object
            // must belong to the current item.
            ScadenzaCorrente = PartitaAperta.ListaScadenze.Where(dati => dati.Id == ((Partitescadenze)documentoselezionato).Id).First(); // mi salvo la scadenza attiva prima dello spostamento di focus
            // A fully paid instalment resets ScadenzaCorrente to an empty instalment, so nothing
            // is opened for editing.
            if (ScadenzaCorrente.DaSaldare == decimal.Zero) { ScadenzaCorrente = new Partitescadenze(); }
            else if (ScadenzaCorrente.swInsoluta == true && ScadenzaCorrente.IdNuovaScadenzaInsoluto.IsNullOrZero()==false)
            {
                MessageBox.Show("Scadenza collegata ad insoluto non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            } 
            else ModificaScadenza();
        }
        /// <summary>
        /// Opens ScadenzaCorrente for editing, keeping a copy of its values in ScadenzaPrecedente.
        /// </summary>
        void ModificaScadenza()
        {
            ScadenzaPrecedente = new Partitescadenze();
            if (ScadenzaCorrente != null)
            {
                // The properties are copied into a separate object, so later edits to
                // ScadenzaCorrente do not change ScadenzaPrecedente.
                GestioneDB.CopiaProprieta(ScadenzaCorrente, ScadenzaPrecedente);
                Partitescadenze scadmod = PartitaAperta.ListaScadenze.Where(dati => dati.Id == ScadenzaCorrente.Id).First();
                // Selects the edited instalment by its position in the item's list, so the list
                // control must show the same collection in the same order.
                UCPNG.lstScadenze.SelectItem(PartitaAperta.ListaScadenze.IndexOf(scadmod));
                swInputScadenze = true;
                UCPNG.txtDataScadenze.Focus();
            }
        }
    }
}
