/*
 * Builds and edits the account rows of a prima nota registration, working on the shared
 * ContoCorrente, PNCorrente, CausaleCorrente, ModelloCorrente and TotaliScadenze state of
 * PrimanotaVVM. After open items are settled, CreaContiPartite puts the settled total on the
 * customer or supplier row and adds follow-up rows from the typed lines of the accounting model:
 * cash, rounding, bank fees, and cash-basis VAT or its fallback. It then records the
 * incasso/pagamento on each open item. For manual entry, FocusImporti and ImpostaImporto* propose
 * the current imbalance, and ctrImporto* decide between saving and moving focus. SalvaConto
 * updates the sottoconto, may divert to the cost-centre panel and handles ratei/risconti. After
 * writing, RichiamoConto or CreaContiPartite rereads ListaConti from the database.
 */
using System;
using System.Windows;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Data;
using System.Windows.Media;
using GestioneAnagrafica.Model;
using static Libreria.PartiteAperte;
using Libreria;
using Primanota.Model;

namespace Primanota.VVModel
{
    /// <summary>
    /// Visual vector model di PrimanotaVM
    /// </summary>
    public partial class PrimanotaVVM : ZENRELORModel
    {
        #region Gestione Partite
        /// <summary>
        /// Creo i conti relativi a partite effetti e ritenute
        /// </summary>
        private void CreaContiPartite()
        {
            // IdConto and TipoConto keep the Id and type of the main customer/supplier row. The
            // same ContoCorrente object may later be reused for a second row, so these copies are
            // needed. IdConto links every incasso/pagamento written below, and stays 0 when both
            // totals are zero.
            Int32 IdConto = 0;
            String TipoConto = String.Empty;
            //
            if (TotaliScadenze.Cliente != 0 || TotaliScadenze.Fornitore != 0)
            {
                // verifico se devo aumentare di 1 in automatico il rigo del conto principale (clifor)
                if (ContoCorrente.TipoConto == "C" && TotaliScadenze.Cliente != 0)
                {
                    // For a customer row, "I" always puts the absolute total in Dare. "D" lets the
                    // sign decide: a Cliente total of -80 gives Dare 80 and +80 gives Avere 80.
                    // Any other GestionePartite value leaves the amounts as they are.
                    switch (CausaleCorrente.GestionePartite)
                    {
                        case "I":
                            // di incasso
                            ContoCorrente.ImportoDare = Math.Abs(TotaliScadenze.Cliente);
                            break;
                        case "D":
                            // di pagamento
                            if (TotaliScadenze.Cliente < 0)
                                ContoCorrente.ImportoDare = Math.Abs(TotaliScadenze.Cliente);
                            else
                                ContoCorrente.ImportoAvere = Math.Abs(TotaliScadenze.Cliente);
                            break;
                    }
                    //
                }
                // This is the supplier mirror of the customer case: "I" always fills Avere. With
                // "D", a Fornitore total of -80 gives Avere 80 and +80 gives Dare 80. Only one of
                // the two blocks can run, because TipoConto has a single value.
                if (ContoCorrente.TipoConto == "F" && TotaliScadenze.Fornitore != 0)
                {
                    switch (CausaleCorrente.GestionePartite)
                    {
                        case "I":
                            // di incasso
                            ContoCorrente.ImportoAvere = Math.Abs(TotaliScadenze.Fornitore);
                            break;
                        case "D":
                            // di pagamento
                            if (TotaliScadenze.Fornitore < 0)
                                ContoCorrente.ImportoAvere = Math.Abs(TotaliScadenze.Fornitore);
                            else
                                ContoCorrente.ImportoDare = Math.Abs(TotaliScadenze.Fornitore);
                            break;
                    }
                }
                //
                AggiornaSottoconto(ContoCorrente);
                //
                // aggiorno il tipoconto per le contropartite senza IVA
                IdConto = ContoCorrente.Id;
                // This captures the type before a possible swap to the other party type, so the
                // RS/RC versus CS/CO fallback below still follows the main row.
                TipoConto = ContoCorrente.TipoConto;
                // Generated rows are added only when no saved row (Id != 0) sits on the rigo after
                // the main row. If rows already follow it, only the main row's amount is updated
                // here.
                if (PNCorrente.ListaConti.Where(x => x.Rigo == ContoCorrente.Rigo + 1 && x.Id != 0).Count() == 0)
                {
                    // When the registration settles both customer and supplier items, the second
                    // party gets its own row. The ContoCorrente object is cleared and moved one
                    // rigo down; Id 0 is the value this class treats as an unsaved row.
                    if ((ContoCorrente.TipoConto == "C" && TotaliScadenze.Fornitore != 0) || (ContoCorrente.TipoConto == "F" && TotaliScadenze.Cliente != 0))
                    {
                        ContoCorrente.Id = 0;
                        ContoCorrente.SegnoCausale = "";
                        ContoCorrente.Rigo += 1; ;
                        ContoCorrente.ImportoDare = 0;
                        ContoCorrente.ImportoAvere = 0;
                        //
                        if (ContoCorrente.TipoConto == "C")
                        {
                            // This uses the signed supplier total, not its absolute value. With
                            // "D", a Fornitore total of 60 becomes Dare 60; otherwise it goes to
                            // Avere.
                            ContoCorrente.TipoConto = "F";
                            if (CausaleCorrente.GestionePartite == "D")
                                ContoCorrente.ImportoDare = TotaliScadenze.Fornitore;
                            else
                                ContoCorrente.ImportoAvere = TotaliScadenze.Fornitore;
                        }
                        else
                        {
                            // This uses the signed customer total. With "I", a Cliente total of 40
                            // becomes Dare 40; otherwise it goes to Avere.
                            ContoCorrente.TipoConto = "C";
                            if (CausaleCorrente.GestionePartite == "I")
                                ContoCorrente.ImportoDare = TotaliScadenze.Cliente;
                            else
                                ContoCorrente.ImportoAvere = TotaliScadenze.Cliente;
                        }
                        //
                        AggiornaSottoconto(ContoCorrente);
                    }
                    //
                    Int32 RigoSaldo = ContoCorrente.Rigo;
                    //
                    // di cassa
                    if (TotaliScadenze.Saldo != 0)
                    {
                        // The cash line uses the first model row of type "CA" and is skipped if
                        // the model has none. Its sign is "A" when the balance is positive or the
                        // causale is an incasso. Otherwise it is "D": a Saldo of -100 on a "D"
                        // causale gives a Dare line.
                        if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CA").Count() != 0)
                        {
                            LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CA").FirstOrDefault();
                            // RigoSaldo grows only when a line is actually created, so generated
                            // lines are numbered one after another after the last
                            // customer/supplier row.
                            RigoSaldo += 1;
                            string Segno = "D";
                            if (TotaliScadenze.Saldo > 0 || CausaleCorrente.GestionePartite == "I")
                                Segno = "A";
                            // Bank fees are added to the cash amount, so with a balance of -100
                            // and fees of 5 the cash line carries 105, and the fee line below
                            // carries the 5 on bridator own.
                            Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Segno, Math.Abs(TotaliScadenze.Saldo + SpeseBancarie), true);
                        }
                    }
                    // abbuoni
                    Decimal vvAbbuono = TotaliScadenze.FornitoreAbbuono - TotaliScadenze.ClienteAbbuono;
                    // Supplier minus customer rounding decides the line. FornitoreAbbuono 10 and
                    // ClienteAbbuono 3 give 7 on the "AA" row. The reverse gives -7, which is
                    // written as 7 on the "AP" row. A difference of zero creates no line, and the
                    // sign comes from the model row.
                    if (vvAbbuono > 0)
                    {
                        if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "AA").Count() != 0)
                        {
                            LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "AA").FirstOrDefault();
                            RigoSaldo += 1;
                            Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(vvAbbuono), true);
                        }
                    }
                    if (vvAbbuono < 0)
                    {
                        if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "AP").Count() != 0)
                        {
                            LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "AP").FirstOrDefault();
                            RigoSaldo += 1;
                            Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(vvAbbuono), true);
                        }
                    }
                    // spese di partita
                    if (SpeseBancarie != 0)
                    {
                        // The bank fee line uses the "SB" model row with the fee as an absolute
                        // value, alongside the cash line that already includes it.
                        if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "SB").Count() != 0)
                        {
                            LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "SB").FirstOrDefault();
                            RigoSaldo += 1;
                            Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(+SpeseBancarie), true);
                        }
                    }
                    //
                    if (DatiAnnuali.RegimeContabile == "P" || DatiAnnuali.RegimeContabile == "C")
                    {
                        // IVA per cassa
                        Decimal vvPercentuale = 0;
                        // ContoTrovato turns true once any cost/revenue amount has been moved for
                        // cash-basis VAT. If none was moved, the rivalsa/custodia fallback below
                        // runs instead.
                        Boolean ContoTrovato = false;
                        foreach (Scadenze item in ListaScadenze)
                        {
                            // Only items where something was settled count. The percentage is the
                            // share of the item settled now: Importo 250 on ImportoScadenza 1000
                            // gives 25.00, and a third gives 33.33, since it is rounded to two
                            // decimals before use.
                            if (item.Importo != 0 || item.Abbuono != 0)
                            {
                                vvPercentuale = FunzioniNumeriche.Arrotonda((item.Importo * 100 / item.ImportoScadenza), 2);
                                // These are the rows of the registration that created the open
                                // item, not of the one being edited.
                                ObservableCollection<LibreriaContabilita.Model.Primanotaconti> ListaRegistrazioniIVA = LibreriaContabilita.MovimentiContabili.LeggiPNConti(item.IdPriman);
                                foreach (LibreriaContabilita.Model.Primanotaconti itemc in ListaRegistrazioniIVA)
                                {
                                    if (itemc.TipoConto == "G")
                                    {
                                        LibreriaContabilita.Model.Pianoconti Scheda = ListaSottoconti.Where(dati => dati.Id == itemc.IdScheda).FirstOrDefault();
                                        // Only general-ledger rows whose sottoconto names an
                                        // effective cost/revenue account are moved; the others are
                                        // ignored.
                                        if (!Scheda.SchedaContabile.CostoRicavoEffettivo.IsNullOrZero())
                                        {
                                            RigoSaldo += 1;
                                            // The first line reverses the original row on its own
                                            // account: an original Avere gives "D" and an original
                                            // Dare gives "A". For example, an original Dare of 400
                                            // at 25.00% gives RegistrazioneIVA 100, written as
                                            // Avere 100 on the original account.
                                            string Segno = "D";
                                            decimal Importo = itemc.ImportoAvere.Value;
                                            if (!itemc.ImportoDare.IsNullOrZero())
                                            {
                                                Segno = "A";
                                                Importo = itemc.ImportoDare.Value;
                                            }
                                            decimal RegistrazioneIVA = FunzioniNumeriche.Arrotonda((Importo * vvPercentuale / 100), 2);
                                            Creaconto(RigoSaldo, itemc.TipoConto, itemc.IdScheda, Segno, Math.Abs(RegistrazioneIVA), true);
                                            //
                                            RigoSaldo += 1;
                                            // The second line keeps the original side and puts the
                                            // same amount on the CostoRicavoEffettivo account. In
                                            // the example, that is Dare 100, so the moved share
                                            // balances.
                                            Segno = "A";
                                            if (!itemc.ImportoDare.IsNullOrZero())
                                                Segno = "D";
                                            Creaconto(RigoSaldo, itemc.TipoConto, Scheda.SchedaContabile.CostoRicavoEffettivo, Segno, Math.Abs(RegistrazioneIVA), true);
                                            ContoTrovato = true;
                                        }
                                    }
                                }
                            }
                        }
                        // When no line was moved, a customer main row adds the "RS" and "RC" model
                        // lines, and any other type adds "CS" and "CO". Each line carries the
                        // absolute Saldo, and both lines of a pair are created when the model has
                        // them.
                        if (!ContoTrovato)
                        {
                            if (TipoConto == "C")
                            {
                                // se non ci sono righe IVA a partita aperta, metto i conti relativi a rivalsa o custodia
                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "RS").Count() != 0)
                                {
                                    LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "RS").FirstOrDefault();
                                    RigoSaldo += 1;
                                    Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(TotaliScadenze.Saldo), true);
                                }
                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "RC").Count() != 0)
                                {
                                    LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "RC").FirstOrDefault();
                                    RigoSaldo += 1;
                                    Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(TotaliScadenze.Saldo), true);
                                }
                            }
                            else
                            {
                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CS").Count() != 0)
                                {
                                    LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CS").FirstOrDefault();
                                    RigoSaldo += 1;
                                    Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(TotaliScadenze.Saldo), true);
                                }
                                if (ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "CO").Count() != 0)
                                {
                                    LibreriaContabilita.Model.Modellicontabiliconti Modello = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "CO").FirstOrDefault();
                                    RigoSaldo += 1;
                                    Creaconto(RigoSaldo, Modello.TipoConto, Modello.IdScheda, Modello.Segno, Math.Abs(TotaliScadenze.Saldo), true);
                                }
                            }
                        }
                    }
                }
            }
            // su tutte le partite aperte
            foreach (Scadenze item in ListaScadenze)
            {
                // devo aggiornare o cancellare
                if ((item.Importo != 0 || item.Abbuono != 0) || !item.IdIncpag.IsNullOrZero())
                {
                    // This loop runs even when both totals are zero. An item whose amounts were
                    // cleared but that has a stored IdIncpag has its earlier incasso/pagamento
                    // deleted. An item with an amount or rounding is written through
                    // AggiornaIncassoPagamento. Items with neither amounts nor IdIncpag are
                    // skipped.
                    if (!item.IdIncpag.IsNullOrZero() && item.Importo == 0 && item.Abbuono == 0)
                        PartiteAperte.CancellaIncassoPagamento(item.IdIncpag);
                    else
                    {
                        // The row description is preferred; an empty one falls back to the
                        // registration description.
                        string DescrizioneRigo = string.Empty;
                        if (string.IsNullOrEmpty(ContoCorrente.DescrizioneRigo))
                            DescrizioneRigo = PNCorrente.DescrizioneRegistrazione;
                        else
                            DescrizioneRigo = ContoCorrente.DescrizioneRigo;
                        PartiteAperte.AggiornaIncassoPagamento(item, PNCorrente.DataRegistrazione, DescrizioneRigo, IdConto, CausaleCorrente.GestionePartite);
                    }
                }
            }
            //
            if (TotaliScadenze.Cliente == 0 && TotaliScadenze.Fornitore == 0)
                UCPNG.txtDare.Focus();
            else
            {
                // se ho la partita chiusa, non ho altri conti
                // rileggo in quanto ho dovuto fare la cancellazione del conto ed aggiornamento del sottoconto
                PNCorrente.ListaConti = LibreriaContabilita.MovimentiContabili.GetPNConti(PNCorrente.Id);
                // Totals are recomputed on the reloaded rows, so the imbalance includes the
                // generated lines before NuovoConto opens the next row.
                CalcoloTotaliContiPN(0, 0);
                NuovoConto();
            }
        }
        #endregion
        //
        #region Gestione Importi
        public void FocusImporti()
        {
            // Focus goes to Avere when that side already holds an amount or the causale sign is
            // "A", and to Dare otherwise. Either way, the imbalance is proposed first.
            if (!contocorrente.ImportoAvere.IsNullOrZero() || this.ContoCorrente.SegnoCausale == "A")
            {
                ImpostaImportoAvere();
                UCPNG.txtAvere.Focus();
            }
            else
            {
                ImpostaImportoDare();
                UCPNG.txtDare.Focus();
            }
        }

        /// <summary>
        /// This proposes the missing amount on the Dare side once totals are refreshed. It only
        /// fills an empty row: a Sbilancio of -150 gives Dare 150, while a positive imbalance or a
        /// row with any amount is left alone.
        /// </summary>
        internal void ImpostaImportoDare()
        {
            CalcoloTotaliContiPN(0, 0);
            if (ContoCorrente.ImportoDare.IsNullOrZero() && PNCorrente.Sbilancio < 0 && ContoCorrente.ImportoAvere.IsNullOrZero())
                ContoCorrente.ImportoDare = Math.Abs(PNCorrente.Sbilancio);
        }

        /// <summary>
        /// A Dare amount saves the row; an empty Dare moves to Avere with the imbalance proposed
        /// there.
        /// </summary>
        internal void ctrImportoDare()
        {
            if (!ContoCorrente.ImportoDare.IsNullOrZero())
                SalvaConto();
            else
            {
                ImpostaImportoAvere();
                UCPNG.txtAvere.Focus();
            }
        }
        
        /// <summary>
        /// This mirrors ImpostaImportoDare: a Sbilancio of +150 on an empty row gives Avere 150.
        /// </summary>
        internal void ImpostaImportoAvere()
        {
            CalcoloTotaliContiPN(0, 0);
            if (ContoCorrente.ImportoAvere.IsNullOrZero() && PNCorrente.Sbilancio > 0 && ContoCorrente.ImportoDare.IsNullOrZero())
                ContoCorrente.ImportoAvere = Math.Abs(PNCorrente.Sbilancio);
        }

        /// <summary>
        /// A causale with swFatturaZero lets a row with no Avere be saved. Otherwise an empty Avere
        /// sends focus back to Dare, so the user alternates between the two fields until one holds
        /// an amount.
        /// </summary>
        internal void ctrImportoAvere()
        {
            if (!ContoCorrente.ImportoAvere.IsNullOrZero() || CausaleCorrente.swFatturaZero == true)
                SalvaConto();
            else
                UCPNG.txtDare.Focus();
        }

        /// <summary>
        /// salvo il conto 
        /// </summary>
        private void SalvaConto()
        {
            // The next rigo is computed before RichiamoConto replaces ContoCorrente; saving rigo 3
            // prepares a new row at rigo 4.
            Int32 RigoPrec = ContoCorrente.Rigo + 1;
            Boolean? vvCentroCosto = AggiornaSottoconto(ContoCorrente);
            //
            if (CausaleCorrente.swCentroCosti == true && vvCentroCosto != true)
            {
                vvCentroCosto = ctrCentroCosto(ContoCorrente);
                if (vvCentroCosto == true)
                {
                    PannelloCentriCosto();
                    return;
                }
            }
            //
            #region Ratei e Risconti
            if (swRatei && !ContoCorrente.DataInizioRateo.IsNullOrZero() && !ContoCorrente.DataFineRateo.IsNullOrZero())
            {
                // The record is built from the row and the registration header and passed as a
                // one-element list to CalcoloRateiRisconti.
                ObservableCollection<LibreriaContabilita.Model.PrimaNotaRateirisconti> ListaTemp = new ObservableCollection<LibreriaContabilita.Model.PrimaNotaRateirisconti>();
                LibreriaContabilita.Model.PrimaNotaRateirisconti Record = new LibreriaContabilita.Model.PrimaNotaRateirisconti();
                // sul salvataggio deleto tutto il resto ed aggiorno solo i rratei e risconti
                Record.Id = ContoCorrente.Id;
                Record.IdPrimaNota = ContoCorrente.IdPrimaNota;
                Record.Esercizio = PNCorrente.Esercizio;
                Record.DataRegistrazione = PNCorrente.DataRegistrazione;
                Record.NumeroRegistrazione = PNCorrente.NumeroRegistrazione;
                Record.DataDocumento = PNCorrente.DataDocumento;
                Record.NumeroDocumento = PNCorrente.NumeroDocumento;
                Record.TipoConto = ContoCorrente.TipoConto;
                Record.IdScheda = ContoCorrente.IdScheda;
                Record.TipoPartita = PNCorrente.TipoContropartita;
                Record.IdPartita = PNCorrente.Contropartita;
                // The amount comes from Dare when it is set, otherwise from Avere.
                if (!ContoCorrente.ImportoDare.IsNullOrZero())
                    Record.Importo = ContoCorrente.ImportoDare.GetValueOrDefault();
                else
                    Record.Importo = ContoCorrente.ImportoAvere.Value;
                Record.DataInizioRateo = ContoCorrente.DataInizioRateo.GetValueOrDefault();
                Record.DataFineRateo = ContoCorrente.DataFineRateo.GetValueOrDefault();
                Record.CalcoloDateRateiRisconti = ContoCorrente.CalcoloDateRateiRisconti;
                // duplico la struttura
                Record.ListaRateiRisconti = new ObservableCollection<LibreriaContabilita.Model.Rateirisconti>();
                // Fresh Rateirisconti instances are filled property by property, so the list on
                // the record holds different objects from the row's list.
                foreach (LibreriaContabilita.Model.Rateirisconti item in ContoCorrente.ListaRateiRisconti)
                {
                    LibreriaContabilita.Model.Rateirisconti newRecord = new LibreriaContabilita.Model.Rateirisconti();
                    GestioneDB.CopiaProprieta(item, newRecord);
                    Record.ListaRateiRisconti.Add(newRecord);
                }
                //
                ListaTemp.Add(Record);
                LibreriaContabilita.MovimentiContabili.CalcoloRateiRisconti(ListaTemp, true, true);
            }
            #endregion
            // This reloads the rows and opens the next one, also when ratei were not involved.
            RichiamoConto(RigoPrec);
        }

        /// <summary>
        /// This writes the row through AggiornoSottoconto, then, for causali with cost centres and
        /// a row with an amount, checks whether the account needs a cost centre. It returns true
        /// only when the registration carries a cost centre, commessa or cantiere and AggiornaCosti
        /// was called. An account that needs one without any set returns false, which leaves the
        /// decision to SalvaConto.
        /// </summary>
        private Boolean? AggiornaSottoconto(LibreriaContabilita.Model.Primanotaconti primanotaconto)
        {
            LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(primanotaconto);
            //
            // controllare se deve attribuire il costo / ricavo
            Boolean? vvCentroCosto = false;
            if (this.CausaleCorrente.swCentroCosti == true && (!primanotaconto.ImportoDare.IsNullOrZero() || !primanotaconto.ImportoAvere.IsNullOrZero()))
                vvCentroCosto = ctrCentroCosto(primanotaconto);
            if (vvCentroCosto == true)
            {
                if (!PNCorrente.IdCentrocosto.IsNullOrZero() || !PNCorrente.IdAppaltoCommessa.IsNullOrZero() || !PNCorrente.IdCantiere.IsNullOrZero())
                    LibreriaContabilita.MovimentiContabili.AggiornaCosti(primanotaconto, PNCorrente.IdCentrocosto, PNCorrente.IdAppaltoCommessa, PNCorrente.IdCantiere);
                else
                    vvCentroCosto = false; // visto che comunque non ho nulla da aggiornare, non deve visualizzare il toolbar
            }
            return vvCentroCosto;
        }

        /// <summary>
        /// This reads the cost-centre flag that matches the row type. "C", "F" and "S" use the
        /// customer, supplier or partner flag of the party in ListaClientiFornitori, and "G" uses
        /// the flag of the sottoconto's SchedaContabile. Any other type, and a row with IdScheda 0,
        /// gives false.
        /// </summary>
        private Boolean? ctrCentroCosto(LibreriaContabilita.Model.Primanotaconti primanotaconto)
        {
            Boolean? swAttivo = false;
            if (primanotaconto.IdScheda == 0)
                return swAttivo;
            ClientiFornitori vvClifor = new ClientiFornitori();
            LibreriaContabilita.Model.Pianoconti vvPianoconto = new LibreriaContabilita.Model.Pianoconti();
            if (primanotaconto.TipoConto != "G")
                vvClifor = ListaClientiFornitori.Where(dati => dati.Id == primanotaconto.IdScheda).FirstOrDefault();
            else
                vvPianoconto = ListaSottoconti.Where(dati => dati.Id == primanotaconto.IdScheda).FirstOrDefault();
            //
            switch (primanotaconto.TipoConto)
            {
                case "C":
                    swAttivo = vvClifor.swCentroCostoCliente;
                    break;
                case "F":
                    swAttivo = vvClifor.swCentroCostoFornitore;
                    break;
                case "S":
                    swAttivo = vvClifor.swCentroCostoSocio;
                    break;
                case "G":
                    swAttivo = vvPianoconto.SchedaContabile.swCentroCosto;
                    break;
            }
            return swAttivo;
        }

        /// <summary>
        /// This clears the current row and selections, rereads all rows of the registration from
        /// the database, recomputes totals and prepares a new row at the given rigo.
        /// </summary>
        private void RichiamoConto(Int32 rigo)
        {
            ContoCorrente = new LibreriaContabilita.Model.Primanotaconti();
            ItemClifor = new ClientiFornitori();
            ItemSottoconto = new LibreriaContabilita.Model.Pianoconti();
            PNCorrente.ListaConti = LibreriaContabilita.MovimentiContabili.GetPNConti(PNCorrente.Id);
            CalcoloTotaliContiPN(0, 0);
            PreparaNuovoConto(rigo);
        }
        #endregion
        //
        #region Varie
        /// <summary>
        /// Cancello il singolo conto
        /// </summary>
        internal void CancellaConto()
        {
            // Deletion needs a saved registration, a causale and a saved row. It is refused for a
            // non-annullable row under a causale with an IVA register, for a registration on the
            // bollato journal, for a non-modifiable causale, and when swCancellaRatei is false.
            Boolean? AbilitatoCancellazione = true;
            Int32 RigoPrec = 0;
            if (PNCorrente == null || PNCorrente.Id == 0 || CausaleCorrente == null)
                AbilitatoCancellazione = false;
            else if (ContoCorrente == null || ContoCorrente.Id == 0)
                AbilitatoCancellazione = false;
            else if (ContoCorrente.swAnnullabile == false && !string.IsNullOrEmpty(CausaleCorrente.RegistroIVA))
                AbilitatoCancellazione = false;
            else if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile == true)
                AbilitatoCancellazione = false;
            else if (swCancellaRatei == false)
                AbilitatoCancellazione = false;
            if (AbilitatoCancellazione == true)
            {
                // The rigo is taken before RichiamoConto replaces ContoCorrente, so the new row
                // opens where the deleted one was.
                RigoPrec = ContoCorrente.Rigo;
                // No is the default answer, so pressing Enter keeps the row.
                if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                // A failed delete leaves the screen unchanged, without a reload.
                if (!LibreriaContabilita.MovimentiContabili.CancellaConto(ContoCorrente))
                    return;
                RichiamoConto(RigoPrec);
            }
        }
        
        /// <summary>
        /// This rebuilds all rows of a VAT registration from its IVA totals. It needs a model, a
        /// registration and a causale. It is refused when the model has no IVA register, the
        /// registration is on the bollato journal, the causale is non-modifiable or ratei are
        /// present.
        /// </summary>
        internal void RicalcoloConto()
        {
            Boolean? AbilitatoCancellazione = true;
            //
            if (ModelloCorrente == null || PNCorrente == null || CausaleCorrente == null)
                return;
            //
            if (string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
                AbilitatoCancellazione = false;
            else if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile == true)
                AbilitatoCancellazione = false;
            if (swPresenzaRatei)
                AbilitatoCancellazione = false;
            if (AbilitatoCancellazione == true)
            {
                // Every stored row is deleted one by one; the result of each delete is not
                // checked.
                foreach (LibreriaContabilita.Model.Primanotaconti item in PNCorrente.ListaConti)
                {
                    LibreriaContabilita.MovimentiContabili.CancellaConto(item);
                }
                // The list is replaced only after the loop, which enumerates it.
                PNCorrente.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Primanotaconti>();
                CalcoloTotaliIvaPN(0, 0);
                // The IVA totals are recalculated on the now empty row list before CreaContiIva
                // generates the new rows.
                CreaContiIva();
            }
        }
        #endregion
    }
}
