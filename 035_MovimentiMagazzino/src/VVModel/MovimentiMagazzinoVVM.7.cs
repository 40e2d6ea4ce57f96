/*
 * Turns a movement recorded on the app into rows of the current warehouse document, and lists
 * pending app movements. CaricoApp runs after the user picks MovimentoApp. Each app item becomes a
 * new row that is priced and totalled through the LibreriaMagazzino routines, then saved together
 * with its lots. The app movement is deleted once the document total is recomputed.
 * ElencoMovimentiApp resets the list filters and opens the list page, and LeggiMovApp fills
 * ListaMovimentiApp for the chosen TipoApp.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Dati;
using FatturazioneElettronica.ModelObj;
using FatturazioneElettronica.Services;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria;
using System.ComponentModel.DataAnnotations;
using System.Xml.Serialization;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {

        #region Metodi

        /// <summary>
        /// Appends every article of MovimentoApp to ItemCorrente, starting after the last saved
        /// row, then deletes the app movement so it cannot be loaded twice.
        /// </summary>
        internal void CaricoApp()
        {
            // Quantity used for a goods row when the app item has no Quantita.
            int qta = 1;


            // The dialog defaults to No, so pressing Enter cancels without changing anything.
            if (MessageBox.Show("Confermi il caricamento?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                return;
            }

            // Finds the row number to continue from. If the last row has Id 0, it is an unsaved
            // row and its number is reused: with rows 1 to 3 where row 3 has Id 0, Rigo becomes 2
            // and the first app item is created as row 3. First throws if no row carries the
            // number that LeggiNumeroRigo returns.
            int Rigo = 0;
            if(ItemCorrente.ListaMovimentiArticoli.Count() != 0 )
            {
                Rigo = LeggiNumeroRigo();
                if (Rigo != 0)
                {
                    if(ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == Rigo).Id == 0)
                    {
                        Rigo--;
                    }
                }
            }

            // Only for app movements of type "C" can the user copy the app's date, number and,
            // when set, delivery date into the document header.
            if ( MovimentoApp.Tipo == "C")
            {
                if (MessageBox.Show("Modifico gli estremi del documento", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    ItemCorrente.DataDocumento = MovimentoApp.DataMovimento;
                    ItemCorrente.NumeroDocumento = MovimentoApp.NumeroMovimento;
                    if (!MovimentoApp.DataConsegnaMerce.IsNullOrZero())
                        ItemCorrente.DataConsegnaMerce = MovimentoApp.DataConsegnaMerce.Value;
                }
            }

            // Each app item takes the next row number. ItemArticoloCorrente is the row just
            // created by NuovoRigo, and the calls below all work on it.
            foreach (MovimentiMagazzino.Model.Movimentiapparticoli itemApp in MovimentoApp.ListaArticoli)
            {
                // Lots are read before the row is built, because the goods branch needs them after
                // the row is saved.
                itemApp.ListaLotti = provider.CaricaMovimentoAppLotti(itemApp.Id);

                Rigo++;
                NuovoRigo(Rigo);

                switch (itemApp.TipoRigo)
                {
                    // A comment row carries only its text. It is saved at once and skips pricing,
                    // stock and lots.
                    case "C":
                        // Commento
                        ItemArticoloCorrente.TipoRigo = itemApp.TipoRigo;
                        ItemArticoloCorrente.DescrizioneRigo = itemApp.DescrizioneRIga;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                        continue;
                    case "M":
                    case "O":
                    default:
                        // Merce
                        ItemArticoloCorrente.IdArticolo = itemApp.IdArticolo;
                        ItemArticoloCorrente.TipoRigo = itemApp.TipoRigo;
                        // IdArticolo.Value throws if a goods row from the app has no article.
                        ArticoloCorrente = ArchiviProvider.GetArticolo(itemApp.IdArticolo.Value);

                        decimal? Provvigione = null;
                        // A value is passed to LeggiArticolo only when a customer or supplier is
                        // set, has a non-zero Id and a non-zero ImportoEsenzioneIVA; otherwise it
                        // gets null.
                        if(CliforCorrente != null && CliforCorrente.Id !=0 && !CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                             Provvigione = CliforCorrente.ImportoEsenzioneIVA;
                        LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, Provvigione);
                        ItemArticoloCorrente.QuantitaImputata = itemApp.Quantita.HasValue ? itemApp.Quantita : qta;

                        LetturaGiacenze();
                        // A price sent by the app wins, together with those of its discounts that
                        // are non-zero. Without a price, CalcoloPrezzo works out the price from
                        // the program's own rules.
                        if (!itemApp.PrezzoUnitario.IsNullOrZero())
                        {
                            ItemArticoloCorrente.PrezzoUnitarioImputato = itemApp.PrezzoUnitario;
                            if (!itemApp.Sconto01.IsNullOrZero())
                                ItemArticoloCorrente.Sconto01 = itemApp.Sconto01;
                            if (!itemApp.Sconto02.IsNullOrZero())
                                ItemArticoloCorrente.Sconto02 = itemApp.Sconto02;
                            if (!itemApp.Sconto03.IsNullOrZero())
                                ItemArticoloCorrente.Sconto03 = itemApp.Sconto03;
                            if (!itemApp.ScontoImporto.IsNullOrZero())
                                ItemArticoloCorrente.ScontoImporto = itemApp.ScontoImporto;
                        }
                        else
                            CalcoloPrezzo();

                        // The order matters: unit price, then quantity, then excise, then the row
                        // totals that use them. AggiornaArticolo saves the row last, and the lot
                        // records below are linked to ItemArticoloCorrente.Id.
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                        // Accise
                        LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);

                        // Lots are written only when the document type has a GestioneLotti value.
                        if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti))
                        {
                            if( MovimentoApp.Tipo == "C")
                            {
                                // An automatic lot is created only on type "C" movements, and only
                                // for articles with lots whose automatic-lot flag is on in the
                                // article or in DGMagazzino.
                                if( ArticoloCorrente.swLotti && (ArticoloCorrente.swLottoAutomatico == true || DGMagazzino.swLottoAutomatico == true))
                                {
                                    Movimentazionearticoli MovimentazioneArticoli = new Movimentazionearticoli();
                                    MovimentazioneArticoli.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;

                                    // Num is the yearly LOTTI counter in six-digit lowercase
                                    // hexadecimal, so 26 gives "00001a". The lot code is the short
                                    // date plus "-" plus Num, or the short date alone, or the last
                                    // two digits of the year plus "-" plus Num, depending on the
                                    // article's flags.
                                    int Numerazione = Varie.GetNumerazione("LOTTI", 0, 0, ItemCorrente.DataDocumento.Year, 0, "", true);
                                    string Num = $"{Numerazione:x6}";
                                    if(ArticoloCorrente.swLottoDataCarico == true)
                                        MovimentazioneArticoli.Lotto = ItemCorrente.DataDocumento.ToShortDateString() + "-" + Num;
                                    else if(ArticoloCorrente.swLottiSoloDataCarico == true)
                                        MovimentazioneArticoli.Lotto = ItemCorrente.DataDocumento.ToShortDateString();
                                    else
                                        MovimentazioneArticoli.Lotto = ItemCorrente.DataDocumento.Year.ToString("0000").Substring(2, 2) + "-" + Num;

                                    // The automatic lot covers the whole imputed quantity of the
                                    // row.
                                    MovimentazioneArticoli.Quantita = ItemArticoloCorrente.QuantitaImputata.ToDecimal();
                                    // Aggiornemaniamo il movimento dei lotti
                                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(MovimentazioneArticoli);
                                    // The same object is reused for each provenance row. Its Id is
                                    // set back to 0 and its row Id is swapped, so the lot is
                                    // written again against every row that GetMovimentiProvenienza
                                    // returns for this article row.
                                    ObservableCollection<Movimentimagazzinoarticoli> provenienze = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiProvenienza(ItemArticoloCorrente.Id);
                                    foreach (Movimentimagazzinoarticoli MovProv in provenienze)
                                    {
                                        MovimentazioneArticoli.Id = 0;
                                        MovimentazioneArticoli.IdMovimentiMagazzinoArticoli = MovProv.Id;
                                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(MovimentazioneArticoli);
                                    }
                                }
                            }
                            // App batches/serials are added on top of any automatic batch, each
                            // with bridator own quantity.
                            if (itemApp.ListaLotti != null && itemApp.ListaLotti.Count() != 0)
                            {
                                // Each app lot keeps its own code, expiry date, serial and
                                // quantity, and is then copied to the provenance rows in the same
                                // way.
                                foreach (Model.Movimentiapplotti Lotto in itemApp.ListaLotti)
                                {
                                    Movimentazionearticoli MovimentazioneArticoli = new Movimentazionearticoli();
                                    MovimentazioneArticoli.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                                    MovimentazioneArticoli.Lotto = Lotto.Lotto;
                                    MovimentazioneArticoli.DataScadenza = Lotto.DataScadenza;
                                    MovimentazioneArticoli.Matricola = Lotto.Matricola;
                                    MovimentazioneArticoli.Quantita = Lotto.Quantita.ToDecimal();
                                    LibreriaMagazzino.Lotti.AggiornaMovimento(MovimentazioneArticoli);
                                    ObservableCollection<Movimentimagazzinoarticoli> provenienze = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiProvenienza(ItemArticoloCorrente.Id);
                                    foreach (Movimentimagazzinoarticoli MovProv in provenienze)
                                    {
                                        MovimentazioneArticoli.Id = 0;
                                        MovimentazioneArticoli.IdMovimentiMagazzinoArticoli = MovProv.Id;
                                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(MovimentazioneArticoli);
                                    }
                                }
                            }
                        }

                        break;
                }
            }

            // Document totals are recomputed once, after all rows have been added.
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

            // The app movement is deleted only after every row has been processed. An exception
            // before this point leaves it in place.
            provider.CancellaMovimentoApp(MovimentoApp.Id);

            // Opens a blank row numbered after the last row now in the document.
            RigoNuovo(LeggiNumeroRigo() + 1);
        }

        /// <summary>
        /// Resets the list filters before opening the app-movement list: type "V", the app-date
        /// switch off, collection date set to today, and no collection cause or subaccount.
        /// </summary>
        internal void ElencoMovimentiApp()
        {
            swArticoloMovimento = false;
            TipoApp = "V";
            swAppData = false;

            DataIncassi = DateTime.Now.Date;
            IdCausaleIncasso = null;

            IdSottocontoApp = null;
            InfoPage.VediPage<UCMovimentiMagazzinoListaApp>(ListaUC, this);
        }

        internal void LeggiMovApp()
        {
            // Movements are read for the current TipoApp only, so the list must be read again
            // whenever the type changes.
            ListaMovimentiApp = provider.Leggimovimentiapp(TipoApp, false);
            // For type "T", RagionprineVane shows the loading depot description. Every
            // IdDepositoCarico must exist in ListaDepositi, or First throws.
            if( TipoApp == "T")
            {
                foreach (var item in ListaMovimentiApp)
                {
                    item.RagionprineVane = ListaDepositi.First(x => x.Id == item.IdDepositoCarico).Descrizione;                  
                }
            }
        }
        #endregion

    }
}
