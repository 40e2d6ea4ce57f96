/*
 * Validates and completes the current line of a warehouse document in this view model. ctrPrezzo
 * checks the entered unit price in order: the mandatory-price rule, the net price after cascading
 * discounts against the last cost, then the minimum markup, and can finally write the price back
 * to a price list. FineArticolo re-enables the row buttons and runs CalcoloTotaliArticolo. That
 * method resets the Sian flags through ImpostaSian, asks for Sian data or an extra description,
 * and recomputes the totals in the library. It may then switch the VAT code, refreshes the grid,
 * handles lots through GestioneLotti and opens the next row. All methods share the current
 * document, row, article and stock state held by the view model.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using Libreria;
using LibreriaMagazzino.Model;
using Model = LibreriaMagazzino.Model;
using System.Windows.Controls;
using Controlli;
using Ini = LibreriaMagazzino.Ini;
using LibreriaMagazzino.Stampe;
using LibreriaModelStampe;
using LibreriaStampe;
using System.Windows.Data;
using ModelStampe;
using MovimentiMagazzino.Model;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : Libreria.ZENRELORModel
    {
        internal bool ctrPrezzo()
        {
            // Divisor that turns the percentage discounts into fractions.
            int numerale = 100;
            // Compared with the sales coefficient, so that a coefficient of exactly 1 skips the
            // division of the minimum price.
            int uno = 1;
            // Clears any earlier message so that only the outcome of this check is shown.
            VisualizzaMessaggio(string.Empty, "A", "");
            // If there is no document or row, or a row that is neither "E" nor "V" has no article,
            // nothing is checked and the method falls through to return true.
            if (DocumentoMagazzinoCorrente != null && ItemArticoloCorrente != null && (ArticoloCorrente != null || ItemArticoloCorrente.TipoRigo == "E" || ItemArticoloCorrente.TipoRigo == "V"))
            {
                // A null price also counts as zero here, so a mandatory price that is missing is
                // rejected.
                if (DocumentoMagazzinoCorrente.swPrezzoUnitarioObbligatorio == true && FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.PrezzoUnitarioImputato))
                {
                    VisualizzaMessaggio("Attenzione!! Il prezzo non può essere uguale a zero", "A", "E");
                    return false;
                }
                // A null price can only reach this line when the price is not mandatory, and it is
                // accepted without further checks.
                if (ItemArticoloCorrente.PrezzoUnitarioImputato == null) return true;
                // Recomputes the row's PrezzoUnitario from the entered price before the net value
                // is derived from it.
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                decimal? sl = ItemArticoloCorrente.PrezzoUnitario;
                // The amount discount is taken off first and the percentages then apply in
                // cascade, each one on the already reduced value and rounded to
                // CifreDecimaliPrezzo. Example with 2 decimals: price 100, amount discount 10
                // gives 90; Sconto01 10 gives 90 - 9 = 81; Sconto02 5 gives 81 - 4.05 = 76.95.
                if (ItemArticoloCorrente.ScontoImporto != null) sl = ItemArticoloCorrente.PrezzoUnitario - ItemArticoloCorrente.ScontoImporto;
                if (ItemArticoloCorrente.Sconto01 != null) sl = sl - Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal((sl * ItemArticoloCorrente.Sconto01) / numerale), DGMagazzino.CifreDecimaliPrezzo.Value);
                if (ItemArticoloCorrente.Sconto02 != null) sl = sl - Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal((sl * ItemArticoloCorrente.Sconto02) / numerale), DGMagazzino.CifreDecimaliPrezzo.Value);
                if (ItemArticoloCorrente.Sconto03 != null) sl = sl - Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal((sl * ItemArticoloCorrente.Sconto03) / numerale), DGMagazzino.CifreDecimaliPrezzo.Value);
                // Cost and markup checks apply only to rows that are not "E" or "V". For these
                // rows the condition above guarantees that ArticoloCorrente is not null.
                if (ItemArticoloCorrente.TipoRigo == null || (ItemArticoloCorrente.TipoRigo != "E" && ItemArticoloCorrente.TipoRigo != "V"))
                {
                    // The under-cost test runs only when a last cost is known and non-zero, and
                    // only for documents with TipoRichiesta "C" or TipoDocumento "CO". A net value
                    // equal to the cost also counts as under cost.
                    if (Giacenza != null && Giacenza.CostoUltimo != 0 && sl <= Giacenza.CostoUltimo && (DocumentoMagazzinoCorrente.TipoRichiesta == "C" || DocumentoMagazzinoCorrente.TipoDocumento == "CO"))
                    {
                        if (UCMM != null)
                        {
                            // No warning is given when the price-list text starts with "P". The
                            // emptiness test comes before Substring, so an empty text cannot make
                            // Substring throw.
                            if (string.IsNullOrEmpty(UCMM.txtListino.Text) || (!string.IsNullOrEmpty(UCMM.txtListino.Text) && UCMM.txtListino.Text.Substring(0, 1) != "P"))
                            {
                                VisualizzaMessaggio("Attenzione!! importo sottocosto", "A", "E");
                                // When under-cost selling is allowed globally, the message is only
                                // a warning and the checks go on. Otherwise the first stock entry
                                // is flagged and the price is rejected.
                                if (Libreria.InfoGlobali.swMagVenditaSottocosto != true)
                                {
                                    ListaGiacenze[0].swSottocosto = true;
                                    return false;
                                }
                            }
                        }
                    }
                    else
                    {
                        // The under-cost flag on the first stock entry is cleared whenever the
                        // value is not under cost, so a corrected price removes an earlier mark.
                        if (ListaGiacenze != null && ListaGiacenze.Count() != 0)
                            ListaGiacenze[0].swSottocosto = false;
                    }

                    // The minimum-markup check uses the same document condition as the under-cost
                    // check and is skipped when RicaricaMinima is null or zero.
                    if (!FunzioniNumeriche.IsNullOrZero(ArticoloCorrente.RicaricaMinima) && (DocumentoMagazzinoCorrente.TipoRichiesta == "C" || DocumentoMagazzinoCorrente.TipoDocumento == "CO"))
                    {
                        decimal ricaricaminima = RicavoMinimo();
                        // The minimum is given per stock unit and is divided by the sales
                        // coefficient to compare it with the sale price. Example: minimum 12 and
                        // coefficient 4 give 3.
                        if (!FunzioniNumeriche.IsNullOrZero(ArticoloCorrente.CoefficienteVendita) && ArticoloCorrente.CoefficienteVendita != uno)
                            ricaricaminima = Libreria.FunzioniNumeriche.Arrotonda(ricaricaminima / ArticoloCorrente.CoefficienteVendita.Value, DGMagazzino.CifreDecimaliPrezzo.Value);
                        // Like the under-cost case, the price is rejected only when under-cost
                        // selling is not allowed globally; otherwise the message stays as a
                        // warning.
                        if (ricaricaminima > sl)
                        {
                            VisualizzaMessaggio("Valore unitario inferiore al margine minimo impostato " + ricaricaminima.ToString(), "A", "E");
                            if (Libreria.InfoGlobali.swMagVenditaSottocosto != true)
                                return false;
                        }
                    }
                    // Only after all checks pass, and only when a price list was used for this
                    // row, the price list is updated. It receives the VAT-inclusive price or the
                    // net price, matching how that list stores prices.
                    if (DGMagazzino.swAggiornaPrezziNetti == true && !FunzioniNumeriche.IsNullOrZero(CalcoloPrezzi.IdCalcoloListino))
                    {
                        bool swRisultato = true;
                        if (CalcoloPrezzi.swPrezzoIvato == true)
                            swRisultato = provider.AggiornaListino(CalcoloPrezzi.IdCalcoloListino, ItemArticoloCorrente.PrezzoUnitarioIvato);
                        else
                            swRisultato = provider.AggiornaListino(CalcoloPrezzi.IdCalcoloListino, ItemArticoloCorrente.PrezzoUnitario);
                        // The price-list text box gets a suffix only when the update reports
                        // success.
                        if (swRisultato) UCMM.txtListino.Text = UCMM.txtListino.Text + "  - Prezzo listino modificato";
                    }
                }
            }
            // Also reached when the preconditions above fail, so true means nothing blocked the
            // row.
            return true;
        }
        private decimal RicavoMinimo()
        {
            // Uses RicaricaMinima.Value and Giacenza.CostoUltimo, so it depends on both being set.
            // ctrPrezzo calls it only after checking that RicaricaMinima is non-zero.
            decimal ricaricaminima = LibreriaMagazzino.Prezzi.RicavoMinimo(ArticoloCorrente.RicaricaMinima.Value, Giacenza.CostoUltimo, DGMagazzino);
            return ricaricaminima;
        }
        internal void LeggiMisure()
        {
            // Opens the measures dialog modally. The quantity is checked only after it closes, so
            // any values set in the dialog are included.
            WPFMovimentiMagazzinoRigoArticoloMisure moRiMag = new WPFMovimentiMagazzinoRigoArticoloMisure(this);
            moRiMag.ShowDialog();
            // Focus goes back to the quantity when it is invalid, otherwise on to the price.
            if (ctrQuantita() == false)
                FocusQuantita();
            else
                UCMM.txtPrezzoUnitario.Focus();
        }
        internal void FineArticolo()
        {
            UCMM.btnCancellaRigo.IsEnabled = true;
            UCMM.btnNuovoRigo.IsEnabled = true;
            UCMM.btnBarcodeRigo.IsEnabled = true;
            // swFineArticolo is true only while the totals are being computed, so code reached
            // from there can tell that the row is being closed.
            swFineArticolo = true;
            CalcoloTotaliArticolo(true, true, true);
            swFineArticolo = false;
        }

        /// <summary>
        /// nuovo asks to move to the next row when the row is valid, swtotali is passed to the
        /// library computation, and swmatricolelotti allows the lot, expiry and serial dialogs.
        /// </summary>
        internal void CalcoloTotaliArticolo(bool nuovo, bool swtotali, bool swmatricolelotti)
        {
            // All Sian flags are reset first, so only the handling below can turn them on for this
            // row.
            ImpostaSian();
            if (!FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdArticolo))
            {
                // Rows on a document with a Sian reason get Sian handling in place of the
                // extra-description prompt.
                if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.CausaleSian) && !FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdArticolo))
                {
                    GestioneSian(false);
                }
                else
                {
                    // The description prompt appears only when moving on to a new row, and only
                    // for documents with TipoRichiesta "C" or TipoDocumento "IMP".
                    if (ArticoloCorrente != null && ArticoloCorrente.swRichiestaDescrizioneAggiuntiva == true && nuovo && (DocumentoMagazzinoCorrente.TipoRichiesta == "C" || DocumentoMagazzinoCorrente.TipoDocumento == "IMP"))
                    {
                        bool swok = false;
                        // The dialog keeps reopening until the row has a non-empty extra
                        // description. An empty input keeps any earlier value, and an existing
                        // value ends the loop at once.
                        while (swok == false)
                        {
                            var inputDialog = new Controlli.InputBox("Descrizione aggiuntiva", Controlli.TipoTexbox.Testo, 50);
                            inputDialog.Valore = ItemArticoloCorrente.DescrizioneAggiuntiva;
                            inputDialog.ShowDialog();
                            if (!string.IsNullOrEmpty(inputDialog.Valore.ToString())) ItemArticoloCorrente.DescrizioneAggiuntiva = inputDialog.Valore.ToString();
                            if (!string.IsNullOrEmpty(ItemArticoloCorrente.DescrizioneAggiuntiva)) swok = true;
                        }
                    }
                }
            }
            SalvaSian();
            bool swNuovoRigo = false;
            // Id 0 is recorded before the library call, so the later choice of next row number
            // uses the state the row had on entry.
            if (ItemArticoloCorrente.Id == 0) swNuovoRigo = true;
            bool swvalido = LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, nuovo, swtotali, swCoefficiente, swMisura, true, true, DGMagazzino);
            if (swvalido)
            {
                // The VAT exemption applies only when the client, the exemption ceiling, the
                // exemption code and the article are all set.
                if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdClifor) && !FunzioniNumeriche.IsNullOrZero(CliforCorrente.ImportoEsenzioneIVA) && !string.IsNullOrEmpty(ItemCorrente.EsenzioneIva) && !FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdArticolo))
                {
                    string codiceiva = ArticoloCorrente.CodiceIva;
                    decimal? importomaggiateintento = LibreriaMagazzino.MovimentiMagazzino.LeggiUtilizzoIntento((int)ItemCorrente.IdClifor);
                    // The exemption code is used while the amount already used is missing, zero or
                    // below the ceiling; otherwise the article's own code applies. Example:
                    // ceiling 10000 and usage 8000 give the exemption code, usage 12000 keeps the
                    // article code.
                    if (FunzioniNumeriche.IsNullOrZero(importomaggiateintento) || importomaggiateintento < CliforCorrente.ImportoEsenzioneIVA) codiceiva = ItemCorrente.EsenzioneIva;
                    // Totals are computed again only when the VAT code actually changes, so the
                    // amounts match the new code.
                    if (ItemArticoloCorrente.CodiceIva != codiceiva)
                    {
                        ItemArticoloCorrente.CodiceIva = codiceiva;
                        swvalido = LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, nuovo, swtotali, swCoefficiente, swMisura, true, true, DGMagazzino);
                    }
                }

                if (ItemArticoloCorrente.ListaMovimentiTC != null)
                    TaglieColori.AggiornaTC(ItemArticoloCorrente.ListaMovimentiTC, ItemArticoloCorrente.Id);
                if (DocumentoMagazzinoCorrente.swCalcoloColli == true) LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                // Refreshes the default view of the row list so the grid shows the recomputed
                // values.
                var view = CollectionViewSource.GetDefaultView(ItemCorrente.ListaMovimentiArticoli);
                view.Refresh();
                GestioneLotti(ItemCorrente, ItemArticoloCorrente, DocumentoMagazzinoCorrente, swmatricolelotti);
                if (!swCodiceIVA)
                    ImpostaswGrd("A");
                if (nuovo)
                {
                    // When the returned-articles panel is visible, the next selected row after the
                    // current one takes priority over the next row number.
                    bool RigoArticoliAgg = false;
                    if (swRitornoArticoli == Visibility.Visible)
                    {
                        if (ItemCorrente.ListaMovimentiArticoli.FirstOrDefault(x => x.swSelezione == true && x.Rigo > ItemArticoloCorrente.Rigo) != null)
                        {
                            RigoArticoliAgg = true;
                            var rigoart = ItemCorrente.ListaMovimentiArticoli.FirstOrDefault(x => x.swSelezione == true && x.Rigo > ItemArticoloCorrente.Rigo);
                            RigoNuovo(rigoart.Rigo);
                        }
                    }
                    if (!RigoArticoliAgg)
                    {
                        // An existing row moves to Rigo + 1. A new row moves to Rigo + 1 only if
                        // no row with that number exists yet, otherwise to Rigo + 2. Example: new
                        // row 3 with row 4 already present opens row 5.
                        if (!swNuovoRigo)
                            RigoNuovo(ItemArticoloCorrente.Rigo + 1);
                        else
                        {
                            if (LeggiRigo(ItemArticoloCorrente.Rigo + 1) == null)
                                RigoNuovo(ItemArticoloCorrente.Rigo + 1);
                            else
                                RigoNuovo(ItemArticoloCorrente.Rigo + 2);
                        }
                    }
                }
            }
            else
            {
                // A failed computation leaves the user on the price for correction.
                UCMM.txtPrezzoUnitario.Focus();
            }
        }

        private void GestioneLotti(LibreriaMagazzino.Model.Movimentimagazzino movimento, LibreriaMagazzino.Model.Movimentimagazzinoarticoli rigomovimento, LibreriaMagazzino.Model.Documentimagazzino docmag, bool swmatricolelotti)
        {
            // Rows without an article, such as descriptive rows, have no lots to handle.
            if (FunzioniNumeriche.IsNullOrZero(rigomovimento.IdArticolo)) return;
            var swScadenze = false;
            // Expiry handling is always on for "A". For "V" it is on only when the document's
            // GestioneLotti is "-".
            if (!string.IsNullOrEmpty(ArticoloCorrente.GestioneScadenze))
            {
                if (ArticoloCorrente.GestioneScadenze == "A") swScadenze = true;
                if (ArticoloCorrente.GestioneScadenze == "V")
                {
                    if (DocumentoMagazzinoCorrente.GestioneLotti == "-") swScadenze = true;
                }
            }
            // Lots count only when both the document and the article handle them. Expiry or serial
            // handling on its own is enough to enter.
            if (((!string.IsNullOrEmpty(docmag.GestioneLotti) && ArticoloCorrente.swLotti) || swScadenze) || !string.IsNullOrEmpty(ArticoloCorrente.GestioneMatricole))
            {
                if (swmatricolelotti)
                {
                    // Lot movements already stored for this row are read before the dialog, so
                    // they can be moved onto the source rows below.
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> ListaArtMov = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(rigomovimento.Id);
                    // swMatricole is false only while the lot, expiry and serial handling runs and
                    // is set back to true afterwards. The same pattern is used for each source
                    // row.
                    swMatricole = false;
                    LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(docmag.EsistenzaQuantita, docmag.GestioneLotti, ArticoloCorrente.swLotti, ArticoloCorrente.GestioneScadenze, ArticoloCorrente.GestioneMatricole,
                        rigomovimento.Id, movimento.DataDocumento, ArticoloCorrente, Libreria.FunzioniNumeriche.ToInt(rigomovimento.IdDeposito), Libreria.FunzioniNumeriche.ToDecimal(rigomovimento.Quantita),
                        rigomovimento.IdArticoloSian, rigomovimento.LottoSian, docmag.swScaricoLottiAutomatico, DGMagazzino);
                    LeggiLottiArticolo(rigomovimento);
                    swMatricole = true;
                    // Source rows are processed only for rows not linked to a Sian article.
                    if (FunzioniNumeriche.IsNullOrZero(rigomovimento.IdArticoloSian))
                    {
                        ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> ListaProv = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiProvenienza(rigomovimento.Id);
                        foreach (var provenienza in ListaProv)
                        {
                            var artpro = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)provenienza.IdArticolo);
                            // First throws if the source document is not in
                            // ListaDocumentiMagazzino, so every source document must be loaded
                            // there.
                            var docmagpro = ListaDocumentiMagazzino.First(x => x.Id == provenienza.IdDocumentoMagazzino);
                            // For source rows, any non-empty GestioneScadenze is enough, without
                            // the "A"/"V" distinction used for the current row.
                            if ((!string.IsNullOrEmpty(docmagpro.GestioneLotti) && artpro.swLotti) || !string.IsNullOrEmpty(artpro.GestioneScadenze) || !string.IsNullOrEmpty(artpro.GestioneMatricole))
                            {
                                // A stored lot movement with the same article and deposit is given
                                // Id 0 and linked to the source row before it is saved again.
                                if (ListaArtMov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault() != null)
                                {
                                    var artmov = ListaArtMov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault();
                                    artmov.Id = 0;
                                    artmov.IdMovimentiMagazzinoArticoli = provenienza.Id;
                                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(artmov);
                                }
                                swMatricole = false;
                                LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(docmagpro.EsistenzaQuantita, docmagpro.GestioneLotti, artpro.swLotti, artpro.GestioneScadenze, artpro.GestioneMatricole,
                                    provenienza.Id, movimento.DataDocumento, artpro, Libreria.FunzioniNumeriche.ToInt(provenienza.IdDeposito), Libreria.FunzioniNumeriche.ToDecimal(provenienza.Quantita), null, string.Empty, docmagpro.swScaricoLottiAutomatico, DGMagazzino);
                                swMatricole = true;
                            }
                        }
                    }
                }
            }
        }

        private void ImpostaSian()
        {
            swSian09 = false;
            swSian14 = false;
            swSian20 = false;
            swSian27 = false;
            swSian29 = false;
            swSian30 = false;
            swSian31 = false;
            swSian32 = false;
            swSian33 = false;
            swSian34 = false;
            swSian35 = false;
            swSian36 = false;
            swSian37 = false;
            swSian38 = false;
            swSian39 = false;
            swSian40 = false;
            swSian41 = false;
            swSian42 = false;
            swSian43 = false;
            swSian44 = false;
            swSian45 = false;
            swSian46 = false;
            swSian47 = false;
            swSian48 = false;
            swSian3536 = false;
            // Hidden, unlike Collapsed in WPF, keeps the layout space of the Sian fields, so the
            // form does not shift when they are shown.
            swSianVisibility09 = Visibility.Hidden;
            swSianVisibility14 = Visibility.Hidden;
            swSianVisibility20 = Visibility.Hidden;
            swSianVisibility27 = Visibility.Hidden;
            swSianVisibility29 = Visibility.Hidden;
            swSianVisibility30 = Visibility.Hidden;
            swSianVisibility31 = Visibility.Hidden;
            swSianVisibility32 = Visibility.Hidden;
            swSianVisibility33 = Visibility.Hidden;
            swSianVisibility34 = Visibility.Hidden;
            swSianVisibility35 = Visibility.Hidden;
            swSianVisibility36 = Visibility.Hidden;
            swSianVisibility37 = Visibility.Hidden;
            swSianVisibility38 = Visibility.Hidden;
            swSianVisibility39 = Visibility.Hidden;
            swSianVisibility40 = Visibility.Hidden;
            swSianVisibility41 = Visibility.Hidden;
            swSianVisibility42 = Visibility.Hidden;
            swSianVisibility43 = Visibility.Hidden;
            swSianVisibility44 = Visibility.Hidden;
            swSianVisibility45 = Visibility.Hidden;
            swSianVisibility46 = Visibility.Hidden;
            swSianVisibility47 = Visibility.Hidden;
            swSianVisibility48 = Visibility.Hidden;
        }
    }
}
