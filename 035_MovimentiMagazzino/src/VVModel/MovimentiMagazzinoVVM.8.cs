/*
 * Turns the app movements selected in ListaMovimentiApp into saved warehouse documents, one
 * document per selected movement, and deletes each app movement once its document is stored.
 * EvadiApp first checks that something is selected, that TipoApp is one of six accepted codes and
 * that the document type picked through IdDocumentoApp fits that code. On the first failed check
 * it shows an error box and returns. Each switch branch then builds a Movimentimagazzino header in
 * ItemCorrente and saves it, adds one row per app article through NuovoRigo and
 * ItemArticoloCorrente, and prices and totals every row. Where the document type manages lots it
 * writes lot records, and it saves the header again once packages and totals are computed. All
 * steps pass data through shared view-model state (ItemCorrente, ItemArticoloCorrente,
 * ArticoloCorrente, CliforCorrente, DepositoCorrente, DocumentoMagazzinoCorrente), so each call
 * reads what the previous one left there and the order of calls inside a branch matters.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using System.Data;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using GestioneAnagrafica.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria;

namespace MovimentiMagazzino.VVModel
{
    using MovimentiMagazzino = LibreriaMagazzino.MovimentiMagazzino;

    public partial class MovimentiMagazzinoVVM: ZENRELORModel
    {
        /// <summary>
        /// Processes every selected app movement in one pass. Nothing is rolled back: if an
        /// exception stops the loop halfway, the documents already built stay saved and their app
        /// movements are already deleted. The movements not yet reached keep their place in the
        /// list.
        /// </summary>
        internal void EvadiApp()
        {
            // Fallback quantity for an app article whose Quantita has no value. A Quantita of zero
            // is kept as zero, because the branches test HasValue and not IsNullOrZero.
            int intQuantita = 1;

            // Only rows flagged swSelezionato count. Every branch below iterates the same filter,
            // so unselected app movements are never touched.
            Int32 intContaMovimenti  = ListaMovimentiApp.Count(x => x.swSelezionato);

            // With nothing selected the method stops here, before DocumentoMagazzinoCorrente is
            // replaced, so the current document type in the view model is left as it was.
            if (intContaMovimenti==0)
            {
                MessageBox.Show("Non esistono movimenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return; 
            }

            // Only the six codes handled by the switch get past this guard, which is why the
            // switch needs no default branch.
            if (TipoApp != "I" && TipoApp != "O" && TipoApp != "T" && TipoApp != "S" && TipoApp != "C" && TipoApp != "V")
            {
                MessageBox.Show("Movimento evadibile solo dalla movimentazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The document type is looked up in the in-memory ListaDocumentiMagazzino by
            // IdDocumentoApp. An Id that is not in that list gives null and is caught by the next
            // check.
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == IdDocumentoApp);

            if (DocumentoMagazzinoCorrente == null)
            {
                MessageBox.Show("Scegliere un tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Each of the following checks applies to one TipoApp only, because the TipoApp test
            // is part of the condition. For example, TipoApp "I" with a TipoDocumento of "ORD"
            // stops here, while TipoApp "O" with the same document passes this check and the next
            // one.
            if (DocumentoMagazzinoCorrente.TipoDocumento != "IMP" && TipoApp=="I")
            {
                MessageBox.Show("Scegliere un tipo documento impegno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (DocumentoMagazzinoCorrente.TipoDocumento != "ORD" && TipoApp == "O")
            {
                MessageBox.Show("Scegliere un tipo documento ordine", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // A transfer is recognised by the document having a linked document, not by bridator
            // TipoDocumento.
            if (DocumentoMagazzinoCorrente.DocumentoCollegato == null && TipoApp == "T")
            {
                MessageBox.Show("Scegliere un tipo documento passaggio fra depositi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }


            // For "C" and "V" the document type must be either "DDT" or "FT"; any other
            // TipoDocumento, including null, is rejected.
            if (DocumentoMagazzinoCorrente.TipoDocumento != "DDT" && DocumentoMagazzinoCorrente.TipoDocumento != "FT" && TipoApp == "C")
            {
                MessageBox.Show("Scegliere un tipo documento carico merci", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (DocumentoMagazzinoCorrente.TipoDocumento != "DDT" && DocumentoMagazzinoCorrente.TipoDocumento != "FT" && TipoApp == "V")
            {
                MessageBox.Show("Scegliere un tipo documento vendita merci", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // For "S" the check is made on TipoRichiesta, not on TipoDocumento, and the only value
            // accepted is "D".
            if (DocumentoMagazzinoCorrente.TipoRichiesta != "D" && TipoApp == "S")
            {
                MessageBox.Show("Scegliere un tipo documento scarico deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }


            // The "I"/"O", "T", "S", "C" and "V" branches follow the same header–rows–totals–save
            // sequence. They differ in where the date and number come from, whether a customer is
            // read, and how lots are written.
            switch (TipoApp)
            {
                case "I":
                case "O":

                     
                    // One new document is built per selected app movement. ItemCorrente and the
                    // other shared fields are overwritten on every pass, so after the loop they
                    // describe the last movement processed.
                    foreach (var itemapp in ListaMovimentiApp.Where(x => x.swSelezionato))
                    {

                        // First throws when no deposit in ListaDepositi has the movement's
                        // IdDeposito. That ends the whole method, with the movements processed so
                        // far already saved and deleted.
                        DepositoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDeposito);
                         
                        // A fresh header object per movement, so no field of the previous document
                        // carries over through ItemCorrente.
                        ItemCorrente = new Movimentimagazzino();
                        ItemCorrente.IdAzienda = (int)InfoGlobali.IdAziendaCorrente;
                        // Both the document date and the delivery date start as the app movement
                        // date. The swAppData block below can replace both with today.
                        ItemCorrente.DataDocumento = itemapp.DataMovimento;
                        ItemCorrente.DataConsegnaMerce = itemapp.DataMovimento;

                        // data odierna
                        if (swAppData)
                        { 
                            // Only the date part is kept, so the document carries no time of day.
                            // The document year used for numbering below also comes from this
                            // value.
                            ItemCorrente.DataDocumento = DateTime.Now.Date;
                            ItemCorrente.DataConsegnaMerce = DateTime.Now.Date;
                        }

                        ItemCorrente.swSospeso = false;

                        // Every document created here is put in sezionale 1, whatever the document
                        // type.
                        ItemCorrente.Sezionale = 1;

                        // Empty account and VAT collections are attached before the first save, so
                        // the code that later fills or reads them finds lists and not null.
                        ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;
                         
                        // Documents with a non-zero NumeratoreAlternativo draw their number from
                        // that numerator. When it is null or zero, the document type's own Id is
                        // used as the numerator.
                        if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero()) ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
                        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

                        // A number is generated only when the numbering type is not "M" and
                        // NumeroDocumentoTrasferimento is empty. In every other case
                        // NumeroDocumento is not assigned in this branch.
                        if (DocumentoMagazzinoCorrente.TipoNumerazione != "M" && String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                        {
                            // This test uses HasValue, not IsNullOrZero. With
                            // NumeratoreAlternativo equal to 0, IdNumeratoreDocumenti falls back
                            // to the document Id above, while codice here takes
                            // CodiceNumeratoreAlternativo.
                            string codice = !DocumentoMagazzinoCorrente.NumeratoreAlternativo.HasValue ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;

                            int intCodAttivita = 0;
                            // The activity code stays 0 unless the current deposit exists and has
                            // IdAziendeAttivita set; in that case CodiceAttivita.Value is read.
                            if (DepositoCorrente != null && DepositoCorrente.IdAziendeAttivita.HasValue)
                                intCodAttivita = DepositoCorrente.CodiceAttivita.Value;

                            // The counter depends on the company code, the activity code, the
                            // document year and codice. Changing DataDocumento before this line,
                            // as swAppData does, can therefore change which yearly series the
                            // number is taken from.
                            var nuovonumero = Varie.GetNumerazione("DOCMAG", AziendaCorrente.Codice, intCodAttivita, ItemCorrente.DataDocumento.Year, 0, codice, true);
                            String stringanuovonumero = nuovonumero.ToString();
                            // A suffix is appended after a slash. For example, counter 42 with
                            // Suffisso "B" gives "42/B", and with an empty Suffisso the number
                            // stays "42".
                            if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso)) stringanuovonumero = stringanuovonumero + "/" + DocumentoMagazzinoCorrente.Suffisso;
                            ItemCorrente.NumeroDocumento = stringanuovonumero;
                        }

                        ItemCorrente.IdClifor = itemapp.IdClifor;
                        // The fields below are copied from CliforCorrente after LeggiClifor has
                        // been called with the same IdClifor, so this call must stay ahead of
                        // them.
                        LeggiClifor(ItemCorrente.IdClifor);

                        // ItemClifor comes from the in-memory customer list and is null when the
                        // Id is not in ListaClientiFornitori. Nothing else in this branch reads
                        // it.
                        ItemClifor = ListaClientiFornitori.Where(dati => dati.Id == ItemCorrente.IdClifor).FirstOrDefault();

                        ItemCorrente.IdListinoVendita = CliforCorrente.IdListinoVendita;
                        ItemCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;

                        // The price list and payment type are looked up only when the customer
                        // supplies them. Otherwise ListinoVenditaCorrente and
                        // TipiPagamentiCorrente keep whatever they held before.
                        if (ItemCorrente.IdListinoVendita.HasValue)
                                ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();

                        if (ItemCorrente.CodicePagamento != null)
                                TipiPagamentiCorrente = ListaCondizioniPagamento.FirstOrDefault(x => x.Codice == ItemCorrente.CodicePagamento);

                        // A destination is set only when the app movement carries a non-zero one,
                        // so a zero Id leaves the header without a destination.
                        if (!itemapp.IdDestinazione.IsNullOrZero()) ItemCorrente.IdDestinazione = itemapp.IdDestinazione;

                        // With an exemption code and both period dates, the code is applied only
                        // when DataDocumento falls inside the period, both ends included. For
                        // example, a document dated on FineEsenzioneIva still gets it. Outside the
                        // period a warning is shown and EsenzioneIva stays unset. With either date
                        // missing, the code is applied without any date check.
                        if (CliforCorrente.EsenzioneIva != null)
                        {
                            if (CliforCorrente.InizioEsenzioneIva != null && CliforCorrente.FineEsenzioneIva != null)
                            {
                                if (ItemCorrente.DataDocumento >= CliforCorrente.InizioEsenzioneIva && ItemCorrente.DataDocumento <= CliforCorrente.FineEsenzioneIva)
                                {
                                    ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                                    CambioCodiceIVA();
                                }
                                else
                                {
                                    VisualizzaMessaggio("Il periodo di esenzione è scaduto", "T", "W");
                                }
                            }
                            else
                                ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                        }

                        // The agent is resolved by the provider from the customer Id alone; null
                        // is passed as the second argument.
                        ItemCorrente.IdAgente = provider.CercaAgente(ItemCorrente.IdClifor, null);

                        ItemCorrente.IdTipoPorto = CliforCorrente.IdTipoPorto;
                        ItemCorrente.IdTipoSpedizione = CliforCorrente.IdTipoSpedizione;
                        ItemCorrente.swCalcoloSpeseFattura = CliforCorrente.swCalcoloSpeseFattura;
                        ItemCorrente.swRaggruppamentoDDT = CliforCorrente.swRaggruppamentoDDT;
                        ItemCorrente.swRaggruppamentoOrdini = CliforCorrente.swRaggruppamentoOrdini;
                        ItemCorrente.swRaggruppamentoDestinazioni = CliforCorrente.swRaggruppamentoDestinazioni;
                        // swEsenzioneConai is forced to true on every document built here,
                        // whatever the customer record says.
                        ItemCorrente.swEsenzioneConai = true;
                        ItemCorrente.NumeroCopieFatture = CliforCorrente.NumeroCopieFatture;
                        ItemCorrente.IdDeposito = itemapp.IdDeposito;

                        // The header is saved before any row is added, and saved again with false
                        // after the rows and totals are done.
                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

                        // The row counter also advances for comment rows, so a comment in first
                        // position makes the first article row number 2.
                        int intNumeroRigo = 0;
                        foreach (var itemarticolo in itemapp.ListaArticoli)
                        {
                            intNumeroRigo++;

                            // Everything in the rest of the loop body is written to
                            // ItemArticoloCorrente after NuovoRigo is called with the running row
                            // number.
                            NuovoRigo(intNumeroRigo);
                            
                            switch (itemarticolo.TipoRigo)
                            {
                                case "C":
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;
                                    ItemArticoloCorrente.DescrizioneRigo = itemarticolo.DescrizioneRIga;

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                    // A comment row keeps only bridator type and text, and continue
                                    // skips pricing, stock and lots for it.
                                    continue;
                                    
                                case "M":
                                case "O":
                                default:

                                    // Any TipoRigo other than "C" reaches this block, including
                                    // null or unknown codes, because "M", "O" and default share
                                    // the same body.
                                    ItemArticoloCorrente.IdArticolo = itemarticolo.IdArticolo;
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;

                                     ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itemarticolo.IdArticolo);

                                    decimal? importo = null;
                                    // importo is passed to LeggiArticolo only when a customer with
                                    // a non-zero Id is loaded and its ImportoEsenzioneIVA is
                                    // non-zero; otherwise null is passed.
                                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                                            importo = CliforCorrente.ImportoEsenzioneIVA;

                                    MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, importo);

                                    // The app quantity is set after LeggiArticolo, so it replaces
                                    // any quantity that the call may have put on the row.
                                    ItemArticoloCorrente.QuantitaImputata= itemarticolo.Quantita.HasValue? itemarticolo.Quantita : intQuantita;

                                    // The header's exemption code overrides the row's VAT code
                                    // after the article has been read. The "C" and "V" branches do
                                    // not copy it onto rows.
                                    if (!String.IsNullOrEmpty(ItemCorrente.EsenzioneIva)) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;

                                    // Stock is read before the price and totals steps;
                                    // CalcoloTotaliArticolo later receives ListaGiacenze.
                                    LetturaGiacenze();

                                    // A non-zero app price is used as given, and each of the four
                                    // discounts is copied only when it is non-zero. A zero
                                    // discount from the app leaves the row's existing discount.
                                    // When the app price is null or zero, CalcoloPrezzo works out
                                    // the price instead and no app discount is copied.
                                    if (!itemarticolo.PrezzoUnitario.IsNullOrZero())
                                    {
                                        ItemArticoloCorrente.PrezzoUnitarioImputato = itemarticolo.PrezzoUnitario;
                                        if (!itemarticolo.Sconto01.IsNullOrZero()) ItemArticoloCorrente.Sconto01 = itemarticolo.Sconto01;
                                        if (!itemarticolo.Sconto02.IsNullOrZero()) ItemArticoloCorrente.Sconto02 = itemarticolo.Sconto02;
                                        if (!itemarticolo.Sconto03.IsNullOrZero()) ItemArticoloCorrente.Sconto03 = itemarticolo.Sconto03;
                                        if (!itemarticolo.ScontoImporto.IsNullOrZero()) ItemArticoloCorrente.ScontoImporto = itemarticolo.ScontoImporto;
                                    }
                                    else
                                        CalcoloPrezzo();

                                    // Unit price, quantity, excise and row totals are computed in
                                    // this order, each one on ItemArticoloCorrente as left by the
                                    // step before. The row is then saved by AggiornaArticolo.
                                    MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                                    ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);

                                    break;

                            }
                        }

                        // Packages and the document total are computed only after every row has
                        // been saved, and the second save stores the result on the header.
                        MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente); 

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);

                        // The app movement is deleted only after bridator document has been saved a
                        // second time, so an exception before this line leaves it in the list.
                        provider.CancellaMovimentoApp((int)itemapp.Id);

                    }

                    break;

                // In a transfer the header has two deposits, the sending deposit IdDeposito and
                // the receiving deposit IdDepositoCarico. No customer is read in this branch.
                case "T":

                    foreach (var itemapp in ListaMovimentiApp.Where(x => x.swSelezionato))
                    {

                        DepositoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDeposito);
                        // First throws when IdDepositoCarico does not match any deposit, so a
                        // transfer with an unknown receiving deposit ends the method at this
                        // point.
                        DepositoCollegatoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDepositoCarico);

                        ItemCorrente = new Movimentimagazzino();
                        ItemCorrente.IdAzienda = (int)InfoGlobali.IdAziendaCorrente;
                        ItemCorrente.DataDocumento = itemapp.DataMovimento;
                        ItemCorrente.DataConsegnaMerce = itemapp.DataMovimento;

                        // data odierna
                        if (swAppData)
                        {
                            ItemCorrente.DataDocumento = DateTime.Now.Date;
                            ItemCorrente.DataConsegnaMerce = DateTime.Now.Date;
                        }

                        ItemCorrente.swSospeso = false;

                        ItemCorrente.Sezionale = 1;

                        ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;

                        if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero()) ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
                        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

                        // Numbering follows the same rules as in the "I"/"O" branch, including the
                        // skip when NumeroDocumentoTrasferimento is filled.
                        if (DocumentoMagazzinoCorrente.TipoNumerazione != "M" && String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                        {

                            string codice = !DocumentoMagazzinoCorrente.NumeratoreAlternativo.HasValue ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;

                            int intCodAttivita = 0;
                            if (DepositoCorrente != null && DepositoCorrente.IdAziendeAttivita.HasValue)
                                intCodAttivita = DepositoCorrente.CodiceAttivita.Value;

                            var nuovonumero = Varie.GetNumerazione("DOCMAG", AziendaCorrente.Codice, intCodAttivita, ItemCorrente.DataDocumento.Year, 0, codice, true);
                            String stringanuovonumero = nuovonumero.ToString();

                            if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso)) stringanuovonumero = stringanuovonumero + "/" + DocumentoMagazzinoCorrente.Suffisso;

                            ItemCorrente.NumeroDocumento = stringanuovonumero;
                        }

                        ItemCorrente.IdDeposito = itemapp.IdDeposito;
                        // The receiving deposit is stored on the header before the first save.
                        ItemCorrente.IdDepositoCollegato = itemapp.IdDepositoCarico;

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);


                        int intNumeroRigo = 0;
                        foreach (var itemarticolo in itemapp.ListaArticoli)
                        {
                            intNumeroRigo++;

                            NuovoRigo(intNumeroRigo);

                             
                            switch (itemarticolo.TipoRigo)
                            {
                                case "C":
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;
                                    ItemArticoloCorrente.DescrizioneRigo = itemarticolo.DescrizioneRIga;

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                    continue;

                                case "M":
                                case "O":
                                default:

                                    ItemArticoloCorrente.IdArticolo = itemarticolo.IdArticolo;
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;

                                     ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itemarticolo.IdArticolo);

                                    decimal? importo = null;
                                    // CliforCorrente is not set in this branch, so importo depends
                                    // on whatever customer the view model was holding when the
                                    // method was called.
                                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                                            importo = CliforCorrente.ImportoEsenzioneIVA;

                                    MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, importo);

                                    ItemArticoloCorrente.QuantitaImputata = itemarticolo.Quantita.HasValue ? itemarticolo.Quantita : intQuantita;

                                    // ItemCorrente.EsenzioneIva is not assigned in this branch, so
                                    // this copy happens only if something else has set it on the
                                    // new header.
                                    if (!String.IsNullOrEmpty(ItemCorrente.EsenzioneIva)) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;

                                    LetturaGiacenze();

                                    if (!itemarticolo.PrezzoUnitario.IsNullOrZero())
                                    {
                                        ItemArticoloCorrente.PrezzoUnitarioImputato = itemarticolo.PrezzoUnitario;
                                        if (!itemarticolo.Sconto01.IsNullOrZero()) ItemArticoloCorrente.Sconto01 = itemarticolo.Sconto01;
                                        if (!itemarticolo.Sconto02.IsNullOrZero()) ItemArticoloCorrente.Sconto02 = itemarticolo.Sconto02;
                                        if (!itemarticolo.Sconto03.IsNullOrZero()) ItemArticoloCorrente.Sconto03 = itemarticolo.Sconto03;
                                        if (!itemarticolo.ScontoImporto.IsNullOrZero()) ItemArticoloCorrente.ScontoImporto = itemarticolo.ScontoImporto;
                                    }
                                    else
                                        CalcoloPrezzo();

                                    MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                                    ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                     
                                    // Any non-empty GestioneLotti value enables lot handling; the
                                    // lots come from the app, not from the article.
                                    if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti))
                                    {
                                        // Lot records link to ItemArticoloCorrente.Id, which is
                                        // read only after AggiornaArticolo has run for the row.
                                        itemarticolo.ListaLotti = provider.CaricaMovimentoAppLotti((int)itemarticolo.Id);
                                        // A null or empty lot list writes nothing, and the row
                                        // stays saved without lot records.
                                        if (itemarticolo.ListaLotti != null && itemarticolo.ListaLotti.Count() != 0)
                                        {
                                            foreach (var itemlotto in itemarticolo.ListaLotti)
                                            {
                                                Movimentazionearticoli mov = new Movimentazionearticoli();
                                                mov.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                                                mov.Lotto = itemlotto.Lotto;
                                                mov.DataScadenza = itemlotto.DataScadenza;
                                                mov.Matricola = itemlotto.Matricola;
                                                // Each lot keeps its own quantity, so the lot
                                                // quantities are written as they are and not checked
                                                // against the row quantity.
                                                mov.Quantita = itemlotto.Quantita.ToDecimal();
                                                // The first write for each lot goes through
                                                // Lotti.AggiornaMovimento, while the copies for the
                                                // source rows below go through
                                                // MovimentiMagazzino.AggiornaMovimento.
                                                Lotti.AggiornaMovimento(mov);

                                                // The same lot is then written once for every source
                                                // row returned for the new row, by reusing one
                                                // object and changing only bridator row link.
                                                var listaprovenienze = MovimentiMagazzino.GetMovimentiProvenienza(ItemArticoloCorrente.Id);
                                                foreach (var itemprovenienza in listaprovenienze)
                                                {
                                                    // Id is cleared before each save, so every source
                                                    // row gets bridator own record instead of reusing the Id
                                                    // left by the previous save.
                                                    mov.Id = 0;
                                                    mov.IdMovimentiMagazzinoArticoli = itemprovenienza.Id;
                                                    MovimentiMagazzino.AggiornaMovimento(mov);
                                                }
                                            }
                                        }
                                    }
                                    break;
                                }
                                
                        }

                        MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);

                        provider.CancellaMovimentoApp((int)itemapp.Id);
                    }

                    break;

                // The "S" branch builds the header like the transfer branch but with a single
                // deposit and no receiving deposit, and no customer is read.
                case "S":

                    foreach (var itemapp in ListaMovimentiApp.Where(x => x.swSelezionato))
                    {

                        DepositoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDeposito);

                        ItemCorrente = new Movimentimagazzino();
                        ItemCorrente.IdAzienda = (int)InfoGlobali.IdAziendaCorrente;
                        ItemCorrente.DataDocumento = itemapp.DataMovimento;
                        ItemCorrente.DataConsegnaMerce = itemapp.DataMovimento;

                        // data odierna
                        if (swAppData)
                        {
                            ItemCorrente.DataDocumento = DateTime.Now.Date;
                            ItemCorrente.DataConsegnaMerce = DateTime.Now.Date;
                        }

                        ItemCorrente.swSospeso = false;

                        ItemCorrente.Sezionale = 1;

                        ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;

                        if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero()) ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
                        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

                        // Numbering follows the same conditions as in the other branches; an "M"
                        // numbering type or a filled NumeroDocumentoTrasferimento leaves
                        // NumeroDocumento unset.
                        if (DocumentoMagazzinoCorrente.TipoNumerazione != "M" && String.IsNullOrEmpty(NumeroDocumentoTrasferimento))
                        {
                            string codice = !DocumentoMagazzinoCorrente.NumeratoreAlternativo.HasValue ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;

                            int intCodAttivita = 0;
                            if (DepositoCorrente != null && DepositoCorrente.IdAziendeAttivita.HasValue)
                                intCodAttivita = DepositoCorrente.CodiceAttivita.Value;

                            var nuovonumero = Varie.GetNumerazione("DOCMAG", AziendaCorrente.Codice, intCodAttivita, ItemCorrente.DataDocumento.Year, 0, codice, true);
                            String stringanuovonumero = nuovonumero.ToString();

                            if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso)) stringanuovonumero = stringanuovonumero + "/" + DocumentoMagazzinoCorrente.Suffisso;

                            ItemCorrente.NumeroDocumento = stringanuovonumero;
                        }

                        ItemCorrente.IdDeposito = itemapp.IdDeposito;

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

                        int intNumeroRigo = 0;
                        foreach (var itemarticolo in itemapp.ListaArticoli)
                        {
                            intNumeroRigo++;

                            NuovoRigo(intNumeroRigo);

                            switch (itemarticolo.TipoRigo)
                            {
                                case "C":
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;
                                    ItemArticoloCorrente.DescrizioneRigo = itemarticolo.DescrizioneRIga;

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                    continue;

                                case "M":
                                case "O":
                                default:

                                    ItemArticoloCorrente.IdArticolo = itemarticolo.IdArticolo;
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;

                                      ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itemarticolo.IdArticolo);

                                    decimal? importo = null;
                                    // As in the transfer branch, CliforCorrente is not loaded
                                    // here, so importo reflects whatever customer the view model
                                    // already holds.
                                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                                            importo = CliforCorrente.ImportoEsenzioneIVA;

                                    MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, importo);

                                    ItemArticoloCorrente.QuantitaImputata = itemarticolo.Quantita.HasValue ? itemarticolo.Quantita : intQuantita;

                                    if (!String.IsNullOrEmpty(ItemCorrente.EsenzioneIva)) ItemArticoloCorrente.CodiceIva = ItemCorrente.EsenzioneIva;

                                    LetturaGiacenze();

                                    if (!itemarticolo.PrezzoUnitario.IsNullOrZero())
                                    {
                                        ItemArticoloCorrente.PrezzoUnitarioImputato = itemarticolo.PrezzoUnitario;
                                        if (!itemarticolo.Sconto01.IsNullOrZero()) ItemArticoloCorrente.Sconto01 = itemarticolo.Sconto01;
                                        if (!itemarticolo.Sconto02.IsNullOrZero()) ItemArticoloCorrente.Sconto02 = itemarticolo.Sconto02;
                                        if (!itemarticolo.Sconto03.IsNullOrZero()) ItemArticoloCorrente.Sconto03 = itemarticolo.Sconto03;
                                        if (!itemarticolo.ScontoImporto.IsNullOrZero()) ItemArticoloCorrente.ScontoImporto = itemarticolo.ScontoImporto;
                                    }
                                    else
                                        CalcoloPrezzo();

                                    MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                                    ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);

                                    // Lots are written once per app lot against the new row only;
                                    // unlike the transfer branch, no copies are made for source
                                    // rows.
                                    if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti))
                                    {
                                        itemarticolo.ListaLotti = provider.CaricaMovimentoAppLotti((int)itemarticolo.Id);
                                        if (itemarticolo.ListaLotti != null && itemarticolo.ListaLotti.Count() != 0)
                                        {
                                            foreach (var itemlotto in itemarticolo.ListaLotti)
                                            {
                                                Movimentazionearticoli mov = new Movimentazionearticoli();
                                                mov.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                                                mov.Lotto = itemlotto.Lotto;
                                                mov.DataScadenza = itemlotto.DataScadenza;
                                                mov.Matricola = itemlotto.Matricola;
                                                mov.Quantita = itemlotto.Quantita.ToDecimal();
                                                Lotti.AggiornaMovimento(mov);
                                            }
                                        }
                                    }

                                    break;

                            }
                        }

                        MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);

                        provider.CancellaMovimentoApp((int)itemapp.Id);
                    }

                    break;

                // In the "C" branch the document number and delivery date come from the app
                // movement, and no counter is drawn for the number. swAppData does not apply here,
                // so the app date is always kept.
                case "C":

                    foreach (var itemapp in ListaMovimentiApp.Where(x => x.swSelezionato))
                    {

                        DepositoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDeposito);

                        ItemCorrente = new Movimentimagazzino();
                        ItemCorrente.IdAzienda = (int)InfoGlobali.IdAziendaCorrente;
                        ItemCorrente.DataDocumento = itemapp.DataMovimento;

                        // A delivery date that is null or zero in the app falls back to the
                        // movement date.
                        if (!itemapp.DataConsegnaMerce.IsNullOrZero()) ItemCorrente.DataConsegnaMerce = itemapp.DataConsegnaMerce.Value;
                        else ItemCorrente.DataConsegnaMerce = itemapp.DataMovimento;

                        // NumeroMovimento from the app becomes the document number as given, with
                        // no suffix appended.
                        ItemCorrente.NumeroDocumento = itemapp.NumeroMovimento;
                        ItemCorrente.swSospeso = false;

                        ItemCorrente.Sezionale = 1;

                        ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;

                        if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero()) ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
                        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

                        ItemCorrente.IdClifor = itemapp.IdClifor;
                        LeggiClifor(ItemCorrente.IdClifor);

                        ItemClifor = ListaClientiFornitori.Where(dati => dati.Id == ItemCorrente.IdClifor).FirstOrDefault();

                        ItemCorrente.IdListinoVendita = CliforCorrente.IdListinoVendita;
                        ItemCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;

                        if (ItemCorrente.IdListinoVendita.HasValue)
                                ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();

                        if (ItemCorrente.CodicePagamento != null)
                                TipiPagamentiCorrente = ListaCondizioniPagamento.FirstOrDefault(x => x.Codice == ItemCorrente.CodicePagamento);

                        if (!itemapp.IdDestinazione.IsNullOrZero()) ItemCorrente.IdDestinazione = itemapp.IdDestinazione;

                        // The exemption check works as in the "I"/"O" branch, but the code is not
                        // copied onto the rows of this document.
                        if (CliforCorrente.EsenzioneIva != null)
                        {
                            if (CliforCorrente.InizioEsenzioneIva != null && CliforCorrente.FineEsenzioneIva != null)
                            {
                                if (ItemCorrente.DataDocumento >= CliforCorrente.InizioEsenzioneIva && ItemCorrente.DataDocumento <= CliforCorrente.FineEsenzioneIva)
                                {
                                    ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                                    CambioCodiceIVA();
                                }
                                else
                                {
                                    VisualizzaMessaggio("Il periodo di esenzione è scaduto", "T", "W");
                                }
                            }
                            else
                                ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                        }

                        ItemCorrente.IdAgente = provider.CercaAgente(ItemCorrente.IdClifor, null);

                        ItemCorrente.IdTipoPorto = CliforCorrente.IdTipoPorto;
                        ItemCorrente.IdTipoSpedizione = CliforCorrente.IdTipoSpedizione;
                        ItemCorrente.swCalcoloSpeseFattura = CliforCorrente.swCalcoloSpeseFattura;
                        ItemCorrente.swRaggruppamentoDDT = CliforCorrente.swRaggruppamentoDDT;
                        ItemCorrente.swRaggruppamentoOrdini = CliforCorrente.swRaggruppamentoOrdini;
                        ItemCorrente.swRaggruppamentoDestinazioni = CliforCorrente.swRaggruppamentoDestinazioni;
                        ItemCorrente.swEsenzioneConai = true;
                        ItemCorrente.NumeroCopieFatture = CliforCorrente.NumeroCopieFatture;
                        ItemCorrente.IdDeposito = itemapp.IdDeposito;

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

                        int intNumeroRigo = 0;
                        foreach (var itemarticolo in itemapp.ListaArticoli)
                        {
                            intNumeroRigo++;

                            NuovoRigo(intNumeroRigo);

                             
                            switch (itemarticolo.TipoRigo)
                            {
                                case "C":
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;
                                    ItemArticoloCorrente.DescrizioneRigo = itemarticolo.DescrizioneRIga;

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                    continue;

                                case "M":
                                case "O":
                                default:

                                    ItemArticoloCorrente.IdArticolo = itemarticolo.IdArticolo;
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;

                                      ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itemarticolo.IdArticolo);

                                    decimal? importo = null;
                                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                                            importo = CliforCorrente.ImportoEsenzioneIVA;

                                    MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, importo);

                                    ItemArticoloCorrente.QuantitaImputata = itemarticolo.Quantita.HasValue ? itemarticolo.Quantita : intQuantita;

                                    LetturaGiacenze();

                                    if (!itemarticolo.PrezzoUnitario.IsNullOrZero())
                                    {
                                        ItemArticoloCorrente.PrezzoUnitarioImputato = itemarticolo.PrezzoUnitario;
                                        if (!itemarticolo.Sconto01.IsNullOrZero()) ItemArticoloCorrente.Sconto01 = itemarticolo.Sconto01;
                                        if (!itemarticolo.Sconto02.IsNullOrZero()) ItemArticoloCorrente.Sconto02 = itemarticolo.Sconto02;
                                        if (!itemarticolo.Sconto03.IsNullOrZero()) ItemArticoloCorrente.Sconto03 = itemarticolo.Sconto03;
                                        if (!itemarticolo.ScontoImporto.IsNullOrZero()) ItemArticoloCorrente.ScontoImporto = itemarticolo.ScontoImporto;
                                    }
                                    else
                                        CalcoloPrezzo();

                                    MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                                    ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);

                                    if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti))
                                    {

                                        // A lot is generated automatically only for articles with
                                        // swLotti set and the automatic-lot flag set on either the
                                        // article or DGMagazzino. This happens in addition to any
                                        // lots the app sends, which are written further down.
                                        if (ArticoloCorrente.swLotti && (ArticoloCorrente.swLottoAutomatico == true || DGMagazzino.swLottoAutomatico == true))
                                        {

                                            Movimentazionearticoli mov = new Movimentazionearticoli();
                                            // The generated lot is tied to the row just saved, and
                                            // its quantity is the whole row quantity. No expiry
                                            // date is set.
                                            mov.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;

                                            // GetNumerazione is called before the lot format is
                                            // chosen, so it runs even when the lot turns out to be
                                            // the date alone.
                                            int changecounter = Varie.GetNumerazione("LOTTI", 0, 0, ItemCorrente.DataDocumento.Year, 0, "", true);
                                            // The counter is formatted as six lowercase
                                            // hexadecimal digits. For example, 255 becomes
                                            // "0000ff" and 4096 becomes "001000".
                                            string changecouterstring = string.Format("{0:x6}", changecounter);
                                            if (ArticoloCorrente.swLottoDataCarico == true)
                                            {
                                                // ToShortDateString follows the current culture, so
                                                // the date part of the lot text changes with the
                                                // machine's regional settings.
                                                mov.Lotto = ItemCorrente.DataDocumento.ToShortDateString() + "-" + changecouterstring;
                                            }
                                            else if (ArticoloCorrente.swLottiSoloDataCarico == true)
                                            {
                                                mov.Lotto = ItemCorrente.DataDocumento.ToShortDateString();
                                            }
                                            else
                                            {
                                                // Without either date flag the lot is the last two
                                                // digits of the four-digit year, a dash and the
                                                // hexadecimal counter. For example, counter 255
                                                // gives "YY-0000ff", where YY is the year's last two
                                                // digits.
                                                mov.Lotto = ItemCorrente.DataDocumento.Year.ToString("0000").Substring(2, 2) + "-" + changecouterstring;
                                            }

                                            mov.Quantita = ItemArticoloCorrente.QuantitaImputata.ToDecimal();
                                            // The generated lot is saved through
                                            // MovimentiMagazzino.AggiornaMovimento, while the app
                                            // lots below go through Lotti.AggiornaMovimento.
                                            MovimentiMagazzino.AggiornaMovimento(mov);
                                        }

                                        // App lots are loaded and written even when an automatic
                                        // lot has just been generated, so a row can end up with
                                        // both.
                                        itemarticolo.ListaLotti = provider.CaricaMovimentoAppLotti((int)itemarticolo.Id);
                                        if (itemarticolo.ListaLotti != null && itemarticolo.ListaLotti.Count() != 0)
                                        {
                                            foreach (var itemlotto in itemarticolo.ListaLotti)
                                            {
                                                Movimentazionearticoli mov = new Movimentazionearticoli();
                                                mov.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                                                mov.Lotto = itemlotto.Lotto;
                                                mov.DataScadenza = itemlotto.DataScadenza;
                                                mov.Matricola = itemlotto.Matricola;
                                                mov.Quantita = itemlotto.Quantita.ToDecimal();
                                                Lotti.AggiornaMovimento(mov);

                                            }
                                        }

                                    }
                                    break;
                                }
                                
                        }

                        MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);

                        provider.CancellaMovimentoApp((int)itemapp.Id);
                    }

                    break;

                // The "V" branch builds the document like the "C" branch: app number, app dates, a
                // customer read, and lots taken from the app only.
                case "V":

                    foreach (var itemapp in ListaMovimentiApp.Where(x => x.swSelezionato))
                    {

                        DepositoCorrente = ListaDepositi.First(x => x.Id == itemapp.IdDeposito);

                        ItemCorrente = new Movimentimagazzino();
                        ItemCorrente.IdAzienda = (int)InfoGlobali.IdAziendaCorrente;
                        ItemCorrente.DataDocumento = itemapp.DataMovimento;

                        // Here only null triggers the fallback to the movement date; the "C"
                        // branch also treats a zero date as missing.
                        ItemCorrente.DataConsegnaMerce = itemapp.DataConsegnaMerce ?? itemapp.DataMovimento;
                             
                        // The app movement number becomes the document number unchanged; no
                        // counter is drawn in this branch.
                        ItemCorrente.NumeroDocumento = itemapp.NumeroMovimento;
                        ItemCorrente.swSospeso = false;

                        ItemCorrente.Sezionale = 1;

                        ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                        ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                        ItemCorrente.IdDocumentiMagazzino = DocumentoMagazzinoCorrente.Id;

                        if (!DocumentoMagazzinoCorrente.NumeratoreAlternativo.IsNullOrZero()) ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.NumeratoreAlternativo.Value;
                        else ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;

                        ItemCorrente.IdClifor = itemapp.IdClifor;
                        LeggiClifor(ItemCorrente.IdClifor);

                        ItemClifor = ListaClientiFornitori.Where(dati => dati.Id == ItemCorrente.IdClifor).FirstOrDefault();

                        ItemCorrente.IdListinoVendita = CliforCorrente.IdListinoVendita;
                        ItemCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;

                        if (ItemCorrente.IdListinoVendita.HasValue)
                            ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();

                        if (ItemCorrente.CodicePagamento != null)
                            TipiPagamentiCorrente = ListaCondizioniPagamento.FirstOrDefault(x => x.Codice == ItemCorrente.CodicePagamento);

                        if (!itemapp.IdDestinazione.IsNullOrZero()) ItemCorrente.IdDestinazione = itemapp.IdDestinazione;

                        // The exemption check follows the same rules as in the other customer
                        // branches; the code is not copied onto the rows.
                        if (CliforCorrente.EsenzioneIva != null)
                        {
                            if (CliforCorrente.InizioEsenzioneIva != null && CliforCorrente.FineEsenzioneIva != null)
                            {
                                if (ItemCorrente.DataDocumento >= CliforCorrente.InizioEsenzioneIva && ItemCorrente.DataDocumento <= CliforCorrente.FineEsenzioneIva)
                                {
                                    ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                                    CambioCodiceIVA();
                                }
                                else
                                {
                                    VisualizzaMessaggio("Il periodo di esenzione è scaduto", "T", "W");
                                }
                            }
                            else
                                ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                        }

                        ItemCorrente.IdAgente = provider.CercaAgente(ItemCorrente.IdClifor, null);

                        ItemCorrente.IdTipoPorto = CliforCorrente.IdTipoPorto;
                        ItemCorrente.IdTipoSpedizione = CliforCorrente.IdTipoSpedizione;
                        ItemCorrente.swCalcoloSpeseFattura = CliforCorrente.swCalcoloSpeseFattura;
                        ItemCorrente.swRaggruppamentoDDT = CliforCorrente.swRaggruppamentoDDT;
                        ItemCorrente.swRaggruppamentoOrdini = CliforCorrente.swRaggruppamentoOrdini;
                        ItemCorrente.swRaggruppamentoDestinazioni = CliforCorrente.swRaggruppamentoDestinazioni;
                        ItemCorrente.swEsenzioneConai = true;
                        ItemCorrente.NumeroCopieFatture = CliforCorrente.NumeroCopieFatture;
                        ItemCorrente.IdDeposito = itemapp.IdDeposito;

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);

                        int intNumeroRigo = 0;
                        foreach (var itemarticolo in itemapp.ListaArticoli)
                        {
                            intNumeroRigo++;

                            NuovoRigo(intNumeroRigo);

                             
                            switch (itemarticolo.TipoRigo)
                            {
                                case "C":
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;
                                    ItemArticoloCorrente.DescrizioneRigo = itemarticolo.DescrizioneRIga;

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                                    continue;

                                case "M":
                                case "O":
                                default:

                                    ItemArticoloCorrente.IdArticolo = itemarticolo.IdArticolo;
                                    ItemArticoloCorrente.TipoRigo = itemarticolo.TipoRigo;

                                      ArticoloCorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itemarticolo.IdArticolo);

                                    decimal? importo = null;
                                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                                            importo = CliforCorrente.ImportoEsenzioneIVA;

                                    MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, importo);

                                    ItemArticoloCorrente.QuantitaImputata = itemarticolo.Quantita.HasValue ? itemarticolo.Quantita : intQuantita;

                                    LetturaGiacenze();

                                    if (!itemarticolo.PrezzoUnitario.IsNullOrZero())
                                    {
                                        ItemArticoloCorrente.PrezzoUnitarioImputato = itemarticolo.PrezzoUnitario;
                                        if (!itemarticolo.Sconto01.IsNullOrZero()) ItemArticoloCorrente.Sconto01 = itemarticolo.Sconto01;
                                        if (!itemarticolo.Sconto02.IsNullOrZero()) ItemArticoloCorrente.Sconto02 = itemarticolo.Sconto02;
                                        if (!itemarticolo.Sconto03.IsNullOrZero()) ItemArticoloCorrente.Sconto03 = itemarticolo.Sconto03;
                                        if (!itemarticolo.ScontoImporto.IsNullOrZero()) ItemArticoloCorrente.ScontoImporto = itemarticolo.ScontoImporto;
                                    }
                                    else
                                        CalcoloPrezzo();

                                    MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);

                                    Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);

                                    MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente,
                                    ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);

                                    MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);

                                    // App lots are written against the new row only. No automatic
                                    // lot is generated here, unlike the "C" branch.
                                    if (!String.IsNullOrEmpty(DocumentoMagazzinoCorrente.GestioneLotti))
                                    {
                                        itemarticolo.ListaLotti = provider.CaricaMovimentoAppLotti((int)itemarticolo.Id);
                                        if (itemarticolo.ListaLotti != null && itemarticolo.ListaLotti.Count() != 0)
                                        {
                                            foreach (var itemlotto in itemarticolo.ListaLotti)
                                            {
                                                Movimentazionearticoli mov = new Movimentazionearticoli();
                                                mov.IdMovimentiMagazzinoArticoli = ItemArticoloCorrente.Id;
                                                mov.Lotto = itemlotto.Lotto;
                                                mov.DataScadenza = itemlotto.DataScadenza;
                                                mov.Matricola = itemlotto.Matricola;
                                                mov.Quantita = itemlotto.Quantita.ToDecimal();
                                                Lotti.AggiornaMovimento(mov);
                                            }
                                        }
                                    }

                                    break;

                            }
                        }

                        MovimentiMagazzino.CalcoloColli(ItemCorrente, true);

                        CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);

                        MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);

                        // Each app movement is deleted right after its document's second save, so
                        // the movements already processed are gone even if a later one fails.
                        provider.CancellaMovimentoApp((int)itemapp.Id);
                    }

                    break;


            }

            // This message is reached after any branch finishes its loop, but an exception thrown
            // during processing skips it.
            MessageBox.Show("Fine evasione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);


        }

    }
}
