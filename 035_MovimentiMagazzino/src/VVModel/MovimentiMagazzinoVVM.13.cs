/*
 * Validation, document numbering and screen-state steps for the warehouse movement editor. They
 * all work on shared state: the movement being edited (ItemCorrente), its document type
 * (DocumentoMagazzinoCorrente), the current article row (ItemArticoloCorrente) and the view UCMM.
 * Most checks clear or write a message through VisualizzaMessaggio, return false on failure and
 * move focus back to the control at fault. Numbering runs ctrDataDocumento, then
 * AggiornaNumeroDocumento, which gates on ctrAttivazione and then calls ControlloNumerazione. The
 * offer, discount and to-be-invoiced flows rewrite article rows through the LibreriaMagazzino
 * routines and then recompute the document totals.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using LibreriaMagazzino;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using System.Collections.ObjectModel;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM: ZENRELORModel
    {
        /// <summary>
        /// Returns false and shows "Cantiere non appartenente all'appalto" in the message area
        /// named by tipoerrore only when both ids are set and the site differs from the contract's
        /// Cantiere. If either id is null or zero, it returns true with no check.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa appalto = new Aziendeappaltocommessa();

            if(!idappaltocommessa.IsNullOrZero() && !idcantiere.IsNullOrZero())
            {
                // The contract must be in ListaCommesse, because First throws when no element
                // matches.
                appalto = ListaCommesse.First(x => x.Id == idappaltocommessa);

                if (idcantiere != appalto.Cantiere)
                {
                    VisualizzaMessaggio("Cantiere non appartenente all'appalto", tipoerrore, "E");
                    return false;
                }
            }

            return true;
        }

        /// <summary>
        /// Moves focus to the next header field once the cost centre is entered. The field depends
        /// on the request type. With no document type, or any other request type, focus is left
        /// where it is.
        /// </summary>
        internal void FocusDopoCentroCosto()
        {
            if(DocumentoMagazzinoCorrente != null)
            {
                switch (DocumentoMagazzinoCorrente.TipoRichiesta)
                {
                    //vendite
                    case "C":
                        UCMM.cboListino.Focus();
                        break;
                    //acquisti
                    case "F":
                        UCMM.cboCondizionipagamento.Focus();
                        break;
                    //documenti interni
                    case "D":
                        FocusDataDocumento();
                        break;
                }
            }
        }

        /// <summary>
        /// Validates the linked deposit after it is entered and moves focus onward.
        /// </summary>
        internal void ControlloDepositoControllato()
        {
            // Holding only Shift skips the check. Exactly ModifierKeys.Shift is required, so Shift
            // together with another modifier does not skip it.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;

            // Runs only for new documents, with the view loaded and the swctrDepositoCollegato
            // flag armed. The flag is cleared right away, so one arming gives one validation.
            if (!swModifica && UCMM != null && swctrDepositoCollegato)
            {
                swctrDepositoCollegato = false;
                bool swok = true;

                // For internal documents ("D") that have a linked document, the linked deposit is
                // required. Otherwise, for internal documents, it must differ from the main
                // deposit on ItemCorrente.
                if (DocumentoMagazzinoCorrente.TipoRichiesta == "D" && DocumentoMagazzinoCorrente.DocumentoCollegato != null && DepositoCollegatoCorrente == null)
                {
                    VisualizzaMessaggio("Deposito obbligatorio", "T", "E");
                    swok = false;
                }
                else
                {
                    if (DocumentoMagazzinoCorrente.TipoRichiesta == "D" && DepositoCollegatoCorrente != null && ItemCorrente.IdDeposito == DepositoCollegatoCorrente.Id)
                    {
                        VisualizzaMessaggio("I Deposito devono essere diversi", "T", "E");
                        swok = false;
                    }
                }

                // The id is copied even when a check above failed. The comparison below therefore
                // sees the new id against ItemCorrentePrecedente.
                if (DepositoCollegatoCorrente != null)
                    ItemCorrente.IdDepositoCollegato = DepositoCollegatoCorrente.Id;

                if (DepositoCollegatoCorrente != null)
                {
                    if (!CtrDepositoFineUtilizzo(DepositoCollegatoCorrente, UCMM.lblDepositoCollegato.Content))
                        swok = false;
                }

                // A real change between two non-zero deposits, on a document type that tracks
                // stock (EsistenzaQuantita set), pushes the new deposit onto the rows already
                // entered.
                if (!ItemCorrentePrecedente.IdDepositoCollegato.IsNullOrZero() && !ItemCorrente.IdDepositoCollegato.IsNullOrZero() &&
                                    ItemCorrente.IdDepositoCollegato != ItemCorrentePrecedente.IdDepositoCollegato && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita))
                {
                    MessageBox.Show("Deposito modificato. Cambio deposito su movimenti", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    CambioDepositoCollegatoArticoli();
                }

                // On failure, focus returns to the deposit combo. On success, it moves to the
                // contract when the type requires one, otherwise to the date. With no linked
                // deposit and no error, focus does not move.
                if (!swok)
                    UCMM.cmbDepositoCollegato.Focus();
                else
                {
                    if (DepositoCollegatoCorrente != null)
                    {
                        if (DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                            UCMM.cmbCommessa.Focus();
                        else FocusDataDocumento();
                    }
                }
            }
        }

        /// <summary>
        /// Re-saves each article row so that AggiornaArticolo applies the header's current linked
        /// deposit, then reloads the rows. With no rows, nothing happens.
        /// </summary>
        private void CambioDepositoCollegatoArticoli()
        {
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    // Each row is cloned into ItemArticoloCorrente before the update, so the
                    // routine works on that copy.
                    ItemArticoloCorrente = item.Clone() as Movimentimagazzinoarticoli;
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                }

                // Reloads the rows after the loop, so the grid shows what the updates stored.
                LetturaArticoli();
            }
        }

        /// <summary>
        /// Checks the document date and the deposits valid on that date, then assigns or checks the
        /// document number. The first failure returns false.
        /// </summary>
        internal bool ctrDataDocumento()
        {
            // Clears the message area first, so a message from an earlier check does not stay on
            // screen.
            VisualizzaMessaggio(string.Empty, "T", "");

            if (UCMM.txtDataDocumento.Text == null)
            {
                VisualizzaMessaggio("Data obbligatoria", "T", "E");
                // A missing date is replaced with today, but the check still fails, so the user
                // must confirm it.
                ItemCorrente.DataDocumento = DateTime.Today;
                return false;
            }
            else
            {
                // The deposits are checked again here because their end-of-use check depends on
                // the document date.
                if (DepositoCorrente != null)
                {
                    if (!CtrDepositoFineUtilizzo(DepositoCorrente, UCMM.lblDeposito.Content))
                    {
                        UCMM.cmbDeposito.Focus();
                        return false;
                    }
                }

                if (DepositoCollegatoCorrente != null)
                {
                    if (!CtrDepositoFineUtilizzo(DepositoCollegatoCorrente, UCMM.lblDepositoCollegato.Content))
                    {
                        UCMM.cmbDepositoCollegato.Focus();
                        return false;
                    }
                }

                return AggiornaNumeroDocumento();
            }
        }

        /// <summary>
        /// Assigns an automatic document number when the type is not manually numbered ("M") and
        /// the number is still empty. Otherwise it may assign the FITO module number. The expiry
        /// check comes first, so nothing is assigned on an expired module.
        /// </summary>
        internal bool AggiornaNumeroDocumento()
        {
            if (ctrAttivazione())
            {
                if (DocumentoMagazzinoCorrente != null)
                {
                    if (DocumentoMagazzinoCorrente.TipoNumerazione != "M" && string.IsNullOrEmpty(ItemCorrente.NumeroDocumento))
                    {
                        // The counters are keyed by CodiceAttivita, which is set from the deposit,
                        // so numbering cannot start before that.
                        if (CodiceAttivita == 0)
                        {
                            VisualizzaMessaggio("Impostare prima il deposito ", "T", "E");
                            return false;
                        }

                        // "CO" documents and types with daily numbering draw from the "DOCMAGU"
                        // counter, keyed by year and day of year. For example, 3 February gives
                        // day 34. All others draw from the yearly "DOCMAG" counter, with 0 as the
                        // day.
                        if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" || DocumentoMagazzinoCorrente.swNumerazioneGiornaliera.GetValueOrDefault())
                        {
                            // An alternative numerator, when set, replaces the type's own code as
                            // the counter name, so several types can share one sequence.
                            string numeratore = DocumentoMagazzinoCorrente.NumeratoreAlternativo == null ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;
                            int giornonum365 = ItemCorrente.DataDocumento.DayOfYear;

                            var n = Libreria.Varie.GetNumerazione("DOCMAGU", (int)AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, giornonum365, numeratore, true);
                            string nriok = n.ToString();
                            // A suffix is appended after a slash. For example, counter value 15
                            // with suffix "A" gives "15/A".
                            if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso))
                                nriok = nriok + "/" + DocumentoMagazzinoCorrente.Suffisso;
                            ItemCorrente.NumeroDocumento = nriok;
                            ItemCorrente.swSospeso = false;
                        }
                        else
                        {
                            string numeratore = DocumentoMagazzinoCorrente.NumeratoreAlternativo == null ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;

                            var n = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, CodiceAttivita,
                                ItemCorrente.DataDocumento.Year, 0, numeratore, true);
                            string nriok = n.ToString();
                            if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso))
                                nriok = nriok + "/" + DocumentoMagazzinoCorrente.Suffisso;
                            ItemCorrente.NumeroDocumento = nriok; 
                        }

                        // A freshly numbered document is no longer suspended, both on the record
                        // and in the view model flag.
                        ItemCorrente.swSospeso = false;
                        swSospeso = false;
                        return ControlloNumerazione();
                    }
                    else
                    {
                        // Manual numbering, or a number already present. Sales documents that move
                        // stock, for a customer with an authorization number and no module number
                        // yet, get a FITO module number. This happens only if at least one row's
                        // article has a registration number.
                        if (ItemCorrente.fitoNumeroModulo.IsNullOrZero() && CliforCorrente != null && !CliforCorrente.fitoNumeroAutorizzazione.IsNullOrZero()
                                                && DocumentoMagazzinoCorrente.TipoRichiesta == "C" && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita))
                        {
                            bool swfito = false;
                            // Every row with an article is read from the archive, even after a
                            // match is found. Rows without an article are skipped.
                            foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                            {
                                if (!item.IdArticolo.IsNullOrZero())
                                {
                                    Articoli articoliCorrente = ArchiviProvider.GetArticolo((int)item.IdArticolo);

                                    if (!articoliCorrente.FitoNumeroRegistrazione.IsNullOrZero())
                                        swfito = true;
                                }
                            }

                            //se esiste almeno un articolo da scaricare, carico la numerazione
                            if (swfito)
                                itemcorrente.fitoNumeroModulo = Libreria.Varie.GetNumerazione("FITO", (int)AziendaCorrente.Codice, CodiceAttivita, ItemCorrente.DataDocumento.Year, 0, "", true);
                        }
                    }
                }

                // True means numbering was not needed or did not apply. Failures return false
                // earlier.
                return true;
            }
            else return false;
        }

        /// <summary>
        /// Passes if either module 3 or module 13 is active on the document date. Only when both
        /// checks fail is the module reported as expired.
        /// </summary>
        internal bool ctrAttivazione()
        {
            if (Libreria.Varie.controlloattivazionemodulo(3, ItemCorrente.DataDocumento) == false &&
                Libreria.Varie.controlloattivazionemodulo(13, ItemCorrente.DataDocumento) == false)
            {
                VisualizzaMessaggio("Modulo scaduto", "T", "E");
                return false;
            }
            return true;
        }

        /// <summary>
        /// Checks that the document number is not already used and, for automatically numbered
        /// sales, that the previous number exists. It returns true when the check does not apply.
        /// </summary>
        public bool ControlloNumerazione()
        {
            if (DocumentoMagazzinoCorrente == null) return false;

            VisualizzaMessaggio(string.Empty, "T", "");
            bool? swok = true;

            // && binds before ||, so the first case reads: not "CO" and not manual. Any of the
            // four cases applies only when numbering is not daily and a number is present.
            if ((DocumentoMagazzinoCorrente.TipoDocumento != "CO" && DocumentoMagazzinoCorrente.TipoNumerazione != "M" || 
                (DocumentoMagazzinoCorrente.TipoDocumento == "DDT" && DocumentoMagazzinoCorrente.TipoNumerazione == "M") ||
                (DocumentoMagazzinoCorrente.TipoDocumento == "DI" && DocumentoMagazzinoCorrente.TipoNumerazione == "M") ||
                (DocumentoMagazzinoCorrente.TipoNumerazione == "M" && DocumentoMagazzinoCorrente.TipoRichiesta == "F")) && (DocumentoMagazzinoCorrente.swNumerazioneGiornaliera != true
                            && !string.IsNullOrEmpty(ItemCorrente.NumeroDocumento)))
            {
                string suffisso = null;
                // Removes the "/suffix" part before searching. For example, "15/A" with suffix "A"
                // becomes "15". A number without the suffix is searched as it is.
                string suffissocenzurato = ItemCorrente.NumeroDocumento;

                if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso))
                    suffisso = "/" + DocumentoMagazzinoCorrente.Suffisso;

                if (!string.IsNullOrEmpty(suffisso))
                {
                    var i = ItemCorrente.NumeroDocumento.IndexOf(suffisso);

                    if (i != -1)
                        suffissocenzurato = ItemCorrente.NumeroDocumento.Substring(0, i);
                }

                // The numeric part is used below to build the previous number.
                double n = VarieMagazzino.EstraiNumero(suffissocenzurato);

                // The duplicate search passes no date. A true result means the number is taken.
                swok = provider.CercaNumero(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, suffissocenzurato, null);

                if (swok.GetValueOrDefault())
                {
                    // documento già esistente
                    VisualizzaMessaggio("Documento già esistente", "T", "E");
                    return false;
                }

                // From here on, null is used as a third result, so swok is reset from the
                // duplicate search.
                swok = true;
                // Applies only to automatic numbering on sales. It is skipped for number 1, which
                // has no predecessor. For example, n = 15 with suffix "A" looks up "14/A" against
                // the document date.
                if (n != 1 && DocumentoMagazzinoCorrente.TipoNumerazione != "M" && DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                {
                    bool? retorno = false;
                    string nriok = (n - 1).ToString();

                    if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso))
                        nriok = nriok + "/" + DocumentoMagazzinoCorrente.Suffisso;

                    retorno = provider.CercaNumero(ItemCorrente, DocumentoMagazzinoCorrente.TipoRichiesta, nriok, ItemCorrente.DataDocumento);

                    // A missing predecessor needs the user's confirmation. The dialog defaults to
                    // No, which fails the check.
                    if (retorno == false)
                    {
                        if (System.Windows.MessageBox.Show("Manca numero documento precedente. Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            swok = false;
                    }

                    // A null from the search fails the check with a date message.
                    if (retorno == null)
                    {
                        VisualizzaMessaggio("Controllare data documento", "T", "E");
                        swok = false;
                    }
                }
            }

            // swok is false or true on every path that reaches here, so the cast does not meet
            // null.
            return (bool)swok;
        }

        /// <summary>
        /// Spreads the gap between the document total and the offered price as a first discount
        /// percentage on every article row, then recomputes totals. It runs only when an offer is
        /// set, is non-zero and differs from a non-zero total.
        /// </summary>
        internal void CalcoloOffertaPreventivo()
        {
            if (ItemCorrente.ImportoOfferta != null && ItemCorrente.ImportoOfferta != 0 && ItemCorrente.ImportoOfferta != ItemCorrente.TotaleDocumento
                && ItemCorrente.TotaleDocumento != 0)
            {
                // The gap is divided by the offer, not by the total. For example, total 110 and
                // offer 100 give 10 × 100 / 100 = 10.00. An offer above the total gives a negative
                // percentage, for example total 90 and offer 100 give -10.00.
                decimal scontare = ItemCorrente.TotaleDocumento - (decimal)ItemCorrente.ImportoOfferta;
                decimal resto = scontare * 100;

                decimal percentuale = Libreria.FunzioniNumeriche.Arrotonda(resto / (decimal)ItemCorrente.ImportoOfferta, 2);

                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    // Rows without an article are left unchanged and keep their own amounts.
                    if (item.IdArticolo != null)
                    {
                        Articoli articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)item.IdArticolo);

                        // The row becomes the current article and the percentage overwrites any
                        // first discount it already had. The row itself (item) is then passed to
                        // the total calculation.
                        ItemArticoloCorrente = item;

                        ItemArticoloCorrente.Sconto01 = percentuale;

                        // Stock levels are cleared before each row's calculation, so none are
                        // carried over from the previous row.
                        ListaGiacenze = null;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, item, articolocorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, false, false, swCoefficiente, swMisura, true, false, DGMagazzino);
                    }
                }

                //Caricamento totali documento
                this.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
            }
        }

        /// <summary>
        /// Undoes CalcoloOffertaPreventivo: it clears the offer and the first discount on every
        /// article row, then recomputes totals. It does nothing when no offer is set.
        /// </summary>
        internal void AzzeraSconti()
        {
            if (ItemCorrente.ImportoOfferta != null)
            {
                ItemCorrente.ImportoOfferta = null;

                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    if (item.IdArticolo != null)
                    {
                        Articoli articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)item.IdArticolo);

                        ItemArticoloCorrente = item;
                        // Clears Sconto01 even when it was typed by hand rather than set by an
                        // offer.
                        ItemArticoloCorrente.Sconto01 = null;

                        ListaGiacenze = null;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, item, articolocorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, false, false, swCoefficiente, swMisura, true, false, DGMagazzino);
                    }
                }

                //Caricamento totali documento
                this.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
            }
        }

        /// <summary>
        /// Offers the customer's pending to-be-invoiced articles for selection and, unless the
        /// dialog is cancelled, adds the selected ones as rows. With no customer, or nothing
        /// pending, nothing happens.
        /// </summary>
        private void CtrArticoliDaFatturare()
        {
            if (ItemCorrente.IdClifor.IsNullOrZero())
                return;

            // The list is kept in ListaArticoliAF because both the dialog (given this view model)
            // and EvasioneArticoliDaFatturare read it.
            ListaArticoliAF = provider.LeggiArticolidafatturare((int)ItemCorrente.IdClifor);

            if (ListaArticoliAF != null && ListaArticoliAF.Count() != 0)
            {
                swDafatturare = true;

                WPFMovimentiMagazzinoArticoliDaFatturare w = new WPFMovimentiMagazzinoArticoliDaFatturare(this);

                w.ShowDialog();

                // Only an explicit false result stops the flow. A true result, or a dialog closed
                // with no result, goes on to the evasion.
                if (w.DialogResult.HasValue && !w.DialogResult.Value)
                {
                    return;
                }
                else EvasioneArticoliDaFatturare();
            }
        }

        /// <summary>
        /// Appends every selected pending article as a new row of the current movement, runs it
        /// through the full article pricing chain, then refreshes the document totals and updates
        /// the movement.
        /// </summary>
        public void EvasioneArticoliDaFatturare()
        {
            if (ItemCorrente.ListaMovimentiArticoli == null)
                ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();

            int rigo = 0;

            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                // If the row with that number is still unsaved (Id 0), the counter steps back one,
                // so the first increment below reuses its number. First needs a row with that
                // number to exist.
                rigo = LeggiNumeroRigo();

                if (ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == rigo).Id == 0)
                    rigo--;
            }

            // Only rows flagged swSelezione in the dialog are added. The others stay pending.
            foreach (var item in ListaArticoliAF)
            {
                if (item.swSelezione)
                {
                    Articoli articolocorrente = new Articoli();
                    if (!item.IdArticolo.IsNullOrZero())
                        articolocorrente = ArchiviProvider.GetArticolo((int)item.IdArticolo);

                    // Each selected item gets the next row number and a fresh row through
                    // NuovoRigo before its fields are filled in.
                    rigo++;
                    NuovoRigo(rigo);

                    //Aggiorno i campi nell'articolo
                    item.CopiaProprieta(ItemArticoloCorrente);
                    // Set after CopiaProprieta, so values copied from the pending item cannot
                    // replace them. Id 0 marks a new row, and the parent id and row number tie it
                    // to this movement.
                    ItemArticoloCorrente.Id = 0;
                    ItemArticoloCorrente.IdMovimentoMagazzino = ItemCorrente.Id;
                    ItemArticoloCorrente.Rigo = rigo;

                    if (!item.IdArticolo.IsNullOrZero())
                    {
                        ItemArticoloCorrente.IdArticolo = articolocorrente.Id;
                        // Article rows take the header deposit and the pending quantity. Rows with
                        // no article keep what was copied.
                        ItemArticoloCorrente.IdDeposito = ItemCorrente.IdDeposito;
                        ItemArticoloCorrente.QuantitaImputata = item.QuantitaImputata;
                    }

                    // IdEvasione records which pending item this row settles.
                    ItemArticoloCorrente.IdEvasione = item.Id;

                    // A customer VAT exemption amount is passed on only when it is set and
                    // non-zero. Otherwise null is passed.
                    decimal? esenzioneiva = null;
                    if (CliforCorrente != null && CliforCorrente.Id != 0 && !CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                        esenzioneiva = CliforCorrente.ImportoEsenzioneIVA;

                    // The order matters: article data, then quantity, excise, unit price, row
                    // totals and saving the row. Each step uses fields set by the step before it.
                    LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, articolocorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, esenzioneiva);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, articolocorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, articolocorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, articolocorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                }
            }

            //aggiorno totale documento. Controlla il calcolo  con swtotali=true;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente, true, DGMagazzino);

            //aggiornamento dei totali dei documenti
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ItemCorrente);

            // Document totals are computed after all rows are added, then the movement is updated.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
        }

        /// <summary>
        /// "L" stores the enabled state of eleven header panels in the sw fields, "D" disables them
        /// all and "A" restores the stored state. "A" only brings back what an earlier "L" stored.
        /// Any other code does nothing.
        /// </summary>
        internal void ImpostaswGrd(string tipo)
        {
            switch (tipo)
            {
                case "L":
                    swgrdDocumento = UCMM.grdDocumento.IsEnabled;
                    swgrdData = UCMM.grdData.IsEnabled;
                    swgrdDeposito = UCMM.grdDeposito.IsEnabled;
                    swgrdSospeso = UCMM.grdSospeso.IsEnabled;
                    swgrdReferente = UCMM.grdReferente.IsEnabled;
                    swcmbDepositoCollegato = UCMM.cmbDepositoCollegato.IsEnabled;
                    swgrdClifor = UCMM.grdClifor.IsEnabled;
                    swgrdNote = UCMM.grdNote.IsEnabled;
                    swgrdReferenti = UCMM.grdpoiReferenti.IsEnabled;
                    swgrdCommessa = UCMM.grdCommessa.IsEnabled;
                    swgrdListino = UCMM.grdListino.IsEnabled;
                    break;
                case "D":
                    UCMM.grdDocumento.IsEnabled = false;
                    UCMM.grdData.IsEnabled = false;
                    UCMM.grdDeposito.IsEnabled = false;
                    UCMM.grdSospeso.IsEnabled = false;
                    UCMM.grdReferente.IsEnabled = false;
                    UCMM.cmbDepositoCollegato.IsEnabled = false;
                    UCMM.grdClifor.IsEnabled = false;
                    UCMM.grdNote.IsEnabled = false;
                    UCMM.grdpoiReferenti.IsEnabled = false;
                    UCMM.grdCommessa.IsEnabled = false;
                    UCMM.grdListino.IsEnabled = false;
                    break;
                case "A":
                    UCMM.grdDocumento.IsEnabled = swgrdDocumento;
                    UCMM.grdData.IsEnabled = swgrdData;
                    UCMM.grdDeposito.IsEnabled = swgrdDeposito;
                    UCMM.grdSospeso.IsEnabled = swgrdSospeso;
                    UCMM.grdReferente.IsEnabled = swgrdReferente;
                    UCMM.cmbDepositoCollegato.IsEnabled = swcmbDepositoCollegato;
                    UCMM.grdClifor.IsEnabled = swgrdClifor;
                    UCMM.grdNote.IsEnabled = swgrdNote;
                    UCMM.grdpoiReferenti.IsEnabled = swgrdReferenti;
                    UCMM.grdCommessa.IsEnabled = swgrdCommessa;
                    UCMM.grdListino.IsEnabled = swgrdListino;
                    break;
            }
        }

        /// <summary>
        /// Puts the row area back in article-code mode: the row buttons and code box are enabled,
        /// the quantity and price fields are locked, and the lookup buttons are shown. It also
        /// resets the VAT, sub-account and end-of-article flags.
        /// </summary>
        internal void AttivaCodiceArticolo()
        {
            UCMM.btnCancellaRigo.IsEnabled = true;
            UCMM.btnNuovoRigo.IsEnabled = true;
            UCMM.btnBarcodeRigo.IsEnabled=true;
            UCMM.txtFocusArticolo.IsEnabled = true;

            AttivaDisattivaRigoArticolo(false);

            UCMM.btnCodiva.Visibility = Visibility.Visible;
            swCodiceIVA = false;

            UCMM.btnSottoconto.Visibility = Visibility.Visible;
            swSottoconto = false;

            UCMM.btnCoefficiente.Visibility = Visibility.Visible;
            UCMM.btnUM.Visibility = Visibility.Visible;
            UCMM.btnDeposito.Visibility = Visibility.Visible;

            swFineArticolo = false;
        }
        /// <summary>
        /// Enables or disables the ten entry fields of an article row together.
        /// </summary>
        private void AttivaDisattivaRigoArticolo(bool swattiva)
        {
            UCMM.cboDeposito.IsEnabled = swattiva;
            UCMM.txtQuantita.IsEnabled = swattiva;
            UCMM.txtPrezzoUnitario.IsEnabled = swattiva;
            UCMM.txtScontoArt01.IsEnabled = swattiva;
            UCMM.txtScontoArt02.IsEnabled = swattiva;
            UCMM.txtScontoArt03.IsEnabled = swattiva;
            UCMM.txtScontoArtImporto.IsEnabled = swattiva;
            UCMM.cmbUnitaMisure.IsEnabled = swattiva;
            UCMM.txtCoefficiente.IsEnabled = swattiva;
            UCMM.chkswAccessorie.IsEnabled = swattiva;
        }

        /// <summary>
        /// Handles leaving the article code field. The header panels are disabled first, whatever
        /// the outcome.
        /// </summary>
        internal void ControlloCodiceArticoli()
        {
            ImpostaswGrd("D");

            // With no code, focus goes back to the code field.
            if (string.IsNullOrEmpty(CodiceArticolo))
                FocusCodiceArticolo();
            else
            {
                // Further processing here runs only when swMatricole is set. Otherwise nothing
                // more happens after the header is disabled.
                if(swMatricole)
                {
                    if (!DopoCodiceArticolo())
                        FocusCodiceArticolo();
                    else
                    {
                        // After a valid code, the row buttons and code box are locked until the
                        // row is finished.
                        UCMM.btnCancellaRigo.IsEnabled = false;
                        UCMM.btnNuovoRigo.IsEnabled = false;
                        UCMM.btnBarcodeRigo.IsEnabled = false;
                        UCMM.txtFocusArticolo.IsEnabled = false; 
                    }
                }
            }
        }
    }
}
