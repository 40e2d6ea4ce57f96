using Controlli;
using GestioneAnagrafica.Model;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows;
using static Libreria.ZENRELORLibrary;
using static LibreriaMagazzino.MovimentiMagazzino;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : Libreria.ZENRELORModel
    {
        #region COMANDI

        #region COMANDI PRODUZIONE

        private void GeneraProduzione()
        {

            ObservableCollection<LibreriaMagazzino.Model.DistintaBase>? listadistintebase = LibreriaMagazzino.DistintaBase.GetDistinta(Cra.IdArticolo.Value);

            ObservableCollection<DistintaBasedettaglio>? listadistintebasedettaglio = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(listadistintebase, IdDepositoProduzione, DataProduzione.Year, 1, DateTime.MinValue, "M", DGMagazzino);
            ListaFabbisogno = new ObservableCollection<ArticoliFabbisognoDB>();

            foreach (DistintaBasedettaglio drd in listadistintebasedettaglio)
            {
                ArticoliFabbisognoDB articolo = new ArticoliFabbisognoDB();
                articolo.Codice = drd.CodiceArticolo;
                articolo.Produttore = drd.ProduttoreArticolo;
                articolo.Descrizione = drd.DescrizioneArticolo;
                // The bill of materials quantity is per unit of product, so it is scaled by the
                // batch size. For example, 0.25 times 40 gives 10.
                articolo.Quantita = drd.Quantita * QuantitaProduzione;


                if (IdDepositoProduzione != null)
                {
                    // Stock is computed for the whole production year, up to 31 December, not up
                    // to the production date.
                    GiacenzeCalcolo giacenza = Giacenze.CalcoloGiacenze(drd.IdArticolo, IdDepositoProduzione.Value, DataProduzione.Year, 1, new DateTime(DataProduzione.Year, 12, 31), new DateTime(DataProduzione.Year, 12, 31), DGMagazzino);
                    articolo.Esistenza = giacenza.Esistenza;
                    articolo.MargineScorta = giacenza.MargineScorta;
                    articolo.QuantitaFabbisogno = articolo.Quantita - articolo.MargineScorta;
                    if (articolo.QuantitaFabbisogno < 0)
                        articolo.QuantitaFabbisogno = 0;

                }
                ListaFabbisogno.Add(articolo);
            }
            // Production stops if any component has a positive shortfall. A shortfall is the
            // quantity needed minus MargineScorta, never below zero. For example, 0.25 per unit
            // times 40 units needs 10; with a margin of 6 the shortfall is 4 and nothing is
            // recorded.
            if (ListaFabbisogno.Count(x => x.QuantitaFabbisogno > 0) > 0)
            {
                System.Windows.MessageBox.Show("Articoli senza giacenza", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                bool swCoefficiente = true;
                bool swMisura = true;

                // The selected document and warehouse must both be present in the loaded lists, or
                // First() throws.
                Documentimagazzino documentomagazzinocorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoProduzione);
                Deposito depositocorrente = ListaDepositi.First(x => x.Id == IdDepositoProduzione);

                #region creo il movimento in MAGAZZINO per lo scarico
                Movimentimagazzino movimento = new Movimentimagazzino();
                movimento.IdAzienda = Libreria.InfoGlobali.IdAziendaCorrente.Value;
                movimento.Sezionale = 1;
                movimento.IdDocumentiMagazzino = IdDocumentoMagazzinoProduzione.Value;

                movimento.DataDocumento = DataProduzione;
                movimento.DataConsegnaMerce = DataProduzione;

                AggiornaNumeroDocumento(movimento, documentomagazzinocorrente, depositocorrente);

                movimento.IdDeposito = depositocorrente.Id;
                // Lines are numbered under the alternative numerator when the document defines
                // one, otherwise under the document's own Id.
                if (documentomagazzinocorrente.NumeratoreAlternativo != null)
                    movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.NumeratoreAlternativo.Value;
                else
                    movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.Id;

                movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                // The header is saved before any line exists, because AggiornaArticoli copies
                // movimento.Id into the line's IdMovimentoMagazzino.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, true);

                AggiornaArticoli(movimento, documentomagazzinocorrente, depositocorrente, swCoefficiente, swMisura, Cra.IdArticolo.Value, IdDepositoProduzione.Value, DataProduzione, QuantitaProduzione);


                MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzinocorrente, movimento, false, DGMagazzino);
                CalcoloTotaliDocumento(movimento);


                // The header is saved a second time so the totals computed from the new line are
                // stored.
                MovimentiMagazzino.AggiornaMovimento(movimento, false);
                #endregion


                #region per gestione Lotti

                LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(Cra.IdArticolo.Value);

                // AggiornaArticoli adds exactly one line, the finished product, so First() is that
                // line.
                Movimentimagazzinoarticoli movimentoarticolo = movimento.ListaMovimentiArticoli.First();

                // Lots are handled when the document manages lots and the article uses them, or
                // when the article has serial numbers. Expiry mode "A" always triggers it, and
                // mode "V" triggers it only on a "-" lot document.
                bool publica = false;

                if (!string.IsNullOrEmpty(articolo.GestioneScadenze))
                {
                    if (articolo.GestioneScadenze == "A")
                        publica = true;
                    if (articolo.GestioneScadenze == "V" && documentomagazzinocorrente.GestioneLotti == "-")
                        publica = true;
                }
                if ((!string.IsNullOrEmpty(documentomagazzinocorrente.GestioneLotti) && articolo.swLotti) || publica || !string.IsNullOrEmpty(articolo.GestioneMatricole))
                {
                    ObservableCollection<Movimentazionearticoli> listamov = MovimentiMagazzino.GetMovimentiArticoli(movimentoarticolo.Id);
                    LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(documentomagazzinocorrente.EsistenzaQuantita, documentomagazzinocorrente.GestioneLotti, articolo.swLotti, articolo.GestioneScadenze,
                            articolo.GestioneMatricole, movimentoarticolo.Id, movimento.DataDocumento, articolo, movimentoarticolo.IdDeposito.ToInt(), movimentoarticolo.Quantita.ToDecimal(), movimentoarticolo.IdArticoloSian, movimentoarticolo.LottoSian, documentomagazzinocorrente.swScaricoLottiAutomatico, DGMagazzino);

                    // Component lots are assigned only when the product line has no Sian article.
                    if (movimentoarticolo.IdArticoloSian.IsNullOrZero<int?>())
                    {
                        ObservableCollection<Movimentimagazzinoarticoli> movimentiprovenienza = MovimentiMagazzino.GetMovimentiProvenienza(movimentoarticolo.Id);
                        foreach (Movimentimagazzinoarticoli provenienza in movimentiprovenienza)
                        {
                            LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(provenienza.IdArticolo.Value);
                            Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Id == provenienza.IdDocumentoMagazzino);

                            if ((!string.IsNullOrEmpty(documentomagazzino.GestioneLotti) && art.swLotti) || !string.IsNullOrEmpty(art.GestioneScadenze) || !string.IsNullOrEmpty(art.GestioneMatricole))
                            {
                                // This finds the lot row read for the product line that matches
                                // this source line's article and warehouse, if there is one.
                                Movimentazionearticoli? movimentoarticoloprovenienza = listamov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault();
                                if (movimentoarticoloprovenienza != null)
                                {
                                    Movimentazionearticoli m = listamov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault();
                                    // The row is given Id 0 and tied to the source line before it
                                    // is saved.
                                    m.Id = 0;
                                    m.IdMovimentiMagazzinoArticoli = provenienza.Id;
                                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(m);
                                }

                                LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(documentomagazzino.EsistenzaQuantita, documentomagazzino.GestioneLotti, art.swLotti, art.GestioneScadenze,
                                    art.GestioneMatricole, provenienza.Id, movimento.DataDocumento, art, provenienza.IdDeposito.ToInt(), provenienza.Quantita.ToDecimal(), null, "", documentomagazzino.swScaricoLottiAutomatico, DGMagazzino);

                            }

                        }
                    }

                    // For mode "A", the expiry entered for the batch is written after lot
                    // handling, so it replaces whatever date lot handling set on the product's
                    // first lot row.
                    if (articolo.GestioneScadenze == "A")
                    {
                        Movimentazionearticoli movimentoarticoloselezionato = MovimentiMagazzino.GetMovimentiArticoli(movimentoarticolo.Id).First();
                        movimentoarticoloselezionato.DataScadenza = DataScadenzaProduzione;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentoarticoloselezionato);
                    }
                }
                #endregion

                if (!string.IsNullOrEmpty(NomeStampanteProduzione))
                    StampaProduzione((int)movimento.Id);

            }

        }


        /// <summary>
        /// This does nothing when the document is null.
        /// </summary>
        private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente)
        {
            if (documentomagazzinocorrente != null)
            {
                // se il documento ha gestione numerazione
                if (documentomagazzinocorrente.TipoNumerazione != "M")
                {
                    // When the document uses an alternative numerator, that numerator's code
                    // selects the sequence, so several document types can share one sequence.
                    string Codice = documentomagazzinocorrente.NumeratoreAlternativo == null ? documentomagazzinocorrente.Codice : documentomagazzinocorrente.CodiceNumeratoreAlternativo;
                    int CodiceAttivita = 0;
                    if (depositocorrente != null)
                        if (depositocorrente.IdAziendeAttivita != null)
                            CodiceAttivita = depositocorrente.CodiceAttivita.Value;

                    // The number is taken from the "DOCMAG" sequence, keyed by company code,
                    // activity code, document year and numerator code. The activity code stays 0
                    // when the warehouse has no activity.
                    int progr = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, CodiceAttivita, movimento.DataDocumento.Year, 0, Codice, true);
                    string numerodocumento = progr.ToString();
                    // A suffix is appended after a slash. For example, number 125 with suffix "P"
                    // becomes "125/P".
                    if (documentomagazzinocorrente.Suffisso != null)
                        numerodocumento += "/" + documentomagazzinocorrente.Suffisso;

                    movimento.NumeroDocumento = numerodocumento;
                }
            }
        }

        private void AggiornaArticoli(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente, bool swCoefficiente, bool swMisura, int idarticolo, int iddeposito, DateTime datamov, decimal? quantita)
        {

            int rigo = 1;
            LibreriaMagazzino.Model.Articoli articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(idarticolo);
            GiacenzeCalcolo giacenza = new GiacenzeCalcolo();
            giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze(idarticolo, iddeposito, datamov.Year, 1, datamov, datamov, DGMagazzino);

            Movimentimagazzinoarticoli movimentoarticolo = new Movimentimagazzinoarticoli();

            movimentoarticolo.IdMovimentoMagazzino = movimento.Id;
            movimentoarticolo.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
            movimentoarticolo.Rigo = rigo;
            movimentoarticolo.IdArticolo = idarticolo;
            movimentoarticolo.DescrizioneRigo = articolocorrente.Descrizione;
            movimentoarticolo.IdUnitaMisura = articolocorrente.IdUnitaMisura;
            movimentoarticolo.IdDeposito = iddeposito;
            movimentoarticolo.QuantitaImputata = quantita;
            movimentoarticolo.NumeroColli = NumeroColli;

            movimentoarticolo.CodiceIva = articolocorrente.CodiceIva;

            //movimentoarticoli lettura dati quantità e importi
            LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolo, articolocorrente, documentomagazzinocorrente, swCoefficiente, swMisura);

            // Resetting the flag only changes the later AggiornaArticolo calls in this method. The
            // caller's variable keeps bridator value.
            swCoefficiente = false;
            movimentoarticolo.CoefficienteCaricoScarico = null;

            LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);
            LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)movimento.DataDocumento, movimento.utifRegistro, movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            // The first price comes from the stock costs of the product on the production date. It
            // is then replaced below by the cost of the components.
            CalcoloPrezzoUnitario(movimentoarticolo, movimento, documentomagazzinocorrente, giacenza);
            movimentoarticolo.Sezionale = 1;

            movimentoarticolo.DataDocumento = datamov;

            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolocorrente, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);
            movimento.ListaMovimentiArticoli.Add(movimentoarticolo);

            // il prezzo è medio data l'opzione selezionata da far calcolare prima da calcola prezzo depositi
            ObservableCollection<Movimentimagazzinoarticoli> dtmovimenti = provider.LeggiMovimenti(movimento.Id);
            decimal totale = 0;

            // Lines from other documents are the component lines tied to this movement. Each adds
            // bridator taxable total divided by the batch quantity, rounded to the price decimals. For
            // example, 120.00 and 30.00 over 50 units gives 2.40 + 0.60 = 3.00 per unit.
            foreach (Movimentimagazzinoarticoli mov in dtmovimenti)
            {
                if (mov.IdDocumentoMagazzino != movimentoarticolo.IdDocumentoMagazzino)
                {
                    totale = totale + ((decimal)mov.TotaleImponibile.ToDecimal() / (decimal)quantita).ToDecimal().Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo).ToDecimal();
                }
            }
            // The rolled-up component cost becomes the product's unit price, so prices and amounts
            // are computed and saved a second time.
            movimentoarticolo.PrezzoUnitarioImputato = totale;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolocorrente, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);


        }


        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {

            CalcoloPrezzi calcoloprezzi = new CalcoloPrezzi();

            //CLIENTE
            calcoloprezzi.IdCliente = 0;
            calcoloprezzi.Listino = null;


            calcoloprezzi.IdArticolo = movimentoarticolo.IdArticolo.Value;
            calcoloprezzi.DataDocumento = movimento.DataDocumento;
            calcoloprezzi.Quantita = movimentoarticolo.Quantita.Value;
            calcoloprezzi.IdCategoria = null;
            calcoloprezzi.IdProduttore = null;
            calcoloprezzi.IdUnitaMisura = 0;
            calcoloprezzi.CostoUltimo = giacenza.CostoUltimo;
            calcoloprezzi.CostoMedio = giacenza.CarichiMedia;
            calcoloprezzi.CostoMedioInterno = giacenza.CarichiPassaggiMedia;
            calcoloprezzi.CostoMedioIniziale = giacenza.InizialeMedia;
            calcoloprezzi.CostoMedioPonderato = giacenza.Cmp;
            calcoloprezzi.TipoCalcolo = "";
            calcoloprezzi.Prezzo = 0;
            calcoloprezzi.Sconto01 = null;
            calcoloprezzi.Sconto02 = null;
            calcoloprezzi.Sconto03 = null;
            calcoloprezzi.ScontoImporto = null;
            calcoloprezzi.QuantitaPromozione = 0;
            calcoloprezzi.QuantitaSconto = 0;
            calcoloprezzi.TipoSconto = null;
            calcoloprezzi.OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo;




            calcoloprezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcoloprezzi, DGMagazzino);

            // Three VAT cases apply. A VAT-inclusive price on a VAT-inclusive document is kept as
            // it is. A VAT-inclusive price on a net document has the tax it includes removed. A
            // net price on a VAT-inclusive document has tax removed through the other
            // CalcoloImposta mode.
            if (calcoloprezzi.swPrezzoIvato == true && documentomagazzinocorrente.swPrezzoIvato == true)
            {
                // prezzo di partenza
            }
            else
                if (calcoloprezzi.swPrezzoIvato == true && documentomagazzinocorrente.swPrezzoIvato != true)
            {
                //tolgo l'iva al prezzo IVATO
                calcoloprezzi.Prezzo = calcoloprezzi.Prezzo - Libreria.Varie.CalcoloImposta(calcoloprezzi.Prezzo, movimentoarticolo.CodiceIva, true);



            }
            else
                    if (documentomagazzinocorrente.swPrezzoIvato == true)
            {
                //devo togliere l'iva
                calcoloprezzi.Prezzo = calcoloprezzi.Prezzo - Libreria.Varie.CalcoloImposta(calcoloprezzi.Prezzo, movimentoarticolo.CodiceIva, false);

            }

            movimentoarticolo.PrezzoUnitarioImputato = calcoloprezzi.Prezzo;
            movimentoarticolo.Sconto01 = calcoloprezzi.Sconto01;
            movimentoarticolo.Sconto02 = calcoloprezzi.Sconto02;
            movimentoarticolo.Sconto03 = calcoloprezzi.Sconto03;
            movimentoarticolo.ScontoImporto = calcoloprezzi.ScontoImporto;









        }



        public void StampaProduzione(int idmovimento)
        {
            RighiStampaProduzione = new ObservableCollection<string>();

            ObservableCollection<Movimentimagazzinoarticoli> dtmov = provider.LeggiMovimenti(idmovimento);


            string riga = string.Empty;




            //         23456789012345678901234567890
            riga = "=======================================";
            RighiStampaProduzione.Add(riga);

            riga = "Scheda produzione : " + DataProduzione.ToShortDateString();
            RighiStampaProduzione.Add(riga);
            foreach (Movimentimagazzinoarticoli dr in dtmov)
            {
                ObservableCollection<Movimentazionearticoli> listamov = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(dr.Id);
                LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(dr.IdArticolo.Value);
                riga = FunzioniStringhe.PadRight(articolo.Descrizione, 40);
                RighiStampaProduzione.Add(riga);
                // The product line shows quantity, packages and bridator first lot, then a separator.
                // Component lines show their first lot, or "ND" when there is none, plus the
                // quantity.
                if (dr.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                {
                    riga = "  Quantità : " + dr.Quantita.ToString() + "  - Colli : " + dr.NumeroColli.ToString();
                    RighiStampaProduzione.Add(riga);
                    // This assumes the product line has at least one lot row.
                    riga = "  Lotto: " + listamov.First().Lotto;
                    RighiStampaProduzione.Add(riga);


                    riga = "=======================================";
                    RighiStampaProduzione.Add(riga);
                }
                else
                {
                    if (listamov != null && listamov.Count() > 0)
                        riga = "  Lotto: " + listamov.First().Lotto;
                    else
                        riga = "  Lotto: ND";
                    riga = riga + "  Qta : " + dr.Quantita.ToString();


                    RighiStampaProduzione.Add(riga);
                }
            }

            // Zero copies is treated as one copy.
            if (CopieSchedaProduzione == 0)
                CopieSchedaProduzione = 1;
            if (!swXlsProduzione)
            {

                // In debug mode a different name marker selects the paged layout.
                string nomecontieneper58 = "zdesi";
                if (Libreria.InfoGlobali.ModalitaDebug)
                    nomecontieneper58 = "custom";
                if (!string.IsNullOrEmpty(NomeStampanteProduzione))
                {
                    ObservableCollection<string> recordintestazione = new ObservableCollection<string>();
                    // A full copy of the rows is kept, because RighiStampaProduzione is
                    // overwritten page by page.
                    ObservableCollection<string> recordiniziali = new ObservableCollection<string>(RighiStampaProduzione);

                    int totriga = RighiStampaProduzione.Count();
                    // On printers whose name contains the marker, the first six lines form a
                    // header repeated on every page. The body is then printed in pages of six
                    // lines, and header line 1 gets " Pag. n". For example, 6 header lines and 14
                    // body lines give three pages of 6, 6 and 2 body lines.
                    if (NomeStampanteProduzione.ToLower().Contains(nomecontieneper58))
                    {
                        for (int row = 0; row < 6; row++)
                        {
                            recordintestazione.Add(RighiStampaProduzione[row]);
                        }

                    }

                    // Copies are produced by repeating the print, so each Print call is set to a
                    // single copy.
                    for (int c = 0; c < CopieSchedaProduzione; c++)
                    {
                        if (NomeStampanteProduzione.ToLower().Contains(nomecontieneper58))
                        {
                            int conta = 0;
                            int conta1 = 0;
                            for (int row = 6; row < totriga; row++)
                            {
                                if (conta == 0)
                                {
                                    conta1 = conta1 + 1;
                                    // RighiStampaProduzione is rebuilt for each page because the
                                    // print handler draws whatever that collection holds.
                                    RighiStampaProduzione = new ObservableCollection<string>(recordintestazione);

                                    RighiStampaProduzione[1] = RighiStampaProduzione[1].Trim() + " Pag. " + conta1.ToString("0");
                                }

                                RighiStampaProduzione.Add(recordiniziali[row]);

                                conta++;
                                if (conta == 6)
                                {
                                    StampaProduzione();
                                    conta = 0;
                                }


                            }
                            // This prints the last partial page, if any.
                            if (conta != 0)
                                StampaProduzione();
                        }

                        else
                        {
                           
                            StampaProduzione();
                        }

                    }


                }
            }


            else
            {
                XlsStampaProduzione();
            }

        }





        private void StampaProduzione()
        {



            printFont = new Font("Courier NEW", 8, System.Drawing.FontStyle.Bold);



            PrintDocument printer = new PrintDocument();
            printer.PrintPage += PrintTextFileHandler;
            printer.PrinterSettings.PrinterName = NomeStampanteProduzione;
            printer.PrinterSettings.Copies = 1;

            printer.Print();


        }




        public void PrintTextFileHandler(object sender, PrintPageEventArgs ppeArgs)
        {
            Graphics g = ppeArgs.Graphics;

            float linesPerPage = 0;
            float yPos = 0;
            int riga = 0;

            float leftMargin = 0;
            float topMargin = 0;

            // HasMorePages is never set, so every row is drawn on one page per Print call. Long
            // output relies on the paging above.
            linesPerPage = ppeArgs.MarginBounds.Height / printFont.GetHeight(g);

            foreach (string row in RighiStampaProduzione)
            {
                yPos = topMargin + (riga * printFont.GetHeight(g));
                g.DrawString(row, printFont, Brushes.Black, leftMargin, yPos, new StringFormat());
                riga++;
            }

            // Three blank lines and a final dot are drawn after the text.
            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(".", printFont, Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;


        }



        internal void RistampaProduzione()
        {
            // Reprinting needs a recorded production movement. With Id 0 nothing is printed.
            if (IdMovimentoProduzione != 0)
                StampaProduzione(IdMovimentoProduzione);
        }

        internal void StampaXlsProduzione()
        {
            // The flag stays set after this call, so later prints from this model also take the
            // spreadsheet path.
            swXlsProduzione = true;
            if (IdMovimentoProduzione != 0)
                StampaProduzione(IdMovimentoProduzione);

        }


        #endregion

        #endregion


    }

}
