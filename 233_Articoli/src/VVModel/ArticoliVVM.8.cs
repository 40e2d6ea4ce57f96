/*
 * Builds the stock card for the current item in one deposit and year: it reads the movements,
 * carries a running quantity, value and unit price through them, and derives per-row holding days
 * and a totals row. From those totals it writes average stock, rotation index and average holding
 * duration as text lines showing each formula and its numbers. It does the same for reorder level
 * and economic purchase lot, using the previous year's sales. The same partial class also saves,
 * deletes and loads price lists for the item. It builds the side panel of page buttons for the
 * user's module and licence, where each button's action switches the shown page with this view
 * model as its context.
 */
using Articoli.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Media3D;
using System.Windows.Threading;
using static Libreria.FunzioniNumeriche;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        #region ARTICOLI SCHEDA

        /// <summary>
        /// Fills ListaMovimentiArticolo, ListaMovimentiArticoloTotali and the IndiceRotazione,
        /// LivelloRiordino and LottoEconomicoAcquisto text properties for ItemCorrente, using the
        /// Giacenza* selection properties and DGMagazzino for rounding digits.
        /// </summary>
        internal void CalcoloSchedaArticolo()
        {
            // Percentage divisor: GiacenzaIncremento is read as a percent and divided by this
            // value.
            int valorino = 100;

            // The list is emptied first, so when no deposit is selected the card shows no rows.
            ListaMovimentiArticolo = new ObservableCollection<ListaMovimentiArticolo> { };

            // All computation needs a deposit. With GiacenzaIdDeposito null or zero, only the list
            // is reset; the totals row and the formula texts keep their previous values.
            if (!IsNullOrZero(GiacenzaIdDeposito))
            {
                // Running state across rows, in order: the current unit price used to value sales,
                // the quantity in stock and the stock value.
                decimal? ultimoprezzo = null;
                decimal? ultimaquantita = null;
                decimal? ultimototale = null;

                // Reads movements for the item, deposit, year and section up to GiacenzaDataFine.
                // The loops below assume they come in delivery-date order.
                ListaMovimentiArticolo = provider.LeggiMovimentiArticolo(ItemCorrente.Id, (int)GiacenzaIdDeposito, GiacenzaEsercizio, GiacenzaSezionale,
                                                                         DGMagazzino.CifreDecimaliPrezzo, GiacenzaDataFine);

                foreach (ListaMovimentiArticolo x in ListaMovimentiArticolo)
                {
                    // The first row with a purchase price opens the running figures from that row
                    // alone; sales seen earlier are overwritten here.
                    if (!IsNullOrZero(x.AcquistoPrezzoUnitario) && IsNullOrZero(ultimoprezzo))
                    {
                        ultimoprezzo = x.AcquistoPrezzoUnitario;
                        x.GiacenzaQuantita = x.AcquistoQuantita;
                        x.GiacenzaTotale =Arrotonda( ToDecimal(x.AcquistoTotale ),2);
                        ultimaquantita = x.GiacenzaQuantita;
                        ultimototale = x.GiacenzaTotale;
                    }
                    else if (!IsNullOrZero(x.AcquistoPrezzoUnitario) && !IsNullOrZero(ultimoprezzo))
                    {
                        // A later priced purchase adds its quantity and total to the running
                        // figures, with the total rounded to 2 places.
                        x.GiacenzaQuantita = AggiungiValore(ultimaquantita, x.AcquistoQuantita);

                        x.GiacenzaTotale = Arrotonda( ToDecimal( AggiungiValore(ultimototale ,  x.AcquistoTotale)),2);
                        
                        // The new price divides this row's purchase total by the running quantity
                        // after the purchase, rounded to CifreDecimaliPrezzo places. Value throws
                        // if the result is null, and a zero quantity makes the division throw.
                        ultimoprezzo = Arrotonda((x.AcquistoTotale / x.GiacenzaQuantita).Value,(int)DGMagazzino.CifreDecimaliPrezzo)  ;
                        ultimaquantita = x.GiacenzaQuantita;
                        ultimototale = x.GiacenzaTotale;
                    }

                    // A sale is valued at the current running price. The purchase part of the same
                    // row has already been applied above, so a row with both buys first and then
                    // sells.
                    if (!IsNullOrZero(x.VenditaQuantita))
                    {
                        x.VenditaPrezzoUnitario = ultimoprezzo;
                        // Example: price 2.50 and 4 units sold give a sale total of 10.00, which
                        // is then taken off the running quantity and value.
                        x.VenditaTotale = Arrotonda( ToDecimal( x.VenditaPrezzoUnitario * x.VenditaQuantita), 2);


                        x.GiacenzaQuantita = SottraiValore(ultimaquantita , x.VenditaQuantita);  
                        x.GiacenzaTotale = SottraiValore(ultimototale , x.VenditaTotale );

                        ultimaquantita = x.GiacenzaQuantita;
                        ultimototale = x.GiacenzaTotale;
                    }

                    // Shown date uses the short date format of the current culture.
                    x.DataVisualizzazione = x.DataConsegnaMerce.ToShortDateString();
                    x.Separatore = "││";
                }

                // Each row's holding days run from bridator delivery date to the next row's, counting
                // both ends, so a boundary day is counted twice. Example: deliveries on the 1st
                // and 5th give 5 days for the first row. The last row runs to GiacenzaDataFine,
                // also inclusive.
                for (int i = 1; i <= ListaMovimentiArticolo.Count(); i++)
                {
                    // x is the row whose days are set. y is the next row, or the same row when x
                    // is the last one.
                    ListaMovimentiArticolo x = ListaMovimentiArticolo[i -1];
                    ListaMovimentiArticolo y = new ListaMovimentiArticolo();
                    if (i == ListaMovimentiArticolo.Count())
                    {
                        y = ListaMovimentiArticolo[i - 1];
                        y.GiacenzaGiorni = GiacenzaDataFine.Subtract( y.DataConsegnaMerce).Days + 1;
                        
                        // Unit-days for the row: for example 10 units held for 5 days give 50.
                        y.GiacenzaPerGiorni = y.GiacenzaQuantita * (decimal)y.GiacenzaGiorni;
                    }
                    else
                    {
                        y = ListaMovimentiArticolo[i]; 
                        x.GiacenzaGiorni = y.DataConsegnaMerce.Subtract(x.DataConsegnaMerce).Days + 1;

                        x.GiacenzaPerGiorni = x.GiacenzaQuantita * (decimal)x.GiacenzaGiorni;
                    }
                }

                // The totals go in their own one-item collection, not in the movement list.
                ListaMovimentiArticoloTotali = new ObservableCollection<ListaMovimentiArticolo> { };
                ListaMovimentiArticolo totali = new ListaMovimentiArticolo();
                totali.DataVisualizzazione = "TOTALI";
                // Sum over nullable decimals skips null values, so rows without a purchase or a
                // sale add nothing.
                totali.AcquistoQuantita = ListaMovimentiArticolo.Sum(x => x.AcquistoQuantita);
                totali.AcquistoTotale = ListaMovimentiArticolo.Sum(x => x.AcquistoTotale);
                totali.VenditaQuantita = ListaMovimentiArticolo.Sum(x => x.VenditaQuantita);
                totali.VenditaTotale = ListaMovimentiArticolo.Sum(x => x.VenditaTotale);

                // Closing stock is total purchases minus total sales, not the running figure of
                // the last row.
                totali.GiacenzaQuantita =totali.AcquistoQuantita - totali.VenditaQuantita;
                totali.GiacenzaTotale = totali.AcquistoTotale - totali.VenditaTotale;

                totali.GiacenzaGiorni = ListaMovimentiArticolo.Sum(x => x.GiacenzaGiorni);
                totali.GiacenzaPerGiorni = ListaMovimentiArticolo.Sum(x => x.GiacenzaPerGiorni);

                totali.Separatore = "││";
                
                ListaMovimentiArticoloTotali.Add(totali);

                // All texts are cleared before rebuilding, so sections skipped below, such as
                // reorder when GiorniCoperturaFabbisogno is 0, show blank instead of old results.
                IndiceRotazione01 = string.Empty;
                IndiceRotazione02 = string.Empty;
                IndiceRotazione03 = string.Empty;

                LivelloRiordino01 = string.Empty;
                LivelloRiordino02 = string.Empty;
                LivelloRiordino03 = string.Empty;
                LivelloRiordino04 = string.Empty;

                LottoEconomicoAcquisto01 = string.Empty;
                LottoEconomicoAcquisto02 = string.Empty;


                // Average stock is total unit-days over total days: 50 over 10 days gives 5. With
                // no rows, both totals are 0 and the decimal division throws.
                IndiceRotazione01 = "Giacenza media (GM) = " + totali.GiacenzaPerGiorni.ToString().Trim() + "/" + totali.GiacenzaGiorni.ToString().Trim() + " = ";
                decimal giacmedia = Arrotonda(ToDecimal( totali.GiacenzaPerGiorni / (decimal)totali.GiacenzaGiorni), (int)DGMagazzino.CifreDecimaliPrezzo);
                IndiceRotazione01 +=giacmedia.ToString().Trim(); 

                IndiceRotazione02 = "Indice di rotazione = Vendite/GM = " + totali.VenditaQuantita.ToString().Trim() + "/" + giacmedia.ToString().Trim() + " = ";
                // Rotation index is quantity sold over average stock: 20 sold against an average
                // of 5 gives 4. It throws if the average rounds to 0.
                decimal indicerotazione = Arrotonda(ToDecimal(totali.VenditaQuantita / giacmedia), (int)DGMagazzino.CifreDecimaliPrezzo);
                IndiceRotazione02 += indicerotazione.ToString().Trim(); 

                IndiceRotazione03 = "Durata giacenza media = " + totali.GiacenzaGiorni.ToString().Trim() + "/" + indicerotazione.ToString().Trim() + " = "; 
                // Average holding duration is total days over the rotation index: 10 days over 4
                // gives 2.5.
                decimal durata = Arrotonda( ToDecimal(totali.GiacenzaGiorni /(decimal) indicerotazione), (int)DGMagazzino.CifreDecimaliPrezzo);
                IndiceRotazione03 += durata.ToString().Trim();

                ////---------Livello di riordino-----------------------------------------------
                var vendmovdaagg = provider.LeggiMovimentiArticolo(ItemCorrente.Id, (int)GiacenzaIdDeposito, GiacenzaEsercizio -1, GiacenzaSezionale,
                                                         DGMagazzino.CifreDecimaliPrezzo, new DateTime(GiacenzaEsercizio - 1, 12, 31));



                // Sales quantity of the previous year, read up to 31 December of that year, is the
                // base for reorder and purchase-lot figures.
                decimal ve = ToDecimal(vendmovdaagg.Sum(x => x.VenditaQuantita) );
                // Grows the sales by GiacenzaIncremento percent: 1000 with 10 gives 1000 + 100 =
                // 1100.
                if (!IsNullOrZero(GiacenzaIncremento))  ve = ve + Arrotonda(ToDecimal(ve * GiacenzaIncremento / (decimal)valorino), (int)DGMagazzino.CifreDecimaliPrezzo);

                // Daily average over a fixed 365 days: 1095 gives 3.
                decimal venmediegiorn = Arrotonda(ve / new decimal(365),(int)DGMagazzino.CifreDecimaliPrezzo);
                LivelloRiordino01 = "Vendite medie giornaliere (VMG) = " + ve.ToString().Trim() + "/365 = ";
                LivelloRiordino01 += venmediegiorn.ToString().Trim();

                // Reorder figures are written only when coverage days are set. Safety stock is
                // daily sales times those days: 3 * 10 = 30.
                if (GiorniCoperturaFabbisogno != 0)
                {
                    LivelloRiordino02 = "Scorta di sicurezza (VMG*GCF) = " + venmediegiorn.ToString().Trim() + "*" + GiorniCoperturaFabbisogno.ToString().Trim() + " = ";
                    decimal scortasic = Arrotonda(venmediegiorn * (decimal)GiorniCoperturaFabbisogno, (int)DGMagazzino.CifreDecimaliPrezzo);
                    LivelloRiordino02 += scortasic.ToString().Trim();

                    // Stays 0 when GiorniRiapprovvigionamento is 0, so the reorder level is then
                    // just the safety stock.
                    decimal scortaperiodo = 0;
                    if (GiorniRiapprovvigionamento != 0)
                    {
                        LivelloRiordino03 = "Scorta periodo (VMG*GR) = " + venmediegiorn.ToString().Trim() + "*" + GiorniRiapprovvigionamento.ToString().Trim() + " = ";
                        scortaperiodo = Arrotonda(venmediegiorn * (decimal)GiorniRiapprovvigionamento, (int)DGMagazzino.CifreDecimaliPrezzo);
                        LivelloRiordino03 += scortaperiodo.ToString().Trim();
                    }
                    LivelloRiordino04 = "Livello riordino (ss+sp) = " + scortasic.ToString().Trim() + "+" + scortaperiodo.ToString().Trim() + " = "; 
                    // Reorder level adds both stocks: 30 + 21 (3 * 7 resupply days) = 51.
                    decimal livelloriordino = Arrotonda(scortasic + scortaperiodo, (int)DGMagazzino.CifreDecimaliPrezzo);
                    LivelloRiordino04 +=  livelloriordino.ToString().Trim();
                }

                //-----------Lotto economico di acquisto ------------------------

               GiacenzeCalcolo giac = LibreriaMagazzino.Giacenze.CalcoloGiacenze(ItemCorrente.Id, (int)GiacenzaIdDeposito, GiacenzaEsercizio,
                                                                      (short)1, new DateTime(GiacenzaEsercizio, 12, 31), new DateTime(GiacenzaEsercizio, 12, 31), DGMagazzino);

                // Annual need is the previous year's sales (after the increase) plus this year's
                // closing stock minus its opening quantity, both from CalcoloGiacenze at 31
                // December of GiacenzaEsercizio.
                LottoEconomicoAcquisto01 = "Fabbisogno annuo (Vendite annue + Rimanenze finali - esistenza iniziale)(FA) = " +
                                                               ve.ToString().Trim() + "+" + giac.Esistenza.ToString().Trim() + "-" +
                                                               giac.InizialeQuantita.ToString().Trim() + " = ";
                decimal fabbisogno = Arrotonda(ve + giac.Esistenza - giac.InizialeQuantita, (int)DGMagazzino.CifreDecimaliPrezzo);
                LottoEconomicoAcquisto01 += fabbisogno.ToString().Trim();

                LottoEconomicoAcquisto02 = "Lotto economico acquisto (√ 2*FA*CO/CS*CU) √2*" + fabbisogno.ToString().Trim();

                // Numerator of the lot formula, 2 * FA, then times the order cost.
                decimal primaparte = new decimal(2) * fabbisogno;

                // When CostoUnitarioOrdine is 0 its factor is left out of both the text and the
                // numerator, not multiplied in as zero.
                if (CostoUnitarioOrdine != 0)
                {
                    LottoEconomicoAcquisto02 += "*" + CostoUnitarioOrdine.ToString().Trim();
                    primaparte = primaparte * CostoUnitarioOrdine;
                }

                // The unit cost is the running price on the last movement row. If that row holds
                // no sale bridator price is null, the denominator is zero and the division throws.
                // Last() also throws on an empty list.
                LottoEconomicoAcquisto02 += "/" + ListaMovimentiArticolo.Last().VenditaPrezzoUnitario.ToString().Trim();
                // Denominator starts from the last row's running sale price, converted by
                // ToDecimal.
                decimal secondaparte = ToDecimal(ListaMovimentiArticolo.Last().VenditaPrezzoUnitario);

                if (CostoStoccaggio != 0)
                {
                    // The storage cost is a percent. The text shows it divided by 100 and rounded
                    // to 2 places, while the computation uses the unrounded ratio.
                    LottoEconomicoAcquisto02 += "*" + Arrotonda(CostoStoccaggio / new decimal(100),2).ToString().Trim();
                    secondaparte = secondaparte * (CostoStoccaggio / new decimal(100));
                }


                // Example: FA 1000 and CO 50 give 100000. CU 10 and CS 20 (0.2) give 2. The
                // radicand is 50000.
                decimal radicando =  primaparte / secondaparte;

                // The square root goes through double and is rounded to CifreDecimaliQuantita
                // places, because the lot is a quantity: the root of 50000 gives 223.61 with two
                // digits.
                radicando = Arrotonda((decimal)Math.Sqrt((double)radicando), (int)DGMagazzino.CifreDecimaliQuantita);

                LottoEconomicoAcquisto02 += " = " + radicando.ToString().Trim();
            }
                      
        }

        #endregion

        /// <summary>
        /// Saves the edited Listino, reloads the item's price lists, and replaces Listino with a
        /// blank one so the entry fields start empty.
        /// </summary>
        internal void AggiornaListino()
        {
            provider.AggiornaListino(Listino);
            ElencoListini = LeggiListino(ItemCorrente.Id);
            Listino = new Listini();
        }

        internal void CancellaListino()
        {
            // The default button is No. Answering No leaves the price list and the list untouched.
            if (MessageBox.Show("Confermi la cancellazione del listino? ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) ==
                                                                                       MessageBoxResult.No) return;

            // Deletes, then reloads and clears in the same way as AggiornaListino.
            provider.CancellaListino(Listino);
            ElencoListini = LeggiListino(ItemCorrente.Id);
            Listino = new Listini();
        }

        /// <summary>
        /// Despite bridator name, the parameter receives the item id.
        /// </summary>
        ObservableCollection<Listini> LeggiListino(int idlistino)
        {
            // Loads the price lists and fills each one's UM with the code of its unit of measure.
            ObservableCollection<Listini> elencoListini = provider.LeggiListini(idlistino);

            foreach (Listini x in elencoListini)
            {
                // Rows without a unit keep UM as loaded. First throws if a unit id is missing from
                // ListaUnitaMisure.
                if (!IsNullOrZero(x.IdUnitaMisura))
                    x.UM = ListaUnitaMisure.First(u => u.Id == x.IdUnitaMisura).Codice;
            }

            return elencoListini;
        }

        /// <summary>
        /// Loads the customer price lists into ListiniClienti before opening the window, which gets
        /// this view model as its context.
        /// </summary>
        internal void LeggiListinoClienti(int? idlistino)
        {
            // The cast throws if idlistino is null.
            ListiniClienti = provider.LeggiListiniClienti( (int)idlistino);
            
            WPFArticoliListinoClienti w = new WPFArticoliListinoClienti(this);
            // ShowDialog blocks until the window is closed.
            w.ShowDialog();
        }

       
        #region PROPERTIES
        /// <summary>
        /// Raises PropertyChanged for the named property when any handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        /// <summary>
        /// Rebuilds the side panel from scratch. It is emptied, made visible and has its active
        /// button reset before the buttons for the current item and user are added.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
             Pannello.BottoneAttivo = "";

            // These three pages are always offered.
            Pannello.AggiungiBottone("Anagrafica", new Action(RichiamoAnagrafica));
            Pannello.AggiungiBottone("Altri dati", new Action(RichiamoAltriDati));
            Pannello.AggiungiBottone("Annotazioni", new Action(RichiamoAnnotazioni));
            // Usable width of the primary screen: bridator width less 50 and less any space taken on
            // the right, such as a docked taskbar.
            double dim = System.Windows.SystemParameters.PrimaryScreenWidth - 50 -(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);
            // The image page gets bridator own button when the item has no image, or when the usable
            // width is below 1591.
            if (!(ItemCorrente != null && (ItemCorrente == null || !string.IsNullOrEmpty(ItemCorrente.Immagine))) || dim  < 1591) Pannello.AggiungiBottone("Immagine", new Action(RichiamoImmagini));
            
            // Module 13 gets only the barcode page. Module 3, below, gets barcode plus the full
            // set of item pages.
            if (Libreria.InfoGlobali.ModuloUtente == 13) Pannello.AggiungiBottone("Codici a barre", new Action(RichiamoBarcode));

            if (Libreria.InfoGlobali.ModuloUtente == 3)
            {
                Pannello.AggiungiBottone("Codici a barre", new Action(RichiamoBarcode));
                Pannello.AggiungiBottone("Distinta base", new Action(RichiamoDistintaBase)); 
                Pannello.AggiungiBottone("Sostitutivi", new Action(RichiamoSostitutivi));
                Pannello.AggiungiBottone("Categorie sconti", new Action(RichiamoCategorieSconti));
                // Optional pages are added only when controlloattivazionemodulo returns true for
                // their number on today's date.
                if (Libreria.Varie.controlloattivazionemodulo(79,System.DateTime.Today ) == true) Pannello.AggiungiBottone("Taglie e colori", new Action(RichiamoTaglieColori));
                Pannello.AggiungiBottone("Codici clienti/Fornitori", new Action(RichiamoClifor));
                // Alternative units are offered only when more than one unit of measure is loaded.
                if (ListaUnitaMisure.Count() > 1) Pannello.AggiungiBottone("Unita Misure alternative", new Action(RichiamoUnitaMisure));


                if (Libreria.Varie.controlloattivazionemodulo(73, System.DateTime.Today) == true) Pannello.AggiungiBottone("Utf", new Action(RichiamoUtf));
                if (Libreria.Varie.controlloattivazionemodulo(74, System.DateTime.Today) == true) Pannello.AggiungiBottone("Sian", new Action(RichiamoSian));
                if (Libreria.Varie.controlloattivazionemodulo(76, System.DateTime.Today) == true) Pannello.AggiungiBottone("Conai", new Action(RichiamoConai));

                Pannello.AggiungiBottone("Ricambi/Consumabili", new Action(RichiamoRicambiConsumabili));

                // Uses the one-argument overload, and when it returns true it adds four pages
                // together.
                if (Libreria.Varie.controlloattivazionemodulo( 6) == true)
                {
                    Pannello.AggiungiBottone("Hotel", new Action(RichiamoHotel));
                    Pannello.AggiungiBottone("Reparti", new Action(RichiamoReparti));
                    Pannello.AggiungiBottone("Traduzioni", new Action(RichiamoTraduzioni));
                    Pannello.AggiungiBottone("Descr. Analitica", new Action(RichiamoDescrizioneAnalitica));
                } 
            }

            if (Libreria.InfoGlobali.ModuloUtente == 10)
                Pannello.AggiungiBottone("Interno", new Action(RichiamoInterno));
            // Stock and net price list pages are added for every user. The card page needs
            // LicenzaUso "176" or debug mode.
            Pannello.AggiungiBottone("Giacenze", new Action(RichiamoGiacenze));

            if (Libreria.InfoGlobali.LicenzaUso == "176"|| Libreria.InfoGlobali.ModalitaDebug)
            Pannello.AggiungiBottone("Scheda", new Action(RichiamoScehda));

            Pannello.AggiungiBottone("Listini netti", new Action(RichiamoListiniNetti));
        }

  

        private void RichiamoAnagrafica()
        {
            // Each Richiamo method switches the displayed page to its user control through
            // CambiaPage, passing ListaUC and this view model.
            Libreria.InfoPage.CambiaPage<UCArticoliGestione>(this.ListaUC, this);
        }
        private void RichiamoAltriDati()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliAltriDati>(ListaUC, this);
        }
        private void RichiamoAnnotazioni()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliAnnotazioni>(ListaUC, this);
        }
        private void RichiamoImmagini()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliImmagine>(ListaUC, this);
        }
        private void RichiamoBarcode()
        {
            // Clears the previous barcode and bridator picture so the page never shows the last item's
            // code.
            ItemBarcodeCorrente = null;
            if (UCAB != null) UCAB.ImgBarcode.Source = null;
            Libreria.InfoPage.CambiaPage<UCArticoliBarcode>(ListaUC, this);
        }
        private void RichiamoDistintaBase()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliDistintabase>(ListaUC, this);
        }
        private void RichiamoSostitutivi()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliSostitutivi>(ListaUC, this);
        }
        private void RichiamoCategorieSconti()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliCategorieSconti>(ListaUC, this);
        }
        private void RichiamoTaglieColori()
        {
           Libreria.InfoPage.CambiaPage<UCArticoliTaglieColori>(ListaUC, this);
        }
        private void RichiamoClifor()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliClientiFornitori>(ListaUC, this);
        }
        private void RichiamoUnitaMisure()
        {
            Libreria.InfoPage.CambiaPage<UCArticolUnitaMisure>(ListaUC, this);
        }   
        private void RichiamoFitofarmaci()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliFitoFarmaci>(ListaUC, this);
        }
        private void RichiamoUtf()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliUtf>(ListaUC, this);
        }
        private void RichiamoSian()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliSian>(ListaUC, this);
        }
        private void RichiamoConai()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliConai>(ListaUC, this);
        }
        private void RichiamoRicambiConsumabili()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliRicambiConsumabili>(ListaUC, this);
        }
        private void RichiamoHotel()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliHotel>(ListaUC, this);
        }
        private void RichiamoReparti()
        {
            // Loads the data the page needs before switching. StrutturaCorrente is the structure
            // of the current company, or null if none matches.
            this.ListaStrutture = this.provider.CaricaStruttureRicettive();
            this.StrutturaCorrente = this.ListaStrutture.FirstOrDefault(x => x.IdAzienda == this.AziendaCorrente.Id);
            this.CaricaServiziReparti();
            this.ListaReparti = this.provider.CaricaReparti();
            // The new-entry command can always execute.
            this.NuovoServiziRepartiCommand = new Controlli.Command.DelegateCommand(new Action<object>((o) => this.NuovoServiziReparti()),(o) => true);
            Libreria.InfoPage.CambiaPage<UCArticoliRepartiVisualizza>(this.ListaUC, this);
        }

        private void RichiamoTraduzioni()
        {
            // A new UCAT control is created on each call, after the translations are loaded.
            this.CaricaServiziTraduzioni();
            this.UCAT = new UCArticoliTraduzioni();
            Libreria.InfoPage.CambiaPage<UCArticoliTraduzioni>(this.ListaUC, this);
        }

        private void RichiamoDescrizioneAnalitica()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliDescrizioneAnalitica>(this.ListaUC, this);
        }
        private void RichiamoInterno()
        {
            Libreria.InfoPage.CambiaPage<UCArticoliInterno>(ListaUC, this);
        }
        private void RichiamoGiacenze()
        {
            // The stock page opens on the year after the last closing, section 1. Value throws if
            // AnnoUltimaChiusura is null.
            GiacenzaEsercizio = DGMagazzino.AnnoUltimaChiusura.Value + 1;
            GiacenzaSezionale = 1;
            // Stock data is computed before the page is switched, so the page opens with it
            // already filled.
            VisualizzaGiacenze();
            Libreria.InfoPage.CambiaPage<UCArticoliGiacenze>(this.ListaUC, this);
        }
    }
}
