/*
 * Imports articles from a spreadsheet and manages the list of barcodes to print as labels, with an
 * optional label price. The import reads rows until column A is empty. For each code not already
 * in ListaArticoli it saves an article and, if one is given, a barcode, then reloads the article
 * list. StampeBarcode opens the print page and resets its state. VisualizzaStampaBarCode fills
 * ListaArticoliStampaBarCode from filters, and AggiungiStampaBarcode adds one scanned barcode to
 * it. When ListinoVendita is set, both of these run the same pricing steps on each entry and
 * overwrite its PrezzoVendita.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Articoli.DataAccess;
using Articoli.Model;
using LibreriaMagazzino.Model;
using System.Windows.Controls;
using System.ComponentModel;
using System.Windows.Input;
using System.Windows;
using LibreriaMagazzino.DataAccess;
using ListaArticoli = Articoli.Model.ListaArticoli;
using Giacenze = LibreriaMagazzino.Giacenze;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        #region Metodi
        internal void ImportazioneFileArticoli9999()
        {
            // Shows the wait cursor for the whole import. The cursor goes back to the arrow only
            // after the final reload, just before the message box.
            Mouse.OverrideCursor = Cursors.Wait;

            FunzioniExcel excel = new FunzioniExcel(@"W:\Clienti\Dorvovo\artexpo.xls");

            // i is the 1-based spreadsheet row. It is increased before each read, so the first row
            // read is row 1 and the loop ends on the first row whose column A cell is null.
            int i = 0;
            while (true)
            {
                i++;
                object oValore = excel.LeggiCella("A" + i.ToString());
                if (oValore == null)
                {
                    break;
                }

                // Every collection is created empty so the article can be saved with no barcodes,
                // suppliers, bill of materials, substitutes, sizes or units attached. Unit of
                // measure 1 and prices including VAT are fixed for every imported row.
                Articoli.Model.Articoli articolo = new Articoli.Model.Articoli();
                articolo.ListaBarcode = new ObservableCollection<Articoli.Model.Articolibarcode>();
                articolo.ListaClifor = new ObservableCollection<Articoli.Model.Articoliclifor>();
                articolo.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
                articolo.ListaSostitutivi = new ObservableCollection<Articoli.Model.Articolisostitutivi>();
                articolo.ListaTaglie = new ObservableCollection<Articoli.Model.Articolitaglie>();
                articolo.ListaUm = new ObservableCollection<Articoli.Model.Articoliunitamisure>();
                articolo.IdUnitaMisura = 1;
                articolo.swPrezziIvati = true;
                articolo.Descrizione = oValore.ToString().Trim();
                oValore = excel.LeggiCella("AE" + i.ToString());
                // Column AE is read with no null check, so each row with a description in column A
                // must also have a code here.
                articolo.Codice = oValore.ToString().Trim();
                // Codes already in ListaArticoli are skipped completely. An existing article is
                // never updated, and its VAT, prices and barcode columns are not even read.
                ListaArticoli articoloAttuale = ListaArticoli.FirstOrDefault(x => x.Codice == articolo.Codice);
                if (articoloAttuale == null)
                {
                    oValore = excel.LeggiCella("O" + i.ToString());
                    articolo.CodiceIva = oValore.ToString().Trim();
                    // A VAT code written as "5" in the sheet is stored as "05", so it matches the
                    // two-digit code form. Any other value is stored as read after trimming.
                    if (articolo.CodiceIva == "5") articolo.CodiceIva = "05";

                    oValore = excel.LeggiCella("AJ" + i.ToString());
                    // Prices are optional. An empty cell leaves PrezzoAcquisto or PrezzoVendita at
                    // the model's default. Convert.ToDecimal uses the current culture to parse a
                    // text value.
                    if (oValore != null && !String.IsNullOrEmpty(oValore.ToString()))
                        articolo.PrezzoAcquisto = Convert.ToDecimal(oValore.ToString().Trim());
                    oValore = excel.LeggiCella("AZ" + i.ToString());
                    if (oValore != null && !String.IsNullOrEmpty(oValore.ToString()))
                        articolo.PrezzoVendita = Convert.ToDecimal(oValore.ToString().Trim());
                    // The article is saved before bridator barcode so that articolo.Id can be used as
                    // the barcode's IdArticolo.
                    provider.Aggiorna(articolo);

                    oValore = excel.LeggiCella("W" + i.ToString());
                    if (oValore != null && !String.IsNullOrEmpty(oValore.ToString()))
                    {
                        string barcode = oValore.ToString().Trim();
                        Articoli.Model.Articolibarcode articolobarcode = new Articoli.Model.Articolibarcode();
                        articolobarcode.IdArticolo = articolo.Id;
                        // The barcode type comes only from its length. For example, a 13-character
                        // value gets "13", an 8-character value gets "8", and any other length,
                        // such as 12, gets "39".
                        if (barcode.Length == 13)
                            articolobarcode.TipoBarCode = "13";
                        else if (barcode.Length == 8)
                            articolobarcode.TipoBarCode = "8";
                        else
                            articolobarcode.TipoBarCode = "39";
                        articolobarcode.BarCode = barcode;
                        provider.AggiornaBarcode(articolobarcode);
                    }
                }
            }
            excel.Close();
            // Reloads the articles so the new rows appear. The message then shows i - 1, the
            // number of rows read. For example, data in rows 1 to 50 stops at i = 51 and reports
            // 50, including rows skipped because their code already existed.
            CaricaArticoli(TipoRicercaAnagrafica.Codice);
            Mouse.OverrideCursor = Cursors.Arrow;
            System.Windows.MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }

        internal void SceltaFile()
        {
            // Opens the file picker at the UNC path \\server\shared-folder built from InfoGlobali,
            // filtered to xls. A null result means the dialog was cancelled, and
            // ImportPercorsoFile is left unchanged.
            string[] files = Varie.SceltaFile(@"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa, "xls");
            if (files == null)
                return;
            // Only the first selected file is kept, even if several were chosen.
            ImportPercorsoFile = files[0];
        }

        internal void StampeBarcode()
        {
            // Each time the page opens, the base-unit filter is turned on, the print list is
            // emptied and no price list is selected. With no price list, later loads keep each
            // entry's own PrezzoVendita.
            swUMBase = true;
            ListaArticoliStampaBarCode = new ObservableCollection<ArticoliStampaBarCode>();
            ListinoVendita = null;
            InfoPage.VediPage<UCArticoliStampaBarCode>(ListaUC, this);
            // With only one warehouse, it is selected automatically. This matters because the
            // pricing steps read IdDepositoGiacenza.Value, which must already be set once a price
            // list is chosen.
            if (ListaDepositi.Count() == 1)
                IdDepositoGiacenza = ListaDepositi.First().Id;
        }

        /// <summary>
        /// Empties the print list before leaving, so reopening the page or a later print starts
        /// from no rows.
        /// </summary>
        internal void EsciPageStampeBarcode()
        {
            ListaArticoliStampaBarCode = new ObservableCollection<ArticoliStampaBarCode>();
            EsciPageGestioneStampa();
        }

        internal void VisualizzaStampaBarCode()
        {
            FiltriArticoli = new FiltriArticoli();
            WPFFiltriArticoli wPFFiltriArticoli = new WPFFiltriArticoli();
            // FiltriArticoli is replaced by the dialog's result before DialogResult is checked, so
            // a cancelled dialog still changes the stored filters but leaves the current print
            // list as it was.
            FiltriArticoli = wPFFiltriArticoli.ShowDialog();
            if (wPFFiltriArticoli.DialogResult == false)
                return;

            ObservableCollection<ArticoliStampaBarCode> listaArticoliBarCode = new ObservableCollection<ArticoliStampaBarCode>();
            listaArticoliBarCode = provider.GetArticoliStampaBarCode();

            ListaArticoliStampaBarCode = new ObservableCollection<ArticoliStampaBarCode>();

            foreach (ArticoliStampaBarCode articolistampabarcode in listaArticoliBarCode)
            {
                // Rows with no barcode are never added, because a label without a code is useless
                // here.
                if (String.IsNullOrEmpty(articolistampabarcode.Barcode))
                {
                    continue;
                }
                else
                {
                    LibreriaMagazzino.Model.Articoli articolo = ArchiviProvider.GetArticolo(articolistampabarcode.Id);
                    bool swAdd = true;
                    // swAdd starts from the generic article filter, which is given the row's own
                    // attributes and the merchandise groups.
                    swAdd = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, articolistampabarcode.IdProduttore,
                        articolistampabarcode.IdCategoriaScontoAcquisti, articolistampabarcode.IdCategoriaScontoVendita, articolistampabarcode.IdGruppoMerce,
                        articolistampabarcode.IdFornitoreAbituale, articolistampabarcode.AreaGeografica, articolistampabarcode.AnnoProduzione, articolistampabarcode.DataFineUtilizzo,
                        articolistampabarcode.TipoArticolo, articolistampabarcode.htlTipoServizio);
                    // When swUMBase is on, a barcode linked to a specific unit is kept only if
                    // that unit is the article's base unit. For example, a box barcode on an
                    // article sold by the piece is dropped. Barcodes with no unit (null or 0)
                    // always pass this check.
                    if (swUMBase && !articolistampabarcode.IdUMBarcode.IsNullOrZero())
                        if (articolistampabarcode.IdUMBarcode != articolo.IdUnitaMisura)
                            swAdd = false;
                    if (swAdd) ListaArticoliStampaBarCode.Add(articolistampabarcode);
                }
            }

            // The prices in this block are worked out on ListaArticoliStampaBarCode after
            // filtering, so only the rows that will be printed are priced.
            if (ListinoVendita != null)
            {
                foreach (ArticoliStampaBarCode item in ListaArticoliStampaBarCode)
                {
                    LibreriaMagazzino.Model.Articoli articolo = ArchiviProvider.GetArticolo(item.Id);
                    if (!item.IdUMBarcode.IsNullOrZero())
                        item.UnitaMisura = articolo.ListaUnitaMisure.First(x => x.Id == item.IdUMBarcode.Value).Codice;

                    // Stock is worked out for the selected warehouse for the current year up to 31
                    // December. It supplies CostoUltimo and CostoAlto, which the price calculation
                    // may use for cost-based prices.
                    GiacenzeCalcolo giacenzaCalcolo = Giacenze.CalcoloGiacenze(articolo.Id, IdDepositoGiacenza.Value, DateTime.Now.Year, 1,
                         new DateTime(DateTime.Now.Year, 12, 31), DateTime.Now, DGMagazzino);

                    // The request is for a generic customer (IdCliente 0), quantity 1 and today's
                    // date. Every discount starts as null, so any discount present after the call
                    // comes from Prezzi.CalcoloPrezzoCLiente.
                    CalcoloPrezzi calcoloPrezzo = new CalcoloPrezzi()
                    {
                        IdCliente = 0,
                        Listino = ListinoVendita.Id,
                        IdArticolo = item.Id,
                        DataDocumento = DateTime.Now,
                        Quantita = 1,
                        IdCategoria = articolo.IdCategoriaScontoVendita,
                        IdProduttore = articolo.IdProduttore,
                        IdUnitaMisura = articolo.IdUnitaMisura,
                        CostoUltimo = giacenzaCalcolo.CostoUltimo,
                        CostoAlto = giacenzaCalcolo.CostoAlto,
                        TipoCalcolo = string.Empty,
                        Prezzo = 0,
                        Sconto01 = null,
                        Sconto02 = null,
                        Sconto03 = null,
                        ScontoImporto = null,
                        QuantitaPromozione = 0,
                        QuantitaSconto = 0,
                        TipoSconto = null,
                    };
                    // A barcode with its own unit asks for that unit's price. Its IdUnitaMisure
                    // replaces the article's base unit set in the request above.
                    if (!item.IdUMBarcode.IsNullOrZero())
                        calcoloPrezzo.IdUnitaMisura = articolo.ListaUnitaMisure.First(x => x.Id == item.IdUMBarcode.Value).IdUnitaMisure;

                    calcoloPrezzo = Prezzi.CalcoloPrezzoCLiente(calcoloPrezzo, DGMagazzino);
                    // For a price that includes VAT, the tax worked out by CalcoloImposta for the
                    // article's VAT code is taken off first. The rounding below then works on this
                    // reduced amount.
                    if (calcoloPrezzo.swPrezzoIvato == true)
                        calcoloPrezzo.Prezzo = calcoloPrezzo.Prezzo - Libreria.Varie.CalcoloImposta(calcoloPrezzo.Prezzo, articolo.CodiceIva, true);
                    // Rounds the cents up to the next 5 or 10. The tens of cents are kept and the
                    // units digit is set to 5 (for 0 to 5) or 10 (for 6 to 9). For example, 12.43
                    // becomes 12.45, 12.40 becomes 12.45, 12.47 becomes 12.50 and 12.99 becomes
                    // 13.00.
                    if (calcoloPrezzo.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                    {
                        decimal prezzoNuovoScontoArrotondato = calcoloPrezzo.Prezzo;
                        int centesimi = (int)(((calcoloPrezzo.Prezzo * 100) % 100));

                        prezzoNuovoScontoArrotondato -= centesimi / 100m;
                        int centesimi2 = centesimi % 10;
                        centesimi -= centesimi2;

                        if (centesimi2 >= 0 && centesimi2 <= 5)
                            centesimi2 = 5;
                        if (centesimi2 >= 6 && centesimi2 <= 9)
                            centesimi2 = 10;
                        centesimi += centesimi2;
                        calcoloPrezzo.Prezzo = prezzoNuovoScontoArrotondato + centesimi / 100m;
                    }

                    decimal prezzoUnitario = 0, prezzoIvato = 0, coefficienteScarico = 1;
                    // The price is divided by the unloading coefficient to get a per-unit price.
                    // For example, 24.00 with a coefficient of 12 gives 2.00. A null or 0
                    // coefficient, or swPrezzoPezzi set, leaves the divisor at 1.
                    if (!articolo.CoefficienteScarico.IsNullOrZero())
                        coefficienteScarico = articolo.CoefficienteScarico.Value;

                    if (articolo.swPrezzoPezzi == true)
                        coefficienteScarico = 1;

                    prezzoUnitario = (decimal)calcoloPrezzo.Prezzo;
                    prezzoUnitario = prezzoUnitario / coefficienteScarico;

                    prezzoUnitario = FunzioniNumeriche.Arrotonda(prezzoUnitario, (int)DGMagazzino.CifreDecimaliPrezzo);

                    // The three discounts are applied one after another, each to the price already
                    // reduced, and each discount amount is rounded. For example, 100.00 with 10%
                    // and then 5% gives 90.00 and then 85.50, not 85.00.
                    decimal percentuale = 100;
                    if (calcoloPrezzo.Sconto01 != null)
                    {
                        prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto01) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                    }
                    if (calcoloPrezzo.Sconto02 != null)
                    {
                        prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto02) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                    }
                    if (calcoloPrezzo.Sconto03 != null)
                    {
                        prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto03) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                    }

                    // A selling coefficient other than null, 0 or 1 multiplies the discounted
                    // price. For example, 85.50 × 2 gives 171.00.
                    if (!articolo.CoefficienteVendita.IsNullOrZero() && articolo.CoefficienteVendita != 1)
                    {
                        prezzoUnitario = (prezzoUnitario * articolo.CoefficienteVendita).ToDecimal();
                    }
                    prezzoUnitario = FunzioniNumeriche.Arrotonda(prezzoUnitario, 2);
                    prezzoIvato = FunzioniNumeriche.Arrotonda(prezzoUnitario, (int)DGMagazzino.CifreDecimaliPrezzoIvato);

                    // A result of 0 leaves the entry's existing PrezzoVendita, so an article with
                    // no price in the list keeps its master price.
                    if (prezzoIvato != 0)
                        item.PrezzoVendita = prezzoIvato;
                }
            }
        }

        internal void AggiungiStampaBarcode()
        {
            string barcode = string.Empty;
            InputBox finestra = new InputBox("Codice a barre", TipoTexbox.Testo, 20);
            finestra.ShowDialog();
            // An empty entry does nothing. A 12-character code is padded with a leading zero
            // before the lookup in ElencoBarCode.
            if (!String.IsNullOrEmpty(finestra.Valore.ToString()))
            {
                barcode = finestra.Valore.ToString();
                //il barcode è a 12 caratteri quindi aggiungo 0 per renderlo a 13
                if (barcode.Trim().Length == 12) 
                    barcode = "0" + barcode;
                Articoli.Model.ListaBarcode articolobarcode = ElencoBarCode.FirstOrDefault(x => x.CodiceBarCode == barcode);
                // A barcode not found in ElencoBarCode is ignored with no message.
                if (articolobarcode != null)
                {
                    ArticoliStampaBarCode itema = new ArticoliStampaBarCode();
                    
                    LibreriaMagazzino.Model.Articoli articolo = ArchiviProvider.GetArticolo(articolobarcode.IdArticolo);
                    // An entry is matched by barcode id, not by article, so two different barcodes
                    // of the same article give two label rows. Scanning a barcode already in the
                    // list does not change its quantity.
                    if (ListaArticoliStampaBarCode.FirstOrDefault(x => x.IdBarcode == articolobarcode.Id) == null)
                    {
                        // A new entry starts selected with one copy, and its fields are copied
                        // from the article master and the barcode record.
                        itema.swSelezione = true;
                        itema.Id = articolo.Id;
                        itema.Codice = articolo.Codice;
                        itema.IdProduttore = articolo.IdProduttore;
                        itema.Produttore = articolo.Produttore;
                        itema.Descrizione = articolo.Descrizione;
                        itema.IdUMBarcode = articolobarcode.IdArticoliUnitaMisure;
                        itema.UnitaMisura = articolo.UnitaMisura;
                        itema.IdGruppoMerce = articolo.IdGruppoMerce;
                        itema.PrezzoAcquisto = articolo.PrezzoAcquisto;
                        itema.IdCategoriaScontoAcquisti = articolo.IdCategoriaScontoAcquisti;
                        itema.PrezzoVendita = articolo.PrezzoVendita;
                        itema.IdCategoriaScontoVendita = articolo.IdCategoriaScontoVendita;
                        itema.IdFornitoreAbituale = articolo.IdFornitoreAbituale;
                        itema.AreaGeografica = articolo.AreaGeografica;
                        itema.AnnoProduzione = articolo.AnnoProduzione;
                        itema.TipoArticolo = articolo.TipoArticolo;
                        itema.htlTipoServizio = articolo.htlTipoServizio;
                        itema.DataFineUtilizzo = articolo.DataFineUtilizzo;
                        itema.IdBarcode = articolobarcode.Id;
                        itema.TipoBarCode = articolobarcode.TipoBarCode;
                        itema.Barcode = articolobarcode.CodiceBarCode;
                        itema.Quantita = 1;
                        ListaArticoliStampaBarCode.Add(itema);
                    }
                    else
                    {
                        // An existing entry is taken from the list so that its price is still
                        // refreshed below when a price list is set.
                        itema = ListaArticoliStampaBarCode.First(x => x.IdBarcode == articolobarcode.Id);
                    }
                    // Uses the same pricing steps as VisualizzaStampaBarCode (base price, VAT
                    // removal, rounding to 5 or 10 cents, coefficient, discounts, selling
                    // coefficient), applied to this single entry. Changes to one copy must be made
                    // in the other as well.
                    if (ListinoVendita != null)
                    {
                        if (!itema.IdUMBarcode.IsNullOrZero())
                            itema.UnitaMisura = articolo.ListaUnitaMisure.First(x => x.Id == itema.IdUMBarcode.Value).Codice;

                        // IdDepositoGiacenza must have a value here once a price list is chosen,
                        // since .Value is read without a check.
                        GiacenzeCalcolo giacenzaCalcolo = Giacenze.CalcoloGiacenze(articolo.Id, IdDepositoGiacenza.Value, DateTime.Now.Year, 1, 
                             new DateTime(DateTime.Now.Year, 12, 31), DateTime.Now, DGMagazzino);

                        CalcoloPrezzi calcoloPrezzo = new CalcoloPrezzi()
                        {
                            IdCliente = 0,
                            Listino = ListinoVendita.Id,
                            IdArticolo = itema.Id,
                            DataDocumento = DateTime.Now,
                            Quantita = 1,
                            IdCategoria = articolo.IdCategoriaScontoVendita,
                            IdProduttore = articolo.IdProduttore,
                            IdUnitaMisura = articolo.IdUnitaMisura,
                            CostoUltimo = giacenzaCalcolo.CostoUltimo,
                            CostoAlto = giacenzaCalcolo.CostoAlto,
                            TipoCalcolo = string.Empty,
                            Prezzo = 0,
                            Sconto01 = null,
                            Sconto02 = null,
                            Sconto03 = null,
                            ScontoImporto = null,
                            QuantitaPromozione = 0,
                            QuantitaSconto = 0,
                            TipoSconto = null,
                        };
                        if (!itema.IdUMBarcode.IsNullOrZero())
                            calcoloPrezzo.IdUnitaMisura = articolo.ListaUnitaMisure.First(x => x.Id == itema.IdUMBarcode.Value).IdUnitaMisure;

                        calcoloPrezzo = Prezzi.CalcoloPrezzoCLiente(calcoloPrezzo, DGMagazzino);
                        if (calcoloPrezzo.swPrezzoIvato == true)
                            calcoloPrezzo.Prezzo = calcoloPrezzo.Prezzo - Libreria.Varie.CalcoloImposta(calcoloPrezzo.Prezzo, articolo.CodiceIva, true);
                        // The cent rounding works as in the list version. For example, 7.32 gives
                        // 7.35 and 7.36 gives 7.40.
                        if (calcoloPrezzo.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                        {
                            decimal prezzoNuovoScontoArrotondato = calcoloPrezzo.Prezzo;
                            int centesimi = (int)(((calcoloPrezzo.Prezzo * 100) % 100));

                            prezzoNuovoScontoArrotondato -= centesimi / 100m;
                            int centesimi2 = centesimi % 10;
                            centesimi -= centesimi2;

                            if (centesimi2 >= 0 && centesimi2 <= 5)
                                centesimi2 = 5;
                            if (centesimi2 >= 6 && centesimi2 <= 9)
                                centesimi2 = 10;
                            centesimi += centesimi2;
                            calcoloPrezzo.Prezzo = prezzoNuovoScontoArrotondato + centesimi / 100m;
                        }

                        decimal prezzoUnitario = 0, prezzoIvato = 0, coefficienteScarico = 1;
                        if (!articolo.CoefficienteScarico.IsNullOrZero())
                            coefficienteScarico = articolo.CoefficienteScarico.Value;

                        if (articolo.swPrezzoPezzi == true)
                            coefficienteScarico = 1;

                        prezzoUnitario = (decimal)calcoloPrezzo.Prezzo;
                        prezzoUnitario = prezzoUnitario / coefficienteScarico;

                        prezzoUnitario = FunzioniNumeriche.Arrotonda(prezzoUnitario, (int)DGMagazzino.CifreDecimaliPrezzo);

                        decimal percentuale = 100;
                        if (calcoloPrezzo.Sconto01 != null)
                        {
                            prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto01) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                        }
                        if (calcoloPrezzo.Sconto02 != null)
                        {
                            prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto02) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                        }
                        if (calcoloPrezzo.Sconto03 != null)
                        {
                            prezzoUnitario = prezzoUnitario - FunzioniNumeriche.Arrotonda((decimal)((prezzoUnitario * calcoloPrezzo.Sconto03) / percentuale).ToDecimal(), (int)DGMagazzino.CifreDecimaliPrezzo);
                        }

                        if (!articolo.CoefficienteVendita.IsNullOrZero() && articolo.CoefficienteVendita != 1)
                        {
                            prezzoUnitario = (prezzoUnitario * articolo.CoefficienteVendita).ToDecimal();
                        }
                        prezzoUnitario = FunzioniNumeriche.Arrotonda(prezzoUnitario, 2);
                        prezzoIvato = FunzioniNumeriche.Arrotonda(prezzoUnitario, (int)DGMagazzino.CifreDecimaliPrezzoIvato);

                        // As in the list version, a computed price of 0 keeps the price copied
                        // from the article.
                        if (prezzoIvato != 0)
                            itema.PrezzoVendita = prezzoIvato;
                    }

                    
                }
            }
        }

        internal void ImpostaCopieBarcode(ArticoliStampaBarCode articolistampabarcode)
        {
            // The prompt starts with the current copy count and allows up to 2 decimals.
            decimal quantitaUmArt = articolistampabarcode.Quantita;
            decimal? valoreQta = VarieMagazzino.InputDecimali("Quantità inventariata " + articolistampabarcode.Descrizione, quantitaUmArt, 0, 2);
            // A cancelled or zero entry keeps the existing count. Otherwise the cast to int
            // truncates, so 2.7 gives 2 copies and 0.5 gives 0 copies.
            if (!valoreQta.IsNullOrZero())
                articolistampabarcode.Quantita = (int)valoreQta;
        }
        #endregion
    }
}
