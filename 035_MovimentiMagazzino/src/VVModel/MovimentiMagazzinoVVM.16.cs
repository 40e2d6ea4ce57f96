/*
 * Handles size/color quantity entry, quantity checks and price calculation for the current
 * warehouse movement line. GestioneTaglieColori builds a modal grid with one bound quantity box
 * per size and color pair, keeps QuantitaTC as the running total and copies it into
 * QuantitaImputata when the dialog closes. ctrQuantita parses the typed quantity and runs the
 * library quantity and excise calculations. It then asks QuantitaNegativa whether stock may go
 * negative and, only if allowed, moves Giacenza.Esistenza up or down. CalcoloPrezzo fills a
 * CalcoloPrezzi request according to the document's request type, calls the pricing library,
 * adjusts VAT and optional rounding, and writes price and discounts onto the line.
 */
using Controlli;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.Query;
using Libreria;
using System;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        internal void GestioneTaglieColori()
        {
            // Loads the saved size/color records for this line by its Id, so the starting total
            // reflects what is already stored before the user edits anything.
            ItemArticoloCorrente.ListaMovimentiTC = TaglieColori.MovimentiTC(ItemArticoloCorrente.Id);
            this.QuantitaTC = ItemArticoloCorrente.ListaMovimentiTC.Sum(x => x.Quantita);

            // The dialog receives this view model, and the three stacks filled below belong to it.
            WPFMovimentiMagazzinoArticoliTaglieColori f = new WPFMovimentiMagazzinoArticoliTaglieColori(this);

            UCMovimentiMagazzinoColonna colonna = new UCMovimentiMagazzinoColonna();
            TextBlock textblock = new TextBlock();

            if (f.stackTaglie != null)
                f.stackTaglie.Children.Clear();

            // Header row: each size gets a 50-wide cell with its code, followed by a 10-wide blank
            // spacer column. The quantity grid below uses the same 50 + 10 pattern, which keeps
            // the headers above their columns. TextAlignment is assigned twice, and the later
            // Center value is the one that remains.
            foreach (Tagliecoloritb taglia in ArticoloTaglie.ListaTaglie)
            {
                colonna = new UCMovimentiMagazzinoColonna();
                textblock = new TextBlock();
                textblock.Text = taglia.Codice;
                textblock.TextAlignment = TextAlignment.Right;
                textblock.Width = 50;
                textblock.Height = 18;
                textblock.HorizontalAlignment = HorizontalAlignment.Left;
                textblock.VerticalAlignment = VerticalAlignment.Center;
                textblock.TextAlignment = TextAlignment.Center;
                textblock.Background = Brushes.White;
                colonna.stackValori.Children.Add(textblock);
                f.stackTaglie.Children.Add(colonna);


                colonna = new UCMovimentiMagazzinoColonna();
                textblock = new TextBlock();
                textblock.Text = " ";
                textblock.Width = 10;
                textblock.Height = 18;
                textblock.HorizontalAlignment = HorizontalAlignment.Left;
                colonna.stackValori.Children.Add(textblock);
                f.stackTaglie.Children.Add(colonna);

            }


            if (f.stackIntestaColori != null)
                f.stackIntestaColori.Children.Clear();



            // All color labels share one column, stacked vertically. Each label is 18 high and is
            // followed by a 5-high spacer, which matches the 18-high quantity box and 5-high
            // spacer per color in every grid column, so the rows line up.
            colonna = new UCMovimentiMagazzinoColonna();

            foreach (Tagliecoloritb colore in ArticoloTaglie.ListaColori)
            {

                textblock = new TextBlock();
                textblock.Text = colore.Codice;
                textblock.TextAlignment = TextAlignment.Left;
                textblock.Width = 100;
                textblock.Height = 18;
                textblock.HorizontalAlignment = HorizontalAlignment.Left;
                textblock.Background = Brushes.White;
                colonna.stackValori.Children.Add(textblock);




                textblock = new TextBlock();
                textblock.Text = " ";
                textblock.Width = 100;
                textblock.Height = 5;
                textblock.HorizontalAlignment = HorizontalAlignment.Left;
                colonna.stackValori.Children.Add(textblock);

            }



            f.stackIntestaColori.Children.Add(colonna);



            if (f.stackColori != null)
                f.stackColori.Children.Clear();

            // One grid column per size, holding one quantity box per color in ListaColori order,
            // then a 10-wide spacer column mirroring the header.
            foreach (Tagliecoloritb taglia in ArticoloTaglie.ListaTaglie)
            {
                colonna = new UCMovimentiMagazzinoColonna();

                foreach (Tagliecoloritb colore in ArticoloTaglie.ListaColori)
                {
                    // Every cell needs an object to bind to, so a missing size/color pair gets a
                    // new record that is added to ListaMovimentiTC. With 3 sizes, 2 colors and 1
                    // saved record, 5 empty records are appended, and any quantity typed into them
                    // is kept in the same list.
                    Movimentitagliecolori mtc = ItemArticoloCorrente.ListaMovimentiTC.FirstOrDefault(x => x.IdTaglia == taglia.Id && x.IdColore == colore.Id);
                    if (mtc == null)
                    {
                        mtc = new();
                        mtc.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                        mtc.IdTaglia = taglia.Id;
                        mtc.IdColore = colore.Id;
                        ItemArticoloCorrente.ListaMovimentiTC.Add(mtc);
                    }

                    // The quantity box allows up to 5 integer digits and no sign.
                    TextBox tc = new TextBox();
                    tc.Tipo = TipoTexbox.Quantita;
                    tc.CifreIntere = 5;
                    tc.Focusable = true;
                    tc.ConsentiSegno = false;
                    tc.Width = 50;
                    // The binding is set before the height, and it ties the box's Text to this
                    // record's Quantita.
                    ImpostaBinding(tc, mtc);

                    tc.Height = 18;

                    colonna.stackValori.Children.Add(tc);

                    colonna.Background = Brushes.Transparent;



                    textblock = new TextBlock();
                    textblock.Text = " ";
                    textblock.TextAlignment = TextAlignment.Center;
                    textblock.Width = 10;
                    textblock.Height = 5;
                    colonna.stackValori.Children.Add(textblock);
                }




                // The total is refreshed when keyboard focus leaves a whole size column, not on
                // each keystroke, so QuantitaTC may lag until the user moves out of the column.
                colonna.LostKeyboardFocus += colonnaTaglie_LostKeyboardFocus;


                f.stackColori.Children.Add(colonna);


                colonna = new UCMovimentiMagazzinoColonna();

                textblock = new TextBlock();
                textblock.Text = " ";
                textblock.TextAlignment = TextAlignment.Center;
                textblock.Width = 10;
                textblock.Height = 5;
                colonna.stackValori.Children.Add(textblock);

                f.stackColori.Children.Add(colonna);

            }




            // ShowDialog blocks until the window closes, so the total copied next is the one left
            // after the last column lost focus.
            f.ShowDialog();

            ItemArticoloCorrente.QuantitaImputata = QuantitaTC;
        }

        /// <summary>
        /// Binds a quantity box to the Quantita property of one size/color record.
        /// </summary>
        void ImpostaBinding(TextBox t, Movimentitagliecolori mtc)
        {
            System.Windows.Data.Binding b = new System.Windows.Data.Binding();
            b.Source = mtc;
            b.Path = new PropertyPath("Quantita");
            // The comma separator is set on the thread's current culture object itself, not on a
            // copy, so it also affects other formatting on this thread that uses that culture.
            System.Globalization.CultureInfo ci = System.Threading.Thread.CurrentThread.CurrentCulture;
            ci.NumberFormat.NumberDecimalSeparator = ",";
            b.ConverterCulture = ci;

            t.SetBinding(TextBox.TextProperty, b);
        }

        private void colonnaTaglie_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            this.QuantitaTC = ItemArticoloCorrente.ListaMovimentiTC.Sum(x => x.Quantita);
        }

        /// <summary>
        /// Returns true when the quantity is accepted. It returns false when QuantitaNegativa
        /// blocks it or when the document or article is missing, and in both cases stock is left
        /// unchanged.
        /// </summary>
        internal bool ctrQuantita()
        {
            // A capacity of 1 means the line unit and article unit need no conversion.
            int or = 1;
            // Quantita is cleared so that CalcoloQuantita recomputes it from the newly imputed
            // quantity.
            ItemArticoloCorrente.Quantita = null;
            // Convert.ToDecimal uses the current culture and throws on empty or non-numeric text.
            decimal? qta = Convert.ToDecimal(UCMM.txtQuantita.Text);
            ItemArticoloCorrente.QuantitaImputata = qta;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(qta, ItemArticoloCorrente, DGMagazzino);

            // Excise liters are recalculated only when the quantity differs from the previous
            // snapshot of the line and the document has an excise register. Excise values are
            // recalculated either way.
            if (ItemArticoloCorrente.Quantita != ItemArticoloCorrentePrecedente.Quantita && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.AcciseRegistro))
                RicalcoloLitriAccise();

            CalcoloValoriAccise();

            // Without stock rows there is nothing to check, so the quantity is accepted and stock
            // is not touched.
            if (ListaGiacenze == null)
                return true;

            if (ListaGiacenze.Count() == 0)
                return true;


            // Only the first stock row carries the flag for a negative reorder margin.
            if (Giacenza.MargineScorta < 0)
                ListaGiacenze[0].swMargine = true;
            else
                ListaGiacenze[0].swMargine = false;

            // Passing true means a new line (Id 0) is also checked against the quantity being
            // added.
            bool sommaquantita = QuantitaNegativa(true);

            decimal? qtarif = ItemArticoloCorrente.Quantita;

            // Converts the line quantity into the article's stock unit when the units differ and
            // the capacity is set and not 1. For example, 12 with a capacity of 6 gives 2 stock
            // units.
            if (ArticoloCorrente != null
                && ArticoloCorrente.Capacita != null
                && ArticoloCorrente.Capacita != or
                && ItemArticoloCorrente.IdUnitaMisura != ArticoloCorrente.IdUnitaMisura)
            {
                qtarif = qtarif / (ArticoloCorrente.Capacita);
            }

            // A "+" document adds to stock and a "-" document subtracts. Any other
            // EsistenzaQuantita value leaves stock unchanged, as does a null quantity.
            if (sommaquantita)
            {
                switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
                {
                    case "+":

                        if (qtarif != null)
                            Giacenza.Esistenza += (decimal)qtarif;

                        break;

                    case "-":

                        if (qtarif != null)
                            Giacenza.Esistenza -= (decimal)qtarif;

                        break;
                }

            }


            return sommaquantita;
        }




        /// <summary>
        /// Returns true when stock may take the quantity. It returns false and sets
        /// swEsistenzaNegativa when the result would be below zero, and also returns false when the
        /// document or article is null.
        /// </summary>
        private bool QuantitaNegativa(bool sommaquantita)
        {
            if (DocumentoMagazzinoCorrente == null || ArticoloCorrente == null)
                return false;

            // The flag is reset on every call, so it only reports the most recent check.
            swEsistenzaNegativa = false;


            // Checks run only when the document blocks negative quantities. Articles of type "S"
            // are always let through.
            if (DocumentoMagazzinoCorrente.swBloccoQtaNegativa != true)
                return true;

            if (ArticoloCorrente.TipoArticolo == "S")
                return true;

            // sc keeps the original stock so it can be restored if the check fails. The check
            // itself works on the separate copy a, leaving Giacenza untouched.
            decimal sc = (decimal)Giacenza.Esistenza;
            decimal a = Giacenza.Esistenza;

            // The text is parsed again here, independently of the value computed in ctrQuantita,
            // so it uses the raw typed quantity without unit conversion.
            decimal qta = Convert.ToDecimal(UCMM.txtQuantita.Text);

            // For a new line, stock moves only when sommaquantita is true. ctrQuantita passes
            // true, so both branches currently apply the same adjustment.
            if (ItemArticoloCorrente.Id == 0)
            {
                if (sommaquantita)
                {
                    switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
                    {
                        case "+":

                            a += qta;

                            break;

                        case "-":

                            a -= qta;

                            break;
                    }
                }

            }
            else
            {
                switch (DocumentoMagazzinoCorrente.EsistenzaQuantita)
                {
                    case "+":

                        a += qta;

                        break;

                    case "-":

                        a -= qta;

                        break;
                }


            }

            // Example: stock 3 on a "-" document with 5 typed gives -2, which shows the warning,
            // restores stock, sets the flag and rejects the quantity.
            if (a < 0)
            {
                VisualizzaMessaggio("Attenzione !!!! Blocco esistenza negativa", "A", "E");
                Giacenza.Esistenza = sc;
                swEsistenzaNegativa = true;
                return false;
            }

            return true;
        }


        /// <summary>
        /// Computes a unit price only when the line has none yet. A price from the scale is taken
        /// first, and because it fills PrezzoUnitarioImputato, the library calculation below is
        /// then skipped.
        /// </summary>
        internal void CalcoloPrezzo()
        {
            if (BilanciaPrezzo.IsNullOrZero() == false && ItemArticoloCorrente.PrezzoUnitarioImputato.IsNullOrZero() == true)
                ItemArticoloCorrente.PrezzoUnitarioImputato = BilanciaPrezzo;

            // A unit of measure is required, since the customer and supplier requests cast it to
            // int.
            if (this.ItemArticoloCorrente.PrezzoUnitarioImputato == null && ItemArticoloCorrente.IdUnitaMisura != null)
            {
                // Only row types M, O, R and null are priced. Any other type leaves the line
                // unchanged.
                switch (ItemArticoloCorrente.TipoRigo)
                {
                    case "M":
                    case "O":
                    case "R":
                    case null:

                        // C builds a customer request using the sales discount category. F builds
                        // a supplier request using the purchase category and cost averages. D
                        // builds a deposit request with no customer, price list or unit. Any other
                        // value leaves CalcoloPrezzi as it was before. The (int) casts throw if
                        // the nullable source is null.
                        switch (DocumentoMagazzinoCorrente.TipoRichiesta)
                        {
                            case "C":

                                CalcoloPrezzi = new CalcoloPrezzi();
                                CalcoloPrezzi.IdCliente = (int)ItemCorrente.IdClifor;
                                CalcoloPrezzi.Listino = ItemCorrente.IdListinoVendita;
                                CalcoloPrezzi.IdArticolo = (int)ItemArticoloCorrente.IdArticolo;
                                CalcoloPrezzi.DataDocumento = ItemCorrente.DataDocumento;
                                CalcoloPrezzi.Quantita = ItemArticoloCorrente.Quantita.ToDecimal();
                                CalcoloPrezzi.IdCategoria = ArticoloCorrente.IdCategoriaScontoVendita;
                                CalcoloPrezzi.IdProduttore = ArticoloCorrente.IdProduttore == null ? (int?)null : (int)ArticoloCorrente.IdProduttore;
                                CalcoloPrezzi.IdUnitaMisura = (int)ItemArticoloCorrente.IdUnitaMisura;
                                CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
                                CalcoloPrezzi.CostoAlto = Giacenza.CostoAlto;
                                CalcoloPrezzi.TipoCalcolo = string.Empty;
                                CalcoloPrezzi.Prezzo = 0;
                                CalcoloPrezzi.Sconto01 = null;
                                CalcoloPrezzi.Sconto02 = null;
                                CalcoloPrezzi.Sconto03 = null;
                                CalcoloPrezzi.ScontoImporto = null;

                                CalcoloPrezzi.QuantitaPromozione = 0;
                                CalcoloPrezzi.QuantitaSconto = 0;
                                CalcoloPrezzi.TipoSconto = null;

                                this.CalcoloPrezzi = Prezzi.CalcoloPrezzoCLiente(this.CalcoloPrezzi, this.DGMagazzino);

                                break;
                            case "F":

                                CalcoloPrezzi = new CalcoloPrezzi();
                                CalcoloPrezzi.IdCliente = (int)ItemCorrente.IdClifor;
                                CalcoloPrezzi.Listino = ItemCorrente.IdListinoVendita;
                                CalcoloPrezzi.IdArticolo = (int)ItemArticoloCorrente.IdArticolo;
                                CalcoloPrezzi.DataDocumento = ItemCorrente.DataDocumento;
                                CalcoloPrezzi.Quantita = ItemArticoloCorrente.Quantita.ToDecimal();
                                CalcoloPrezzi.IdCategoria = ArticoloCorrente.IdCategoriaScontoAcquisti;
                                CalcoloPrezzi.IdProduttore = ArticoloCorrente.IdProduttore == null ? (int?)null : (int)ArticoloCorrente.IdProduttore;
                                CalcoloPrezzi.IdUnitaMisura = (int)ItemArticoloCorrente.IdUnitaMisura;
                                CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
                                CalcoloPrezzi.CostoMedio = Giacenza.CarichiMedia;
                                CalcoloPrezzi.CostoMedioInterno = Giacenza.CarichiPassaggiMedia;
                                // When the average of passage loads is null or zero, the average
                                // of internal loads is used instead.
                                if (CalcoloPrezzi.CostoMedioInterno.IsNullOrZero() == true)
                                    CalcoloPrezzi.CostoMedioInterno = Giacenza.CarichiInterniMedia;
                                CalcoloPrezzi.CostoMedioIniziale = Giacenza.InizialeMedia;
                                CalcoloPrezzi.CostoMedioPonderato = Giacenza.Cmp;
                                CalcoloPrezzi.TipoCalcolo = string.Empty;
                                CalcoloPrezzi.Prezzo = 0;
                                CalcoloPrezzi.Sconto01 = null;
                                CalcoloPrezzi.Sconto02 = null;
                                CalcoloPrezzi.Sconto03 = null;
                                CalcoloPrezzi.ScontoImporto = null;

                                CalcoloPrezzi.QuantitaPromozione = 0;
                                CalcoloPrezzi.QuantitaSconto = 0;
                                CalcoloPrezzi.TipoSconto = null;

                                CalcoloPrezzi.OrdineCalcoloPrezzo = DocumentoMagazzinoCorrente.OrdineCalcoloPrezzo;
                                this.CalcoloPrezzi = Prezzi.CalcoloPrezzoFornitore(this.CalcoloPrezzi, this.DGMagazzino);

                                break;
                            case "D":

                                CalcoloPrezzi = new CalcoloPrezzi();
                                CalcoloPrezzi.IdCliente = 0;
                                CalcoloPrezzi.Listino = null;
                                CalcoloPrezzi.IdArticolo = (int)ItemArticoloCorrente.IdArticolo;
                                CalcoloPrezzi.DataDocumento = ItemCorrente.DataDocumento;
                                CalcoloPrezzi.Quantita = ItemArticoloCorrente.Quantita.ToDecimal();
                                CalcoloPrezzi.IdCategoria = null;
                                CalcoloPrezzi.IdProduttore = null;
                                CalcoloPrezzi.IdUnitaMisura = 0;
                                CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
                                CalcoloPrezzi.CostoMedio = Giacenza.CarichiMedia;
                                CalcoloPrezzi.CostoMedioInterno = Giacenza.CarichiPassaggiMedia;

                                if (CalcoloPrezzi.CostoMedioInterno.IsNullOrZero() == true)
                                    CalcoloPrezzi.CostoMedioInterno = Giacenza.CarichiInterniMedia;
                                CalcoloPrezzi.CostoMedioIniziale = Giacenza.InizialeMedia;
                                CalcoloPrezzi.CostoMedioPonderato = Giacenza.Cmp;
                                CalcoloPrezzi.TipoCalcolo = string.Empty;
                                CalcoloPrezzi.Prezzo = 0;
                                CalcoloPrezzi.Sconto01 = null;
                                CalcoloPrezzi.Sconto02 = null;
                                CalcoloPrezzi.Sconto03 = null;
                                CalcoloPrezzi.ScontoImporto = null;

                                CalcoloPrezzi.QuantitaPromozione = 0;
                                CalcoloPrezzi.QuantitaSconto = 0;
                                CalcoloPrezzi.TipoSconto = null;

                                CalcoloPrezzi.OrdineCalcoloPrezzo = DocumentoMagazzinoCorrente.OrdineCalcoloPrezzo;

                                this.CalcoloPrezzi = Prezzi.CalcoloPrezzoDepositi(this.CalcoloPrezzi, this.DGMagazzino);
                                // The deposit price is multiplied by the load/unload coefficient
                                // only when the line uses the article's own unit. For example,
                                // 2.50 × 1.2 = 3.00, rounded to the quantity's decimal digits.
                                if (ItemArticoloCorrente.IdUnitaMisura == ArticoloCorrente.IdUnitaMisura && !ItemArticoloCorrente.CoefficienteCaricoScarico.IsNullOrZero())
                                    this.CalcoloPrezzi.Prezzo = (this.CalcoloPrezzi.Prezzo * ItemArticoloCorrente.CoefficienteCaricoScarico).Value.Arrotonda((int)DGMagazzino.CifreDecimaliQuantita);

                                break;
                            default:
                                break;
                        }



                        // Reconciles VAT between the computed price and the document. If both
                        // include VAT but the line's VAT code differs from the article's, the
                        // article's tax is removed and the line's tax is added. If only the
                        // computed price includes VAT, the tax is removed. If only the document
                        // does, the tax is added. Each result is rounded to the matching decimal
                        // setting when that setting is non-zero.
                        if (CalcoloPrezzi.swPrezzoIvato == true)
                        {

                            if (DocumentoMagazzinoCorrente.swPrezzoIvato == true)
                            {
                                if (ArticoloCorrente.CodiceIva != ItemArticoloCorrente.CodiceIva)
                                {
                                    CalcoloPrezzi.Prezzo -= Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ArticoloCorrente.CodiceIva, false);
                                    CalcoloPrezzi.Prezzo += Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticoloCorrente.CodiceIva, false);
                                }

                                if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero())
                                    CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzoIvato);

                            }
                            else
                            {
                                CalcoloPrezzi.Prezzo -= Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticoloCorrente.CodiceIva, true);

                                if (!DGMagazzino.CifreDecimaliPrezzo.IsNullOrZero())
                                    CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo);

                            }
                        }
                        else
                        {
                            if (DocumentoMagazzinoCorrente.swPrezzoIvato == true)
                            {

                                CalcoloPrezzi.Prezzo += Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticoloCorrente.CodiceIva, false);

                                if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero())
                                    CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo.Arrotonda((int)DGMagazzino.CifreDecimaliPrezzoIvato);
                            }
                        }


                        // For VAT-inclusive documents, this optional rounding pushes the last cent
                        // digit up to 5 or to the next ten. For example, 12.37 gives 37 cents,
                        // which becomes 30 + 10 = 40, so the price is 12.40. Likewise 12.32 and
                        // 12.30 both become 12.35. Fractions below a cent are not part of decimali
                        // and stay in x.
                        if (DocumentoMagazzinoCorrente.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                        {
                            decimal x = CalcoloPrezzi.Prezzo;
                            int decimali = (int)((CalcoloPrezzi.Prezzo * 100) % 100);
                            x -= ((decimal)decimali / 100);
                            int ultimonumero = decimali % 10;
                            decimali -= ultimonumero;
                            if (ultimonumero >= 0 && ultimonumero <= 5) ultimonumero = 5;
                            if (ultimonumero >= 6 && ultimonumero <= 9) ultimonumero = 10;
                            decimali = decimali + ultimonumero;
                            x += ((decimal)decimali) / 100;
                            CalcoloPrezzi.Prezzo = x;
                        }

                        // The final price and all four discounts from the pricing result overwrite
                        // the line's values.
                        ItemArticoloCorrente.PrezzoUnitarioImputato = CalcoloPrezzi.Prezzo;
                        ItemArticoloCorrente.Sconto01 = CalcoloPrezzi.Sconto01;
                        ItemArticoloCorrente.Sconto02 = CalcoloPrezzi.Sconto02;
                        ItemArticoloCorrente.Sconto03 = CalcoloPrezzi.Sconto03;
                        ItemArticoloCorrente.ScontoImporto = CalcoloPrezzi.ScontoImporto;

                        // UCMM may be null when there is no entry control, in which case only the
                        // line is updated. Otherwise the price source is shown and the price text
                        // is selected for overtyping.
                        if (UCMM != null)
                        {
                            UCMM.txtListino.Text = CalcoloPrezzi.TipoCalcolo;
                            UCMM.txtPrezzoUnitario.SelectAll();
                        }
                        break;

                    default:

                        break;
                }



            }
        }
    }
}
