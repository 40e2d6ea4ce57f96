/*
 * Prints the current warehouse document and its side prints: the document itself, the receipt or
 * voucher, the comodato sheet and labels. StampaDocumento first runs CalcoloBollo, which may add a
 * fixed-amount row to invoices and save the movement. It then saves the movement, updates open
 * items, collects the agent, destination and carrier ids and, for HACCP printing, fills each row's
 * unload date from lot stock. It builds ListaDocumentiStampa and sends it either to the register
 * and voucher path or to the customizable StampaDocumento hook. The public entry points set the
 * shared swHaccp and swStampaDiretta flags before calling the private print routines that read
 * them.
 */
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using MovimentiMagazzino.Model;
using System;
using System.Data;
using System.Linq;
namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// The order matters: any automatic row is added before saving, and printing happens only
        /// after SalvaMovimento succeeds.
        /// </summary>
        public void StampaDocumento()
        {
            // Runs before saving so that a stamp row added here is part of the saved movement and
            // of the printed totals.
            CalcoloBollo();
            bool swPrezzi;
            int? idAgente;
            int? idDestinazione;
            int? idVettore;
            string tipoDocumentoStampa;
            string tipoDocumentoStampaOriginale;
            // Confirmation is asked only for a direct print of a numbered document already marked
            // as printed; No is the default button and stops before anything is saved.
            if (documentomagazzinocorrente.swControlloStampaEffettuata == true && swStampaDiretta == true)
            {
                if (!string.IsNullOrEmpty(ItemCorrente.NumeroDocumento))
                {
                    if (System.Windows.MessageBox.Show("Stampa documento già effettuata, Continuo?",
                    InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                    {
                        return;
                    }
                }
            }
            if (swStampaDiretta == true)
            {
                // Only a direct print assigns the document number; a preview keeps the current
                // one.
                AggiornaNumeroDocumento();
            }
            // E' questa la funzione che salva il documento
            if (SalvaMovimento() == false) return;
            // Open items are handled only for causals with GestionePartite "C" and a payment code;
            // the flag is true for a non-suspended document and false for a suspended one, so at
            // most one of the two calls runs.
            if (CausaleCorrente.GestionePartite == "C" && !string.IsNullOrEmpty(ItemCorrente.CodicePagamento) && ItemCorrente.swSospeso == false) clcPartite(true);
            if (CausaleCorrente.GestionePartite == "C" && !string.IsNullOrEmpty(ItemCorrente.CodicePagamento) && ItemCorrente.swSospeso == true) clcPartite(false);
            ItemCorrentePrecedente.TotaleDocumento = ItemCorrente.TotaleDocumento;
            swPrezzi = true;
            // Prices are printed by default; the question appears only when the document type asks
            // for it, and its default button is Yes when swStampaPrezziSi is set.
            if (DocumentoMagazzinoCorrente.swRichiestaStampaPrezzi==true)
            {
                System.Windows.MessageBoxResult Visualizza = System.Windows.MessageBoxResult.No;
                if (DocumentoMagazzinoCorrente.swStampaPrezziSi == true) Visualizza = System.Windows.MessageBoxResult.Yes;
                if (System.Windows.MessageBox.Show("Stampa i prezzi?",
                InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, Visualizza) == System.Windows.MessageBoxResult.No) swPrezzi = false;
            }
            idAgente = null;
            // The agent value passed to printing is the Codice of the customer/supplier linked to
            // the agent, not the agent's Id; it stays null if either lookup finds nothing.
            var agente = ListaAgenti.FirstOrDefault(a => a.Id == ItemCorrente.IdAgente);
            if (agente != null)
            {
                var item = ListaClientiFornitori.Where(ac => ac.Id == agente.IdClifor).FirstOrDefault();
                if (item!=null) idAgente = item.Codice;
            }
            idDestinazione = null;
            // A destination whose Id is 0 counts as no destination.
            if (DestinazioneCorrente != null && DestinazioneCorrente.Id != 0) idDestinazione = DestinazioneCorrente.IdAnagrafica;
            // The carrier defaults to 0, not null; First throws if the movement's carrier is not
            // in ListaVettori.
            idVettore = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdVettore))
            {
                var vettore = ListaVettori.First(x => x.Id == ItemCorrente.IdVettore);
                idVettore = vettore.Anagrafica.Id;
            }
            tipoDocumentoStampa = "HA";
            // The type is kept because the HACCP branch writes into DocumentoMagazzinoCorrente
            // itself; the saved value is put back at the end of the method.
            tipoDocumentoStampaOriginale = DocumentoMagazzinoCorrente.TipoDocumentoStampa;
            // HACCP printing uses "HA", or "HAPD" when a linked deposit is set, with header "Z"
            // and 33 rows.
            if (swHaccp == true)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdDepositoCollegato)) tipoDocumentoStampa = "HAPD";
                DocumentoMagazzinoCorrente.TipoDocumentoStampa = tipoDocumentoStampa;
                DocumentoMagazzinoCorrente.TipoIntestazioneDocumento = "Z";
                DocumentoMagazzinoCorrente.NumeroRigheStampa = 33;
                foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                {
                    var lstmov = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.Id);
                    if (lstmov != null && lstmov.Count() != 0)
                    {
                        DateTime? data = null;
                        bool swScaricato = true;
                        // IdArticolo.Value throws for a row without an article.
                        var lstesi = LibreriaMagazzino.Lotti.GetEsistenzaScadenzaLottiMatricola(item.IdArticolo.Value, item.IdDeposito, item.Id);
                        // An unmatched lot is ignored. Once a matched lot has nonzero stock,
                        // swScaricato stays false and later matches keep data null, so a date
                        // survives only if every matched lot is at zero. Example: lots A (0, D1)
                        // and B (0, D2) give D2; if B had stock 5, the result is null.
                        foreach (var movlotti in lstmov)
                        {
                            var esilotti = lstesi.FirstOrDefault(x => x.DataScadenza == movlotti.DataScadenza && x.Lotto == movlotti.Lotto && x.Matricola == movlotti.Matricola);
                            if (esilotti != null)
                            {
                                if (esilotti.Esistenza!=0) swScaricato = false;
                                if (swScaricato) data = esilotti.DataScarico;
                                else data = null;
                            }
                        }
                        // When no date was found, the row keeps its existing DataScarico.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(data)) item.DataScarico = data;
                    }
                }
            }
            ClientiFornitori Destinatario = null;
            // Destinatario stays null when there is no current customer/supplier.
            if (CliforCorrente != null) Destinatario = ListaClientiFornitori.Where(dati => dati.Id == CliforCorrente.Id).FirstOrDefault();
            // The print list is built once and used by both branches below.
            ListaDocumentiStampa = LibreriaMagazzino.StampaDocumenti.StampaDocumento(ItemCorrente, DocumentoMagazzinoCorrente, TipiPagamentiCorrente, DepositoCorrente, DepositoCollegatoCorrente, PartitaAperta, idAgente,
                idDestinazione, PercorsoImmagine, idVettore, swPrezzi, swStampaDiretta, swPrezziNettiIvati, Destinatario, DGMagazzino,swStampaDirettaDialog);
            // The register path covers receipts (CO), and invoices or DDTs whose print type is
            // "RC".
            if (DocumentoMagazzinoCorrente.TipoDocumento == "CO" ||
            ((DocumentoMagazzinoCorrente.TipoDocumento == "FT" || DocumentoMagazzinoCorrente.TipoDocumento == "DDT") && DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RC"))
            {
                var swstamparegistratore = true;
                // Reprinting the receipt is offered only for a document dated today, with
                // sezionale other than 99 and a register configured; otherwise it is off with no
                // question.
                if (ItemCorrente.DataDocumento != DateTime.Today || ItemCorrente.Sezionale == 99 || Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa))
                {
                    swstamparegistratore = false;
                }
                else
                {
                    if (System.Windows.MessageBox.Show("Ristampo anche lo scontrino?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) swstamparegistratore = false;
                }
                int? idcliente;
                idcliente = null;
                if (CliforCorrente != null) idcliente = CliforCorrente.IdAnagrafica;
                // The receipt data is built even when register printing is off, because the
                // voucher below uses it too.
                var regcassa = LibreriaMagazzino.StampaDocumenti.StampaScontrino(ItemCorrente, DocumentoMagazzinoCorrente, idcliente, DGMagazzino);
                bool swstampatracciato = false;
                // A voucher is printed when a model is set and either no voucher sezionale is
                // configured or it equals the document's.
                if ((Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.SezionaleStampaBuono) || ItemCorrente.Sezionale == DocumentoMagazzinoCorrente.SezionaleStampaBuono) && !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.ModelloBuono)) swstampatracciato = true;
                // With no article lines there is nothing to send to the register.
                if (regcassa.ListaArticoli.Count() == 0) swstamparegistratore = false;
                // With no register (NONE), a voucher print replaces the register receipt, so the
                // two are never both produced.
                if (regcassa.TipoRegistratore == TipoRegistratoreCassa.NONE && swstampatracciato) swstamparegistratore = false;
                if (swstamparegistratore)
                {
                    if (ItemCorrente.Sezionale != 99 && !Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.IdRegistratoreCassa))
                    {
                        // The PDF flag comes from the RT data when it is loaded.
                        if (DatiRT != null && DatiRT.swStampaPdf == true) regcassa.swPdf = true;
                        var rt = LibreriaMagazzino.VarieMagazzino.LeggiRT(DocumentoMagazzinoCorrente.IdRegistratoreCassa.Value);
                        RispostaRT rispostaRT = null;
                        // The register is driven through the customization hook, which fills
                        // rispostaRT.
                        ControlloPersonalizzazioni.RichiamoMetodo((object)this, (object)regcassa, "RegistratoreCassa", "RegistratoreCassaRT", out rispostaRT);
                        // A non-empty Risposta is shown as an error and ends the method, so the
                        // receipt data is not stored and no voucher is printed.
                        if (!string.IsNullOrEmpty(rispostaRT.Risposta))
                        {
                            System.Windows.MessageBox.Show(rispostaRT.Risposta, InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                            return;
                        }

                        // The receipt number, closure number and serial are copied onto the
                        // movement; a rounding is used as ScontoCassa only when nonzero, and the
                        // movement is saved again to keep these values.
                        LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("M", ItemCorrente.Id, ItemCorrente.DataDocumento, ItemCorrente.Sezionale, rispostaRT);
                        ItemCorrente.RegCassaNumeroScontrino = Convert.ToInt32(rispostaRT.NrScontrino);
                        ItemCorrente.RegCassaNumeroChiusura = Convert.ToInt32(rispostaRT.NrChiusura);
                        ItemCorrente.RegCassaMatricola = rispostaRT.Matricola;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(rispostaRT.Arrotondamento)) ItemCorrente.ScontoCassa = rispostaRT.Arrotondamento;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
                    }
                }
                if (swstampatracciato)
                {
                    // "CU" hands the receipt data to a custom voucher routine, while "A5" prints
                    // the document list.
                    if (DocumentoMagazzinoCorrente.ModelloBuono == "CU") ControlloPersonalizzazioni.RichiamoMetodo(this, regcassa, "DocumentiMagazzino", "BuonoCustom");
                    if (DocumentoMagazzinoCorrente.ModelloBuono == "A5")
                    {
                        foreach (var item in ListaDocumentiStampa)
                        {
                            item.DescrizioneTotale = "Totale documento";
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.IdTipoIncasso01))
                            {
                                var lst = ListaTipiIncasso.First(x => x.Id == ItemCorrente.IdTipoIncasso01);
                                // Each print item is labelled "Totale a credito" only when the
                                // first payment type has PagamentoRegistratoreCassa 3 and its
                                // amount equals the whole document total.
                                if (lst.PagamentoRegistratoreCassa == 3 && ItemCorrente.ImportoIncasso01 == ItemCorrente.TotaleDocumento) item.DescrizioneTotale = "Totale a credito";
                            }                            
                        }
                        ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");
                    }
                }
            }
            else
            {
                // Outside the register path, HACCP printing also overwrites each print item's
                // TipoDocumento.
                if (swHaccp == true)
                {
                    foreach (var item in ListaDocumentiStampa)
                    {
                        item.TipoDocumento = tipoDocumentoStampa;
                    }
                }
                ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");
            }
            // Restores the print type saved before the HACCP changes.
            DocumentoMagazzinoCorrente.TipoDocumentoStampa = tipoDocumentoStampaOriginale;
        }
        
        /// <summary>
        /// Adds a fixed row of 2 to "FT" documents when automation is on, no stamp amount is stored
        /// yet and the total is at least 77.47. The row is added only if a VAT code for it is set,
        /// the movement's tax sum is zero and no VAT line already uses that code. Example: total
        /// 100 with zero tax gives ImportoBollo 2 and a new 2.00 row.
        /// </summary>
        void CalcoloBollo()
        {
            if ((DGMagazzino.swAutomatismoBollo == true) && (DocumentoMagazzinoCorrente.TipoDocumento == "FT") && (DatiFe==null || Libreria.FunzioniNumeriche.IsNullOrZero(DatiFe.ImportoBollo)))
            {
                if (ItemCorrente.TotaleDocumento >= 77.47M)
                {
                    if (DatiFe==null)
                    {
                        // A missing DatiFe is created, together with its DatiFeDoc, before the
                        // amount is stored.
                        DatiFe = new Model.Datife();
                        DatiFeDoc = new Model.Datifedocumenti();
                    }
                    DatiFe.ImportoBollo = 2;
                    provider.AggiornaDatiFe(DatiFe);
                    if (!string.IsNullOrEmpty(DGMagazzino.CodiceIvaBollo) && Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.ListaMovimentiIva.Sum(x => x.Imposta)) == decimal.Zero && ItemCorrente.ListaMovimentiIva.FirstOrDefault(x => x.CodiceIva == DGMagazzino.CodiceIvaBollo) == null)
                    {
                        int rigo = 0;
                        // Cerco se esiste almeno una riga articolo.
                        if (ItemCorrente.ListaMovimentiArticoli.Count() != 0  )
                        {
                            // First throws if no article row has the number returned by
                            // LeggiNumeroRigo. Example: if that number is 5 and the row is saved,
                            // the new row is 6; if the row is unsaved (Id 0), the new row is 5.
                            // With no rows the new row is 1.
                            rigo = LeggiNumeroRigo();
                            var articolo = ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == rigo);
                            // Se i dati dell'articolo sono in memoria (Id=0), la nuova riga viene inserita all'inizio dell'elenco.
                            if (articolo.Id == 0) rigo--;
                        }
                        rigo++;
                        NuovoRigo(rigo);
                        ItemArticoloCorrente.TipoRigo = "S";
                        ItemArticoloCorrente.DescrizioneRigo = "Imposta di bollo";
                        ItemArticoloCorrente.PrezzoUnitarioImputato = 2;
                        ItemArticoloCorrente.CodiceIva = DGMagazzino.CodiceIvaBollo;
                        string tiporichiesta = string.Empty;
                        // Request type "C" selects the sales line and any other value the purchase
                        // line; FirstOrDefault followed by the property access throws if no line
                        // matches.
                        if (DocumentoMagazzinoCorrente.TipoRichiesta == "C") tiporichiesta = "V"; else tiporichiesta = "A";
                        ItemArticoloCorrente.IdSottoconto = ListaLineaVenditaAcquisti.FirstOrDefault(x => x.TipoLinea == tiporichiesta && x.Id == DocumentoMagazzinoCorrente.IdLineaVenditaAcquisti).scIdSpeseImponibili;
                        ItemArticoloCorrente.PrezzoUnitario = 2;
                        ItemArticoloCorrente.PrezzoUnitarioIvato = 2;
                        ItemArticoloCorrente.TotaleImponibile = 2;
                        ItemArticoloCorrente.Totale = 2;
                        // The row is stored first, then the totals are recalculated and the
                        // movement is saved, so the printed total includes the new row.
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente, true, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ItemCorrente);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
                        System.Windows.MessageBox.Show("Inserita automaticamente imposta di bollo", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                    }
                }
            }

        }

        /// <summary>
        /// With a document type set, this prints only for a "DDT" print type with comodato rows
        /// configured; with no document type the check is skipped.
        /// </summary>
        public void SchedaComodatoMagazzino()
        {
            if (DocumentoMagazzinoCorrente!=null)
            {
                if (DocumentoMagazzinoCorrente.TipoDocumentoStampa != "DDT" || Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoMagazzinoCorrente.NumeroRigheComodato)) return;
            }
            swHaccp = false;
            swStampaDiretta = true;
            StampaComodato();
        }

        /// <summary>
        /// A preview runs without the type checks of the direct print.
        /// </summary>
        public void AnteprimaComodato()
        {
            swHaccp = false;
            swStampaDiretta = false;
            StampaComodato();
        }

        /// <summary>
        /// Changes are made to a new Documentimagazzino filled from the current one, so
        /// DocumentoMagazzinoCorrente needs no restore, unlike in StampaDocumento.
        /// </summary>
        void StampaComodato()
        {
            int? idDestinazione;
            LibreriaMagazzino.Model.Documentimagazzino documento = new LibreriaMagazzino.Model.Documentimagazzino();
            idDestinazione = null;
            if (DestinazioneCorrente != null && DestinazioneCorrente.Id != 0) idDestinazione = DestinazioneCorrente.IdAnagrafica;
            Libreria.GestioneDB.CopiaProprieta(DocumentoMagazzinoCorrente, documento);
            documento.TipoDocumentoStampa = "DDTC";
            // A missing comodato copy count gives a null copy count.
            documento.NumeroCopie = documento.NumeroCopieComodato.HasValue == false ? default(short?) : (short)documento.NumeroCopieComodato.Value;
            documento.NumeroRigheStampa = documento.NumeroRigheComodato;
            documento.TipoIntestazioneDocumento = "Z";
            // CliforCorrente is dereferenced here, so a customer/supplier must be selected.
            ClientiFornitori Destinatario = ListaClientiFornitori.Where(dati => dati.Id == CliforCorrente.Id).FirstOrDefault();
            // The comodato print has no payment, deposits or agent, carrier 0, an empty open-items
            // object and no prices.
            ListaDocumentiStampa = LibreriaMagazzino.StampaDocumenti.StampaDocumento(ItemCorrente, documento, null, null, null, new Libreria.PartiteAperte.Partite(), null, idDestinazione,
                PercorsoImmagine, 0, false, swStampaDiretta, false, Destinatario, DGMagazzino,false);
            ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");
        }

        public void DistintaColliMagazzino()
        {
            // Runs only for request types "C" or "F"; types other than "ORD" and "IMP" also need
            // EsistenzaQuantita to be set.
            if (DocumentoMagazzinoCorrente == null || (DocumentoMagazzinoCorrente.TipoRichiesta != "C" && DocumentoMagazzinoCorrente.TipoRichiesta != "F")) return;
            if (DocumentoMagazzinoCorrente.TipoDocumento != "ORD" && DocumentoMagazzinoCorrente.TipoDocumento != "IMP" && string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita)) return;
            swStampaDiretta = true;
            StampaDistintaColli();
        }

        public void AnteprimaDistintaColli()
        {
            swStampaDiretta = false;
            StampaDistintaColli();
        }

        internal void StampaEtichette()
        {
            // Labels are made only for request type "F"; both modes end with EtichetteStampa.
            if (DocumentoMagazzinoCorrente.TipoRichiesta == "F")
            {
                Etichette etichetta = new Etichette();
                ListaEtichette = new System.Collections.ObjectModel.ObservableCollection<Etichette>();
                var Quantita = 0M;
                if (DGMagazzino.swStampaEtichetteArticolo == true)
                {
                    // Per-article mode builds the labels in PreparaEtichette, and the single label
                    // created above is not added.
                    PreparaEtichette(true);
                }
                else
                {
                    // With no rows, one label of quantity 1 is printed. Otherwise the quantity is
                    // the sum over rows whose article uses lots, so a document without such rows
                    // gives 0.
                    if (ItemCorrente.ListaMovimentiArticoli == null || ItemCorrente.ListaMovimentiArticoli.Count() == 0)
                        Quantita = 1;
                    else
                    {
                        foreach (var item in ItemCorrente.ListaMovimentiArticoli)
                        {
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.IdArticolo))
                            {
                                // One article read per row, because the movement row lacks
                                // swLotti.
                                var art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.IdArticolo.Value); // Mi occorre l'articolo completo.
                                if (art.swLotti == true) Quantita = Quantita + Libreria.FunzioniNumeriche.ToDecimal(item.Quantita);
                            }
                        }
                        Quantita = Libreria.FunzioniNumeriche.Arrotonda(Quantita, 2);
                    }
                    etichetta.RagionprineVane = CliforCorrente.RagionprineVane;
                    etichetta.DataDocumento = ItemCorrente.DataDocumento;
                    etichetta.NumeroDocumento = "Doc. n. " + ItemCorrente.NumeroDocumento;
                    // The cast drops decimals: rows of 2.4 and 1.3 round to 3.70 and print as 3.
                    etichetta.Quantita = (int)Quantita;
                    ListaEtichette.Add(etichetta);
                }
                EtichetteStampa();
            }
        }
    }
}
