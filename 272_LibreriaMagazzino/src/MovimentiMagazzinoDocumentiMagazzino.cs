/*
 * Recomputes the totals of one warehouse movement in place: it rebuilds the account rows of
 * movimento from its article lines, adds rows for taxable, collection and exempt expenses, and
 * rebuilds the tax summary from those account rows. It then applies split payment, the
 * withholding/contribution certificate, stamp expenses and the optional move of part of the base
 * from code "22" to code "10", and ends with the net amount to pay. The method shares no state
 * outside the movement and document it receives. It reads tax codes, chart-of-accounts rows,
 * payment types and sales/purchase lines through data providers. Order matters: account rows must
 * exist before the tax summary, and totals must be computed before stamp expenses and again after
 * the exempt rows.
 */
using LibreriaContabilita.DataAccess;
using Libreria;
using Controlli;
using System;
using System.Collections.ObjectModel;
using System.Diagnostics.CodeAnalysis;
using System.Windows;
using System.Windows.Controls;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using System.Linq;
using GestioneAnagrafica;
using LibreriaContabilita.PianoConti;
using Varie = Libreria.Varie;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {
        /// <summary>
        /// Mutates movimento: ListaMovimentiConti, ListaMovimentiIva, ImportoSplit, the expense
        /// fields and the totals; swRicalcoloSpese controls only the stamp-expense recalculation,
        /// and dgm supplies the number of decimals for price rounding.
        /// </summary>
        public static void CalcoloTotaleDocumento(Documentimagazzino documento, Movimentimagazzino movimento, bool swRicalcoloSpese, Dgmagazzino dgm)
        {
            // Discount fields are percentages, so each one is divided by amv (100).
            int amv = 100;
            int? sottoconto = null;
            string codiceiva = string.Empty;
            // The line type picks the sales or purchase entry in the line table: "V" by default
            // and for TipoRichiesta "C", "A" only for "F".
            string tipolinea = "V";
            if (documento.TipoRichiesta == "C")
                tipolinea = "V";
            if (documento.TipoRichiesta == "F")
                tipolinea = "A";
            // maxiva and codiceiva end up holding the highest rate seen among the account rows,
            // and the code that carries it; the taxable-expense row later uses that code.
            decimal maxiva = 0;
            // The sum of the three header discounts is used only to test whether any header
            // discount applies.
            decimal totalesconti = 0;
            if (movimento.Sconto01 != null)
                totalesconti += movimento.Sconto01.Value;
            if (movimento.Sconto02 != null)
                totalesconti += movimento.Sconto02.Value;
            if (movimento.Sconto03 != null)
                totalesconti += movimento.Sconto03.Value;
            #region ContiArticoliAcquistiVendite
            // Existing account rows are zeroed rather than removed, so each article adds to a
            // fresh amount and discounts are rebuilt; rows left at zero are dropped after the
            // loop.
            if (movimento.ListaMovimentiConti != null)
            {
                foreach (var item in movimento.ListaMovimentiConti)
                {
                    item.Importo = 0;
                    item.Sconto = 0;
                }
            }
            else
            {
                movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            }
            // itemconti and itemiva are reused as cursors by every section below; each section
            // reassigns them before use.
            Movimentimagazzinoconti itemconti = new Movimentimagazzinoconti();
            Movimentimagazzinoiva itemiva = new Movimentimagazzinoiva();
            string? tiporigoconti = null;
            foreach (var item in movimento.ListaMovimentiArticoli)
            {
                // Only article lines that belong to this document contribute.
                if (item.IdDocumentoMagazzino == documento.Id)
                {
                    string tiporigo = item.TipoRigo;
                    // A non-"V" line without an account is turned into "C", which maps to an empty
                    // row type below and is skipped.
                    if (item.IdSottoconto.IsNullOrZero() && tiporigo != "V")
                        tiporigo = "C";
                    // "V" lines post tax only, so their account is cleared and they group by tax
                    // code alone.
                    if (tiporigo == "V")
                        item.IdSottoconto = null;
                    // Maps the line type to the account-row type: null for I, T, S, E, R and null
                    // lines, "A", "O" and "V" kept as they are, and string.Empty for M and C,
                    // which means no account row.
                    switch (tiporigo)
                    {
                        case null:
                        case "I":
                        case "T":
                        case "S":
                        case "E":
                        case "R":
                            tiporigoconti = null;
                            break;
                        case "A":
                            tiporigoconti = "A";
                            break;
                        case "M":
                        case "C":
                            tiporigoconti = string.Empty;
                            break;
                        case "O":
                            tiporigoconti = "O";
                            break;
                        case "V":
                            tiporigoconti = "V";
                            break;
                    }
                    if (tiporigoconti != string.Empty)
                    {
                        // Account rows are keyed by account, row type and tax code; the first
                        // article with a new key creates the row, and later ones accumulate into
                        // it.
                        itemconti = movimento.ListaMovimentiConti.FirstOrDefault(x => x.IdSottoconto == item.IdSottoconto && x.TipoRigoConti == tiporigoconti && x.CodiceIva == item.CodiceIva);
                        if (itemconti == null)
                        {
                            itemconti = new Movimentimagazzinoconti();
                            itemconti.IdMovimentiMagazzino = movimento.Id;
                            itemconti.IdSottoconto = item.IdSottoconto;
                            if (!itemconti.IdSottoconto.IsNullOrZero())
                                itemconti.DescrizioneConto = GestorePianoConti.LetturaPdc(item.IdSottoconto).Descrizione;
                            itemconti.TipoRigoConti = tiporigoconti;
                            itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                            itemconti.CodiceIva = item.CodiceIva;
                            itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                            movimento.ListaMovimentiConti.Add(itemconti);
                        }
                        itemconti.swInput = true;
                        // The net line total is used by default; for gross-price documents or "CO"
                        // documents with an imputed unit price, the gross line total is used
                        // instead.
                        decimal prezzo = item.TotaleImponibile.ToDecimal();
                        if (documento.swPrezzoIvato == true || documento.TipoDocumento == "CO")
                        {
                            if (item.PrezzoUnitarioImputato != null)
                                prezzo = item.Totale.ToDecimal();
                        }
                        switch (tiporigo)
                        {
                            // "A" rows accumulate the price; header discounts skip them below.
                            case "A":
                                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, prezzo).Value;
                                break;
                            case "V":
                                // "V" rows accumulate the line tax, not the price, and are marked
                                // as not user input.
                                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, item.TotaleImposta).Value;
                                itemconti.swInput = false;
                                break;
                            case "O":
                                // "O" rows are rebuilt from the unit price: amount discount first,
                                // then each percentage discount applied in cascade to the
                                // already-discounted price and rounded to dgm price decimals.
                                // Example with two decimals: 10.00 with Sconto01 10 gives 9.00;
                                // Sconto02 5 then removes 0.45, giving 8.55; with quantity 3 that
                                // is 25.65.
                                decimal? prezzotmp = item.PrezzoUnitario;
                                if (item.ScontoImporto != null)
                                    prezzotmp = item.PrezzoUnitario - item.ScontoImporto;
                                if (item.Sconto01 != null)//gestione sconto merce
                                {
                                    decimal perc = prezzotmp * item.Sconto01 ?? 0;
                                    decimal percriportata = FunzioniNumeriche.Arrotonda(perc / amv, (int)dgm.CifreDecimaliPrezzo.Value);
                                    prezzotmp = prezzotmp - percriportata;
                                }
                                if (item.Sconto02 != null)//gestione sconto cassa
                                {
                                    decimal perc = prezzotmp * item.Sconto02 ?? 0;
                                    decimal percriportata = FunzioniNumeriche.Arrotonda(perc / amv, (int)dgm.CifreDecimaliPrezzo.Value);
                                    prezzotmp = prezzotmp - percriportata;
                                }
                                if (item.Sconto03 != null)//gestione sconto pagamento
                                {
                                    decimal perc = prezzotmp * item.Sconto03 ?? 0;
                                    decimal percriportata = FunzioniNumeriche.Arrotonda(perc / amv, (int)dgm.CifreDecimaliPrezzo.Value);
                                    prezzotmp = prezzotmp - percriportata;
                                }
                                // Quantity is applied after the discounts, and the line total is
                                // rounded to two decimals.
                                prezzotmp = prezzotmp * item.Quantita;
                                prezzotmp = FunzioniNumeriche.Arrotonda(prezzotmp.ToDecimal(), 2);
                                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, prezzotmp).Value;
                                itemconti.swInput = false;
                                break;
                            default: //dal TIPO ORD ALLa TIPO RIFERIMENTO
                                // Lines typed "R" reduce the row by the absolute price whatever
                                // its sign; the other types add it.
                                if (tiporigo != "R")
                                {
                                    itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, prezzo).Value;
                                }
                                else
                                {
                                    itemconti.Importo = FunzioniNumeriche.SottraiValore(itemconti.Importo, Math.Abs(prezzo.ToDecimal())).Value;
                                }
                                break;
                        }
                        // Header discounts are recomputed from the row's whole accumulated amount
                        // each time an article is added, so after the last article they reflect
                        // the full row. They cascade: on 200 with 10 and 5, the first gives 20,
                        // the second (200-20)*5/100 = 9, total 29. V, S and A rows get none.
                        if (totalesconti != 0 && itemconti.TipoRigoConti != "V" && itemconti.TipoRigoConti != "S" && itemconti.TipoRigoConti != "A")
                        {
                            itemconti.Sconto = 0;
                            if (movimento.Sconto01 != null)
                                itemconti.Sconto += FunzioniNumeriche.Arrotonda(((itemconti.Importo * movimento.Sconto01 ?? 0) / amv), 2);
                            if (movimento.Sconto02 != null)
                                itemconti.Sconto += FunzioniNumeriche.Arrotonda((((itemconti.Importo - itemconti.Sconto) * movimento.Sconto02 ?? 0) / amv), 2);
                            if (movimento.Sconto03 != null)
                                itemconti.Sconto += FunzioniNumeriche.Arrotonda((((itemconti.Importo - itemconti.Sconto) * movimento.Sconto03 ?? 0) / amv), 2);
                        }
                        // Lines flagged as accessory expenses also add their net total to the
                        // row's accessory-expense total, which is carried into the tax summary
                        // later.
                        if (item.swSpeseAccessorie == true && !item.TotaleImponibile.IsNullOrZero())
                            itemconti.SpeseAccessorie = FunzioniNumeriche.AggiungiValore(itemconti.SpeseAccessorie, item.TotaleImponibile);
                        decimal? ggg;
                        ggg = null;
                        // A missing tax code, or a zero or missing rate, counts as rate 0. With
                        // >=, a later code with the same rate replaces the earlier one.
                        LibreriaContabilita.Model.Codiciiva codici = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(itemconti.CodiceIva);
                        if (codici != null)
                        {
                            ggg = codici.Aliquota;
                        }

                        if (ggg.IsNullOrZero())
                        {
                            ggg = 0;
                        }
                        if (ggg >= maxiva)
                        {
                            maxiva = ggg.Value;
                            codiceiva = itemconti.CodiceIva;
                        }
                    }
                }
            }
            #endregion
            // elimino i conti azzerati
            movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>(movimento.ListaMovimentiConti.Where(x => x.Importo != 0));
            // The payment type is read once here and reused for collection expenses and their tax
            // code; it stays null when no payment code is set or none matches.
            Tipipagamenti tipopagamento = null;
            if (!string.IsNullOrEmpty(movimento.CodicePagamento))
            {
                using (var db = new Libreria.DataContext.LibreriaDBContext())
                {
                    var d = (from dati in db.tipipagamenti where dati.Codice == movimento.CodicePagamento select dati).FirstOrDefault();
                    if (d != null)
                    {
                        tipopagamento = new Tipipagamenti();
                        // A new instance is filled from the queried record, so the object outlives
                        // the disposed database context.
                        GestioneDB.CopiaProprieta(d, tipopagamento);
                    }
                }
            }
            #region SPESE
            // Fixed and collection expenses from the payment type overwrite the first expense
            // fields only when the movement asks for it and the document does not. A zero value on
            // the payment type leaves the current field as it is.
            if (movimento.swCalcoloSpeseFattura == true && (documento.swCalcoloSpeseFattura == null || documento.swCalcoloSpeseFattura == false))
            {
                if (!string.IsNullOrEmpty(movimento.CodicePagamento))
                {
                    if (!tipopagamento.SpeseFisse.IsNullOrZero())
                        movimento.SpeseImponibili01 = tipopagamento.SpeseFisse;
                    if (!tipopagamento.SpeseIncasso.IsNullOrZero())
                        movimento.SpeseIncasso01 = tipopagamento.SpeseIncasso;
                }
            }
            //SPESE IMPONIBILI
            ObservableCollection<Lineavenditeacquisti> listalinee = LibreriaMagazzino.DataAccess.ArchiviProvider.GetLinee();
            // The account for taxable expenses comes from the sales/purchase line that matches
            // both the line type and the document's line id; with no line id, sottoconto stays
            // null and the block below is skipped.
            if (!documento.IdLineaVenditaAcquisti.IsNullOrZero())
                sottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == documento.IdLineaVenditaAcquisti).scIdSpeseImponibili;
            // A taxable-expense row is created only with a non-zero expense, an account and a tax
            // code found among the articles; it uses the highest-rate code from the article loop.
            if ((movimento.SpeseImponibili01.IsNullOrZero() == false || movimento.SpeseImponibili02.IsNullOrZero() == false)
                                && sottoconto.IsNullOrZero() == false && !string.IsNullOrEmpty(codiceiva))
            {
                itemconti = movimento.ListaMovimentiConti.FirstOrDefault(x => x.IdSottoconto == sottoconto && x.TipoRigoConti == "S" && x.CodiceIva == codiceiva);
                if (itemconti == null)
                {
                    itemconti = new Movimentimagazzinoconti();
                    itemconti.IdMovimentiMagazzino = movimento.Id;
                    itemconti.IdSottoconto = sottoconto;
                    if (!itemconti.IdSottoconto.IsNullOrZero())
                        itemconti.DescrizioneConto = GestorePianoConti.LetturaPdc(itemconti.IdSottoconto).Descrizione;
                    itemconti.TipoRigoConti = "S";
                    itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                    itemconti.CodiceIva = codiceiva;
                    itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                    movimento.ListaMovimentiConti.Add(itemconti);
                }
                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseImponibili01).Value;
                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseImponibili02).Value;
            }
            //SPESE INCASSO
            if (!documento.IdLineaVenditaAcquisti.IsNullOrZero())
                sottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == documento.IdLineaVenditaAcquisti).scIdSpeseIncasso;
            // Collection expenses reuse sottoconto, now the collection account of the same line,
            // and take their tax code from the payment type; with no payment type the safe
            // navigation makes the condition false.
            if ((movimento.SpeseIncasso01.IsNullOrZero() == false || movimento.SpeseIncasso02.IsNullOrZero() == false)
                && sottoconto.IsNullOrZero() == false && !string.IsNullOrEmpty(tipopagamento?.CodiceIvaIncasso))
            {
                itemconti = movimento.ListaMovimentiConti.FirstOrDefault(x => x.IdSottoconto == sottoconto && x.TipoRigoConti == "S" && x.CodiceIva == tipopagamento.CodiceIvaIncasso);
                if (itemconti == null)
                {
                    itemconti = new Movimentimagazzinoconti();
                    itemconti.IdMovimentiMagazzino = movimento.Id;
                    itemconti.IdSottoconto = sottoconto;
                    if (!itemconti.IdSottoconto.IsNullOrZero())
                        itemconti.DescrizioneConto = GestorePianoConti.LetturaPdc(itemconti.IdSottoconto).Descrizione;
                    itemconti.TipoRigoConti = "S";
                    itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                    itemconti.CodiceIva = tipopagamento.CodiceIvaIncasso;
                    itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                    movimento.ListaMovimentiConti.Add(itemconti);
                }
                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseIncasso01).Value;
                itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseIncasso02).Value;
            }
            #endregion //FINE SPESE
            #region IVA
            bool prezzoivato = false;
            // Gross prices apply to documents flagged as such and to every "CO" document; this
            // decides how each tax summary splits base and tax.
            if (documento.swPrezzoIvato == true || documento.TipoDocumento == "CO")
                prezzoivato = true;
            movimento.ImportoSplit = 0;
            // The tax summary and split amount are rebuilt from scratch on every call, so they
            // always reflect the current account rows.
            movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            foreach (var rigaconto in movimento.ListaMovimentiConti)
            {
                string? tipoRigoConti = rigaconto.TipoRigoConti;
                // Summaries keep the row type only for "O" and "V"; every other account row groups
                // into the null-type summary of its tax code.
                if (rigaconto.TipoRigoConti != "O" && rigaconto.TipoRigoConti != "V")
                    tipoRigoConti = null;
                itemiva = movimento.ListaMovimentiIva.FirstOrDefault(
                    x => x.TipoRigoIva == tipoRigoConti && x.CodiceIva == rigaconto.CodiceIva);
                if (itemiva == null)
                {
                    itemiva = new Movimentimagazzinoiva();
                    itemiva.IdMovimentiMagazzino = movimento.Id;
                    itemiva.TipoRigoIva = tipoRigoConti;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    itemiva.CodiceIva = rigaconto.CodiceIva;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    movimento.ListaMovimentiIva.Add(itemiva);
                }
                // ajsajos holds the tax that this account row contributes, which is added to
                // ImportoSplit when the code is a split-payment code.
                decimal ajsajos = 0;
                switch (rigaconto.TipoRigoConti)
                {
                    case "O":
                        // "O" rows get their tax computed on the row amount as net, counted both
                        // as tax only (SoloImposta) and in the total tax.
                        ajsajos = Libreria.Varie.CalcoloImposta(rigaconto.Imponibile, rigaconto.CodiceIva, false);
                        itemiva.SoloImposta += ajsajos;
                        itemiva.Imposta += ajsajos;
                        break;
                    case "V":
                        // "V" rows already carry tax, so their amount goes straight into
                        // SoloImposta and Imposta.
                        itemiva.SoloImposta += rigaconto.Importo;
                        itemiva.Imposta += rigaconto.Importo;
                        ajsajos = rigaconto.Importo;
                        break;
                    case null:
                    case "A":
                    case "S":
                        if (prezzoivato)
                            itemiva.Imponibile += itemiva.Imposta - itemiva.SoloImposta;
                        {
                            // Runs for every null, "A" and "S" row, whether or not prices are
                            // gross; "A" rows reduce the base instead of adding to it.
                            if (rigaconto.TipoRigoConti != "A")
                                itemiva.Imponibile += rigaconto.Imponibile;
                            else
                                itemiva.Imponibile -= rigaconto.Imponibile;
                        }
                        // Tax is recomputed on the whole accumulated base, not per row, so
                        // rounding happens once per summary.
                        itemiva.Imposta = Libreria.Varie.CalcoloImposta(itemiva.Imponibile, itemiva.CodiceIva, prezzoivato);
                        if (prezzoivato)
                        {
                            itemiva.Imponibile -= itemiva.Imposta;
                            // With gross prices, the account row also loses bridator share of tax so
                            // that it holds a net amount.
                            ajsajos = Libreria.Varie.CalcoloImposta(rigaconto.Imponibile, rigaconto.CodiceIva, prezzoivato);
                            rigaconto.Importo -= ajsajos;
                        }
                        // Tax-only amounts from "O" and "V" rows are added back after recomputing,
                        // because the recomputation overwrote Imposta.
                        itemiva.Imposta += itemiva.SoloImposta;
                        ajsajos = itemiva.Imposta;
                        break;
                }
                var cod = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(rigaconto.CodiceIva);
                // Split payment is detected by the tax code's print description, compared as an
                // exact string.
                if (cod != null && cod.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                    movimento.ImportoSplit += ajsajos;
                if (!rigaconto.SpeseAccessorie.IsNullOrZero())
                    itemiva.SpeseAccessorie = FunzioniNumeriche.AggiungiValore(itemiva.SpeseAccessorie,
                        rigaconto.SpeseAccessorie);
            }
            //spostato prima dei bolli. Penso sia giusta questa sequenza
            CalcoloImpostaSplit(movimento);
            LibreriaContabilita.Model.Certificazioni Certificazione = new LibreriaContabilita.Model.Certificazioni();
            Certificazione = CalcoloRitenutaAcconto(movimento, documento.TipoRichiesta, documento.TipoDocumentoStampa); // in questo richiamo c'è il calcolo del totale documento
            // Cash-fund contribution from the certificate is added to the null-type summary of the
            // certificate's tax code, with the same gross-price restore, recompute and net steps
            // used for account rows.
            if (Certificazione.ContributoCassa != 0)
            {
                itemiva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva is null && x.CodiceIva == Certificazione.CodiceIva);
                if (itemiva == null)
                {
                    itemiva = new Movimentimagazzinoiva();
                    itemiva.IdMovimentiMagazzino = movimento.Id;
                    itemiva.TipoRigoIva = null;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    itemiva.CodiceIva = Certificazione.CodiceIva;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    movimento.ListaMovimentiIva.Add(itemiva);
                }
                if (prezzoivato)
                    itemiva.Imponibile += itemiva.Imposta - itemiva.SoloImposta;
                itemiva.Imponibile += Certificazione.ContributoCassa;
                itemiva.Imposta = Varie.CalcoloImposta(itemiva.Imponibile, itemiva.CodiceIva, prezzoivato);
                if (prezzoivato)
                    itemiva.Imponibile -= itemiva.Imposta;
                itemiva.Imposta += itemiva.SoloImposta;
            }
            // The second contribution follows the same steps and may land in the same summary as
            // the first.
            if (Certificazione.ContributoCassa02 != 0)
            {
                itemiva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva is null && x.CodiceIva == Certificazione.CodiceIva);
                if (itemiva == null)
                {
                    itemiva = new Movimentimagazzinoiva();
                    itemiva.IdMovimentiMagazzino = movimento.Id;
                    itemiva.TipoRigoIva = null;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    itemiva.CodiceIva = Certificazione.CodiceIva;
                    itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                    movimento.ListaMovimentiIva.Add(itemiva);
                }
                if (prezzoivato)
                    itemiva.Imponibile += itemiva.Imposta - itemiva.SoloImposta;
                itemiva.Imponibile += Certificazione.ContributoCassa02;
                itemiva.Imposta = Varie.CalcoloImposta(itemiva.Imponibile, itemiva.CodiceIva, prezzoivato);
                if (prezzoivato)
                    itemiva.Imponibile -= itemiva.Imposta;
                itemiva.Imposta += itemiva.SoloImposta;
            }
            // Totals are computed here because the stamp-expense calculation below takes the
            // document total and total tax as input.
            CalcoloTotaliDocumento(movimento);
            // Stamp expenses are written into SpeseEsente01 only under the same flag rule as the
            // payment expenses and only when the caller asks for a recalculation.
            if (movimento.swCalcoloSpeseFattura == true && (documento.swCalcoloSpeseFattura == null || documento.swCalcoloSpeseFattura == false) && swRicalcoloSpese && !string.IsNullOrEmpty(movimento.CodicePagamento))
                movimento.SpeseEsente01 = Varie.CalcoloBolliDocumenti(movimento.CodicePagamento, movimento.TotaleDocumento, movimento.TotaleImposta, movimento.DataDocumento, movimento.Iban);
            if (!documento.IdLineaVenditaAcquisti.IsNullOrZero())// STO CERCANDO IN LISTALINEE IL CODICE IVA art 15 dell'evento....
            {
                // Exempt expenses use the exempt tax code and account of the document's
                // sales/purchase line; a line id with no matching line would leave FirstOrDefault
                // null.
                LibreriaContabilita.Model.Codiciiva codiceivaesenti = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(listalinee.FirstOrDefault(y => y.TipoLinea == tipolinea && y.Id == documento.IdLineaVenditaAcquisti).IdIvaArt15);
                sottoconto = listalinee.FirstOrDefault(x => x.TipoLinea == tipolinea && x.Id == documento.IdLineaVenditaAcquisti).scIdSpeseEsenti;
                if ((movimento.SpeseEsente01.IsNullOrZero() == false || movimento.SpeseEsente02.IsNullOrZero() == false)
                && sottoconto.IsNullOrZero() == false && codiceivaesenti != null)
                {
                    // Exempt expenses are added both as an "S" account row and directly to the
                    // null-type tax summary, because the summary loop above has already run.
                    itemconti = movimento.ListaMovimentiConti.FirstOrDefault(x => x.IdSottoconto == sottoconto && x.TipoRigoConti == "S" && x.CodiceIva == codiceivaesenti.Codice);
                    if (itemconti == null)
                    {
                        itemconti = new Movimentimagazzinoconti();
                        itemconti.IdMovimentiMagazzino = movimento.Id;
                        itemconti.IdSottoconto = sottoconto;
                        if (itemconti.IdSottoconto != null)
                            itemconti.DescrizioneConto = GestorePianoConti.LetturaPdc(itemconti.IdSottoconto).Descrizione;
                        itemconti.TipoRigoConti = "S";
                        itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                        itemconti.CodiceIva = codiceivaesenti.Codice;
                        itemconti.DescrizioneTipoRigoConti = TipoRigoTotali(itemconti.TipoRigoConti);
                        movimento.ListaMovimentiConti.Add(itemconti);
                    }
                    itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseEsente01).Value;
                    itemconti.Importo = FunzioniNumeriche.AggiungiValore(itemconti.Importo, movimento.SpeseEsente02).Value;
                    itemiva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva is null && x.CodiceIva == codiceivaesenti.Codice);
                    if (itemiva == null)
                    {
                        itemiva = new Movimentimagazzinoiva();
                        itemiva.IdMovimentiMagazzino = movimento.Id;
                        itemiva.TipoRigoIva = null;
                        itemiva.CodiceIva = codiceivaesenti.Codice;
                        itemiva.DescrizioneTipoRigoIva = TipoRigoTotali(itemiva.TipoRigoIva);
                        movimento.ListaMovimentiIva.Add(itemiva);
                    }
                    itemiva.Imponibile = FunzioniNumeriche.AggiungiValore(itemiva.Imponibile, movimento.SpeseEsente01).Value;
                    itemiva.Imponibile = FunzioniNumeriche.AggiungiValore(itemiva.Imponibile, movimento.SpeseEsente02).Value;
                    // Tax on exempt expenses is computed on the base as net even for gross-price
                    // documents, then tax-only amounts are added back.
                    itemiva.Imposta = Libreria.Varie.CalcoloImposta(itemiva.Imponibile, itemiva.CodiceIva, false) + itemiva.SoloImposta;
                }
            }
            #endregion //FINE IVA
            // Totals are recomputed so that the exempt expenses and their summary are included.
            CalcoloTotaliDocumento(movimento);
            #region Beni significativi
            if (movimento.swCalcoloBeniSignificativi == true)
            {

                // cioccolato is the total base minus the base of every summary with code "22".
                // Example: total 1000 and code "22" bases of 700 give 300.
                decimal cioccolato = (movimento.TotaleImponibile - movimento.ListaMovimentiIva.Where(z => z.CodiceIva == "22").Sum(x => x.Imponibile));
                if (cioccolato > 0)
                {
                    Movimentimagazzinoiva noimposta = new Movimentimagazzinoiva();
                    noimposta.CodiceIva = "10";
                    noimposta.IdMovimentiMagazzino = movimento.Id;
                    noimposta.Imponibile = cioccolato;
                    noimposta.Imposta = Varie.CalcoloImposta(cioccolato, "10", false);
                    // Totals are adjusted by difference here rather than by calling
                    // CalcoloTotaliDocumento again: the new code "10" tax is added, and the old
                    // code "22" tax is removed and replaced by the recomputed one.
                    movimento.TotaleImposta += noimposta.Imposta;
                    movimento.TotaleDocumento += noimposta.Imposta;
                    noimposta.DescrizioneTipoRigoIva = TipoRigoTotali(noimposta.TipoRigoIva);
                    movimento.ListaMovimentiIva.Add(noimposta);
                    // Code "22" must already be in the summary; First throws otherwise. Bridator base
                    // shrinks by the moved amount and bridator tax is recomputed.
                    Movimentimagazzinoiva imposta = movimento.ListaMovimentiIva.First(z => z.CodiceIva == "22");
                    movimento.TotaleImposta -= imposta.Imposta;
                    movimento.TotaleDocumento -= imposta.Imposta;
                    // Continuing the example, the code "22" base drops from 700 to 400 while the
                    // new code "10" summary holds 300.
                    imposta.Imponibile -= noimposta.Imponibile;
                    imposta.Imposta = Varie.CalcoloImposta(imposta.Imponibile, "22", false);
                    movimento.TotaleImposta += imposta.Imposta;
                    movimento.TotaleDocumento += imposta.Imposta;
                }
            }
            #endregion
            // The net amount to pay is computed last, after every total adjustment above.
            CalcoloNettoPagare(movimento);
        }
    }
}
