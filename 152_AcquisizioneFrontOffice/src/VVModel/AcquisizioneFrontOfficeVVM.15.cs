/*
 * Turns the current exported document into lines of the current journal entry. PNDettaglio posts
 * one account line for each detail line through Contabilita.ScriviPNC. It then evens out any gap
 * between the debit and credit totals on a chosen difference line. For split payment customers on
 * FT or NC documents, it also writes extra lines that move the summed sales difference. PNIva adds
 * one VAT line for each document VAT code found in ListaCodiciIva. Both methods share the
 * view-model state (EsportaCorrente, CliforCorrente, CausaleCorrente, the lookup lists and the
 * Modello fields), and PNDettaglio changes the Dare/Avere of the export lines in place.
 */
using System;
using System.ComponentModel;
using System.Linq;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        #region Private Methods

        /// <summary>
        /// Metodo per esportare i dati delle scritture contabili in una tabella primanotaconti
        /// </summary>
        private void PNDettaglio()
        {
            // Accumulates the sales-line (TipoConto "V") differences over all detail lines; the
            // split payment block below posts Math.Abs(diff), so only bridator magnitude is used there.
            decimal c = 0;
            // c and d are reused for every posted line: c is the debit amount and d the credit
            // amount passed to ScriviPNC. diff is the running difference on sales lines, which the
            // split payment block uses after the loop.
            decimal d = 0;
            decimal diff = 0;

            // 0 means no difference line has been chosen yet. 999 marks that the line being posted
            // should become the difference line, and it is then replaced by that line's real Rigo
            // number. Only the first line that qualifies is ever chosen.
            int rigodifferenza = 0;

            // righe dettaglio 
            foreach (var itemc in EsportaCorrente.ListaConti)
            {
                // With a negative total, a line whose Dare and Avere are both null or zero keeps
                // an empty sign. With a non-negative total, such a line gets "A" from the else
                // branch.
                string segnocausale = String.Empty;
                // With a non-negative document total each amount keeps bridator side, and a negative
                // amount moves to the other side as a positive value. For example, Dare = -50
                // becomes Avere = 50 with sign "A".
                if (EsportaCorrente.TotaleDocumento >= 0)
                {
                    if (itemc.Dare.IsNullOrZero() == false)
                    {
                        segnocausale = "D";
                        if (itemc.Dare < 0)
                        {
                            segnocausale = "A";
                            itemc.Avere = Math.Abs((decimal)itemc.Dare);
                            itemc.Dare = null;
                        }
                    }
                    else
                    {
                        segnocausale = "A";
                        if (itemc.Avere < 0)
                        {
                            segnocausale = "D";
                            itemc.Dare = Math.Abs((decimal)itemc.Avere);
                            itemc.Avere = null;
                        }
                    }
                }

                // With a negative total, any non-zero amount moves to the opposite side as an
                // absolute value, whatever its own sign. For example, Dare = 30 becomes Avere = 30
                // with sign "A". Dare is checked first, so a line with both sides set keeps only
                // the moved Dare.
                if (EsportaCorrente.TotaleDocumento < 0)
                {
                    if (itemc.Dare.IsNullOrZero() == false)
                    {
                        segnocausale = "A";
                        itemc.Avere = Math.Abs((decimal)itemc.Dare);
                        itemc.Dare = null;
                    }
                    else
                    {
                        if (itemc.Avere.IsNullOrZero() == false)
                        {
                            segnocausale = "D";
                            itemc.Dare = Math.Abs((decimal)itemc.Avere);
                            itemc.Avere = null;
                        }
                    }
                }

                int idscheda = 0;

                // idscheda is the card the line is posted to. For "C", "F" and "S" it is a
                // customer or supplier id; for "G" it is a sub-account id. Any other Tipo leaves
                // it at 0, so the line is not posted.
                switch (itemc.Tipo)
                {
                    case "C":
                    case "F":
                    case "S":
                        // Code 0 means the document's own customer or supplier. A coded card is
                        // looked up only when swStessoDB is set; otherwise CliforCorrente is used,
                        // whatever the code. An unknown code with swStessoDB set makes First
                        // throw.
                        if (itemc.CodiceConto == 0L)
                            idscheda = CliforCorrente.Id;
                        else if (EsportaCorrente.swStessoDB == true)
                            idscheda = ListaClientiFornitori.First(x => x.Codice == itemc.CodiceConto).Id;
                        else
                            idscheda = CliforCorrente.Id;
                    break;

                    case "G":

                        // With no account code, TipoConto picks the model whose IdScheda gives the
                        // sub-account. A null model leaves idscheda at 0 for the fallback below.
                        // Each lookup through ListaSottoconti throws if that id is missing.
                        if (itemc.CodiceConto == 0)
                        {
                            switch (itemc.TipoConto)
                            {
                                case "A":
                                case "U":
                                    if (ModelloAC != null) idscheda = ModelloAC.IdScheda!.Value;
                                    break;

                                case "V":
                                    if (ModelloIV != null) idscheda = ListaSottoconti.First(x => x.Id == ModelloIV.IdScheda).Id;
                                    break;

                                case "S":
                                case "SC":
                                    if (ModelloSC != null) idscheda = ListaSottoconti.First(x => x.Id == ModelloSC.IdScheda).Id;
                                    break;

                                case "CP":
                                    if (ModelloCaparra != null) idscheda = ListaSottoconti.First(x => x.Id == ModelloCaparra.IdScheda).Id;
                                    break;

                                case "CPU":
                                    if (ModelloCaparra != null) idscheda = ListaSottoconti.First(x => x.Id == ModelloCaparra.IdScheda).Id;
                                    break;

                                default:
                                    if (ModelloCP != null) idscheda = ModelloCP.IdScheda!.Value;
                                    // The default account type and any explicit sub-account code
                                    // (below) are the lines that can carry the balancing
                                    // difference.
                                    if (rigodifferenza == 0) rigodifferenza = 999;
                                    break;
                            }

                        }
                        else
                        {
                            idscheda = ListaSottoconti.First(x => x.Codice == itemc.CodiceConto).Id;
                            if (rigodifferenza == 0) rigodifferenza = 999;
                        }

                        // metto a posto il conto cliente/fornitore se serve
                        if (idscheda == 0 && itemc.Tipo == "G")
                        {
                            if (ModelloCP != null)
                                idscheda = ModelloCP.IdScheda!.Value;
                        }

                        break;

                }

                // For RF documents posted with swRFSingole, customer or supplier lines are dropped
                // by clearing their card, so only "G" lines reach the journal.
                if (itemc.Tipo != "G" && EsportaCorrente.TipoDocumento == "RF" && EsportaCorrente.swRFSingole == true)
                    idscheda = 0;

                if (idscheda != 0)
                {
                    #region Set CommessaCantierecentrocosto

                    int? idcommessa = null;
                    int? idcantiere = null;
                    int? idcentrocosto = null;

                    // First() throws when a code is missing from bridator lookup list, so an unknown
                    // commessa, site or cost centre code stops the whole posting.
                    if (!String.IsNullOrEmpty(itemc.CodiceAppaltoCommessa))
                        idcommessa = ListaCommesse.First(x => x.Codice == itemc.CodiceAppaltoCommessa).Id;

                    if (!String.IsNullOrEmpty(itemc.CodiceCantiere)) 
                        idcantiere = ListaCantieri.First(x => x.Codice == itemc.CodiceCantiere).Id;

                    if (!String.IsNullOrEmpty(itemc.CodiceCentroCosto))
                        idcentrocosto = ListaCentriCosto.First(x => x.Codice == itemc.CodiceCentroCosto).Id;

                    #endregion

                    // The posted amount is the absolute Imponibile on the side that holds a
                    // non-zero Dare or Avere, not the Dare/Avere value itself. For gift lines
                    // (swOmaggio) the absolute Imposta goes on the opposite side. For example, a
                    // gift line with Dare set and Imposta 22 posts credit 22. A non-gift line with
                    // zero Imponibile posts 0 and 0.
                    c = 0;
                    d = 0;
                    if (itemc.Dare.IsNullOrZero() == false && itemc.Imponibile.IsNullOrZero() == false && itemc.swOmaggio != true) c = FunzioniNumeriche.ToDecimal(Math.Abs((decimal)itemc.Imponibile));
                    if (itemc.Avere.IsNullOrZero() == false && itemc.Imponibile.IsNullOrZero() == false && itemc.swOmaggio != true) d = FunzioniNumeriche.ToDecimal(Math.Abs((decimal)itemc.Imponibile));
                    if (itemc.Dare.IsNullOrZero() == false && itemc.Imposta.IsNullOrZero() == false && itemc.swOmaggio == true) d = FunzioniNumeriche.ToDecimal(Math.Abs((decimal)itemc.Imposta));
                    if (itemc.Avere.IsNullOrZero() == false && itemc.Imposta.IsNullOrZero() == false && itemc.swOmaggio == true) c = FunzioniNumeriche.ToDecimal(Math.Abs((decimal)itemc.Imposta));
                    // For VAT lines on single RF documents, the debit and credit amounts and the
                    // sign are swapped, so the tax side is reversed.
                    if (itemc.TipoConto == "I" && EsportaCorrente.TipoDocumento == "RF" && EsportaCorrente.swRFSingole == true)
                    {
                        (c, d) = (d, c);
                        if (segnocausale == "D")
                            segnocausale = "A";
                        else
                            segnocausale = "D";
                    }

                    // se e' una differenza sulle vendite la sommo
                    if (itemc.TipoConto == "V") diff += c - d;

                     
                    // Before this call, a sales line ("V") adds c - d to diff. For example, a
                    // sales line with credit 100 makes diff -100, which the split payment block
                    // later posts as 100.
                    Contabilita.ScriviPNC(PrimaNotaCorrente, itemc.Tipo, idscheda, CausaleCorrente, c, d, segnocausale, true, idcentrocosto, idcommessa, idcantiere, "");

                    // trovo il conto che dice "differenze"
                    if (rigodifferenza == 999)
                    {
                        // Looks for the line ScriviPNC has just written, matched by account type,
                        // card and sign, leaving out stock-movement rows, and keeps bridator number as
                        // the difference line. The ! assumes such a line is always found.
                        var questorigo = PrimaNotaCorrente.ListaConti.FirstOrDefault(x => x.TipoConto == itemc.Tipo && x.IdScheda == idscheda && x.SegnoCausale == segnocausale && (x.TipoRigoMovmag == "" || x.TipoRigoMovmag == null));
                        rigodifferenza = questorigo!.Rigo;
                    }
                }
            }

            // metto a posto la prima nota se non quadra
            var totaledapn = PrimaNotaCorrente.ListaConti.Sum(x => x.ImportoDare);
            // Sum over nullable decimals skips null amounts and returns 0 for an empty list, so
            // Value is always available here.
            decimal impdare = totaledapn!.Value;
            var totaleapn = PrimaNotaCorrente.ListaConti.Sum(x => x.ImportoAvere);
            decimal impav = totaleapn!.Value;

            if (impdare != impav)
            {
                // The whole imbalance goes into the credit side of the difference line. With debit
                // 1000.00 and credit 999.99, the gap is 0.01 and ImportoAvere grows by 0.01. With
                // debit 999.99 and credit 1000.00, ImportoAvere shrinks by 0.01. If rigodifferenza
                // stayed 0, the search looks for Rigo 0, and the imbalance stays when no such line
                // exists.
                Primanotaconti? differenza = PrimaNotaCorrente.ListaConti.FirstOrDefault(x => x.Rigo == rigodifferenza);
                if (differenza != null)
                {
                    decimal diferenzaimporto = impdare - impav;
                    if (diferenzaimporto > 0)
                        differenza.ImportoAvere += Math.Abs(diferenzaimporto);
                    else
                        differenza.ImportoAvere -= Math.Abs(diferenzaimporto);
                    // Updates the account card of the adjusted line so bridator balance matches the new
                    // amount.
                    MovimentiContabili.AggiornoSottoconto(differenza);
                }
            }


            // movimento per split payment a debito del fornitore preso dall'IVA
            if (CliforCorrente.swSplitPayment == true && (EsportaCorrente.TipoDocumento == "FT" || EsportaCorrente.TipoDocumento == "NC"))
            {

                // For split payment customers or suppliers on FT or NC, each customer line and
                // each sales line is posted again for Math.Abs(diff). On FT the customer gets it
                // as credit and the sales account as debit; NC does the reverse. With diff -100 on
                // an FT, the customer is credited 100 and the sales sub-account debited 100.
                foreach (var itemc in EsportaCorrente.ListaConti.Where(x => x.Tipo == "C" || (x.Tipo == "G" && x.TipoConto == "V")))
                {
                    string segnocausale = String.Empty;
                    // The same sign normalisation as the non-negative-total branch applies here,
                    // whatever the document total. These lines were already normalised once in the
                    // loop above.
                    if (itemc.Dare.IsNullOrZero() == false)
                    {
                        segnocausale = "D";
                        if (itemc.Dare < 0)
                        {
                            segnocausale = "A";
                            itemc.Avere = Math.Abs((decimal)itemc.Dare);
                            itemc.Dare = null;
                        }
                    }
                    else
                    {
                        segnocausale = "A";
                        if (itemc.Avere < 0)
                        {
                            segnocausale = "D";
                            itemc.Dare = Math.Abs((decimal)itemc.Avere);
                            itemc.Avere = null;
                        }
                    }

                    int idscheda = 0;

                    switch (itemc.Tipo)
                    {
                        case "C":
                            
                            // Same card choice as in the main loop. Only "C" lines are selected
                            // here, so "F" and "S" never reach this block.
                            if (itemc.CodiceConto == 0L)
                                idscheda = CliforCorrente.Id;
                            else if (EsportaCorrente.swStessoDB == true)
                                idscheda = ListaClientiFornitori.First(x => x.Codice == itemc.CodiceConto).Id;
                            else
                                idscheda = CliforCorrente.Id;
                            break;
                        
                        case "G":
                           
                            // Every selected "G" line is a sales line, and here it is always
                            // posted to the ModelloIV sub-account, ignoring its own CodiceConto.
                            // The ModelloCP fallback below applies when ModelloIV is null.
                            if (ModelloIV != null)
                                idscheda = ListaSottoconti.First(x => x.Id == ModelloIV.IdScheda).Id;
                            break;
                    }
                    
                    if (idscheda == 0 && itemc.Tipo == "G")
                    {
                        if (ModelloCP != null)
                            idscheda = ModelloCP.IdScheda!.Value;
                    }

                    if (idscheda != 0)
                    {
                        #region Center Profitibilty
                        //Set dati profitbilty per tipologia
                        int? idcommessa = null;
                        int? idcantiere = null;
                        int? idcentrocosto = null;

                        //imposto il centro di profilo
                        if (!string.IsNullOrEmpty(itemc.CodiceAppaltoCommessa)) 
                            idcommessa = ListaCommesse.First(x => x.Codice == itemc.CodiceAppaltoCommessa).Id;
                        if (!string.IsNullOrEmpty(itemc.CodiceCantiere))
                            idcantiere = ListaCantieri.First(x => x.Codice == itemc.CodiceCantiere).Id;
                        if (!string.IsNullOrEmpty(itemc.CodiceCentroCosto)) 
                            idcentrocosto = ListaCentriCosto.First(x => x.Codice == itemc.CodiceCentroCosto).Id;
                        #endregion

                        c = 0;
                        d = 0;
                        if (itemc.Dare.IsNullOrZero() == false)
                            c = FunzioniNumeriche.ToDecimal(itemc.Imponibile);
                        if (itemc.Avere.IsNullOrZero() == false)
                            d = FunzioniNumeriche.ToDecimal(itemc.Imponibile);

                        switch (itemc.Tipo)
                        {
                            case "C":
                                if (EsportaCorrente.TipoDocumento == "FT")
                                {
                                    Contabilita.ScriviPNC(PrimaNotaCorrente, itemc.Tipo, idscheda, CausaleCorrente, 0, Math.Abs(diff), "A", true, idcentrocosto, idcommessa, idcantiere, "");
                                }

                                if (EsportaCorrente.TipoDocumento == "NC")
                                {
                                    Contabilita.ScriviPNC(PrimaNotaCorrente, itemc.Tipo, idscheda, CausaleCorrente, Math.Abs(diff), 0, "D", true, idcentrocosto, idcommessa, idcantiere, "");
                                }
                                break;

                            case "G":
                                if (EsportaCorrente.TipoDocumento == "FT")
                                {
                                    Contabilita.ScriviPNC(PrimaNotaCorrente, itemc.Tipo, idscheda, CausaleCorrente, Math.Abs(diff), 0, "D", true, idcentrocosto, idcommessa, idcantiere, "");
                                }

                                if (EsportaCorrente.TipoDocumento == "NC")
                                {
                                    Contabilita.ScriviPNC(PrimaNotaCorrente, itemc.Tipo, idscheda, CausaleCorrente, 0, Math.Abs(diff), "A", true, idcentrocosto, idcommessa, idcantiere, "");
                                }
                                break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Builds one Primanotaiva for each document VAT line whose code exists in ListaCodiciIva.
        /// Each one is linked to the entry through PrimaNotaCorrente.Id and added to
        /// PrimaNotaCorrente.ListaIva. A code that is not found produces no VAT line. Instead it
        /// adds a log entry and a line to ErroriEsporta, and the loop goes on with the next code.
        /// </summary>
        private void PNIva()
        {
            foreach (var itemi in EsportaCorrente.ListaIva)
            {
                Codiciiva? current = ListaCodiciIva.FirstOrDefault(x => x.Codice == itemi.CodiceIva);
                if (current != null)
                {
                    Primanotaiva primanotaaiva = new Primanotaiva();
                    // Each VAT code from the document becomes bridator own Primanotaiva line, attached
                    // to the current journal entry by bridator Id.
                    primanotaaiva = new Primanotaiva();
                    primanotaaiva.IdPrimaNota = PrimaNotaCorrente.Id;
                    primanotaaiva.CodiceIva = itemi.CodiceIva;
                    primanotaaiva.Imponibile = FunzioniNumeriche.AggiungiValore(primanotaaiva.Imponibile, itemi.Imponibile);
                    primanotaaiva.Imposta = FunzioniNumeriche.AggiungiValore(primanotaaiva.Imposta, itemi.Imposta);
                    // The gift flag is copied so the VAT line matches the account lines, where
                    // swOmaggio changed which amount was posted.
                    primanotaaiva.swOmaggio = itemi.swOmaggio;


                    // On an FT, a VAT line with zero taxable amount and zero tax, under a code
                    // that has a non-zero rate and no Natura, is given tax 0.01. The extra line
                    // added below carries -0.01, so the two VAT lines for that code net to zero
                    // tax.
                    if (itemi.Imponibile.IsNullOrZero() == true && itemi.Imposta.IsNullOrZero() == true && String.IsNullOrEmpty(current.Natura) && current.Aliquota.IsNullOrZero() == false && EsportaCorrente.TipoDocumento == "FT")
                                primanotaaiva.Imposta = 0.01m;
                    
                    PrimaNotaCorrente.ListaIva.Add(primanotaaiva);

                    // Repeats the same test after the first line is added, to append the
                    // offsetting -0.01 line with no taxable amount under the same code.
                    if (itemi.Imponibile.IsNullOrZero() == true && itemi.Imposta.IsNullOrZero() == true && String.IsNullOrEmpty(current.Natura) && current.Aliquota.IsNullOrZero() == false && EsportaCorrente.TipoDocumento == "FT")
                    {
                        primanotaaiva = new Primanotaiva();
                        primanotaaiva.IdPrimaNota = PrimaNotaCorrente.Id;
                        primanotaaiva.CodiceIva = itemi.CodiceIva;
                        primanotaaiva.Imponibile = null;
                        primanotaaiva.Imposta = -0.01m;
                        PrimaNotaCorrente.ListaIva.Add(primanotaaiva);
                    }
                }
                else
                {
                    // The message carries the registration date, the registration number and the
                    // missing code. It is both logged and appended to ErroriEsporta with a line
                    // break, so several missing codes pile up one per line.
                    Varie.RegistraLogOperazione("Acq-Contabilità", "Manca codice IVA " + PrimaNotaCorrente.DataRegistrazione.ToShortDateString() + " " + PrimaNotaCorrente.NumeroRegistrazione.ToString() + " " + itemi.CodiceIva);
                    ErroriEsporta += "Manca codice IVA " + PrimaNotaCorrente.DataRegistrazione.ToShortDateString() + " " + PrimaNotaCorrente.NumeroRegistrazione.ToString() + " " + itemi.CodiceIva + Environment.NewLine;
                }
            }
        }

       #endregion


    }
}
