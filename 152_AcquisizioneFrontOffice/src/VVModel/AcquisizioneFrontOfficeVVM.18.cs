/*
 * Turns front-office charge rows into warehouse movement documents and wires up the acquisition
 * menu. ImportaMagazzino reads the rows from an XML file; AcquisizioneMagazzino first runs
 * EsportaMagazzino, writes the list to that file, and then imports the list still in memory. The
 * import groups rows by date, job, site and cost centre, and each group becomes one movement: its
 * header is saved first, then its detail lines, then the header again with totals. Each long
 * operation runs on a BackgroundWorker. swEsci is false while a job runs and is set true by the
 * completion handler only on success. The menu section builds the button panels, recreates the
 * DelegateCommands and swaps the pages in the grid and frame.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.Model;
using Controlli;
using Controlli.Command;
using Libreria;
using LibreriaMagazzino.Model;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : System.ComponentModel.INotifyPropertyChanged
    {
                #region Acquisizione Magazzino
                /// <summary>
                /// Starts the XML import off the UI thread. swEsci goes false here and becomes true
                /// again only when FineImportaMagazzino finishes without an error.
                /// </summary>
                public void ImportaMagazzino()
                {
                    swEsci = false;
                    System.ComponentModel.BackgroundWorker bgWorker = new System.ComponentModel.BackgroundWorker();
                    bgWorker.DoWork += new System.ComponentModel.DoWorkEventHandler(InizioImportaMagazzino);
                    bgWorker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineImportaMagazzino);
                    bgWorker.RunWorkerAsync();
                }
                /// <summary>
                /// Runs on the worker thread. It points NomeFile at esportamagazzino.xml inside
                /// PercorsoFile, loads the rows into ListaAddebitiEsporta through the provider, and
                /// hands them to the grouping import.
                /// </summary>
                private void InizioImportaMagazzino(object sender, System.ComponentModel.DoWorkEventArgs e)
                {
                    Stopwatch sw = new Stopwatch();
                    sw.Start();
                    NomeFile = PercorsoFile + @"\esportamagazzino.xml";
                    ListaAddebitiEsporta = provider.ImportMagazzinoFileXml(nomefile);
                    ImportaMagazzino(sw);
                    sw.Stop();
                }
                /// <summary>
                /// RunWorkerCompleted handler. A worker exception is rethrown before swEsci is set,
                /// so after a failure swEsci stays false and no completion message appears.
                /// </summary>
                private void FineImportaMagazzino(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
                {
                    // First, handle the case where an exception was thrown.
                    if (e.Error != null)
                        throw e.Error;
                    // Finally, handle the case where the operation succeeded.
                    MessageBox.Show("Fine importazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    swEsci = true;
                }
                /// <summary>
                /// Core import over ListaAddebitiEsporta. The rows are sorted by date, and rows
                /// with negative quantity may be dropped after asking the user. The rows are then
                /// walked in group order. When a group key changes, the open movement is closed:
                /// its totals are computed and it is saved. A new header is then opened and saved.
                /// Every row becomes one detail line of the open movement. After the loop the last
                /// movement is closed. The latest date is written to the link record unless
                /// swStessoDB is true.
                /// </summary>
                public void ImportaMagazzino(Stopwatch sw)
                {
                    TipoOperazione = "Importazione";
                    // An empty list returns here, before the First calls below, which would throw
                    // on an empty sequence.
                    if (ListaAddebitiEsporta.Count() == 0)
                        return;
                    //faccio riordinare
                    ListaAddebitiEsporta = new ObservableCollection<AddebitiEsporta>(from d in ListaAddebitiEsporta orderby d.DataErogazione select d);
                    //dataultimo passaggio magazzino
                    DateTime? datamaxcorrente = null;
                    // These two flags never change in this method. Both are passed as true to
                    // LeggiArticolo and AggiornaArticolo for every row.
                    bool swModificaGiacenze = true;
                    bool swImpegnaScarica = true;
                    // Negative quantities trigger a Yes/No prompt whose default is No. Answering
                    // No rebuilds the list without those rows. Answering Yes keeps them, and the
                    // detail line later stores their absolute value.
                    if (ListaAddebitiEsporta.Where(x => x.Quantita < 0).Count() != 0)
                    {
                        if (MessageBox.Show("Esistono movimenti con quantità negativa. Acquisire ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                            ListaAddebitiEsporta = new ObservableCollection<AddebitiEsporta>(from x in ListaAddebitiEsporta where x.Quantita >= 0 select x);
                    }
                    // MinValue works as a marker meaning that no group has been opened yet.
                    // Together with the three empty keys below, it stops the first row from
                    // closing a movement that does not exist.
                    DateTime datacorrente = DateTime.MinValue;
                    var documentocorrente = new Documentimagazzino();
                    // Every movement in this run uses the document type named by CausaleScarico of
                    // the first row after sorting and filtering. The empty check above runs before
                    // the filter, so this line relies on at least one row remaining. A causale
                    // with no matching document also makes First throw.
                    documentocorrente = ListaDocumentiMagazzino.First(x => x.Codice == ListaAddebitiEsporta.First().CausaleScarico);
                    //faccio leggere il documento
                    var movimentocorrente = new Movimentimagazzino();
                    // Placeholder movement. The first row always triggers a group break and
                    // replaces it, because datacorrente still holds MinValue.
                    movimentocorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                    //impostazioni detail
                    int detailcorrente = 0;
                    // Keys of the currently open group, compared against each row to detect a
                    // break.
                    string associazionecorrente = string.Empty;
                    string associazioneCantiere = string.Empty;
                    string associazioneCentroCosto = string.Empty;
                    // Sorting by all four keys keeps the rows of one group next to each other, so
                    // a simple change check is enough. Example: rows (day 1, job A), (day 1, job
                    // A), (day 1, job B), (day 2, job B) produce three movements with 2, 1 and 1
                    // lines.
                    foreach (var itema in ListaAddebitiEsporta.OrderBy(d => d.DataErogazione).ThenBy(a => a.CodiceAppaltoCommessa).ThenBy(c => c.CodiceCantiere).ThenBy(x => x.CodiceCentroCosto))
                    {
                        // ImportaCorrenteMagazzino is set to each row in turn as it is processed.
                        ImportaCorrenteMagazzino = (AddebitiEsporta)itema;
                        // A change in date, job, site or cost centre closes the open movement and
                        // starts a new one.
                        if ((datacorrente != itema.DataErogazione) || (associazionecorrente != itema.CodiceAppaltoCommessa || associazioneCantiere != itema.CodiceCantiere) || (associazioneCentroCosto != itema.CodiceCentroCosto))
                        {
                            // This is true for every break except the first row, where no movement
                            // is open yet. Closing runs the same total, colli and save sequence
                            // used after the loop. detailcorrente is then reset so line numbers
                            // restart at 1 in the next document.
                            if (datacorrente != DateTime.MinValue || (!string.IsNullOrEmpty(associazionecorrente) || !string.IsNullOrEmpty(associazioneCantiere) || !string.IsNullOrEmpty(associazioneCentroCosto)))
                            {
                                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentocorrente, movimentocorrente, false, DGMagazzino);
                                LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimentocorrente);
                                if (documentocorrente.swCalcoloColli == true)
                                    LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(movimentocorrente, true);
                                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, false);
                                detailcorrente = 0;
                            }
                            // The new document takes bridator date, job, site and cost centre from the
                            // row that caused the break. Those values are saved into the
                            // comparison variables only at the end of this block.
                            movimentocorrente = new Movimentimagazzino();
                            //AZIENDA
                            movimentocorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                            // Sezionale order: the link record's SezionaleMagazzino if it is
                            // neither null nor zero, otherwise 99 when the row's Sezionale is 9,
                            // otherwise 1. Example: SezionaleMagazzino null and row Sezionale 9
                            // gives 99.
                            if (!RaccordoCorrente.SezionaleMagazzino.IsNullOrZero())
                                movimentocorrente.Sezionale = (byte)RaccordoCorrente.SezionaleMagazzino.Value;
                            else if (itema.Sezionale == 9) //Magazzino di Servizio
                                movimentocorrente.Sezionale = (byte)99;
                            else
                                movimentocorrente.Sezionale = (byte)1;
                            movimentocorrente.IdDocumentiMagazzino = documentocorrente.Id;
                            // DataDocumento must be set before AggiornaNumeroDocumento, which
                            // takes the numbering year from it.
                            movimentocorrente.DataDocumento = itema.DataErogazione;
                            movimentocorrente.DataConsegnaMerce = itema.DataErogazione;
                            AggiornaNumeroDocumento(movimentocorrente, documentocorrente, itema.CodiceAttivita);
                            // The numerator follows the same choice made in
                            // AggiornaNumeroDocumento: the alternative numerator when one is set,
                            // otherwise the document itself.
                            if (documentocorrente.NumeratoreAlternativo != null)
                                movimentocorrente.IdNumeratoreDocumenti = documentocorrente.NumeratoreAlternativo.Value;
                            else
                                movimentocorrente.IdNumeratoreDocumenti = documentocorrente.Id;
                            // Fresh article, account and VAT lists for the new header. The article
                            // list is what the closing totals read.
                            movimentocorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                            movimentocorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                            movimentocorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                            // Job, site and cost centre codes are resolved with First. A code not
                            // found in its list throws, which stops the worker and reaches
                            // FineImportaMagazzino as e.Error.
                            if (!string.IsNullOrEmpty(itema.CodiceAppaltoCommessa))
                                movimentocorrente.IdAppaltoCommessa = ListaCommesse.First(x => x.Codice == itema.CodiceAppaltoCommessa).Id;
                            if (!string.IsNullOrEmpty(itema.CodiceCantiere))
                                movimentocorrente.IdCantiere = ListaCantieri.First(x => x.Codice == itema.CodiceCantiere).Id;
                            if (!string.IsNullOrEmpty(itema.CodiceCentroCosto))
                                movimentocorrente.IdCentroCosto = ListaCentriCosto.First(x => x.Codice == itema.CodiceCentroCosto).Id;
                            // The header is saved here with bridator totals still empty, before any
                            // detail line is added. The detail lines below read
                            // movimentocorrente.Id, so this save has to come first. The header is
                            // saved again with totals when the group closes.
                            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, true);

                            // The comparison keys are updated only after the header is saved, so
                            // they describe the movement that is now open.
                            datacorrente = itema.DataErogazione;
                            associazionecorrente = itema.CodiceAppaltoCommessa;
                            associazioneCantiere = itema.CodiceCantiere;
                            associazioneCentroCosto = itema.CodiceCentroCosto;
                        }
                        LibreriaMagazzino.Model.GiacenzeCalcolo giacenzacorrente = new LibreriaMagazzino.Model.GiacenzeCalcolo();
                        // The article is matched by both code and producer, and the depot by the
                        // row's department code. A missing match throws and ends the run.
                        var articolocorrente = ElencoServizi.First(x => x.Codice == itema.CodiceArticolo && x.Produttore == itema.Produttore);
                        var repartocorrente = ListaDepositi.First(x => x.Codice == itema.CodiceReparto);
                        giacenzacorrente = LibreriaMagazzino.Giacenze.CalcoloGiacenze(articolocorrente.Id, repartocorrente.Id, itema.DataErogazione.Year, (short)itema.Sezionale, itema.DataErogazione, itema.DataErogazione, DGMagazzino);
                        var dettagliomagazzinoempty = new Movimentimagazzinoarticoli();
                        // The line counter is incremented before it is assigned, so the first
                        // detail line of each movement gets Rigo 1.
                        detailcorrente += 1;
                        // Uses the Id from the header save made when the group opened. This is why
                        // the header must be saved before any detail line.
                        dettagliomagazzinoempty.IdMovimentoMagazzino = movimentocorrente.Id;
                        dettagliomagazzinoempty.IdDocumentoMagazzino = documentocorrente.Id;
                        dettagliomagazzinoempty.Rigo = detailcorrente;
                        dettagliomagazzinoempty.IdArticolo = articolocorrente.Id;
                        dettagliomagazzinoempty.DescrizioneRigo = articolocorrente.Descrizione;
                        dettagliomagazzinoempty.IdUnitaMisura = articolocorrente.ListaUnitaMisure.First(x => x.Codice == itema.UM).IdUnitaMisure;
                        dettagliomagazzinoempty.IdDeposito = repartocorrente.Id;
                        // Quantity is stored as an absolute value. A row of -3 kept after
                        // answering Yes becomes a line of 3 in the same discharge document.
                        dettagliomagazzinoempty.QuantitaImputata = Math.Abs(itema.Quantita);
                        // Order matters. LeggiArticolo and CalcoloQuantita fill the line from the
                        // article first. CodiceIva is set before the price lines because
                        // CalcoloImposta uses it. The library's price and amount calculations and
                        // the save run last.
                        LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimentocorrente, dettagliomagazzinoempty, articolocorrente, documentocorrente, swModificaGiacenze, swImpegnaScarica, null);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(dettagliomagazzinoempty.QuantitaImputata, dettagliomagazzinoempty, DGMagazzino);
                        // The VAT code comes from CodiceIvaServizio, using the article's code and
                        // its hotel-service flag together with
                        // ObviTix.CodiceIvaServiziAlberghieri.
                        dettagliomagazzinoempty.CodiceIva = LibreriaHotel.VarieHotel.CodiceIvaServizio(articolocorrente.CodiceIva,articolocorrente.swCodiceIvaServiziAlberghieri, ObviTix.CodiceIvaServiziAlberghieri);
                        // The row price is reduced by the tax amount that CalcoloImposta returns
                        // for it under the chosen code. If that amount were 10 on a price of 110,
                        // the line would hold 100. The discount below is treated the same way.
                        dettagliomagazzinoempty.PrezzoUnitarioImputato = itema.PrezzoUnitario - Libreria.Varie.CalcoloImposta(itema.PrezzoUnitario, dettagliomagazzinoempty.CodiceIva, true);
                        dettagliomagazzinoempty.ScontoImporto = itema.Sconto - Libreria.Varie.CalcoloImposta(itema.Sconto, dettagliomagazzinoempty.CodiceIva, true);
                        dettagliomagazzinoempty.Sezionale = (byte)itema.Sezionale;
                        dettagliomagazzinoempty.DataDocumento = itema.DataErogazione;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(dettagliomagazzinoempty, articolocorrente, documentocorrente, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(dettagliomagazzinoempty, articolocorrente, documentocorrente.TipoRichiesta, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, dettagliomagazzinoempty, movimentocorrente, documentocorrente, swModificaGiacenze, swImpegnaScarica, true, DGMagazzino);
                        // The line is added to the movement's list so that the closing totals
                        // include it.
                        movimentocorrente.ListaMovimentiArticoli.Add(dettagliomagazzinoempty);
                        // Tracks the latest row date of the run for the link record update below.
                        if (datamaxcorrente == null || itema.DataErogazione > datamaxcorrente)
                            datamaxcorrente = itema.DataErogazione;
                    }
                    // The last group never meets a break inside the loop, so it is closed here
                    // with the same sequence.
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentocorrente, movimentocorrente, false, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimentocorrente);
                    if (documentocorrente.swCalcoloColli == true)
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloColli(movimentocorrente, true);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, false);
                    // The latest row date is stored and the link record is saved only when
                    // swStessoDB is null or false and at least one row was processed.
                    if ((RaccordoCorrente.swStessoDB == null || RaccordoCorrente.swStessoDB == false) && datamaxcorrente != null)
                    {
                        RaccordoCorrente.DataUltimoPassaggioMagazzino = datamaxcorrente;
                        provider.AggiornaRaccordo(RaccordoCorrente);
                    }
                }
                /// <summary>
                /// Assigns the next document number unless the document is missing or its
                /// TipoNumerazione is "M". In those cases NumeroDocumento is left as it was. The
                /// counter is keyed by "DOCMAG", company code, activity code, year of DataDocumento
                /// and the numerator code: the alternative numerator's code if one is set,
                /// otherwise the document code. A suffix is appended after a slash, so 42 with
                /// suffix B becomes "42/B".
                /// </summary>
                private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, int codiceattivita)
                {
                    if (documentomagazzinocorrente != null)
                    {
                        if (documentomagazzinocorrente.TipoNumerazione != "M") // Manuale
                        {
                            string codicenumeratore;
                            if (documentomagazzinocorrente.NumeratoreAlternativo != null)
                                codicenumeratore = documentomagazzinocorrente.CodiceNumeratoreAlternativo;
                            else
                                codicenumeratore = documentomagazzinocorrente.Codice;
                            int documentonumerazionemax = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, codiceattivita, movimento.DataDocumento.Year, 0, codicenumeratore, true);
                            string valorenumero = documentonumerazionemax.ToString();
                            if (documentomagazzinocorrente.Suffisso != null)
                                valorenumero += "/" + documentomagazzinocorrente.Suffisso;
                            movimento.NumeroDocumento = valorenumero;
                        }
                    }
                }

                /// <summary>
                /// Runs the full cycle of export, file write and import off the UI thread, using
                /// the same swEsci handling as the import.
                /// </summary>
                public void AcquisizioneMagazzino()
                {
                    swEsci = false;
                    System.ComponentModel.BackgroundWorker bgWorker = new System.ComponentModel.BackgroundWorker();
                    bgWorker.DoWork += new System.ComponentModel.DoWorkEventHandler(InizioAcquisizioneMagazzino);
                    bgWorker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineAcquisizioneMagazzino);
                    bgWorker.RunWorkerAsync();
                }
                /// <summary>
                /// The steps are sequential. EsportaMagazzino runs first, ListaAddebitiEsporta is
                /// written to esportamagazzino.xml, and the import then works on that same
                /// in-memory list rather than rereading the file.
                /// </summary>
                private void InizioAcquisizioneMagazzino(object sender, System.ComponentModel.DoWorkEventArgs e)
                {
                    Stopwatch sw = new Stopwatch();
                    sw.Start();
                    EsportaMagazzino(sw);
                    NomeFile = PercorsoFile + @"\esportamagazzino.xml";
                    provider.EsportMagazzinoFileXml(ListaAddebitiEsporta, NomeFile);
                    ImportaMagazzino(sw);
                    sw.Stop();
                }
                /// <summary>
                /// On success the link record's last-pass date is set to DataPassaggio. This
                /// replaces any latest row date the import stored there during the same run.
                /// </summary>
                private void FineAcquisizioneMagazzino(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
                {
                    // First, handle the case where an exception was thrown.
                    if (e.Error != null)
                        throw e.Error;
                    // Finally, handle the case where the operation succeeded.
                    AggiornaDataMagazzino();
                    swEsci = true;
                    MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                /// <summary>
                /// Saves DataPassaggio as the warehouse last-pass date on the current link record
                /// through the provider.
                /// </summary>
                private void AggiornaDataMagazzino()
                {
                    RaccordoCorrente.DataUltimoPassaggioMagazzino = DataPassaggio;
                    provider.AggiornaRaccordo(RaccordoCorrente);
                }
                #endregion
                #region Controllo Magazzino
                /// <summary>
                /// The check command is enabled only when both the start and end dates are chosen.
                /// </summary>
                private bool AbilitaControlloMagazzinoCommand()
                {
                    bool swAbilita = true;
                    if (DataInizioControllo == null || DataFineControllo == null)
                        swAbilita = false;
                    return swAbilita;
                }
                /// <summary>
                /// Runs the sezionale check off the UI thread, using the same swEsci pattern as the
                /// import.
                /// </summary>
                public void ControlloMagazzino()
                {
                    swEsci = false;
                    System.ComponentModel.BackgroundWorker bgWorker = new System.ComponentModel.BackgroundWorker();
                    bgWorker.DoWork += new System.ComponentModel.DoWorkEventHandler(InizioControlloMagazzino);
                    bgWorker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineControlloMagazzino);
                    bgWorker.RunWorkerAsync();
                }
                /// <summary>
                /// Loads the charges for the link record between the two dates. For each charge it
                /// appends one line to ErroriEsporta in the form date - department description -
                /// article code - article description. The text is only appended here, never
                /// cleared, and a missing service or department throws.
                /// </summary>
                private void InizioControlloMagazzino(object sender, System.ComponentModel.DoWorkEventArgs e)
                {
                    ListaAddebiti = provider.LeggiAddebiti(RaccordoCorrente, DataInizioControllo, DataFineControllo);
                    foreach (Addebiti itema in ListaAddebiti)
                    {
                        Articoli articolocorrente = ElencoServizi.First(x => x.Id == itema.IdServizi);
                        ErroriEsporta = ErroriEsporta + itema.DataErogazione.ToShortDateString() + " - " + ListaReparti.First(x => x.Id == itema.IdReparto).Descrizione + " - " + articolocorrente.Codice.TrimEnd() + " - " + articolocorrente.Descrizione.TrimEnd() + Environment.NewLine;
                    }
                }
                /// <summary>
                /// Completion handler for the check. An error is rethrown before swEsci is set;
                /// otherwise swEsci becomes true and the end message is shown.
                /// </summary>
                private void FineControlloMagazzino(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
                {
                    // First, handle the case where an exception was thrown.
                    if (e.Error != null)
                        throw e.Error;
                    // Finally, handle the case where the operation succeeded.
                    swEsci = true;
                    MessageBox.Show("Fine controllo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                #endregion

                #region Menu
                /// <summary>
                /// Closes the page registered under the name "AcquisizioneFrontOffice".
                /// </summary>
                internal void ChiudiPage()
                {
                    InfoGlobali.ChiudiPagina("AcquisizioneFrontOffice");
                }

                /// <summary>
                /// Clears the side panel and marks the named button as active. It then adds the
                /// four section buttons, each calling the matching Richiamo method.
                /// </summary>
                internal void CreaPannelloDestro(string pannelloattivo, Controlli.PannelloBottoni stackPanel)
                {
                    stackPanel.Svuota();
                    stackPanel.BottoneAttivo = pannelloattivo;
                    stackPanel.AggiungiBottone("Acquisizione Contabilità", new Action(RichiamoAcquisizioneContabilita));
                    stackPanel.AggiungiBottone("Acquisizione Magazzino", new Action(RichiamoAcquisizioneMagazzino));
                    stackPanel.AggiungiBottone("Ctr sezionale Magazzino", new Action(RichiamoControlloMagazzino));
                    stackPanel.AggiungiBottone("Raccordi", new Action(RichiamoAcquisizioneRaccordi));
                }
                /// <summary>
                /// Same pattern for the link-record sub-panel, with three buttons of fixed size 80
                /// by 24.
                /// </summary>
                internal void CreaPannelloRaccordi(string pannelloattivo, Controlli.PannelloBottoni stackPanel)
                {
                    stackPanel.Svuota();
                    stackPanel.BottoneAttivo = pannelloattivo;
                    stackPanel.AggiungiBottone("Raccordo", new Action(RichiamoAcquisizioneRaccordo), 80, 24);
                    stackPanel.AggiungiBottone("Documenti", new Action(RichiamoAcquisizioneDocumenti), 80, 24);
                    stackPanel.AggiungiBottone("Movimenti", new Action(RichiamoAcquisizioneMovimenti), 80, 24);
                }

                /// <summary>
                /// The accounting commands are recreated each time the page is shown, with each
                /// enabling check paired to its action. The page switch happens only after the
                /// commands exist.
                /// </summary>
                private void RichiamoAcquisizioneContabilita()
                {
                    EsportaContabilitaCommand = new Controlli.Command.DelegateCommand(o => EsportaContabilita(), o => AbilitaEsportaContabilitaCommand());
                    ImportaContabilitaCommand = new Controlli.Command.DelegateCommand(o => ImportaContabilita(), o => AbilitaImportaContabilitaCommand());
                    AcquisizioneContabilitaCommand = new Controlli.Command.DelegateCommand(o => AcquisizioneContabilita(), o => AbilitaAAcquisizioneContabilitaCommand());
                    TuttiContabilitaCommand = new Controlli.Command.DelegateCommand(o => AcquisizioneTuttiContabilita(), o => AbilitaAAcquisizioneContabilitaCommand());
                    Libreria.InfoPage.CambiaPage<UserControls.UCAcquisizioneFrontOfficeContabilita>(ListaUC, this);
                }
                private void RichiamoAcquisizioneMagazzino()
                {
                    // The import button calls the parameterless ImportaMagazzino, which reads the
                    // XML file. The acquisition button exports first.
                    EsportaMagazzinoCommand = new Controlli.Command.DelegateCommand(o => EsportaMagazzino(), o => AbilitaEsportaMagazzinoCommand());
                    ImportaMagazzinoCommand = new Controlli.Command.DelegateCommand(o => ImportaMagazzino(), o => AbilitaImportaMagazzinoCommand());
                    AcquisizioneMagazzinoCommand = new Controlli.Command.DelegateCommand(o => AcquisizioneMagazzino(), o => AbilitaAAcquisizioneMagazzinoCommand());
                    Libreria.InfoPage.CambiaPage<UserControls.UCAcquisizioneFrontOfficeMagazzino>(ListaUC, this);
                }
                private void RichiamoControlloMagazzino()
                {
                    // Both dates are cleared, so the check command stays disabled until the user
                    // picks a new range.
                    DataInizioControllo = null;
                    DataFineControllo = null;
                    CtrMagazzinoCommand = new Controlli.Command.DelegateCommand(o => ControlloMagazzino(), o => AbilitaControlloMagazzinoCommand());
                    Libreria.InfoPage.CambiaPage<UserControls.UCAcquisizioneFrontOfficeControlloMagazzino>(ListaUC, this);
                }
                /// <summary>
                /// swButton is set false before the link-record page loads, and
                /// RichiamoAcquisizioneRaccordo sets it true again at its end.
                /// </summary>
                private void RichiamoAcquisizioneRaccordi()
                {
                    AggiornaRaccordoCommand = new Controlli.Command.DelegateCommand(o => AggiornaRaccordo(), o => AbilitaAggiornaRaccordoCommand());
                    CancellaRaccordoCommand = new Controlli.Command.DelegateCommand(o => CancellaRaccordo(), o => AbilitaCancellaRaccordoCommand());
                    DuplicaRaccordoCommand = new Controlli.Command.DelegateCommand(o => DuplicaRaccordo(), o => AbilitaDuplicaRaccordoCommand());
                    Libreria.InfoPage.CambiaPage<UserControls.UCAcquisizioneFrontOfficeRaccordi>(ListaUC, this);
                    swButton = false;
                    RichiamoAcquisizioneRaccordo();
                }

                /// <summary>
                /// The first page and bridator button panel depend on the user's module. Accounting and
                /// front-office users start on the accounting page, warehouse users on the
                /// warehouse page. For any other module nothing is added to the grid.
                /// </summary>
                internal void UCIniziale(Controlli.Grid zenrelorGrid1)
                {
                    switch (InfoGlobali.ModuloUtente)
				    {
					    //controllo
                        case Libreria.ModuloUtente.Contabilita:
                        case Libreria.ModuloUtente.FrontOffice:
                        UserControls.UCAcquisizioneFrontOfficeContabilita NuovoUC = new UserControls.UCAcquisizioneFrontOfficeContabilita(this);
                        // A new stack with room for 20 pages replaces any earlier navigation
                        // history, and the starting page becomes its only entry.
                        ListaUC = new Stack<UserControl>(20);
                        ListaUC.Push(NuovoUC);
                        zenrelorGrid1.Children.Add(NuovoUC);
                        CreaPannelloDestro("Acquisizione Contabilità", UCAFOC.StackBottoniContabilita);
                        RichiamoAcquisizioneContabilita();
                        break;

					    case Libreria.ModuloUtente.Magazzino:
                        UserControls.UCAcquisizioneFrontOfficeMagazzino NuovoUCM = new UserControls.UCAcquisizioneFrontOfficeMagazzino(this);
                        ListaUC = new Stack<UserControl>(20);
                        ListaUC.Push(NuovoUCM);
                        zenrelorGrid1.Children.Add(NuovoUCM);
                        CreaPannelloDestro("Acquisizione Magazzino", UCAFOM.StackBottoniMagazzino);
                        RichiamoAcquisizioneMagazzino();
                        break;
                }}

                private void RichiamoAcquisizioneRaccordo()
                {
                    // Rebuilds the link-record detail page, makes its four management buttons
                    // visible, and replaces whatever FrameGestione was showing.
                    UCAFORR = new UserControls.UCAcquisizioneFrontOfficeRaccordo(this);
                    UCAFOR.btnNuovoRaccordo.Visibility = Visibility.Visible;
                    UCAFOR.btnAggiornaRaccordo.Visibility = System.Windows.Visibility.Visible;
                    UCAFOR.btnCancellaRaccordo.Visibility = System.Windows.Visibility.Visible;
                    UCAFOR.btnDuplicaRaccordo.Visibility = System.Windows.Visibility.Visible;
                    FrameGestione.Children.Clear();
                    FrameGestione.Children.Add(UCAFORR);
                    // With a link record selected, swStessoDB.Value is read, so it must hold a
                    // value at this point.
                    if (RaccordoCorrente != null)
                    {
                        UCCommessa(RaccordoCorrente.swStessoDB.Value);
                        UCTS();
                    }
                    swButton = true;
                }
                private void RichiamoAcquisizioneDocumenti()
                {
                    // Switches to the document page only for a link record already saved, with an
                    // Id other than 0. The link-record buttons are hidden and the document
                    // commands are created. Otherwise nothing changes.
                    if (RaccordoCorrente != null && RaccordoCorrente.Id != 0)
                    {
                        UCAFOR.btnNuovoRaccordo.Visibility = System.Windows.Visibility.Hidden;
                        UCAFOR.btnAggiornaRaccordo.Visibility = System.Windows.Visibility.Hidden;
                        UCAFOR.btnCancellaRaccordo.Visibility = System.Windows.Visibility.Hidden;
                        UCAFOR.btnDuplicaRaccordo.Visibility = System.Windows.Visibility.Hidden;
                        AggiornaDocumentoCommand = new Controlli.Command.DelegateCommand(o => AggiornaDocumento(), o => AbilitaAggiornaDocumentoCommand());
                        CancellaDocumentoCommand = new Controlli.Command.DelegateCommand(o => CancellaDocumento(), o => AbilitaCancellaDocumentoCommand());
                        swButton = false;
                        UserControls.UCAcquisizioneFrontOfficeRaccordoDocumenti NuovoUCM = new UserControls.UCAcquisizioneFrontOfficeRaccordoDocumenti(this);
                        FrameGestione.Children.Clear();
                        FrameGestione.Children.Add(NuovoUCM);
                    }
                }
                #endregion

    }
}
