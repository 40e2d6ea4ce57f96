/*
 * Handles line entry for a warehouse movement document in a WPF view model. It fills a default
 * sub-account and VAT code on expense-type lines, adds lines from barcode terminal reads, and adds
 * lines from draft models, quotes, customer commitments and supplier orders. Every import path
 * works the same way: find the highest line number and step back over a trailing unsaved line,
 * call NuovoRigo for each new line so it becomes ItemArticoloCorrente, fill it, and run the
 * library's quantity, excise, totals and update calls in that order. The document totals are then
 * recomputed once. EvasionePreventiviOrdini expects ListaPreventiviOrdini and ListaArticoliEvadere
 * as RichiamoPreventiviOrdini leaves them after its picker dialog.
 */
using System;
using System.Collections.Generic;
using Libreria;
using LibreriaMagazzino.Properties;
using hf = LibreriaMagazzino.HelperForm;
using LibreriaContabilita;
using System.Collections.ObjectModel;
using Libreria.VVModel;
using System.Linq;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using MovimentiMagazzino;
using MovimentiMagazzino.Model;
using System.Windows.Controls;
using System.Windows;
using LibreriaMagazzino.DataAccess;
using Libreria.ModificaGridGenerico;
using Controlli;
using System.Windows.Threading;
using LibreriaMagazzino.Interfaces;
using LibreriaStampe;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;
using MovimentiMagazzino.DataAccess;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Fills a sub-account on the current line only when it has none and the request type is
        /// not "D". It then sets swSottoconto and moves focus to the sub-account combo box whether
        /// or not anything was filled.
        /// </summary>
        internal void FocusSpeseSottoconto()
        {
            if (FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdSottoconto) && DocumentoMagazzinoCorrente.TipoRichiesta != "D")
            {
                string tiporichiesta = string.Empty;
                // Request type "C" maps to sales lines ("V"), and any other type that gets this
                // far maps to purchase lines ("A"). The chosen line is the
                // ListaLineaVenditaAcquisti entry of that type whose Id equals the document's
                // IdLineaVenditaAcquisti.
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                    tiporichiesta = "V";
                else
                    tiporichiesta = "A";
                // Row types not listed here get no sub-account. Each case sets the article VAT
                // code from DGMagazzino only when the line has none, so a code already chosen is
                // kept.
                switch (ItemArticoloCorrente.TipoRigo)
                {
                    case "S": // spese
                        ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.Where(x => x.TipoLinea == tiporichiesta && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).FirstOrDefault().scIdSpeseImponibili;
                        if (string.IsNullOrEmpty(ItemArticoloCorrente.CodiceIva))
                            ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli;
                        break;
                    case "I": // imballaggio
                        ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.Where(x => x.TipoLinea == tiporichiesta && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).FirstOrDefault().scIdSpeseImballo;
                        if (string.IsNullOrEmpty(ItemArticoloCorrente.CodiceIva))
                            ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli;
                        break;
                    case "T": // trasporto
                        ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.Where(x => x.TipoLinea == tiporichiesta && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).FirstOrDefault().scIdSpeseTrasporto;
                        if (string.IsNullOrEmpty(ItemArticoloCorrente.CodiceIva))
                            ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli;
                        break;
                    // Commission rows take the goods sub-account scIdMerci rather than one of the
                    // expense sub-accounts used above.
                    case "A": // commissioni
                        ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.Where(x => x.TipoLinea == tiporichiesta && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).FirstOrDefault().scIdMerci;
                        if (string.IsNullOrEmpty(ItemArticoloCorrente.CodiceIva))
                            ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli;
                        break;
                }
            }
            // Set even when no sub-account was filled, including for request type "D".
            swSottoconto = true;
            // inserito nel luglio 2022
            UCMM.cboSottoconto.Focus();

        }

        /// <summary>
        /// Adds one document line per code read from the barcode terminal. It does nothing when
        /// there is no line list, when the current line already has an article or a description, or
        /// when the document is linked to a deferred invoice.
        /// </summary>
        public void CaricaBarcode()
        {
            int Rigo = 0;
            int Id = 1;
            if (ItemCorrente.ListaMovimentiArticoli == null) return;
            if (ItemArticoloCorrente != null)
            {
                if (!FunzioniNumeriche.IsNullOrZero(ItemArticoloCorrente.IdArticolo) || !string.IsNullOrEmpty(ItemArticoloCorrente.DescrizioneMovimento))
                {
                    return;
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdFatturaDifferita)) return;
            ObservableCollection<CodiciBarre> CodiciLetti = new ObservableCollection<CodiciBarre>();
            // The collection created on the previous line is replaced at once by the terminal
            // read.
            CodiciLetti = LibreriaTerminaliBarcode.LetturaBarcode();
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                Rigo = LeggiNumeroRigo();
                if (Rigo != 0)
                {
                    if (ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == Rigo).Id == 0) Rigo--;
                }
            }
            foreach (var p in CodiciLetti)
            {
                // The code is looked up with lookup type "B" after upper-casing and trimming. A
                // result of 0 shows an error and skips that code, and the remaining codes are
                // still processed.
                int? IdArticolo = ArticoliProvider.LeggiIdArticolo("B", p.CodiceBarre.ToUpper().Trim());
                if (IdArticolo != 0)
                {
                    Rigo++;
                    NuovoRigo(Rigo);
                    ItemArticoloCorrente.IdArticolo = IdArticolo;
                    ArticoloCorrente = ArchiviProvider.GetArticolo(IdArticolo.Value);
                    decimal? EsenzioneIVA = null;
                    // The VAT exemption amount is passed only when a client or supplier is
                    // selected and its amount is non-zero. Otherwise null is passed.
                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                        if (!FunzioniNumeriche.IsNullOrZero(CliforCorrente.ImportoEsenzioneIVA)) EsenzioneIVA = CliforCorrente.ImportoEsenzioneIVA;
                    LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, EsenzioneIVA);
                    // Uses the quantity read by the terminal when present. Otherwise it uses Id,
                    // which stays 1, so each code without a quantity counts as one unit.
                    ItemArticoloCorrente.QuantitaImputata = p.Quantita.HasValue ? p.Quantita : Id; // 24/12/2021 aggiunto .Quantita
                    // Stock and price are read before unit price, quantity, excise and totals,
                    // because the totals call receives ListaGiacenze and CalcoloPrezzi.
                    // AggiornaArticolo comes last to write the finished line into the document.
                    LetturaGiacenze();
                    CalcoloPrezzo();
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                }
                else
                {
                    MessageBox.Show("Articolo non trovato - Barcode : " + p.CodiceBarre, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
            }
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
            // The terminal buffer is cleared after every code is handled, including codes that
            // were not found. A blank line is then opened after the last number.
            LibreriaTerminaliBarcode.EliminaBarcode();
            RigoNuovo(LeggiNumeroRigo() + 1);
        }

        /// <summary>
        /// Quotes can be pulled only into a document that is not itself a quote ("PR"), has request
        /// type "C" or "F", and is not linked to a deferred invoice.
        /// </summary>
        public void PreventiviArticolo()
        {
            if (DocumentoMagazzinoCorrente == null || ItemCorrente == null) return;
            if (DocumentoMagazzinoCorrente.TipoDocumento == "PR" || !(DocumentoMagazzinoCorrente.TipoRichiesta == "C" || DocumentoMagazzinoCorrente.TipoRichiesta == "F")) return;
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdFatturaDifferita)) return;
            RichiamoPreventiviOrdini("PR", "preventivi");
        }

        public void OrdiniArticolo()
        {
            if (DocumentoMagazzinoCorrente == null || ItemCorrente == null) return;
            // Pulling commitments or orders is allowed only when the document type has the
            // matching quantity setting configured for bridator request type.
            if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.ImpegniClientiQuantita) && DocumentoMagazzinoCorrente.TipoRichiesta == "C") return;
            if (string.IsNullOrEmpty(DocumentoMagazzinoCorrente.OrdiniFornitoreQuantita) && DocumentoMagazzinoCorrente.TipoRichiesta == "F") return;
            if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdFatturaDifferita)) return;
            // Customer requests pull commitments ("IMP"), and supplier requests pull orders
            // ("ORD").
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                RichiamoPreventiviOrdini("IMP", "impegni");
            else
                RichiamoPreventiviOrdini("ORD", "ordini");
        }

        /// <summary>
        /// Lets the user pick a draft model and appends its lines. The copy works like a total
        /// evasion, but without the leading comment line, the IdEvasione link or the destination
        /// prompt.
        /// </summary>
        public void BozzeModelli()
        {
            /// carico la lista di bozze
            ListaBozze = provider.LeggiModelliBozze();
            if (ListaBozze.Count() == 0)
            {
                MessageBox.Show("Non esistono modelli in bozza", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            WPFMovimentiMagazzinoModelliBozze finestra = new WPFMovimentiMagazzinoModelliBozze(this);
            var result = finestra.ShowDialog();

            // A null result means the dialog closed without a choice, and the document is left
            // unchanged.
            if (result == null) return;

            ListaArticoliEvadere = PreventiviOrdini.GetArticoliPrevenditiOrdini(result.Id);
            // nr rigo da cui
            if (ItemCorrente.ListaMovimentiArticoli == null)
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            int rigo = 0;
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                rigo = LeggiNumeroRigo();
                if (rigo == 0) rigo = 1;
                if (ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == rigo).Id == 0) rigo--; //tolgo l'ultimo riga se nuovo
            }
            foreach (var p in ListaArticoliEvadere.OrderBy(x => x.Rigo))
            {
                // Lines without an article, such as description lines, pass an empty Articoli to
                // the excise and totals calls.
                Articoli ARTEvadere = new Articoli();
                if (!FunzioniNumeriche.IsNullOrZero(p.IdArticolo))
                    ARTEvadere = ArchiviProvider.GetArticolo(p.IdArticolo.Value);
                rigo++;
                NuovoRigo(rigo);
                // CopiaProprieta copies every source field. Id is then reset so the line is saved
                // as a new row, and IdMovimentoMagazzino and Rigo are repointed to this document.
                GestioneDB.CopiaProprieta(p, ItemArticoloCorrente);
                ItemArticoloCorrente.Id = 0; //inserito il 11/02/2022 senno' se evasore salva cancellava il rigo originario
                ItemArticoloCorrente.IdMovimentoMagazzino = ItemCorrente.Id;
                ItemArticoloCorrente.Rigo = rigo;
                if (!FunzioniNumeriche.IsNullOrZero(p.IdArticolo))
                {
                    ItemArticoloCorrente.IdArticolo = ARTEvadere.Id;
                    ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
                    ItemArticoloCorrente.QuantitaImputata = p.QuantitaEvadere;
                }
                // A document-level VAT exemption code overrides the VAT code copied from the
                // source line.
                if (!string.IsNullOrEmpty(ItemCorrente.EsenzioneIva)) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ARTEvadere, DocumentoMagazzinoCorrente, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ARTEvadere, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
            }
            // Package counts and document totals are recomputed once, after all lines are added.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(ItemCorrente, true);
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
        }

        /// <summary>
        /// Does nothing unless a client or supplier is selected. Source documents are filtered by
        /// party, document type, request type, contract, site and cost centre. When
        /// swEvasioneTuttiClientiFornitori is set, party 0 is passed instead.
        /// </summary>
        private void RichiamoPreventiviOrdini(string tipodocumento, string descrizionetipodocumento)
        {
            if (CliforCorrente != null && CliforCorrente.Id != 0)
            {
                int idclifor = CliforCorrente.Id;
                if (DocumentoMagazzinoCorrente.swEvasioneTuttiClientiFornitori.GetValueOrDefault()) idclifor = 0;//se evasione di tutti
                ListaPreventiviOrdini = provider.LeggiPreventiviOrdini(idclifor, tipodocumento, DocumentoMagazzinoCorrente.TipoRichiesta, ItemCorrente.IdAppaltoCommessa, ItemCorrente.IdCantiere, ItemCorrente.IdCentroCosto);
                if (ListaPreventiviOrdini.Count() == 0)
                {
                    MessageBox.Show("Non esistono " + descrizionetipodocumento, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                // The dialog margins are reset to zero before the picker opens.
                MarginLeft = 0.0;
                MarginTop = 0.0;
                WPFMovimentiMagazzinoPreventiviOrdini finestra = new WPFMovimentiMagazzinoPreventiviOrdini(this);
                var result = finestra.ShowDialog();

                if (result == null) return;

                // The lines of the chosen document are loaded, and its date, number and
                // delivery-day fields are stored before the article window's ShowDialog. These
                // view-model values therefore describe the chosen document while that window is
                // open.
                ListaArticoliEvadere = PreventiviOrdini.GetArticoliPrevenditiOrdini(result.Id);
                WPFMovimentiMagazzinoArticoliEvasione finestraarticoli = new WPFMovimentiMagazzinoArticoliEvasione(this);
                DataDocumentoEvasione = result.DataDocumento;
                NumeroDocumentoEvasione = result.NumeroDocumento;
                TipoGiornoConsegnaEvasione = result.TipoGiornoConsegna;
                GiornoConsegnaEvasione = result.GiornoConsegna;
                finestraarticoli.ShowDialog();
            }
        }

        /// <summary>
        /// Appends the lines chosen from a quote, customer commitment or supplier order after the
        /// last saved line. tipoevasione "T" copies every source line with bridator full
        /// QuantitaEvadere; "P" copies only lines with a non-zero QuantitaEvasa and uses that as
        /// the quantity. ListaArticoliEvadere must hold at least one line, because element 0
        /// identifies the source document.
        /// </summary>
        internal void EvasionePreventiviOrdini(string tipoevasione)
        {
            if (ItemCorrente.ListaMovimentiArticoli == null)
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            // nr rigo da cui
            int rigo = 0;
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                rigo = LeggiNumeroRigo();
                if (rigo == 0) rigo = 1;
                // If the highest line number is missing from the list or is an unsaved blank line
                // (Id 0), it is dropped so the imported lines reuse bridator number. For example, lines
                // 1..4 with line 4 new and empty give rigo 3, and the first import becomes line 4.
                if (ItemCorrente.ListaMovimentiArticoli.FirstOrDefault(x => x.Rigo == rigo) == null || ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == rigo).Id == 0) rigo--; //tolgo l'ultimo riga se nuovo
            }
            // The source header is the ListaPreventiviOrdini entry named by the first line's
            // IdMovimentoMagazzino. If the document has no article lines yet and the source has a
            // different non-zero destination, the user is asked whether to switch, with No as the
            // default.
            ListaMovimentimagazzino PreventivoOrdine = ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino);

            // se non ho articoli nel doc. e in quello di impegni/ordini esiste destinazione diversa da quella * in due parti cosí non scorre il tutto
            if (ItemCorrente.ListaMovimentiArticoli.Count(x => x.IdArticolo != null) == 0)
                if (ItemCorrente.IdDestinazione != PreventivoOrdine.IdDestinazione && !FunzioniNumeriche.IsNullOrZero(PreventivoOrdine.IdDestinazione))
                    if (MessageBox.Show("Destinazione diversa cambio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        /// se si la cambio
                        ItemCorrente.IdDestinazione = PreventivoOrdine.IdDestinazione;
                        // The combo box selection is also set, so the view shows the destination
                        // just taken from the source.
                        DestinazioneCorrente = ListaDestinazioni.Where(dati => dati.Id == ItemCorrente.IdDestinazione).FirstOrDefault();
                        UCMM.cbodestinazione.SelectedItem = DestinazioneCorrente;
                    }
            var doc = new Documentimagazzino();
            // The source document type is found through the header's IdDocumentoMagazzino in
            // ListaDocumentiMagazzino. That type decides whether the comment line is added.
            doc = ListaDocumentiMagazzino.First(y => y.Id == ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino).IdDocumentoMagazzino);
            // Only commitments and orders get a leading comment line ("C") naming the source and
            // bridator number and date. Quotes are copied without one.
            if (doc.TipoDocumento == "IMP" || doc.TipoDocumento == "ORD")
            {
                // inserimento del riga impegni
                rigo++;
                // Builds text such as "Evasione parziale - ordine nr. 12 del " followed by the
                // short date. The number part is left out when the source has no number.
                NuovoRigo(rigo);
                ItemArticoloCorrente.Id = 0; //inserito il 11/02/2022 senno' se evasore salva cancellava il rigo originario
                ItemArticoloCorrente.TipoRigo = "C";
                ItemArticoloCorrente.DescrizioneRigo = "Evasione ";
                ItemArticoloCorrente.DescrizioneRigo += tipoevasione == "T" ? "totale" : "parziale";
                ItemArticoloCorrente.DescrizioneRigo += " - ";
                ItemArticoloCorrente.DescrizioneRigo += doc.TipoDocumento == "IMP" ? "impegno " : "ordine ";
                if (!string.IsNullOrEmpty(ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino).NumeroDocumento))
                    ItemArticoloCorrente.DescrizioneRigo += "nr. " + ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino).NumeroDocumento.Trim();
                ItemArticoloCorrente.DescrizioneRigo += " del " + ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino).DataDocumento.ToShortDateString();
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
            }
            foreach (var p in ListaArticoliEvadere.OrderBy(x => x.Rigo))
            {
                if ((tipoevasione == "P" && !FunzioniNumeriche.IsNullOrZero(p.QuantitaEvasa)) || tipoevasione == "T")
                {
                    Articoli ARTEvadere = new Articoli();
                    if (!FunzioniNumeriche.IsNullOrZero(p.IdArticolo))
                        ARTEvadere = ArchiviProvider.GetArticolo(p.IdArticolo.Value);
                    rigo++;
                    NuovoRigo(rigo);
                    GestioneDB.CopiaProprieta(p, ItemArticoloCorrente);
                    ItemArticoloCorrente.Id = 0; //inserito il 11/02/2022 senno' se evasore salva cancellava il rigo originario
                    ItemArticoloCorrente.IdMovimentoMagazzino = ItemCorrente.Id;
                    ItemArticoloCorrente.Rigo = rigo;
                    // Lines without an article keep the QuantitaImputata copied from the source.
                    // Only article lines take QuantitaEvasa or QuantitaEvadere.
                    if (!FunzioniNumeriche.IsNullOrZero(p.IdArticolo))
                    {
                        ItemArticoloCorrente.IdArticolo = ARTEvadere.Id;
                        ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
                        switch (tipoevasione)
                        {
                            case "P":
                                ItemArticoloCorrente.QuantitaImputata = p.QuantitaEvasa;
                                break;
                            case "T":
                                ItemArticoloCorrente.QuantitaImputata = p.QuantitaEvadere;
                                break;
                        }
                    }
                    if (!string.IsNullOrEmpty(ItemCorrente.EsenzioneIva)) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;
                    // Links the new line to the source line's Id in both modes.
                    ItemArticoloCorrente.IdEvasione = p.Id; //nuovo dal 03/06/2023 - parziale (refactoring per totale)
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ARTEvadere, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ARTEvadere, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                }
            }
            // When the source is flagged as invoiced and the current document is a "DDT", the DDT
            // is marked not to be invoiced.
            if (ListaPreventiviOrdini.First(x => x.Id == ListaArticoliEvadere[0].IdMovimentoMagazzino).swImpegnoFatturato.GetValueOrDefault() && DocumentoMagazzinoCorrente.TipoDocumento == "DDT") ItemCorrente.swDDTNonFatturare = true;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(ItemCorrente, true);
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
        }
    }
}
