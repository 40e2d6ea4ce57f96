/*
 * Adds four editing actions to the stock-movement view model: filling the open document with one
 * row for each article that has positive stock at its depot, merging duplicate article rows,
 * preparing a new article, and checking and saving that article. All four work on shared state of
 * the class: ItemCorrente as the document header, ItemArticoloCorrente as the row being built,
 * DocumentoMagazzinoCorrente, the cached article and depot lists, and the DGMagazzino settings.
 * Pricing, quantities, excise, totals and lot handling are handed to LibreriaMagazzino, and each
 * row is built in a fixed order: quantity, then price, then quantity and excise calculations, then
 * row totals and saving. The document total is recomputed once, after all rows are processed.
 * ArticoloNuovo fills ItemArticoloNuovo with defaults before opening its dialog, and
 * AggiornaArticolo checks and saves that same object.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using LibreriaMagazzino.Model;
using System.Data.SqlClient;
using System.Data;
using Libreria;
using System.Collections.ObjectModel;
using System.Windows.Resources;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.DataAccess;
using Controlli;
using System.Drawing.Printing;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.Windows.Controls;
using System.Xaml;
using GestioneAnagrafica;
using LibreriaStampe;
using LibreriaContabilita.Model;
using FatturazioneElettronica;
using System.Xml.Serialization;
using Microsoft.EntityFrameworkCore.Diagnostics;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {

        /// <summary>
        /// Adds one row per article in stock at the current document's depot, priced from bridator
        /// costs. Does nothing if no depot is chosen; outside debug mode it asks for a password
        /// unless the licence code is "9999".
        /// </summary>
        public void MagazzinoArticoli()
        {
            // controllo se inputato il magazzino
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDeposito)) return;

            // richiesta password 
            // se siamo in debug non faccio nessuna richiesta di password
            if (!InfoGlobali.ModalitaDebug)
            {
                if (InfoGlobali.LicenzaUso != "9999")
                {
                    GestioneAnagrafica.WPFInputPassword cp = new WPFInputPassword("", "RD");
                    cp.ShowDialog();
                    // A dialog that is cancelled or closed leaves DialogResult false or null, so
                    // the method returns before any confirmation, log entry or row change.
                    if (cp.DialogResult != true) return;
                }
            }

            // The default button is No, so pressing Enter declines. The log entry and every later
            // step run only on Yes.
            if (MessageBox.Show("Confermi l'inserimento di tutti gli articoli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // REGISTRAZIONE DEL MOVIMENTO CAMBIO UTENTE PER LA GESTIONE DEI MOVIMENTI
                Varie.RegistraLogOperazione("MovimentiMagazzino", "Inserimento articoli con giacenze " + DocumentoMagazzinoCorrente.Codice + "-" + ItemCorrente.DataDocumento.ToShortDateString() + "-" + ItemCorrente.NumeroDocumento);


                // The prompt starts at "F". Only an exact uppercase "D" switches to the document
                // date, so "d", an empty value or any other text keeps the year-end date.
                InputBox id = new InputBox("Giacenza al [D] data documento - [F] fine anno", TipoTexbox.Text, 50);
                id.Valore = "F";
                id.ShowDialog();

                // Defaults to 31 December of the document's year, so stock includes movements
                // dated later in that year unless "D" was answered.
                DateTime dtgiacenza = new DateTime(ItemCorrente.DataDocumento.Year, 12, 31);

                if (id.Valore.ToString() == "D")
                    dtgiacenza = ItemCorrente.DataDocumento;

                // Every cached article becomes an ArticoliGiacenze that carries only its Id, which
                // is the article filter for the stock calculation.
                ObservableCollection<ArticoliGiacenze> olart = new ObservableCollection<ArticoliGiacenze>();
                foreach (var itemart in this.ListaArticoli)
                {
                    ArticoliGiacenze articolo = new ArticoliGiacenze();
                    articolo.Id = itemart.Id;
                    olart.Add(articolo);
                }

                
                // Only depots whose Id equals the document's IdDeposito are kept, so stock is
                // computed for the current depot alone.
                ObservableCollection<DepositiGiacenze> oldep = new ObservableCollection<DepositiGiacenze>();
                foreach (var itemdep in ListaDepositi.Where(x => x.Id== ItemCorrente.IdDeposito))
                {
                    DepositiGiacenze deposito = new DepositiGiacenze();
                    deposito.Id = itemdep.Id;
                    oldep.Add(deposito);
                }

                // calcolo giacenze
                ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> giacenze = new ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo>();
                // Stock is computed for the document's year and sezionale, with the chosen date
                // passed as both date arguments.
                giacenze = LibreriaMagazzino.Giacenze.CalcoloGiacenze(olart, oldep, ItemCorrente.DataDocumento.Year, (short)ItemCorrente.Sezionale, dtgiacenza,dtgiacenza, DGMagazzino);


                // Only articles with Esistenza above zero get a row. Zero or negative stock is
                // skipped.
                foreach (LibreriaMagazzino.Model.GiacenzeCalcolo itemg in giacenze.Where(x => x.Esistenza > 0))
                {
                    ArticoliRicerca articoli = new ArticoliRicerca();
                    // A stock line whose article is not in ListaArticoli produces no row and no
                    // message.
                    articoli = ListaArticoli.Where(dati => dati.Id == itemg.IdArticolo).FirstOrDefault();
                    if (articoli != null)
                    {
                        // The new row is numbered one past LeggiNumeroRigo and becomes
                        // ItemArticoloCorrente, which every following call in this loop reads and
                        // updates.
                        NuovoRigo(LeggiNumeroRigo() + 1);
                                            
                        ItemArticoloCorrente.IdArticolo = articoli.Id;
                        LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articoli.Id);
                        // esenzioni
                        decimal? esenzioneiva = null;
                        // An exemption amount is passed only when a customer with a non-zero Id
                        // and a non-zero exemption is set. Otherwise null is passed.
                        if (CliforCorrente != null && CliforCorrente.Id != 0 && !CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                            esenzioneiva = CliforCorrente.ImportoEsenzioneIVA;

                        LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente,
                            art, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, esenzioneiva);

                        // Set after LeggiArticolo, so the stock quantity is what CalcoloQuantita
                        // and the totals below start from.
                        ItemArticoloCorrente.QuantitaImputata = itemg.Esistenza;

                        // The price request has no customer, price list, category or producer. It
                        // carries only the cost figures from the stock calculation and the
                        // document's price-order setting. Quantita.Value requires the row's
                        // Quantita to be non-null at this point, or an InvalidOperationException
                        // is thrown.
                        LibreriaMagazzino.Model.CalcoloPrezzi cp = new LibreriaMagazzino.Model.CalcoloPrezzi()
                        {
                            IdCliente = 0,Listino=null,
                            IdArticolo = ItemArticoloCorrente .IdArticolo .Value,
                            DataDocumento = ItemCorrente.DataDocumento,
                            Quantita = ItemArticoloCorrente.Quantita.Value, 
                            IdCategoria = null, 
                            IdProduttore = null,
                            IdUnitaMisura = 0,
                            CostoUltimo = itemg.CostoUltimo,
                            CostoMedio = itemg.CarichiMedia,
                            CostoMedioInterno = itemg.CarichiPassaggiMedia,
                            CostoMedioIniziale = itemg.InizialeMedia,
                            CostoMedioPonderato = itemg.Cmp,
                            TipoCalcolo = string.Empty,
                            Prezzo = decimal.Zero,
                            Sconto01 = null,
                            Sconto02 = null,
                            Sconto03 = null,
                            ScontoImporto = null,
                            QuantitaPromozione= decimal.Zero,
                            QuantitaSconto = decimal.Zero,
                            TipoSconto= null,
                            OrdineCalcoloPrezzo= documentomagazzinocorrente.OrdineCalcoloPrezzo
                        };
                        // The returned object replaces cp, and cp is then passed to the totals
                        // below, so bridator computed price is the one used.
                        cp = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(cp, DGMagazzino);

                        // The depot price becomes the imputed unit price, and
                        // CalcoloPrezzoUnitario then derives the row's unit price from it, the
                        // article and the document settings.
                        ItemArticoloCorrente.PrezzoUnitarioImputato =cp.Prezzo;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, art, DocumentoMagazzinoCorrente, DGMagazzino);

                        //calcoli
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                        // verifico se articolo soggetto a ACCISA calcolo proporzionale per qta
                        LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, 
                            ItemArticoloCorrente, art,
                            DocumentoMagazzinoCorrente,
                        DGMagazzino);

                        // Row totals depend on the quantity, price and excise already written to
                        // the row. The row is then passed to AggiornaArticolo after its totals are
                        // set.
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, art, DocumentoMagazzinoCorrente, ListaGiacenze, cp,true, false, swCoefficiente, swMisura,true,true, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura,true, DGMagazzino);

                        // scadenze -  Gestione lotti
                        bool swlottiscad = false;
                        // An article with scadenze mode "A" always needs lot and expiry handling.
                        // Mode "V" needs it only when the document's GestioneLotti is "-".
                        if (!string.IsNullOrEmpty(articoli.GestioneScadenze))
                        {
                            if (articoli.GestioneScadenze == "A")
                                swlottiscad=true;
                            if (articoli.GestioneScadenze == "V"&& DocumentoMagazzinoCorrente.GestioneLotti=="-") //vendita con stesso lotto
                                swlottiscad = true;
                        }
                        // Lot, expiry and serial handling runs when the document manages lots and
                        // the article has lots, when the flag above is set, or when the article
                        // has serial management. It uses the row's Id, depot and quantity, so it
                        // must follow the row update.
                        if ((!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti) && articoli.swLotti) || swlottiscad || !string.IsNullOrEmpty(articoli.GestioneMatricole))
                        {
                            LibreriaMagazzino.Model.Articoli artlotti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(articoli.Id);
                            LibreriaMagazzino.LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(DocumentoMagazzinoCorrente.EsistenzaQuantita,
                            DocumentoMagazzinoCorrente.GestioneLotti,articoli.swLotti, articoli.GestioneScadenze,
                            articoli.GestioneMatricole, ItemArticoloCorrente.Id,
                            ItemCorrente.DataDocumento, artlotti, ItemArticoloCorrente.IdDeposito.ToInt(), ItemArticoloCorrente.Quantita.ToDecimal(),
                            ItemArticoloCorrente.IdArticoloSian,ItemArticoloCorrente.LottoSian,true, DGMagazzino);
                        }
                    }
                }

                // Recomputed once after the loop, so the header reflects every row added.
                CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

                MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }


        /// <summary>
        /// Merges rows that share description, depot, article, excise and price and cost values
        /// into one row, summing their quantities and deleting the others. The confirmation comes
        /// before the password here, and the password is asked for whatever the licence code.
        /// </summary>
        public void AccorpaArticoli()
        {
            if (MessageBox.Show("Confermi l'accorpamento degli articoli ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // richiesta password 
            if (!InfoGlobali.ModalitaDebug)
            {
                GestioneAnagrafica.WPFInputPassword cp = new WPFInputPassword("", "RD");
                cp.ShowDialog();
                if (cp.DialogResult != true) return;
            }

            // Rows with Oggetto true are left out of grouping. The key includes all five cost
            // fields, so rows that differ only in cost are not counted as duplicates.
            var results = from mov in ItemCorrente.ListaMovimentiArticoli
                          where mov.Oggetto==false
                          group mov by new { mov.Descrizione, mov.Deposito, mov.IdArticolo, mov.SoggettoAccisa, mov.AliquotaAccisa, mov.PrezzoUnitarioImputato, mov.CostoMedio, mov.CostoMedioIniziale, mov.CostoMedioInterno, mov.CostoMedioPonderato, mov.CostoUltimo } into gruppo
                          select new { chiave = gruppo.Key, numrighi = gruppo.Count() };

            // Only groups with two or more rows are merged.
            foreach (var itemres in results.Where(x => x.numrighi > 1))
            {
                // trovo movimenti raggruppati e svolgo l'accorpamento
                var value = ItemCorrente.ListaMovimentiArticoli.First(x => x.Descrizione == itemres.chiave.Descrizione
                && x.Deposito == itemres.chiave.Deposito && x.IdArticolo == itemres.chiave.IdArticolo
                && x.PrezzoUnitarioImputato == itemres.chiave.PrezzoUnitarioImputato);

                // These are the rows to fold into the survivor. They match the survivor's
                // description, depot, article, excise values and unit price, and exclude the
                // survivor itself by Id.
                foreach (var mov in ItemCorrente.ListaMovimentiArticoli.Where(x => x.Id != value.Id && x.Descrizione == itemres.chiave.Descrizione
                && x.Deposito == itemres.chiave.Deposito && x.IdArticolo == itemres.chiave.IdArticolo
                && x.SoggettoAccisa == itemres.chiave.SoggettoAccisa && x.AliquotaAccisa == itemres.chiave.AliquotaAccisa
                && x.PrezzoUnitarioImputato == itemres.chiave.PrezzoUnitarioImputato))
                {
                    LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(mov.IdArticolo.Value);

                    // Quantities accumulate on the survivor. For example, a survivor of 3 plus
                    // rows of 2 and 4 reaches 5 and then 9. The quantity, excise and amount steps
                    // below run again after each addition.
                    value.QuantitaImputata = value.QuantitaImputata.AggiungiValore(mov.QuantitaImputata); 

                    //calcoli
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(value.QuantitaImputata, value, DGMagazzino);
                    // accise
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, 
                        value, art, 
                        DocumentoMagazzinoCorrente,
                        DGMagazzino);                    
                    // Amounts are recomputed from the updated quantity and excise before the row
                    // is saved.
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(value, art, DocumentoMagazzinoCorrente.TipoRichiesta, DGMagazzino);
                    // totale documento
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, value, ItemCorrente, DocumentoMagazzinoCorrente, true, true, true, DGMagazzino);
                    //cancello rigo
                    LibreriaMagazzino.MovimentiMagazzino.CancellaRigo(mov.Id);
                }
            }

            // The rows are read again after all merges and deletions, before the document total is
            // recomputed.
            LetturaArticoli();

            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

            MessageBox.Show("Fine accorpamento articoli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }



        public void ArticoloNuovo()
        {
            // A fresh object is created on each call, so anything left from an earlier new-article
            // dialog is discarded.
            ItemArticoloNuovo = new MovimentiMagazzino.Model.Articoli();

            // Only when the article counter is enabled do the code, and optionally the producer
            // and goods group, come from FormazioneArticolo. The producer Id is narrowed to short.
            if (DGMagazzino.swAttivazioneContatoreArticoli.GetValueOrDefault() == true)
            {
                // formazione codice  articolo
                var formazione = LibreriaMagazzino.VarieMagazzino.FormazioneArticolo(DGMagazzino);
                ItemArticoloNuovo.Codice = formazione.Sigla;
                if (formazione.IdProduttore.HasValue) ItemArticoloNuovo.IdProduttore = (short)formazione.IdProduttore.Value;
                if (formazione.IdGruppoMerceologico.HasValue) ItemArticoloNuovo.IdGruppoMerce = formazione.IdGruppoMerceologico;
            }

            // The VAT code comes from the settings when one is set, otherwise it defaults to "22".
            if (DGMagazzino.CodiceIvaArticoli != null)
                ItemArticoloNuovo.CodiceIva = DGMagazzino.CodiceIvaArticoli;
            else
                ItemArticoloNuovo.CodiceIva = "22";

            // The first unit of measure flagged as default is used. If none is flagged,
            // IdUnitaMisura is left unset, which AggiornaArticolo later rejects.
            if (ListaUnitaMisure.FirstOrDefault(x => x.swDefault == true) != null) ItemArticoloNuovo.IdUnitaMisura = ListaUnitaMisure.FirstOrDefault(x => x.swDefault == true).Id;

            // The dialog receives this view model, so it works on the ItemArticoloNuovo prepared
            // above.
            WPFMovimentiMagazzinoNuovoArticoli mod = new WPFMovimentiMagazzinoNuovoArticoli(this);
            mod.ShowDialog();
        }


        //aggiornamento articolo
        public bool AggiornaArticolo()
        {
            // The checks run in order and stop at the first failure, showing exactly one message.
            // The result is true only when the article was saved.
            bool sw = true;

            if (string.IsNullOrEmpty(ItemArticoloNuovo.Codice))
            {
                MessageBox.Show("Inserire codice articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                sw = false;
            }
            else if (string.IsNullOrEmpty(ItemArticoloNuovo.Descrizione))
            {
                MessageBox.Show("Inserire Descrizione articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                sw = false;
            }
            else if (ItemArticoloNuovo.IdUnitaMisura.IsNullOrZero())
            {
                MessageBox.Show("Inserire unità misura", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                sw = false;
            }
            else if (string.IsNullOrEmpty(ItemArticoloNuovo.CodiceIva))
            {
                MessageBox.Show("Inserire codice IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                sw = false;
            }
            else if (ItemArticoloNuovo.PesoLordo < ItemArticoloNuovo.PesoNetto & ItemArticoloNuovo.PesoLordo != null & ItemArticoloNuovo.PesoNetto != null || ItemArticoloNuovo.PesoLordo == null & ItemArticoloNuovo.PesoNetto != null)
            {
                MessageBox.Show("Inserire Correttamento Peso lordo e Peso netto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                sw = false;
            }

            if (sw)
            {
                // Duplicates are checked against both Codice and CodiceOrigine of the cached
                // ListaArticoli only, so the check is only as current as that list.
                var results = ListaArticoli.Where(dati => dati.Codice == ItemArticoloNuovo.Codice).FirstOrDefault();
                var result = ListaArticoli.Where(dati => dati.CodiceOrigine == ItemArticoloNuovo.Codice).FirstOrDefault();
                if (results != null || result != null)
                {
                    MessageBox.Show("Codice articolo già esistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    sw = false;
                }
                else
                {
                    // After saving, the new code is set on the current entry, then the article
                    // search list and the table for the document's customer are reloaded so the
                    // new article can be found.
                    provider.AggiornaArticolo(ItemArticoloNuovo);
                    ImpostaCodiceArticolo(ItemArticoloNuovo.Codice);

                    ArticoliRicerca = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli();
                    LeggiTabellaArticoli(ItemCorrente.IdClifor);
                }
            }

            // Focus returns to the code field only when the save succeeded.
            if (sw) FocusCodiceArticolo();

            return sw;
        }


    }
}
