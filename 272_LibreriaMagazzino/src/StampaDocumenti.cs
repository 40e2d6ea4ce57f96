/*
 * Builds the data that report layouts and a fiscal cash register print for one warehouse document.
 * StampaDocumento walks the document's rows and fills one DocumentiMagazzinoReport per page
 * through three helpers: CreaTestata starts a page and appends its record, CreaCorpo writes
 * numbered per-row properties by reflection, and CreaPiede puts transport, VAT, totals and due
 * dates on the last record. The row and page counters are passed by ref through these calls, and
 * so is the page record, which is swapped when a new page starts, so every write after a page
 * break lands on the new record. The static CertificazioneCorrente is set at the start of
 * StampaDocumento and read again by CreaPiede. StampaScontrino separately turns the same document
 * into a RegistratoreCassa with item lines and payments for the register.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using static Libreria.PartiteAperte;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Microsoft.Data.SqlClient;
using static Libreria.InfoGlobali;
using Articoli = LibreriaMagazzino.Model.Articoli;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Contiene i metodi per stampare i documenti di magazzino
    /// e gestire lo scontrino fiscale
    /// </summary>
    public static class StampaDocumenti
    {
        /// <summary>
        /// Certificazione (ritenuta d'acconto) del documento in stampa
        /// </summary>
        public static Certificazioni CertificazioneCorrente = null;

        /// <summary>
        /// Loaded once, when the static class is first used, from table 163 with ValoreNullo.Zero.
        /// CreaCorpo looks up a lot's CodiceOriginePesca here by Codice on "FAP" and "DDTP"
        /// documents, and prints both the code and the Descrizione only when an entry matches.
        /// </summary>
        public static ObservableCollection<Tabelle> ListaOrigineFAO =
            GestoreTabelle.GetTabelle(163, ValoreNullo.Zero);

        /// <summary>
        /// Loaded once, like the list above, from table 164. CreaCorpo matches a lot's
        /// CodiceModalitaPesca against Codice here and prints the Descrizione only when an entry is
        /// found.
        /// </summary>
        public static ObservableCollection<Tabelle> ListaModalitaPesca =
            GestoreTabelle.GetTabelle(164, ValoreNullo.Zero);

        /// <summary>
        /// Restituisce il numero di righe stampa del documento passato
        /// </summary>
        /// <param name="tipoDocumentoStampa"></param>
        /// <returns></returns>
        public static int? NumeroRighiDocumenti(string tipoDocumentoStampa)
        {
            // Maps the print model code to the number of body rows that fit on one page. Codes
            // that share a layout share a case, so "FD", "FI", "NC", "NP" and "ND" all give 30,
            // and "DDT" and "RF" both give 35.
            var RigheStampa = 0;
            switch (tipoDocumentoStampa)
            {
                case "FA":
                    RigheStampa = 20;
                    break;
                case "FAP":
                    RigheStampa = 18;
                    break;
                case "FV":
                    RigheStampa = 23;
                    break;
                case "FD":
                case "FI":
                case "NC":
                case "NP":
                case "ND":
                    RigheStampa = 30;
                    break;
                case "CP":
                    RigheStampa = 24;
                    break;
                case "DG":
                    RigheStampa = 36;
                    break;
                case "DDT":
                case "RF":
                    RigheStampa = 35;
                    break;
                case "DDTC":
                    RigheStampa = 20;
                    break;
                case "DDTP":
                    RigheStampa = 18;
                    break;
                case "OF":
                case "IC":
                case "PR":
                case "BZ":
                    RigheStampa = 41;
                    break;
                case "RC":
                    RigheStampa = 29;
                    break;
                case "BC":
                case "AF":
                    RigheStampa = 30;
                    break;
                case "CR":
                    RigheStampa = 29;
                    break;
                // For "FT" and "NT" a message box is shown and RigheStampa keeps its start value
                // of 0. StampaDocumento reads that 0 as "no count" and falls back to 36.
                case "FT":
                case "NT":
                    MessageBox.Show("Modello non previsto", TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Information);
                    break;
                // Any code not listed shows a different message and also returns 0. An empty or
                // unexpected TipoDocumentoStampa therefore ends up with the 36-row default in
                // StampaDocumento.
                default:
                    MessageBox.Show("Modello errato", TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Information);
                    break;
            }

            // The return type is nullable, but every path here returns a number. Callers get 0,
            // never null, as the "no model" signal.
            return RigheStampa;
        }


        #region 1)METODO CREA STAMPA DOCUMENTI

        /// <summary>
        /// Crea la lista di record per la stampa del documento
        /// </summary>
        public static ObservableCollection<DocumentiMagazzinoReport> StampaDocumento(Movimentimagazzino Documento,
            Documentimagazzino DocumentoMagazzino, Tipipagamenti TipiPagamenti, Deposito Deposito,
            Deposito DepositoCollegato, Partite PartitaAperta, int? codiceagente = null, int? iddestinazione = null,
            string PercorsoImmagine = "", int? idanagraficavettore = null, bool swstampaprezzi = true,
            bool swStampaDiretta = false, bool swPrezziNettiIvati = false, ClientiFornitori CliFor = null,
            Dgmagazzino dgm = null, bool swStampaDirettaDialog = false)
        {
            //Moltiplica per -1 il coefficente di vendita
            var CoefficienteMultiperVendita = -1;

            // The list and the current page record are both passed by ref to the helpers below.
            // CreaTestata replaces DocumentoMagazzinoStampa with a fresh record and appends it to
            // ListaDocumentiStampa each time a page starts.
            var ListaDocumentiStampa = new ObservableCollection<DocumentiMagazzinoReport>();
            // This first record is never added to the list. Anything written into it before the
            // first CreaTestata call does not reach the output.
            var DocumentoMagazzinoStampa = new DocumentiMagazzinoReport();
            //Inizializza la lista delle causali trasporto e dei porti
            var listacausalitrasporto = new ObservableCollection<causalitrasporto>();
            // Both lookup lists are filled from the database below and then handed to CreaPiede.
            // CreaPiede finds the port and transport reason descriptions in them by Id.
            var listaportospedizioni = new ObservableCollection<portospedizioni>();

            //Calcolo ritenuta (F=Fornitore) e Ritenuta Fiscale
            CertificazioneCorrente = null;
            // The withholding certificate is computed only when TipoRichiesta is exactly "C" or
            // "F". For any other value CertificazioneCorrente stays null. Both the certificate
            // block below and CreaPiede read null as "no certificate".
            if ((DocumentoMagazzino.TipoRichiesta == "C") | (DocumentoMagazzino.TipoRichiesta == "F"))
                CertificazioneCorrente =
                    MovimentiMagazzino.CalcoloRitenutaAcconto(Documento, DocumentoMagazzino.TipoRichiesta,
                        DocumentoMagazzino.TipoDocumentoStampa);

            // A document flagged to skip the calculation discards any certificate just computed.
            // In that case neither the certificate row nor the footer certificate fields are
            // filled.
            if (Documento.swNoCalcoloCertificazione == true) CertificazioneCorrente = null;


            // A missing open item becomes an empty Partite, so CreaPiede can read its due dates
            // without a null check. Its type defaults to the request type only when it has none.
            if (PartitaAperta == null) PartitaAperta = new Partite();
            if (string.IsNullOrEmpty(PartitaAperta.Tipo)) PartitaAperta.Tipo = DocumentoMagazzino.TipoRichiesta;

            // RigheStampa is the number of rows used on the current page and also the two-digit
            // suffix of the last property written. PagineStampa counts the pages started so far.
            // Both are reset again just before the article loop.
            int RigheStampa;
            int PagineStampa;
            RigheStampa = 0;
            PagineStampa = 0;

            // A document without bridator own row count takes the model's count, falling back to 36
            // when the model returns 0.
            if (DocumentoMagazzino.NumeroRigheStampa.IsNullOrZero())
            {
                // The page size is written back onto DocumentoMagazzino itself. It stays set on
                // that object after this call, so a later print using the same object skips this
                // lookup.
                DocumentoMagazzino.NumeroRigheStampa =
                    NumeroRighiDocumenti(DocumentoMagazzino.TipoDocumentoStampa);
                if ((DocumentoMagazzino.NumeroRigheStampa ?? 0) == 0) DocumentoMagazzino.NumeroRigheStampa = 36;
            }

            ListaDocumentiStampa = new ObservableCollection<DocumentiMagazzinoReport>();
            // The context is opened only to copy both lookup tables into memory. It is disposed
            // before any row is processed.
            using (var contesto = new LibreriaDBContext())
            {
                listacausalitrasporto = new ObservableCollection<causalitrasporto>(contesto.causalitrasporto);
                listaportospedizioni = new ObservableCollection<portospedizioni>(contesto.portospedizioni);
            }


            RigheStampa = 0;
            PagineStampa = 0;

            #region 2)STAMPA ARTICOLI

            // Rows with Id 0 are skipped. A new page starts before the first printed item and
            // whenever RigheStampa has reached NumeroRigheStampa. With a limit of 20, once rows 1
            // to 20 are filled, the next item opens page 2 and restarts at row 1.
            foreach (var itema in Documento.ListaMovimentiArticoli.Where(x => x.Id != 0))
            {
                // Segue is set on the page being closed before CreaTestata swaps in the new
                // record. In the other order the marker would land on the new page. The first page
                // never gets the marker from this check.
                if (PagineStampa == 0 || RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                {
                    if (PagineStampa != 0) DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                    PagineStampa++;
                    RigheStampa = 0;
                    CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito, DepositoCollegato,
                        codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                        ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                        swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                }

                //Crea il corpo relativo all'articolo che si sta analizzando
                CreaCorpo(itema, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito, DepositoCollegato,
                    codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta, swstampaprezzi,
                    ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                    swPrezziNettiIvati, dgm, swStampaDirettaDialog);

                // The flat-discount row needs bridator own page-break check, because it takes a row of
                // bridator own.
                if (!itema.ScontoImporto.IsNullOrZero())
                {
                    if (PagineStampa == 0 || RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                    {
                        if (PagineStampa != 0) DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                        PagineStampa++;
                        RigheStampa = 0;
                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito, DepositoCollegato,
                            codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                            ref DocumentoMagazzinoStampa,
                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                    }

                    // The synthetic discount row has no article Id, so CreaCorpo prints it as a
                    // plain description. When prices are printed, its negated amount appears in
                    // the unit price column.
                    var itemasconto = new Movimentimagazzinoarticoli();
                    itemasconto.DescrizioneRigo = "SCONTO FORFETARIO";
                    // CoefficienteMultiperVendita is -1, so a flat discount of 5 on the row
                    // becomes a unit price of -5 on the "SCONTO FORFETARIO" row.
                    itemasconto.PrezzoUnitario = itema.ScontoImporto * (decimal) CoefficienteMultiperVendita;

                    CreaCorpo(itemasconto, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                        DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta, swstampaprezzi,
                        ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa,
                        ref PagineStampa, swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                }
            }

            #endregion


            #region 3)STAMPA CERTIFICAZIONE

            //si somma il +4 perchè nella stampa prima di stampare la ritenta venogno stampate 2 righe bianche e poi 2 righe con la descrizione
            if ((CertificazioneCorrente != null) && ((CertificazioneCorrente.Id != 0) |
                                                     (CertificazioneCorrente.RitenutaAcconto != 0) |
                                                     (CertificazioneCorrente.ContributoCassa != 0) |
                                                     !CertificazioneCorrente.Enasarco.IsNullOrZero()) &&
                (DocumentoMagazzino.TipoDocumentoStampa != "CP") && (DocumentoMagazzino.TipoDocumentoStampa != "NP"))
            {
                // The certificate text needs room for two blank rows and its own text. With fewer
                // than four rows left, RigheStampa is set to the page limit; otherwise two rows
                // are skipped. With a limit of 30, 27 used rows become 30, while 20 become 22.
                if (RigheStampa + 4 > DocumentoMagazzino.NumeroRigheStampa)
                    RigheStampa = (int) DocumentoMagazzino.NumeroRigheStampa;
                else RigheStampa += 2;
                // The numbers use the current culture's decimal separator. With a dot separator,
                // percentage 20, base 100, taxable 1000 and withholding 200 give "Rit. acc. del
                // 20.00% (sul 100.00%) di 1000.00 - Ritenuta 200.00".
                var DescrizioneRigo = "Rit. acc. del " +
                                      (CertificazioneCorrente.PercentualeRitenutaAcconto.ToDecimal().ToString(
                                          "##.00") + "% (sul " +
                                       CertificazioneCorrente.BaseImponibile.ToDecimal().ToString("###.00") + "%) di " +
                                       CertificazioneCorrente.ImponibileRitenuta.ToString("########.00") +
                                       " - Ritenuta " + CertificazioneCorrente.RitenutaAcconto.ToString("########.00"));
                // Type "C" keeps the unit and quantity columns empty in CreaCorpo, because those
                // need a null type or a type containing M, O, E or R. The VAT code also stays
                // empty, since there is no charged quantity.
                var itemCertificazione = new Movimentimagazzinoarticoli();
                itemCertificazione.TipoRigo = "C";
                itemCertificazione.DescrizioneRigo = DescrizioneRigo;

                CreaCorpo(itemCertificazione, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                    DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta, swstampaprezzi,
                    ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                    swPrezziNettiIvati, dgm, swStampaDirettaDialog);
            }

            #endregion

            #region 4) STAMPA DATI FE

            // Runs only when the model enables the FE data and the document links an FE record.
            // The single & evaluates both conditions every time.
            if (Convert.ToBoolean(DocumentoMagazzino.swStampaDatiFE) & !Documento.IdDatiFe.IsNullOrZero())
            {
                // At least two rows are needed. With fewer left, the counter jumps to the limit so
                // the check just below opens a new page; otherwise one blank row is left before
                // the FE rows.
                if (RigheStampa + 2 > DocumentoMagazzino.NumeroRigheStampa)
                    RigheStampa = (int) DocumentoMagazzino.NumeroRigheStampa;
                else RigheStampa += 1;

                // Unlike the certificate block, this block checks for a full page itself. That
                // check also opens the first page when no article row was printed before.
                if (PagineStampa == 0 || RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                {
                    if (PagineStampa != 0) DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                    PagineStampa++;
                    RigheStampa = 0;
                    CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito, DepositoCollegato,
                        codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                        ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                        swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                }

                // Each linked purchase document gives one row only when it has a contract, CUP or
                // CIG code. NumeroDocumento is trimmed here, so it must not be null.
                var TestaFe = DatiFE.GetDatiFe(Documento.IdDatiFe.Value);
                foreach (var doc in TestaFe.ListaDocumenti)
                    if (!string.IsNullOrEmpty(doc.CodiceCommessaConvenzione) |
                        !string.IsNullOrEmpty(doc.CodiceCUP) |
                        !string.IsNullOrEmpty(doc.CodiceCIG))
                    {
                        var itemFe = new Movimentimagazzinoarticoli();
                        itemFe.TipoRigo = "C";
                        // The text is built as "Ordine acquisto ", an optional "del" and date, "
                        // nr. " and the number, then each code that is present. Number 12 with
                        // only CIG X gives "Ordine acquisto  nr. 12 CIG X", with two spaces before
                        // "nr.".
                        itemFe.DescrizioneRigo = "Ordine acquisto ";
                        if (!doc.DataDocumento.IsNullOrZero())
                            itemFe.DescrizioneRigo = itemFe.DescrizioneRigo + "del " +
                                                     doc.DataDocumento.Value.ToShortDateString();
                        itemFe.DescrizioneRigo = itemFe.DescrizioneRigo + " nr. " + doc.NumeroDocumento.Trim();
                        if (!string.IsNullOrEmpty(doc.CodiceCommessaConvenzione))
                            itemFe.DescrizioneRigo =
                                itemFe.DescrizioneRigo + " Commessa " + doc.CodiceCommessaConvenzione;
                        if (!string.IsNullOrEmpty(doc.CodiceCUP))
                            itemFe.DescrizioneRigo = itemFe.DescrizioneRigo + " CUP " + doc.CodiceCUP;
                        if (!string.IsNullOrEmpty(doc.CodiceCIG))
                            itemFe.DescrizioneRigo = itemFe.DescrizioneRigo + " CIG " + doc.CodiceCIG;
                        CreaCorpo(itemFe, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                            DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                            swstampaprezzi, ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa,
                            ref PagineStampa, swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                    }
            }

            #endregion

            #region 5)ALTRI COSTI IVA

            //Calcolo imponibile totale - imponibile beni significativi
            if (Documento.swCalcoloBeniSignificativi == true)
            {
                // Net taxable amount per VAT code: rows of type "A" are subtracted and all other
                // rows are added. At code "22", rows of 600 and 500 plus an "A" row of 100 give
                // 1000.
                var ImponibileIva22 = Documento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo != "A")
                                          .Sum(x => x.TotaleImponibile) -
                                      Documento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo == "A")
                                          .Sum(x => x.TotaleImponibile);
                var ImponibileIva10 = Documento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo != "A")
                                          .Sum(x => x.TotaleImponibile) -
                                      Documento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo == "A")
                                          .Sum(x => x.TotaleImponibile);

                // The split is printed only when both codes have a nonzero net. Three rows follow,
                // so with fewer than three left the counter is set to the page limit. Otherwise
                // one blank row is skipped first.
                if (ImponibileIva22 != 0 & ImponibileIva10 != 0)
                {
                    if (RigheStampa + 3 > DocumentoMagazzino.NumeroRigheStampa)
                        RigheStampa = (int) DocumentoMagazzino.NumeroRigheStampa;
                    else RigheStampa += 1;

                    // The first row shows the 10 net as is. The second shows the 22 net minus the
                    // 10 net, and the third repeats the 10 net. Nets of 1000 and 300 give 300.00,
                    // 700.00 and 300.00.
                    var itemiva = new Movimentimagazzinoarticoli();
                    itemiva.TipoRigo = "C";
                    itemiva.DescrizioneRigo =
                        "Parte dei beni significativi assoggettati al 10% " + ImponibileIva10.ToDecimal().ToString("#######.00");
                    CreaCorpo(itemiva, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                        DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                        swstampaprezzi, ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa,
                        ref PagineStampa, swPrezziNettiIvati, dgm, swStampaDirettaDialog);

                    var itemiva2 = new Movimentimagazzinoarticoli();
                    itemiva2.TipoRigo = "C";
                    itemiva2.DescrizioneRigo = "Parte dei beni significativi assoggettati al 22% " +
                                               (ImponibileIva22 - ImponibileIva10).ToDecimal().ToString("#######.00");
                    CreaCorpo(itemiva2, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                        DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                        swstampaprezzi, ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa,
                        ref PagineStampa, swPrezziNettiIvati, dgm, swStampaDirettaDialog);

                    var itemiva3 = new Movimentimagazzinoarticoli();
                    itemiva3.TipoRigo = "C";
                    itemiva3.DescrizioneRigo =
                        "Altri costi iva 10%-Parti staccate-beni non significativi-posa in opera " +
                        ImponibileIva10.ToDecimal().ToString("#######.00");
                    CreaCorpo(itemiva3, Documento, DocumentoMagazzino, CliFor, TipiPagamenti, Deposito,
                        DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                        swstampaprezzi, ref DocumentoMagazzinoStampa, ref ListaDocumentiStampa, ref RigheStampa,
                        ref PagineStampa, swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                }
            }

            #endregion

            #region 6)STAMPA DATI PIEDE

            // CreaPiede writes into DocumentoMagazzinoStampa as it stands now, which is the last
            // page record. Footer totals therefore appear only on the final page. It also reads
            // the static CertificazioneCorrente set at the start of this method.
            CreaPiede(Documento, idanagraficavettore, PartitaAperta, listacausalitrasporto, listaportospedizioni,
                ref DocumentoMagazzinoStampa, swstampaprezzi, DocumentoMagazzino, dgm);

            #endregion

            // If no row has a nonzero Id and no FE row opened a page, no record was appended and
            // the list comes back empty.
            return ListaDocumentiStampa;
        }

        #endregion

        #region 2)METODO STAMPA REGISTRATORE DI CASSA

        //PROCEDURA STAMPA DOCUMENTO rt
        public static RegistratoreCassa StampaScontrino(Movimentimagazzino Documento,
            Documentimagazzino DocumentoMagazzino, int? idanagrafica, Dgmagazzino dgm)
        {
            // The product of an amount and a discount percentage is divided by this 100 before
            // rounding, so a stored 10 means ten percent.
            var cifreDecimali = 100; // per le casse 100 se vogliono 2 decimali
            // Builds a plain data object with lines and payments. Nothing is sent to a device in
            // this method.
            var ScontrinoDaStampare = new RegistratoreCassa();
            ScontrinoDaStampare.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            ScontrinoDaStampare.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso>();
            var DatiRegistratoreCassa = new Stampantiruoli();
            var ListaTipiIncassi = new ObservableCollection<tipiincassi>();
            // The payment type table is loaded whole. The four payment slots below are then
            // matched by Id in memory.
            using (var contesto = new LibreriaDBContext())
            {
                ListaTipiIncassi = new ObservableCollection<tipiincassi>(contesto.tipiincassi);
            }

            // Without a register Id, the settings object stays a new Stampantiruoli. The register
            // fields below are then read from that object as constructed.
            if (!DocumentoMagazzino.IdRegistratoreCassa.IsNullOrZero())
                DatiRegistratoreCassa = VarieMagazzino.LeggiRT(DocumentoMagazzino.IdRegistratoreCassa.Value);

            //Azzera il pagato con i buoni
            var TotaleBuoniega = 0m;

            // "V" is the default movement type. It becomes "VF" below when an invoice-style
            // receipt with a customer is issued.
            ScontrinoDaStampare.TipoMovimento = "V";
            ScontrinoDaStampare.Sezionale = (int) Documento.Sezionale;
            ScontrinoDaStampare.DataDocumento = Documento.DataDocumento;
            ScontrinoDaStampare.NumeroDocumento = Documento.NumeroDocumento;
            // Enum.Parse here is case-sensitive. RTTipo must hold the exact name of a
            // TipoRegistratoreCassa member, or it throws.
            ScontrinoDaStampare.TipoRegistratore =
                (TipoRegistratoreCassa) Enum.Parse(typeof(TipoRegistratoreCassa), DatiRegistratoreCassa.RTTipo);
            ScontrinoDaStampare.Matricola = DatiRegistratoreCassa.RTMatricola;
            ScontrinoDaStampare.swRidotto = DatiRegistratoreCassa.RTswRidotto;
            ScontrinoDaStampare.RTswPausaCopiaInterna = DatiRegistratoreCassa.RTswPausaCopiaInterna;
            ScontrinoDaStampare.CodiceDocumento = DocumentoMagazzino.TipoDocumentoStampa;
            ScontrinoDaStampare.ModelloRT = DatiRegistratoreCassa.RTModello;
            ScontrinoDaStampare.swArrotondamento = DatiRegistratoreCassa.RTArrotondamento;
            ScontrinoDaStampare.DescrizioneDocumento = DocumentoMagazzino.Descrizione;
            ScontrinoDaStampare.NumeroCopie = DocumentoMagazzino.NumeroCopie;
            ScontrinoDaStampare.ScontoCassa = Documento.ScontoCassa.ToDecimal();
            ScontrinoDaStampare.Sconto01 = Documento.Sconto01.ToDecimal();
            ScontrinoDaStampare.TotaleImponibile = Documento.TotaleImponibile;
            ScontrinoDaStampare.TotaleImposta = Documento.TotaleImposta;
            ScontrinoDaStampare.TotaleDocumento = Documento.TotaleDocumento;
            ScontrinoDaStampare.Aspetto = Documento.AspettoBeni;
            ScontrinoDaStampare.CodiceFiscale = Documento.CodiceFiscaleRT;
            ScontrinoDaStampare.CodiceLotteria = Documento.CodiceLotteriaRT;
            ScontrinoDaStampare.RegCassaNumeroScontrino = Documento.DocumentoNumero;
            ScontrinoDaStampare.swStampaQuantita = true;


            //Controllo se è fattura e se il cliente è selezionato allora la stampa deve essere di tipo Emissione Fattura
            int IdAziendaAttivita;
            int IdAnagraficaAzienda;
            Anagrafica AnagraficaAzienda;
            Anagrafica AnagraficaCliFor;
            // Invoice-style emission is chosen for document types "FT" or "DDT", or when no
            // register is set, and only if a customer Id is present. This branch fills both
            // company and customer headers and needs idanagrafica to have a value.
            if ((DocumentoMagazzino.TipoDocumento == "FT" || DocumentoMagazzino.TipoDocumento == "DDT" ||  DocumentoMagazzino.IdRegistratoreCassa.IsNullOrZero()) && !Documento.IdClifor.IsNullOrZero())
            {
                ScontrinoDaStampare.TipoMovimento = "VF";
                // The company's registry Id is found through the current company Id. The registry
                // is then read with the print getter.
                IdAziendaAttivita = (int)IdAziendaCorrente;
                IdAnagraficaAzienda = RicercaAziendaProvider.GetAzienda(IdAziendaAttivita).IdAnagrafica;
                AnagraficaAzienda = GestioneAnagraficaProvider.GetAnagraficaStampa(IdAnagraficaAzienda);

                ScontrinoDaStampare.AziendaRagionprineVane = AnagraficaAzienda.RagionprineVane;
                ScontrinoDaStampare.AziendaIndirizzo = AnagraficaAzienda.IndirizzoLegaleCompleto;
                // Company postcode line: CapLegale padded to five characters plus a space, or else
                // the numeric postcode as five digits, then the town and the bracketed province
                // code. Postcode 123, town X and code AB give "00123 X (AB)" once
                // FunzioniStringhe.PadRight pads and Trim removes the trailing spaces.
                if (AnagraficaAzienda.ComuneLegale != null)
                {
                    ScontrinoDaStampare.Cap = string.Empty;
                    if (!string.IsNullOrEmpty(AnagraficaAzienda.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(AnagraficaAzienda.CapLegale))
                        {
                            ScontrinoDaStampare.Cap = AnagraficaAzienda.CapLegale.PadRight(5) + " ";
                        }
                        else
                        {
                            if (!AnagraficaAzienda.CapComuneLegale.IsNullOrZero())
                                ScontrinoDaStampare.Cap = AnagraficaAzienda.CapComuneLegale.Value.ToString("00000") + " ";
                        }

                        ScontrinoDaStampare.Cap +=
                            FunzioniStringhe.PadRight(AnagraficaAzienda.DescrizioneComuneLegale, 40).Trim();

                        if (!string.IsNullOrEmpty(AnagraficaAzienda.CodiceAutoLegale))
                            ScontrinoDaStampare.Cap += " (" + FunzioniStringhe.PadRight(AnagraficaAzienda.CodiceAutoLegale, 2) + ")";
                    }

                    // AziendaLocalita uses the same construction, but the town name is not
                    // trimmed. The province code follows the name exactly as
                    // FunzioniStringhe.PadRight returned it.
                    ScontrinoDaStampare.AziendaLocalita = string.Empty;
                    if (!string.IsNullOrEmpty(AnagraficaAzienda.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(AnagraficaAzienda.CapLegale))
                        {
                            ScontrinoDaStampare.AziendaLocalita = AnagraficaAzienda.CapLegale.PadRight(5) + " ";
                        }
                        else
                        {
                            if (!AnagraficaAzienda.CapComuneLegale.IsNullOrZero())
                                ScontrinoDaStampare.AziendaLocalita = AnagraficaAzienda.CapComuneLegale.Value.ToString("00000") + " ";
                        }

                        ScontrinoDaStampare.AziendaLocalita +=
                            FunzioniStringhe.PadRight(AnagraficaAzienda.DescrizioneComuneLegale, 40);
                        if (!string.IsNullOrEmpty(AnagraficaAzienda.CodiceAutoLegale))
                            ScontrinoDaStampare.AziendaLocalita += " (" + FunzioniStringhe.PadRight(AnagraficaAzienda.CodiceAutoLegale, 2) + ")";
                    }
                }

                ScontrinoDaStampare.AziendaPartitaIva = AnagraficaAzienda.PartitaIva;
                ScontrinoDaStampare.AziendaCodiceFiscale = AnagraficaAzienda.CodiceFiscale;


                // The customer block uses the same postcode rule for Cap and Localita. Only
                // Localita then gets the trimmed town and the province code, so Cap keeps just the
                // postcode.
                AnagraficaCliFor = GestioneAnagraficaProvider.GetAnagraficaStampa(idanagrafica.Value);
                ScontrinoDaStampare.RagionprineVane = AnagraficaCliFor.RagionprineVane;
                ScontrinoDaStampare.Indirizzo = AnagraficaCliFor.IndirizzoLegaleCompleto;
                if (AnagraficaCliFor.ComuneLegale != null)
                {
                    ScontrinoDaStampare.Cap = string.Empty;
                    if (!string.IsNullOrEmpty(AnagraficaCliFor.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(AnagraficaCliFor.CapLegale))
                        {
                            ScontrinoDaStampare.Cap = AnagraficaCliFor.CapLegale.PadRight(5) + " ";
                            ScontrinoDaStampare.Localita = AnagraficaCliFor.CapLegale.PadRight(5) + " ";
                        }
                        else
                        {
                            if (!AnagraficaCliFor.CapComuneLegale.IsNullOrZero())
                            {
                                ScontrinoDaStampare.Cap = AnagraficaCliFor.CapComuneLegale.Value.ToString("00000") + " ";
                                ScontrinoDaStampare.Localita = AnagraficaCliFor.CapComuneLegale.Value.ToString("00000") + " ";
                            }
                        }

                        ScontrinoDaStampare.Localita +=
                            FunzioniStringhe.PadRight(AnagraficaCliFor.DescrizioneComuneLegale, 40).Trim();

                        if (!string.IsNullOrEmpty(AnagraficaCliFor.CodiceAutoLegale))
                            ScontrinoDaStampare.Localita +=
                                " (" + FunzioniStringhe.PadRight(AnagraficaCliFor.CodiceAutoLegale, 2) + ")";
                    }
                }

                ScontrinoDaStampare.PartitaIva = AnagraficaCliFor.PartitaIva;
                ScontrinoDaStampare.CodiceFiscale = AnagraficaCliFor.CodiceFiscale;
            }


            // The network address is copied only when set. RTPorta must then be numeric or empty,
            // because Convert.ToInt32 throws on any other text.
            if (!string.IsNullOrEmpty(DatiRegistratoreCassa.RTIndirizzoIP))
            {
                ScontrinoDaStampare.IndirizzoIP = DatiRegistratoreCassa.RTIndirizzoIP;
                if (!string.IsNullOrEmpty(DatiRegistratoreCassa.RTPorta))
                    ScontrinoDaStampare.PortaIndirizzoIP = Convert.ToInt32(DatiRegistratoreCassa.RTPorta);
            }

            var itemArticolo = new Articoli();
            RegistratoreCassaDettaglio ScontrinoDettaglio;
            //Imposto le righe dello scontrino
            foreach (var itema in Documento.ListaMovimentiArticoli.Where(x =>
                x.Id != 0 && (x.IdArticolo.HasValue | x.TipoRigo == "C" | x.TipoRigo == "A" | x.TipoRigo == "R" ||
                              x.TipoRigo == "E")))
            {
                // Kept rows have a nonzero Id and either an article or type "C", "A", "R" or "E".
                // Rows without an article keep an empty Articoli, so later description and flag
                // checks read its fields as constructed.
                itemArticolo = new Articoli();
                if (!itema.IdArticolo.IsNullOrZero()) itemArticolo = ArchiviProvider.GetArticolo(itema.IdArticolo.Value);

                //Non salvarlo nello scontrino
                if (!itema.IdArticolo.IsNullOrZero() && itemArticolo.swEscludiScontrino == true &&
                    Documento.swStampaEsclusi == false)
                {
                    // An article flagged to stay off the receipt is skipped when the document does
                    // not print excluded items. Its Totale is added to TotaleBuoniega instead of
                    // producing a line, so Totale must have a value here. That sum is later taken
                    // off the receipt total and off the payments.
                    TotaleBuoniega += itema.Totale.Value;
                }
                else
                {
                    ScontrinoDettaglio = new RegistratoreCassaDettaglio();
                    ScontrinoDettaglio.TipoRigo = itema.TipoRigo;
                    // Comment rows carry only their text. They get no price, VAT or lot lines.
                    if (itema.TipoRigo == "C")
                    {
                        ScontrinoDettaglio.DescrizioneRigo = itema.DescrizioneRigo;
                        ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                    }
                    else
                    {
                        //Inserisco lo sconto a valore
                        if (itema.TipoRigo == "A") 
                        {
                            // A discount row of type "A" is sent to the register as type "H",
                            // carrying the movement description.
                            ScontrinoDettaglio.TipoRigo = "H";
                            ScontrinoDettaglio.DescrizioneRigo = itema.DescrizioneMovimento;
                        }
                        else if (itema.TipoRigo == "E") ScontrinoDettaglio.DescrizioneRigo = itema.DescrizioneMovimento;                        
                        else 
                        {
                            // Article rows use the register-specific description when set, falling
                            // back to the general description. They also carry the article's unit
                            // of measure.
                            if (!string.IsNullOrEmpty(itemArticolo.DescrizioneRegistratoreCassa))
                                ScontrinoDettaglio.DescrizioneRigo = itemArticolo.DescrizioneRegistratoreCassa;
                            else ScontrinoDettaglio.DescrizioneRigo = itemArticolo.Descrizione;
                            
                            ScontrinoDettaglio.Um = itemArticolo.UnitaMisura;
                        }
                        
                        ScontrinoDettaglio.Quantita = itema.Quantita.ToDecimal();
                        //Imposto il prezzo con/senza iva a seconda del documento
                        if (!itema.ScontoImporto.IsNullOrZero()) //nella stampa non viene applicato lo sconto a importo
                            ScontrinoDettaglio.PrezzoUnitario = itema.PrezzoUnitarioImputato.ToDecimal();
                        else
                        {
                            // Document type "CO" sends the VAT-inclusive unit price and every
                            // other type sends the charged net price. A row with a flat discount
                            // always sends the charged price, because the register line does not
                            // apply that discount.
                            if (DocumentoMagazzino.TipoDocumento == "CO")
                                ScontrinoDettaglio.PrezzoUnitario = itema.PrezzoUnitarioIvato.ToDecimal();
                            else
                                ScontrinoDettaglio.PrezzoUnitario = itema.PrezzoUnitarioImputato.ToDecimal();
                        }

                        ScontrinoDettaglio.Sconto01 = itema.Sconto01.ToDecimal();
                        ScontrinoDettaglio.ScontoImporto = itema.ScontoImporto.ToDecimal();
                        // The line total follows the same split: "CO" sends the gross Totale, and
                        // every other type sends TotaleImponibile.
                        if (DocumentoMagazzino.TipoDocumento == "CO") //Conto lavorazione
                            ScontrinoDettaglio.Totale = itema.Totale.ToDecimal();
                        else
                            ScontrinoDettaglio.Totale = itema.TotaleImponibile.ToDecimal();
                        
                        //Riguarda lo sconto merci bisogna ricalcolare il totale della riga in quanto il totale salvato è già scontato dello sconto merci
                        if (itema.TipoRigo == "M")
                        {
                            // For "M" rows the stored total is rebuilt from the unit price. The
                            // flat discount comes off first, then each of up to three percentages
                            // in cascade, each step rounded to CifreDecimaliPrezzo. The result is
                            // multiplied by the quantity, rounded to 2 and has tax from
                            // Varie.CalcoloImposta added. Price 10, flat 1, 10% and quantity 2
                            // give 9, then 8.1, then 16.2 before tax.
                            ScontrinoDettaglio.ScontoMerce = itema.TipoRigo;

                            decimal? ImportoRigoTotaleScontato = itema.PrezzoUnitario;
                            //Accorpo le due righe di sconto 

                            if (itema.ScontoImporto != null)
                            {
                                ImportoRigoTotaleScontato = itema.PrezzoUnitario - itema.ScontoImporto;
                            }

                            
                            if (itema.Sconto01 != null)
                            {
                                // Each percentage applies to the already discounted amount: 9 × 10
                                // = 90, and 90 / 100 = 0.9 comes off. dgm and its
                                // CifreDecimaliPrezzo must be set for this rounding.
                                decimal? ScontoCalcolato = ImportoRigoTotaleScontato * itema.Sconto01;
                                ScontoCalcolato = FunzioniNumeriche.Arrotonda(
                                    (ScontoCalcolato / cifreDecimali).ToDecimal(),
                                    (int) dgm.CifreDecimaliPrezzo.Value);
                                ImportoRigoTotaleScontato = ImportoRigoTotaleScontato - ScontoCalcolato;
                            }

                            if (itema.Sconto02 != null)
                            {
                                decimal? ScontoCalcolato = ImportoRigoTotaleScontato * itema.Sconto02;
                                ScontoCalcolato = FunzioniNumeriche.Arrotonda(
                                    (ScontoCalcolato / cifreDecimali).ToDecimal(),
                                    (int) dgm.CifreDecimaliPrezzo.Value);
                                ImportoRigoTotaleScontato = ImportoRigoTotaleScontato - ScontoCalcolato;
                            }

                            if (itema.Sconto03 != null)
                            {
                                decimal? ScontoCalcolato = ImportoRigoTotaleScontato * itema.Sconto03;
                                ScontoCalcolato = FunzioniNumeriche.Arrotonda(
                                    (ScontoCalcolato / cifreDecimali).ToDecimal(),
                                    (int) dgm.CifreDecimaliPrezzo.Value);
                                ImportoRigoTotaleScontato = ImportoRigoTotaleScontato - ScontoCalcolato;
                            }

                            // Rounding to 2 decimals happens after the quantity multiplication and
                            // before tax. The tax is therefore computed on the rounded net amount.
                            ImportoRigoTotaleScontato *= itema.Quantita;
                            ImportoRigoTotaleScontato = FunzioniNumeriche.Arrotonda(ImportoRigoTotaleScontato.ToDecimal(), 2);
                            var ImpostaTotaleRigo =
                                Varie.CalcoloImposta(ImportoRigoTotaleScontato.Value, itema.CodiceIva);
                            ImportoRigoTotaleScontato += ImpostaTotaleRigo;
                            ScontrinoDettaglio.Totale = ImportoRigoTotaleScontato.ToDecimal();
                        }

                        ScontrinoDettaglio.CodiceIVA = itema.CodiceIva;
                        // The VAT code is looked up twice, once for the rate and once for the
                        // register department.
                        ScontrinoDettaglio.AliquotaIVA = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(itema.CodiceIva).Aliquota;
                        ScontrinoDettaglio.RepartoIva =
                            LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(itema.CodiceIva).RepartoRegistratoreCassa.ToInt();
                        // A missing or zero department falls back to department 1.
                        if (ScontrinoDettaglio.RepartoIva == 0) ScontrinoDettaglio.RepartoIva = 1;
                        // Lines are sent as goods ("B") unless the row has an article whose type
                        // is "S".
                        ScontrinoDettaglio.TipoServizio = "B";
                        if (!itema.IdArticolo.IsNullOrZero() && itemArticolo.TipoArticolo == "S")
                            ScontrinoDettaglio.TipoServizio = "S";
                        ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                        // An additional description on an article row becomes a separate comment
                        // line right after it.
                        if (!itema.IdArticolo.IsNullOrZero() && !string.IsNullOrEmpty(itema.DescrizioneAggiuntiva))
                        {
                            ScontrinoDettaglio = new RegistratoreCassaDettaglio();
                            ScontrinoDettaglio.TipoRigo = "C";
                            ScontrinoDettaglio.DescrizioneRigo = itema.DescrizioneAggiuntiva;
                            ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                        }

                        // Lot, expiry and serial data come from the row's stock movements. When
                        // nothing is returned, no extra lines are added.
                        var lista = MovimentiMagazzino.GetMovimentiArticoli(itema.Id);
                        if (lista != null)
                        {
                            //scadenze
                            if (!itema.IdArticolo.IsNullOrZero() && itemArticolo.GestioneScadenze == "A" &&
                                LicenzaUso != "176")
                                foreach (var mov in lista.Where(x => x.DataScadenza.HasValue))
                                {
                                    // One "Scadenze:" line per dated movement. This happens only
                                    // for articles with expiry management "A" and a licence other
                                    // than "176".
                                    ScontrinoDettaglio = new RegistratoreCassaDettaglio();
                                    ScontrinoDettaglio.TipoRigo = "C";
                                    ScontrinoDettaglio.DescrizioneRigo = "Scadenze: " + mov.DataScadenza.Value.ToShortDateString();
                                    ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                                }

                            //lotto
                            foreach (var mov in lista.Where(x => x.Lotto != null))
                            {
                                // When the article records the load date in the lot, the lot is
                                // cut at its first hyphen, so "ABC-7" prints as "ABC". The
                                // shortened value is written back onto the movement object.
                                if ((itemArticolo.swLottoDataCarico ?? false) && mov.Lotto.IndexOf("-") != -1)
                                    mov.Lotto = mov.Lotto.Substring(0, mov.Lotto.IndexOf("-"));

                                ScontrinoDettaglio = new RegistratoreCassaDettaglio();
                                ScontrinoDettaglio.TipoRigo = "C";
                                ScontrinoDettaglio.DescrizioneRigo = "Lotti: " + mov.Lotto.Trim();
                                ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                            }

                            //matricola
                            foreach (var mov in lista.Where(x => x.Matricola != null))
                            {
                                // Each serial number gets its own comment line.
                                ScontrinoDettaglio = new RegistratoreCassaDettaglio();
                                ScontrinoDettaglio.TipoRigo = "C";
                                ScontrinoDettaglio.DescrizioneRigo = "Matricole: " + mov.Matricola.Trim();
                                ScontrinoDaStampare.ListaArticoli.Add(ScontrinoDettaglio);
                            }
                        }
                    }
                }
            }

            // tolgo il buono c/01 dal totale documento
            var ScontrinoIncasso = new RegistratoreCassaIncasso();

            // The excluded total comes off the receipt total once. A total of 100 with 20 excluded
            // is sent as 80.
            ScontrinoDaStampare.TotaleDocumento = ScontrinoDaStampare.TotaleDocumento - TotaleBuoniega;


            //a seconda del tipoincasso stampa un tipo di pagamento
            tipiincassi Pagamento;
            // Each of the four payment slots is used only when both its type Id and its amount are
            // nonzero. The type must exist in ListaTipiIncassi, because First throws otherwise.
            if (!Documento.IdTipoIncasso01.IsNullOrZero() && !Documento.ImportoIncasso01.IsNullOrZero())
            {
                Pagamento = ListaTipiIncassi.First(x => x.Id == Documento.IdTipoIncasso01);
                ScontrinoIncasso.ImportoIncasso = Documento.ImportoIncasso01.Value;
                // A payment type without a register code is sent as code 1.
                if (!Pagamento.PagamentoRegistratoreCassa.IsNullOrZero()) ScontrinoIncasso.TipoIncasso = Pagamento.PagamentoRegistratoreCassa.Value;
                else ScontrinoIncasso.TipoIncasso = 1;
                //scala l'incasso dal ricevuto
                if (ScontrinoIncasso.ImportoIncasso >= TotaleBuoniega)
                {
                    // The first payment absorbs the excluded total up to its own amount. Paying 50
                    // with 20 excluded leaves 30 and nothing pending. Paying 10 with 20 excluded
                    // leaves 0 and 10 still pending for the later slots.
                    ScontrinoIncasso.ImportoIncasso -= TotaleBuoniega;
                    TotaleBuoniega = 0m;
                }
                else
                {
                    TotaleBuoniega -= ScontrinoIncasso.ImportoIncasso;
                    ScontrinoIncasso.ImportoIncasso = 0;
                }

                ScontrinoIncasso.DescrizioneIncasso = Pagamento.Descrizione;
                ScontrinoDaStampare.ListaIncassi.Add(ScontrinoIncasso);
            }


            // Slots two to four take off whatever is still pending only when their register code
            // is 1. The whole pending amount is subtracted without comparing it to the slot
            // amount, so 10 pending on a payment of 30 leaves 20.
            if (!Documento.IdTipoIncasso02.IsNullOrZero() && !Documento.ImportoIncasso02.IsNullOrZero())
            {
                ScontrinoIncasso = new RegistratoreCassaIncasso();
                Pagamento = ListaTipiIncassi.First(x => x.Id == Documento.IdTipoIncasso02);
                ScontrinoIncasso.ImportoIncasso = Documento.ImportoIncasso02.Value;
                if (!Pagamento.PagamentoRegistratoreCassa.IsNullOrZero()) ScontrinoIncasso.TipoIncasso = Pagamento.PagamentoRegistratoreCassa.Value;
                else ScontrinoIncasso.TipoIncasso = 1;
                //scala l'incasso dal ricevuto
                if (ScontrinoIncasso.TipoIncasso == 1) //Può scalare anche il buono ha comp di denaro
                {
                    ScontrinoIncasso.ImportoIncasso -= TotaleBuoniega;
                    TotaleBuoniega = 0m;
                }

                ScontrinoIncasso.DescrizioneIncasso = Pagamento.Descrizione;
                ScontrinoDaStampare.ListaIncassi.Add(ScontrinoIncasso);
            }

            if (!Documento.IdTipoIncasso03.IsNullOrZero() && !Documento.ImportoIncasso03.IsNullOrZero())
            {
                ScontrinoIncasso = new RegistratoreCassaIncasso();
                Pagamento = ListaTipiIncassi.First(x => x.Id == Documento.IdTipoIncasso03);
                ScontrinoIncasso.ImportoIncasso = Documento.ImportoIncasso03.Value;
                if (!Pagamento.PagamentoRegistratoreCassa.IsNullOrZero()) ScontrinoIncasso.TipoIncasso = Pagamento.PagamentoRegistratoreCassa.Value;
                else ScontrinoIncasso.TipoIncasso = 1;

                //scala l'incasso dal ricevuto
                if (ScontrinoIncasso.TipoIncasso == 1) //Può scalare anche il buono ha comp di denaro
                {
                    ScontrinoIncasso.ImportoIncasso -= TotaleBuoniega;
                    TotaleBuoniega = 0m;
                }

                ScontrinoIncasso.DescrizioneIncasso = Pagamento.Descrizione;
                ScontrinoDaStampare.ListaIncassi.Add(ScontrinoIncasso);
            }

            if (!Documento.IdTipoIncasso04.IsNullOrZero() && !Documento.ImportoIncasso04.IsNullOrZero())
            {
                ScontrinoIncasso = new RegistratoreCassaIncasso();
                Pagamento = ListaTipiIncassi.First(x => x.Id == Documento.IdTipoIncasso04);
                ScontrinoIncasso.ImportoIncasso = Documento.ImportoIncasso04.Value;
                if (!Pagamento.PagamentoRegistratoreCassa.IsNullOrZero()) ScontrinoIncasso.TipoIncasso = Pagamento.PagamentoRegistratoreCassa.Value;
                else ScontrinoIncasso.TipoIncasso = 1;

                //scala l'incasso dal ricevuto
                if (ScontrinoIncasso.TipoIncasso == 1) //Può scalare anche il buono ha comp di denaro
                {
                    ScontrinoIncasso.ImportoIncasso -= TotaleBuoniega;
                    TotaleBuoniega = 0;
                }

                ScontrinoIncasso.DescrizioneIncasso = Pagamento.Descrizione;
                ScontrinoDaStampare.ListaIncassi.Add(ScontrinoIncasso);
            }

            // Lines are in document order, each article optionally followed by its comment lines,
            // and payments are in slot order.
            return ScontrinoDaStampare;
        }

        #endregion


        #region 3)METODO CREA TESTATA STAMPA

        /// <summary>
        /// Metodo di creazione dell'intestazione della stampa
        /// </summary>
        /// <param name="PercorsoImmagine">Il percorso con il nome del file che si vuole stampare</param>
        private static void CreaTestata(Movimentimagazzino Documento, ClientiFornitori CliFor,
            Documentimagazzino DocumentoMagazzino, Tipipagamenti TipiPagamenti, Deposito Deposito,
            Deposito DepositoCollegato, int? codiceagente, int? iddestinazione, string PercorsoImmagine,
            bool swStampaDiretta,
            ref DocumentiMagazzinoReport DocumentoMagazzinoStampa,
            ref ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiStampa, ref int RigheStampa,
            ref int PagineStampa,
            bool swPrezziNettiIvati, Dgmagazzino dgm, bool swStampaDirettaDialog)
        {
            // Creates a new record for each page. The caller's variable is replaced through ref,
            // so the row writes that follow go to this page. RigheStampa and PagineStampa are
            // passed by ref but only read here.
            DocumentoMagazzinoStampa = new DocumentiMagazzinoReport();

            DocumentoMagazzinoStampa.TipoDocumento = DocumentoMagazzino.TipoDocumentoStampa;
            DocumentoMagazzinoStampa.DescrizioneDocumento = DocumentoMagazzino.Descrizione;
            // A zero or missing copy count prints one copy.
            if (DocumentoMagazzino.NumeroCopie.IsNullOrZero()) DocumentoMagazzinoStampa.NumeroCopie = 1;
            else DocumentoMagazzinoStampa.NumeroCopie = DocumentoMagazzino.NumeroCopie.Value;
            DocumentoMagazzinoStampa.swStampaDiretta = swStampaDiretta;
            DocumentoMagazzinoStampa.swStampaDirettaDialog = swStampaDirettaDialog;
            DocumentoMagazzinoStampa.NumeroRigheStampa = DocumentoMagazzino.NumeroRigheStampa;
            DocumentoMagazzinoStampa.Utente = "Operatore : " + CodiceUtente;
            DocumentoMagazzinoStampa.Sezionale = (int) Documento.Sezionale;
            DocumentoMagazzinoStampa.NumeroDocumento = Documento.NumeroDocumento;
            // An unnumbered document shows "*" followed by bridator internal Id, so the page index
            // stays distinct.
            if (string.IsNullOrEmpty(Documento.NumeroDocumento))
                DocumentoMagazzinoStampa.NumeroDocumento = "*" + Documento.Id;
            DocumentoMagazzinoStampa.DataDocumento = Documento.DataDocumento;
            DocumentoMagazzinoStampa.RiferimentiDocumento = Documento.RiferimentiDocumento;
            // Pagina is the 1-based page number that the caller incremented just before this call.
            DocumentoMagazzinoStampa.Pagina = PagineStampa;
            DocumentoMagazzinoStampa.swPrezziNettiIvati = swPrezziNettiIvati;


            DocumentoMagazzinoStampa.swSchedaHaccpDataInizio = false;
            // The single & still evaluates the second test. A null flag compares unequal to true,
            // so only an explicit true enables the start-date print.
            if (DocumentoMagazzino.swSchedaHaccpDataInizio != null & DocumentoMagazzino.swSchedaHaccpDataInizio == true)
                DocumentoMagazzinoStampa.swSchedaHaccpDataInizio = true; //quando true stampa la data di inizio

            //Scrivo nella stampa che il documento non ha valenza fiscale a regime e ne istanza datata 2018
            if (Documento.DataDocumento.Year > 2018)
                DocumentoMagazzinoStampa.swDocumentoNonFiscale =
                    "Stampa priva di valenza giuridico-fiscale ai sensi dell'articolo 21 (Dpr 633/72), salvo per i soggetti non titolari di partita iva e/o non residenti ai sensi del comma 909 art. 1 L.205/2017";


            // Regex.IsMatch is unanchored, so any TipoRichiesta containing "C" or "F" takes this
            // customer/supplier path.
            if (Regex.IsMatch(DocumentoMagazzino.TipoRichiesta, @"[CF]"))
            {
                if (TipiPagamenti != null)
                {
                    // The payment code is copied whenever a payment type exists. The description
                    // is copied only when that code is non-empty.
                    DocumentoMagazzinoStampa.CondizionePagamento = TipiPagamenti.Codice;
                    if (TipiPagamenti != null && !string.IsNullOrEmpty(TipiPagamenti.Codice))
                        DocumentoMagazzinoStampa.DescrizioneCondizionePagamento = TipiPagamenti.Descrizione;
                }

                // The bank branch is looked up from the document IBAN. The IBAN itself is printed
                // even when no branch is found.
                if (!string.IsNullOrEmpty(Documento.Iban))
                {
                    var filialefornitore =
                        RicercaBancheProvider.GetFiliale(Documento.Iban);
                    if (filialefornitore != null)
                        DocumentoMagazzinoStampa.BancaAppoggio = filialefornitore.Filiale;
                }

                DocumentoMagazzinoStampa.Iban = Documento.Iban;
                // The agent name is fetched only for a nonzero agent code.
                if (!codiceagente.IsNullOrZero())
                {
                    DocumentoMagazzinoStampa.CodiceAgente = codiceagente.Value;
                    DocumentoMagazzinoStampa.RagionprineVaneAgente = RicercaClientiFornitoriProvider.GetAgente(codiceagente.Value);
                }


                if (CliFor != null) DocumentoMagazzinoStampa.Zona = CliFor.Zona;


                DocumentoMagazzinoStampa.DataConsegna = Documento.GiornoConsegna;

                // The referent is printed according to dgm.StampaReferenteDocumenti, so dgm must
                // be set on this path.
                if (!Documento.IdReferente.IsNullOrZero())
                    DocumentoMagazzinoStampa.Referente =
                        GestioneAnagraficaProvider.LeggiReferente(Documento.IdReferente, dgm.StampaReferenteDocumenti);

                //Informazioni sul documento di esenzione
                var Intento = LibreriaMagazzino.DataAccess.CliforProvider.LeggiCliforIntento(CliFor.Id);

                // CliFor.Id is read above without a null check, so this path needs CliFor. An
                // exemption with both a start and an end date applies only when the document date
                // is inside them, both ends included. If either date is missing, the exemption
                // always applies.
                if (Intento.EsenzioneIva!=null)
                {
                    bool swEsenzione = false;
                    if (Intento.InizioEsenzioneIva.HasValue && Intento.FineEsenzioneIva.HasValue)
                    {
                        if (Documento.DataDocumento >= Intento.InizioEsenzioneIva.GetValueOrDefault() &&
                        Documento.DataDocumento <= Intento.FineEsenzioneIva.GetValueOrDefault())
                        swEsenzione = true;
                    }
                    else
                        swEsenzione = true;
                    
                    //Scarico la testata dei movimenti intento lettera d'intento
                    if (swEsenzione)
                    {
                        DocumentoMagazzinoStampa.NumeroEsenzioneIva = Intento.NumeroEsenzioneIva;
                        DocumentoMagazzinoStampa.DataEsenzioneIva = Intento.DataEsenzioneIva;
                        DocumentoMagazzinoStampa.ProtocolloEsenzioneIva = Intento.ProtocolloEsenzioneIva;
                    }
                }
            }

            /* Informazioni tramite intestazioni della mia azienda*/
            var infoDepositoCollegato = new AziendaStampa();

            //in base all'attività svolta vado a leggere i dati della vera ditta
            if (Deposito != null)
                infoDepositoCollegato = ArchiviProvider.GetAzienda(Deposito.IdAziendeAttivita);
            else
                infoDepositoCollegato = ArchiviProvider.GetAzienda(null);

            // Company data comes from the warehouse's business activity, or from GetAzienda(null)
            // when no warehouse is given. Its IBAN is always copied. Bank name and branch are
            // printed only when the branch and its bank description are both found.
            DocumentoMagazzinoStampa.IbanAzienda = infoDepositoCollegato.Iban;
            if (!string.IsNullOrEmpty(infoDepositoCollegato.Iban))
            {
                var tempbanca =  RicercaBancheProvider.GetFiliale(infoDepositoCollegato.Iban);
                if (tempbanca != null && tempbanca.Banca!=null && !string.IsNullOrEmpty(tempbanca.Banca.Descrizione))
                    DocumentoMagazzinoStampa.BancaAzienda = tempbanca.Banca.Descrizione.Trim() + " " + tempbanca.Filiale;
            }


            #region 0) STAMPA INTESTAZIONE

            // All three header layouts start hidden. The switch below makes at most one visible,
            // and its default case leaves all three hidden.
            DocumentoMagazzinoStampa.VisibilityImmagineSoloLogo = Visibility.Hidden;
            DocumentoMagazzinoStampa.VisibilityConLogo = Visibility.Hidden;
            DocumentoMagazzinoStampa.VisibilitySenzaLogo = Visibility.Hidden;

            Anagrafica infoTemp;
            switch (DocumentoMagazzino.TipoIntestazioneDocumento)
            {
                // Types "C" and "Z" print the company's text header from its registry. It uses the
                // usual postcode, town and province line, plus VAT number, tax code, phone, fax,
                // email, website and share capital.
                case "C":
                case "Z":
                    infoTemp = GestioneAnagraficaProvider.GetAnagraficaStampa(infoDepositoCollegato.IdAnagrafica);
                    DocumentoMagazzinoStampa.AziendaIntestazione1 = infoTemp.RagionprineVane;
                    DocumentoMagazzinoStampa.AziendaIntestazione2 = infoTemp.IndirizzoLegaleCompleto;
                    if (infoTemp.ComuneLegale != null)
                    {
                        DocumentoMagazzinoStampa.AziendaIntestazione3 = string.Empty;
                        if (!string.IsNullOrEmpty(infoTemp.ComuneLegale))
                        {
                            if (!string.IsNullOrEmpty(infoTemp.CapLegale))
                            {
                                DocumentoMagazzinoStampa.AziendaIntestazione3 = infoTemp.CapLegale.PadRight(5) + " ";
                            }
                            else
                            {
                                if (!infoTemp.CapComuneLegale.IsNullOrZero())
                                    DocumentoMagazzinoStampa.AziendaIntestazione3 =
                                        infoTemp.CapComuneLegale.Value.ToString("00000") + " ";
                            }
                            DocumentoMagazzinoStampa.AziendaIntestazione3 +=
                                FunzioniStringhe.PadRight(infoTemp.DescrizioneComuneLegale, 40);

                            if (!string.IsNullOrEmpty(infoTemp.CodiceAutoLegale))
                                DocumentoMagazzinoStampa.AziendaIntestazione3 += " (" +
                                                                                 FunzioniStringhe.PadRight(
                                                                                     infoTemp.CodiceAutoLegale, 2) + ")";
                        }
                    }

                    DocumentoMagazzinoStampa.PartitaIva = infoTemp.PartitaIva;
                    DocumentoMagazzinoStampa.CodiceFiscale = infoTemp.CodiceFiscale;
                    DocumentoMagazzinoStampa.Telefono = infoTemp.NumeroTelefono1;
                    DocumentoMagazzinoStampa.Fax = infoTemp.NumeroFax;
                    DocumentoMagazzinoStampa.Email = infoTemp.IndirizzoEmail;
                    DocumentoMagazzinoStampa.SitoWeb = infoTemp.SitoInternet;
                    DocumentoMagazzinoStampa.CapitalprineVane = infoDepositoCollegato.CapitalprineVane;


                    // A separate seat registry, when set, fills the two seat lines with the same
                    // address construction.
                    if (!infoDepositoCollegato.IdAnagraficaSede.IsNullOrZero())
                    {
                        infoTemp = GestioneAnagraficaProvider.GetAnagraficaStampa(infoDepositoCollegato
                            .IdAnagraficaSede.Value);
                        DocumentoMagazzinoStampa.SedeIntestazione1 = infoTemp.IndirizzoLegaleCompleto;
                        if (infoTemp.ComuneLegale != null)
                        {
                            DocumentoMagazzinoStampa.SedeIntestazione2 = string.Empty;
                            if (!string.IsNullOrEmpty(infoTemp.ComuneLegale))
                            {
                                if (!string.IsNullOrEmpty(infoTemp.CapLegale))
                                    DocumentoMagazzinoStampa.SedeIntestazione2 = infoTemp.CapLegale.PadRight(5) + " ";
                                else
                                {
                                    if (!infoTemp.CapComuneLegale.IsNullOrZero())
                                        DocumentoMagazzinoStampa.SedeIntestazione2 =
                                            infoTemp.CapComuneLegale.Value.ToString("00000") + " ";
                                }

                                DocumentoMagazzinoStampa.SedeIntestazione2 +=
                                    FunzioniStringhe.PadRight(infoTemp.DescrizioneComuneLegale, 40);
                                if (!string.IsNullOrEmpty(infoTemp.CodiceAutoLegale))
                                    DocumentoMagazzinoStampa.SedeIntestazione2 += " (" +
                                                                                  FunzioniStringhe.PadRight(
                                                                                      infoTemp.CodiceAutoLegale, 2) + ")";
                            }
                        }
                    }

                    // "Z" turns off the header text and labels and shows the no-logo layout. "C"
                    // keeps them and adds the logo image.
                    if (DocumentoMagazzino.TipoIntestazioneDocumento == "Z")
                    {
                        DocumentoMagazzinoStampa.swIntestazione = false;
                        DocumentoMagazzinoStampa.swIntestazioneLabel = false;
                        DocumentoMagazzinoStampa.swSoloImmagine = true;
                        DocumentoMagazzinoStampa.swIntestazioneConLogo = true;
                        DocumentoMagazzinoStampa.VisibilitySenzaLogo = Visibility.Visible;
                    }
                    else
                    {
                        // The image path is a file URI to the Immagini subfolder of the share
                        // NomeCartellaCondivisa on NomeServer, followed by the file name passed
                        // in.
                        DocumentoMagazzinoStampa.PercorsoImmagine = "file:///\\\\" + NomeServer + "\\" +
                                                                    NomeCartellaCondivisa + @"\Immagini\" + PercorsoImmagine;
                        DocumentoMagazzinoStampa.swIntestazione = true;
                        DocumentoMagazzinoStampa.swIntestazioneLabel = true;
                        DocumentoMagazzinoStampa.swSoloImmagine = true;
                        DocumentoMagazzinoStampa.swIntestazioneConLogo = false;
                        DocumentoMagazzinoStampa.VisibilityConLogo = Visibility.Visible;
                    }

                    break;
                // Type "L" prints only the logo image, without reading the company registry.
                case "L":
                    DocumentoMagazzinoStampa.PercorsoImmagine = "file:///\\\\" + NomeServer + "\\" +
                                                                NomeCartellaCondivisa + @"\Immagini\" + PercorsoImmagine;
                    DocumentoMagazzinoStampa.swIntestazione = true;
                    DocumentoMagazzinoStampa.swIntestazioneLabel = true;
                    DocumentoMagazzinoStampa.swSoloImmagine = false;
                    DocumentoMagazzinoStampa.swIntestazioneConLogo = true;
                    DocumentoMagazzinoStampa.VisibilityImmagineSoloLogo = Visibility.Visible;
                    break;
                // Any other type points at vuoto.jpg in the same folder and leaves every layout
                // hidden.
                default:
                    DocumentoMagazzinoStampa.swIntestazione = true;
                    DocumentoMagazzinoStampa.swIntestazioneLabel = true;
                    DocumentoMagazzinoStampa.swSoloImmagine = false;
                    DocumentoMagazzinoStampa.swIntestazioneConLogo = true;
                    DocumentoMagazzinoStampa.PercorsoImmagine =
                        "file:///\\\\" + NomeServer + "\\" + NomeCartellaCondivisa + @"\Immagini\vuoto.jpg";
                    break;
            }

            #endregion

            #region 3a) STAMPA DATI STANDARD - COMUNI A TUTTI I DOCUMENTI

            // Customer and supplier documents need CliFor, since bridator registry id and code are read
            // directly.
            if (Regex.IsMatch(DocumentoMagazzino.TipoRichiesta, "[CF]"))
            {
                // Registry data comes from CliFor.IdAnagrafica, while the code and name come from
                // CliFor itself. CliFor must therefore be set on this path.
                var infoClienteFornitore = GestioneAnagraficaProvider.GetAnagraficaStampa(CliFor.IdAnagrafica);

                DocumentoMagazzinoStampa.CodiceClifor = CliFor.Codice;
                DocumentoMagazzinoStampa.CliforIntestazione1 = CliFor.RagionprineVane;
                DocumentoMagazzinoStampa.CliforIntestazione2 = infoClienteFornitore.IndirizzoLegaleCompleto;
                DocumentoMagazzinoStampa.TelefonoClifor = infoClienteFornitore.NumeroTelefono1;
                DocumentoMagazzinoStampa.EmailClifor = infoClienteFornitore.IndirizzoEmail;

                if (infoClienteFornitore.ComuneLegale != null)
                {
                    DocumentoMagazzinoStampa.CliforIntestazione3 = string.Empty;
                    if (!string.IsNullOrEmpty(infoClienteFornitore.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(infoClienteFornitore.CapLegale))
                            DocumentoMagazzinoStampa.CliforIntestazione3 =
                                infoClienteFornitore.CapLegale.PadRight(5) + " ";
                        else
                        {
                            if (!infoClienteFornitore.CapComuneLegale.IsNullOrZero())
                                DocumentoMagazzinoStampa.CliforIntestazione3 =
                                    infoClienteFornitore.CapComuneLegale.Value.ToString("00000") + " ";
                        }

                        //Z
                        if ((infoClienteFornitore.ComuneLegale.StartsWith("Z") &&
                             !string.IsNullOrEmpty(infoClienteFornitore.LocalitaLegale)) ||
                            ((dgm.swStampaLocalitaFrazioneDocumenti ?? false) == true &&
                             !string.IsNullOrEmpty(infoClienteFornitore.LocalitaLegale)))
                        {
                            if (infoClienteFornitore.ComuneLegale.StartsWith("Z"))
                            {
                                DocumentoMagazzinoStampa.CliforIntestazione3 +=
                                    infoClienteFornitore.LocalitaLegale.Trim();
                                if (!string.IsNullOrEmpty(infoClienteFornitore.CodiceAutoLegale))
                                    DocumentoMagazzinoStampa.CliforIntestazione4 =
                                        infoClienteFornitore.DescrizioneComuneLegale.Trim();
                            }
                            else
                            {
                                DocumentoMagazzinoStampa.CliforIntestazione3 +=
                                    infoClienteFornitore.LocalitaLegale.Trim();
                                DocumentoMagazzinoStampa.CliforIntestazione4 =
                                    infoClienteFornitore.DescrizioneComuneLegale.Trim();
                            }
                        }
                        else
                        {
                            DocumentoMagazzinoStampa.CliforIntestazione3 +=
                                FunzioniStringhe.PadRight(infoClienteFornitore.DescrizioneComuneLegale, 40);
                            if (!string.IsNullOrEmpty(infoClienteFornitore.CodiceAutoLegale))
                                DocumentoMagazzinoStampa.CliforIntestazione3 += " (" +
                                                                                FunzioniStringhe.PadRight(
                                                                                    infoClienteFornitore.CodiceAutoLegale,
                                                                                    2) + ")";
                        }
                    }

                    // Closing days and delivery windows are filled only inside this block, which
                    // runs only when the registry town is not null.
                    if (!CliFor.GiornoSettimanaChiusura.IsNullOrZero())
                        DocumentoMagazzinoStampa.GiornoChiusura =
                            InfoGlobali.GiornoSettimana(CliFor.GiornoSettimanaChiusura.ToInt());

                    // Times are printed as two-digit hours and minutes, so 8 hours 5 minutes gives
                    // "08:05".
                    if (!Documento.OrarioConsegnaMerceDa.IsNullOrZero())
                    {
                        var ts = Documento.OrarioConsegnaMerceDa.Value;
                        DocumentoMagazzinoStampa.OraConsegnaDa =
                            string.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes);
                    }

                    if (!Documento.OrarioConsegnaMerceA.IsNullOrZero())
                    {
                        var ts = Documento.OrarioConsegnaMerceA.Value;
                        DocumentoMagazzinoStampa.OraConsegnaA =
                            string.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes);
                    }


                    if (!CliFor.GiornoSettimanaChiusura2.IsNullOrZero())
                        DocumentoMagazzinoStampa.GiornoChiusura2 =
                            InfoGlobali.GiornoSettimana(CliFor.GiornoSettimanaChiusura2.ToInt());

                    if (!Documento.OrarioConsegnaMerceDa02.IsNullOrZero())
                    {
                        var ts = Documento.OrarioConsegnaMerceDa02.Value;
                        DocumentoMagazzinoStampa.OraConsegnaDa2 =
                            string.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes);
                    }

                    if (!Documento.OrarioConsegnaMerceA02.IsNullOrZero())
                    {
                        var ts = Documento.OrarioConsegnaMerceA02.Value;
                        DocumentoMagazzinoStampa.OraConsegnaA2 =
                            string.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes);
                    }
                }

                DocumentoMagazzinoStampa.PartitaIvaClifor = infoClienteFornitore.PartitaIva;
                DocumentoMagazzinoStampa.CodiceFiscaleClifor = infoClienteFornitore.CodiceFiscale;
                // The combined field shows the VAT number when present, otherwise the tax code.
                if (!string.IsNullOrEmpty(DocumentoMagazzinoStampa.PartitaIvaClifor))
                    DocumentoMagazzinoStampa.PartitaIvaCodiceFiscaleClifor =
                        DocumentoMagazzinoStampa.PartitaIvaClifor;
                else DocumentoMagazzinoStampa.PartitaIvaCodiceFiscaleClifor = DocumentoMagazzinoStampa.CodiceFiscaleClifor;

                // Under licence "919", the balance is read up to 31 December of the year after the
                // document. When the document is already posted, bridator own total is taken off that
                // balance.
                if (LicenzaUso == "919" && Deposito != null && !Documento.IdClifor.IsNullOrZero())
                {
                    DocumentoMagazzinoStampa.Saldo = LibreriaContabilita.MovimentiContabili.CalcoloSaldi(Deposito.IdAziendeAttivita, Documento.DataDocumento.Year,
                        DocumentoMagazzino.TipoRichiesta, Documento.IdClifor.Value,
                        new DateTime(Documento.DataDocumento.Year + 1, 12, 31)).Saldo;
                    if (!Documento.IdPrimaNota.IsNullOrZero())
                        DocumentoMagazzinoStampa.Saldo -= Documento.TotaleDocumento;
                }
            }
            else
            {
                if (Deposito != null) DocumentoMagazzinoStampa.CliforIntestazione1 = Deposito.Descrizione;
                if (DepositoCollegato != null)
                    DocumentoMagazzinoStampa.CliforIntestazione3 = DepositoCollegato.Descrizione;
            }

            #endregion

            #region 3b)STAMPA HACCP - ECCEZIONE PER I DOCUMENTI HAPD

            // HACCP data are filled only when a warehouse is given.
            if (Deposito != null)
            {
                // For "HAPD" the procedure and sheet come from the linked warehouse, so
                // DepositoCollegato must be set. Other types use the warehouse itself.
                if (DocumentoMagazzinoStampa.TipoDocumento == "HAPD")
                {
                    DocumentoMagazzinoStampa.DescrizioneDeposito = Deposito.Descrizione;
                    DocumentoMagazzinoStampa.DescrizioneDepositoCollegato = DepositoCollegato.Descrizione;
                    DocumentoMagazzinoStampa.HaccpProcedura = DepositoCollegato.HaccpProcedura;
                    DocumentoMagazzinoStampa.HaccpScheda = DepositoCollegato.HaccpScheda;
                }
                else
                {
                    DocumentoMagazzinoStampa.DescrizioneDeposito = Deposito.Descrizione;
                    DocumentoMagazzinoStampa.HaccpProcedura = Deposito.HaccpProcedura;
                    DocumentoMagazzinoStampa.HaccpScheda = Deposito.HaccpScheda;
                }


                // The temperature is printed with the format "00.00", so 4.5 gives "04.50". Zero
                // or missing leaves an underscore line to fill in by hand.
                if (!Documento.HACCPTemperatura.IsNullOrZero())
                    DocumentoMagazzinoStampa.HaccpTemperatura = Documento.HACCPTemperatura.Value.ToString("00.00");
                else DocumentoMagazzinoStampa.HaccpTemperatura = "____________________";
            }

            #endregion


            // A destination registry Id fills up to three destination lines. Without one, the
            // second line reads "IDEM".
            if (!iddestinazione.IsNullOrZero())
            {
                var intestazionedestinazione = GestioneAnagraficaProvider.GetAnagraficaStampa(iddestinazione.Value);

                DocumentoMagazzinoStampa.DestinazioneIntestazione1 = intestazionedestinazione.RagionprineVane;
                DocumentoMagazzinoStampa.DestinazioneIntestazione2 = intestazionedestinazione.IndirizzoLegaleCompleto;
                if (intestazionedestinazione.ComuneLegale != null)
                {
                    DocumentoMagazzinoStampa.DestinazioneIntestazione3 = string.Empty;
                    if (!string.IsNullOrEmpty(intestazionedestinazione.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(intestazionedestinazione.CapLegale))
                            DocumentoMagazzinoStampa.DestinazioneIntestazione3 =
                                intestazionedestinazione.CapLegale.PadRight(5) + " ";
                        else
                        {
                            if (!intestazionedestinazione.CapComuneLegale.IsNullOrZero())
                                DocumentoMagazzinoStampa.DestinazioneIntestazione3 =
                                    intestazionedestinazione.CapComuneLegale.Value.ToString("00000") + " ";
                        }

                        //Z
                        if (intestazionedestinazione.ComuneLegale.StartsWith("Z") &&
                            !string.IsNullOrEmpty(intestazionedestinazione.LocalitaLegale))
                        {
                            // Destinations use only the "Z" rule here. The frazione flag is not
                            // checked and no fourth line is written.
                            DocumentoMagazzinoStampa.DestinazioneIntestazione3 +=
                                intestazionedestinazione.LocalitaLegale.Trim();
                        }
                        else
                        {
                            DocumentoMagazzinoStampa.DestinazioneIntestazione3 +=
                                FunzioniStringhe.PadRight(intestazionedestinazione.DescrizioneComuneLegale, 40);
                            if (!string.IsNullOrEmpty(intestazionedestinazione.CodiceAutoLegale))
                                DocumentoMagazzinoStampa.DestinazioneIntestazione3 += " (" +
                                                                                      FunzioniStringhe.PadRight(
                                                                                          intestazionedestinazione
                                                                                              .CodiceAutoLegale, 2) +
                                                                                      ")";
                        }
                    }
                }
            }
            else DocumentoMagazzinoStampa.DestinazioneIntestazione2 = "IDEM";

            DocumentoMagazzinoStampa.LuogoPartenzaRitiroMerce =
                Documento.LuogoPartenzaRitiroMerce;

            #region 3c)FITOSANITARIO

            // The phytosanitary block runs for a nonzero module number. It reads the authorisation
            // from the clifor row of Documento.IdClifor, and First throws if no such row exists.
            if (!Documento.fitoNumeroModulo.IsNullOrZero())
            {
                //STAMPA IL FITOSANITARIO
                var intidsoggettoautorizzato = 0;
                using (var _context = new LibreriaDBContext())
                {
                    var lista = _context.clifor.First(x => x.Id == Documento.IdClifor);
                    DocumentoMagazzinoStampa.FitoNumeroAutorizzazione = lista.fitoNumeroAutorizzazione;
                    DocumentoMagazzinoStampa.FitoDataAutorizzazione = lista.fitoDataAutorizzazione;
                    DocumentoMagazzinoStampa.FitoEnteRilascio = lista.fitoEnteAutorizzazione;
                    DocumentoMagazzinoStampa.FitoDataScadenza = lista.FitoDataScadenzaAutorizzazione;
                    // Without an authorised subject the Id stays 0, and the registry read below is
                    // called with 0.
                    if (!lista.FitoIdSoggettoAutorizzato.IsNullOrZero())
                        intidsoggettoautorizzato = lista.FitoIdSoggettoAutorizzato.Value;
                }


                DocumentoMagazzinoStampa.FitoModulo = Documento.fitoNumeroModulo;

                var intestazionesoggettoautorizzato =
                    GestioneAnagraficaProvider.GetAnagraficaStampa(intidsoggettoautorizzato);

                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato1 =
                    intestazionesoggettoautorizzato.RagionprineVane;
                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato2 =
                    intestazionesoggettoautorizzato.IndirizzoLegaleCompleto;
                if (intestazionesoggettoautorizzato.ComuneLegale != null)
                {
                    DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 = string.Empty;
                    if (!string.IsNullOrEmpty(intestazionesoggettoautorizzato.ComuneLegale))
                    {
                        if (!string.IsNullOrEmpty(intestazionesoggettoautorizzato.CapLegale))
                            DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 =
                                intestazionesoggettoautorizzato.CapLegale.PadRight(5) + " ";
                        else
                        {
                            if (!intestazionesoggettoautorizzato.CapComuneLegale.IsNullOrZero())
                                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 =
                                    intestazionesoggettoautorizzato.CapComuneLegale.Value.ToString("00000") + " ";
                        }

                        //Z
                        if ((intestazionesoggettoautorizzato.ComuneLegale.StartsWith("Z") &&
                             !string.IsNullOrEmpty(intestazionesoggettoautorizzato.LocalitaLegale)) ||
                            ((dgm.swStampaLocalitaFrazioneDocumenti ?? false) == true &&
                             !string.IsNullOrEmpty(intestazionesoggettoautorizzato.LocalitaLegale)))
                        {
                            // Same locality and fourth-line rules as the customer block, driven by
                            // the same dgm flag.
                            if (intestazionesoggettoautorizzato.ComuneLegale.StartsWith("Z"))
                            {
                                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 +=
                                    intestazionesoggettoautorizzato.LocalitaLegale.Trim();
                                if (!string.IsNullOrEmpty(intestazionesoggettoautorizzato.CodiceAutoLegale))
                                    DocumentoMagazzinoStampa.FitoSoggettoAutorizzato4 =
                                        intestazionesoggettoautorizzato.DescrizioneComuneLegale.Trim();
                            }
                            else
                            {
                                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 +=
                                    intestazionesoggettoautorizzato.LocalitaLegale.Trim();
                                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato4 =
                                    intestazionesoggettoautorizzato.DescrizioneComuneLegale.Trim();
                            }
                        }
                        else
                        {
                            DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 +=
                                FunzioniStringhe.PadRight(
                                    intestazionesoggettoautorizzato.DescrizioneComuneLegale, 40);
                            if (!string.IsNullOrEmpty(intestazionesoggettoautorizzato.CodiceAutoLegale))
                                DocumentoMagazzinoStampa.FitoSoggettoAutorizzato3 += " (" +
                                                                                     FunzioniStringhe.PadRight(
                                                                                         intestazionesoggettoautorizzato
                                                                                             .CodiceAutoLegale, 2) + ")";
                        }
                    }
                }

                DocumentoMagazzinoStampa.FitoSoggettoAutorizzatoCodiceFiscale =
                    intestazionesoggettoautorizzato.CodiceFiscale;
            }

            #endregion


            // protocollo IVA
            if (!Documento.IdPrimaNota.IsNullOrZero())
            {
                // When the document has been posted, the VAT protocol of its journal entry is
                // printed.
                var intIdPrimaNota = Documento.IdPrimaNota.Value;
                var intProtocolloIva = LibreriaContabilita.MovimentiContabili.GetPN(intIdPrimaNota);

                DocumentoMagazzinoStampa.ProtocolloIva = "Protocollo IVA : " +
                                                         intProtocolloIva.Protocollo;
            }
                
            // The index joins number, date and page, so each page record of a document has bridator own
            // key.
            DocumentoMagazzinoStampa.Indice = (DocumentoMagazzinoStampa.NumeroDocumento + DocumentoMagazzinoStampa.DataDocumento.ToShortDateString() + DocumentoMagazzinoStampa.Pagina.ToString());

            // Appending here is what turns each CreaTestata call into one output page.
            ListaDocumentiStampa.Add(DocumentoMagazzinoStampa);
        }

        #endregion

        #region 4)METODO CREA CORPO STAMPA

        /// <summary>
        /// Crea il corpo della stampa
        /// </summary>
        /// <param name="PercorsoImmagine">Il percorso con il nome del file che si vuole stampare</param>
        private static void CreaCorpo(Movimentimagazzinoarticoli itema, Movimentimagazzino Documento,
            Documentimagazzino DocumentoMagazzino, ClientiFornitori CliFor, Tipipagamenti TipiPagamenti,
            Deposito Deposito, Deposito DepositoCollegato,
            int? codiceagente, int? iddestinazione, string PercorsoImmagine, bool swStampaDiretta, bool swstampaprezzi,
            ref DocumentiMagazzinoReport DocumentoMagazzinoStampa,
            ref ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiStampa, ref int RigheStampa,
            ref int PagineStampa,
            bool swPrezziNettiIvati, Dgmagazzino dgm, bool swStampaDirettaDialog)
        {
            // Value 1 is the neutral coefficient. Rows and articles whose coefficients equal it
            // are treated as having none, so nothing is printed for them.
            int CoefficienteCaricoScaricoApplicare = 1;

            // Rows without an article keep an empty Articoli, so later checks on its fields read
            // the values as constructed.
            var ArticoloCorrente = new Articoli();
            if (!itema.IdArticolo.IsNullOrZero())
                ArticoloCorrente = ArchiviProvider.GetArticolo(itema.IdArticolo.Value);


            //Stampa standard
            if (DocumentoMagazzinoStampa.TipoDocumento != "HAPD")
            {
                // Annotation rows print the stored note text and nothing else. The annotation must
                // exist, because First throws otherwise.
                if (!itema.IdAnnotazioni.IsNullOrZero()) //quando sono righe descrittive
                {
                    string Testo;
                    using (var _context = new LibreriaDBContext())
                    {
                        Testo = _context.annotazioni.First(x => x.Id == itema.IdAnnotazioni.Value).Note;
                    }

                    while (!string.IsNullOrEmpty(Testo))
                    {
                        string TempDescrizione;
                        // The text is cut into 50-character pieces: 120 characters give rows of
                        // 50, 50 and 20. Exactly 50 characters give one row, and the empty
                        // remainder ends the loop.
                        if (Testo.Length < 50)
                        {
                            TempDescrizione = Testo;
                            Testo = string.Empty;
                        }
                        else
                        {
                            TempDescrizione = Testo.Substring(0, 50);
                            Testo = Testo.Substring(50);
                        }

                        // Same page-break rule as the main loop. Every 50-character chunk of the
                        // annotation checks for a full page first, so a long note can continue
                        // onto the next page with bridator own header.
                        if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                        {
                            DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                            PagineStampa++;
                            RigheStampa = 0;
                            CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                                ref DocumentoMagazzinoStampa,
                                ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                        }

                        RigheStampa++;
                        // Row values go to properties named by field and two-digit row, so row 7
                        // writes Descrizione_07. The report type must define every name used,
                        // because GetProperty returns null for a missing one.
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, TempDescrizione, null);
                    }
                }
                else
                {
                    // Ordinary rows take one row without checking for a full page. They rely on
                    // the caller having checked before calling.
                    RigheStampa++;
                    if (!itema.IdArticolo.IsNullOrZero())
                    {
                        // The customer's catalogue code wins when the article has one and the
                        // customer asks for it. Otherwise the barcode replaces the article code
                        // when the model asks for barcodes and one is found.
                        if (!string.IsNullOrEmpty(ArticoloCorrente.CodiceCatalogo) && CliFor != null && (CliFor.swStampaCodiceCatalogo ?? false))
                        {
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("CodiceArticolo_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, ArticoloCorrente.CodiceCatalogo, null);
                        }
                        else
                        {
                            string CodiceArticoloDaStampare = ArticoloCorrente.Codice;
                            if (DocumentoMagazzino.swStampaBarcode ?? false)
                            {
                                string BarcodeArticolo =
                                    ArticoliProvider.LeggiBarcodeArticolo(ArticoloCorrente.Id);
                                if (!string.IsNullOrEmpty(BarcodeArticolo))
                                    CodiceArticoloDaStampare = BarcodeArticolo;
                            }

                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("CodiceArticolo_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, CodiceArticoloDaStampare, null);
                        }
                    }

                    bool swDescrizioneUnRigone = false;

                    string DescrizioneTabellaStampa = string.Empty;

                    // An empty row description falls back to the article description, but only for
                    // article rows.
                    if (string.IsNullOrEmpty(itema.DescrizioneRigo) && !itema.IdArticolo.IsNullOrZero())
                        DescrizioneTabellaStampa = ArticoloCorrente.Descrizione;
                    else
                        DescrizioneTabellaStampa = itema.DescrizioneRigo;
                        
                    //Se stampo la descrizione aggiuntiva te la metto accanto sulla stessa riga fino a un massimo di 100 caratteri
                    if (!itema.IdArticolo.IsNullOrZero() && (dgm.swStampadescrizioneAggiuntivaArticoliDoc ?? false) && (DocumentoMagazzino.swDescrizioneAggiuntivaStessoRigo??false)
                        && !string.IsNullOrEmpty(ArticoloCorrente.DescrizioneAggiuntiva))
                    {
                        // Joined text of up to 100 characters stays on this row and sets
                        // swDescrizioneUnRigone. That flag stops the multi-row additional
                        // description further down.
                        if ((DescrizioneTabellaStampa.Trim() + " " + ArticoloCorrente.DescrizioneAggiuntiva.Trim()).Length <= 100) 
                        {
                            DescrizioneTabellaStampa = DescrizioneTabellaStampa.Trim() + " " + ArticoloCorrente.DescrizioneAggiuntiva.Trim();
                            swDescrizioneUnRigone = true;
                        }                        
                    }

                    DocumentoMagazzinoStampa.GetType().GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, DescrizioneTabellaStampa, null);

                    if (!string.IsNullOrEmpty(ArticoloCorrente.NomeScientifico))
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("NomeScientifico_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, ArticoloCorrente.NomeScientifico, null);

                    // Unit and quantity print only for rows with no type, or with a type
                    // containing M, O, E or R, since the pattern is unanchored.
                    if (itema.TipoRigo == null || Regex.IsMatch(itema.TipoRigo, "[MOER]"))
                        DocumentoMagazzinoStampa.GetType().GetProperty("UM_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.CodiceUM, null);
                    
                    if (!itema.QuantitaImputata.IsNullOrZero() &&
                        (itema.TipoRigo == null || Regex.IsMatch(itema.TipoRigo, "[MOER]")))
                    {
                        // When the row coefficient differs from 1, including null, the charged
                        // quantity is printed. Otherwise the movement quantity is printed. Both
                        // are rounded to CifreDecimaliQuantita.
                        if (itema.CoefficienteCaricoScarico != CoefficienteCaricoScaricoApplicare)
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("Quantita_" + RigheStampa.ToString("00")).SetValue(
                                    DocumentoMagazzinoStampa,
                                    FunzioniNumeriche.Arrotonda(itema.QuantitaImputata.Value,
                                        dgm.CifreDecimaliQuantita.Value), null);
                        else
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("Quantita_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa,
                                    FunzioniNumeriche.Arrotonda(itema.Quantita.Value,
                                        dgm.CifreDecimaliQuantita.Value), null);
                    }

                    if (!itema.NumeroColli.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("NumeroColli_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.NumeroColli, null);

                    if (!itema.QuantitaMisura01.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("Misura01_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.QuantitaMisura01.Value, null);
                    if (!itema.QuantitaMisura02.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("Misura02_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.QuantitaMisura02.Value, null);
                    if (!itema.QuantitaMisura03.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("Misura03_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.QuantitaMisura03.Value, null);
                    // The total measure is printed whenever it is non-zero, whatever bridator sign.
                    if (!Math.Abs(itema.QuantitaMisura).IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("MisuraTotale_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.QuantitaMisura, null);

                    //Se è una riga tipo resto inverto la segnatura così da avere un valore positivo 
                    //ma dovrà essere stampato all'interno della lista articoli del documento
                    if (itema.TipoRigo == "R")
                    {
                        // Remainder rows have all four amounts forced negative whatever their
                        // stored sign, so 12 and -12 both become -12. This writes back onto the
                        // row object. CreaPiede reads the taxable amount of "R" rows through
                        // Math.Abs, so its totals are unaffected.
                        itema.PrezzoUnitario = Math.Abs(itema.PrezzoUnitario.ToDecimal()) * -1;
                        itema.TotaleImponibile = Math.Abs(itema.TotaleImponibile.ToDecimal()) * -1;
                        itema.PrezzoUnitarioIvato = Math.Abs(itema.PrezzoUnitarioIvato.ToDecimal()) * -1;
                        itema.Totale = Math.Abs(itema.Totale.ToDecimal()) * -1;
                    }

                    // Price, discounts, total, VAT code, blank column and pack price are printed
                    // only when prices are requested.
                    if (swstampaprezzi)
                    {
                        decimal? tempPrezzoStampaSonto = null;
                        //Stampo il prezzo ivato, netto o iva
                        if ((DocumentoMagazzino.swPrezzoIvato == true ||
                             DocumentoMagazzinoStampa.swPrezziNettiIvati == true ||
                             DocumentoMagazzino.TipoDocumento == "CO" || DocumentoMagazzino.swStampaPrezziIvati == true) &&
                            !itema.PrezzoUnitarioImputato.IsNullOrZero() ||
                            itema.CoefficienteCaricoScarico != CoefficienteCaricoScaricoApplicare)
                        {
                            // && binds tighter than ||, so the outer branch runs when a
                            // VAT-inclusive flag or type "CO" is set and the charged price is
                            // nonzero. It also runs whenever the row coefficient differs from 1.
                            // Here the VAT-inclusive price wins when requested and nonzero,
                            // otherwise the net price if nonzero.
                            if (DocumentoMagazzino.swStampaPrezziIvati == true &&
                                !itema.PrezzoUnitarioIvato.IsNullOrZero() ||
                                DocumentoMagazzinoStampa.swPrezziNettiIvati == true &&
                                !itema.PrezzoUnitarioIvato.IsNullOrZero())
                            {
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("PrezzoUnitario_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa,
                                        FunzioniNumeriche.Arrotonda(itema.PrezzoUnitarioIvato.Value,
                                            dgm.CifreDecimaliPrezzoIvato.Value), null);
                                tempPrezzoStampaSonto = itema.PrezzoUnitarioIvato;
                            }
                            else
                            {
                                if (!itema.PrezzoUnitario.IsNullOrZero())
                                {
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("PrezzoUnitario_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa,
                                            FunzioniNumeriche.Arrotonda(itema.PrezzoUnitario.Value,
                                                dgm.CifreDecimaliPrezzo.Value), null);
                                    tempPrezzoStampaSonto = itema.PrezzoUnitario;
                                }
                            }
                        }
                        else
                        {
                            // In this branch the VAT-inclusive price is tried first. The net price
                            // written just after replaces it whenever the net price is nonzero.
                            if (DocumentoMagazzino.swStampaPrezziIvati == true &&
                                !itema.PrezzoUnitarioIvato.IsNullOrZero())
                            {
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("PrezzoUnitario_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa,
                                        FunzioniNumeriche.Arrotonda(itema.PrezzoUnitarioIvato.Value,
                                            dgm.CifreDecimaliPrezzoIvato.Value), null);
                                tempPrezzoStampaSonto = itema.PrezzoUnitarioIvato;
                            }
                            else
                            {
                                if (!itema.PrezzoUnitario.IsNullOrZero())
                                {
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("PrezzoUnitario_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa,
                                            FunzioniNumeriche.Arrotonda(itema.PrezzoUnitario.Value,
                                                dgm.CifreDecimaliPrezzo.Value), null);
                                    tempPrezzoStampaSonto = itema.PrezzoUnitario;
                                }
                            }

                            if (!itema.PrezzoUnitario.IsNullOrZero())
                            {
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("PrezzoUnitario_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa,
                                        FunzioniNumeriche.Arrotonda(itema.PrezzoUnitario.Value,
                                            dgm.CifreDecimaliPrezzo.Value), null);
                                tempPrezzoStampaSonto = itema.PrezzoUnitario;
                            }
                        }

                        // Discounts are copied as stored, including null. Rows of type "M" and "O"
                        // clear them again below.
                        DocumentoMagazzinoStampa.GetType().GetProperty("Sconto01_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.Sconto01, null);
                        DocumentoMagazzinoStampa.GetType().GetProperty("Sconto02_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.Sconto02, null);
                        DocumentoMagazzinoStampa.GetType().GetProperty("Sconto03_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.Sconto03, null);

                        //Stampo il prezzo ivato, netto o iva
                        if ((DocumentoMagazzino.swPrezzoIvato == true ||
                             DocumentoMagazzinoStampa.swPrezziNettiIvati == true ||
                             DocumentoMagazzino.TipoDocumento == "CO" || DocumentoMagazzino.swStampaPrezziIvati == true) &&
                            !itema.Totale.IsNullOrZero())
                        {
                            // The line total is gross only when VAT-inclusive or net VAT-inclusive
                            // prices are requested. In every other case the taxable amount is
                            // printed.
                            if (DocumentoMagazzino.swStampaPrezziIvati == true ||
                                DocumentoMagazzinoStampa.swPrezziNettiIvati == true)
                                DocumentoMagazzinoStampa.GetType().GetProperty("Totale_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, itema.Totale, null);
                            else
                                DocumentoMagazzinoStampa.GetType().GetProperty("Totale_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, itema.TotaleImponibile, null);
                        }
                        else
                            DocumentoMagazzinoStampa.GetType().GetProperty("Totale_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, itema.TotaleImponibile, null);

                        // The VAT code shows only on rows with a charged quantity.
                        if (!itema.QuantitaImputata.IsNullOrZero())
                            DocumentoMagazzinoStampa.GetType().GetProperty("CodiceIva_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, itema.CodiceIva, null);

                        // The free column shows the unload date, or an underscore line to fill in.
                        if (!itema.DataScarico.IsNullOrZero())
                            DocumentoMagazzinoStampa.GetType().GetProperty("CampoVuoto_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, itema.DataScarico.Value.ToShortDateString(),
                                    null);
                        else
                            DocumentoMagazzinoStampa.GetType().GetProperty("CampoVuoto_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, "_______________", null);

                        decimal? PrezzoCollo = null;
                        // For packs of more than one piece, the printed unit price is divided by
                        // the piece count. 12 over 6 pieces gives 2, rounded to
                        // CifreDecimaliPrezzo.
                        if (!itema.IdArticolo.IsNullOrZero() && !ArticoloCorrente.PezziPerConfezione.IsNullOrZero() && !tempPrezzoStampaSonto.IsNullOrZero() &&
                            ArticoloCorrente.PezziPerConfezione > CoefficienteCaricoScaricoApplicare)
                        {
                            PrezzoCollo = tempPrezzoStampaSonto / ArticoloCorrente.PezziPerConfezione;
                            PrezzoCollo = FunzioniNumeriche.Arrotonda(PrezzoCollo.Value,
                                dgm.CifreDecimaliPrezzo.Value);
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("PezziPerConfezione_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa,
                                    FunzioniNumeriche.Arrotonda(ArticoloCorrente.PezziPerConfezione.Value, 2), null);
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("PrezzoPezziPerConfezione_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa,
                                    FunzioniNumeriche.Arrotonda(PrezzoCollo.Value,
                                        dgm.CifreDecimaliPrezzo.Value), null);
                        }
                    }

                    //inizio calcolo coefficiente
                    decimal Coefficiente = 1;

                    // Coefficient: the row's own value if set, replaced by the article's sales
                    // coefficient when the row uses the article's unit, and zeroed when the unit
                    // differs. A result of 1 is zeroed as well, and zero is not printed.
                    if (!itema.IdArticolo.IsNullOrZero())
                    {
                        if (!itema.CoefficienteCaricoScarico.IsNullOrZero())
                            Coefficiente = itema.CoefficienteCaricoScarico.Value;
                        if (itema.IdUnitaMisura == ArticoloCorrente.IdUnitaMisura &&
                            !ArticoloCorrente.CoefficienteVendita.IsNullOrZero())
                            Coefficiente = ArticoloCorrente.CoefficienteVendita.Value;
                        if (itema.IdUnitaMisura != ArticoloCorrente.IdUnitaMisura) Coefficiente = 0;
                    }

                    if (Coefficiente == CoefficienteCaricoScaricoApplicare) Coefficiente = 0;
                    if (!Coefficiente.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("Coefficiente_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, Coefficiente, null);

                    //Se il colli è zero ( quando è vuoto esempio arrivo merce via mail non ho indicazioni sui colli ) in questo ciclo lo setto come stampa 
                    if (!itema.IdArticolo.IsNullOrZero() && !ArticoloCorrente.CoefficienteColli.IsNullOrZero() &&
                        !itema.Quantita.IsNullOrZero())
                    {
                        // Packs are the quantity divided by the per-pack coefficient, rounded to
                        // whole numbers: 25 over 12 gives 2.
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("CoefficienteColli_" + RigheStampa.ToString("00")).SetValue(
                                DocumentoMagazzinoStampa,
                                ArticoloCorrente.CoefficienteColli, null);
                        int Colli = (int) FunzioniNumeriche.Arrotonda(
                            itema.Quantita.Value / ArticoloCorrente.CoefficienteColli, 0);
                        DocumentoMagazzinoStampa.GetType().GetProperty("Colli_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, Colli, null);
                    }

                    if (!itema.IdArticolo.IsNullOrZero())
                    {
                        decimal? CoefficienteVendita = null;
                        decimal? QuantitaVendita = itema.Quantita; // vecchia dicitura QuantitaConfezioni
                        // A sales coefficient above 1 prints the quantity in the coefficient
                        // column and coefficient × quantity as the sales quantity, so 6 and 2 give
                        // 2 and 12. A coefficient of 1 or below prints itself next to the plain
                        // quantity.
                        if (!ArticoloCorrente.CoefficienteVendita.IsNullOrZero())
                        {
                            if (ArticoloCorrente.CoefficienteVendita > CoefficienteCaricoScaricoApplicare)
                            {
                                CoefficienteVendita = itema.Quantita;
                                QuantitaVendita = ArticoloCorrente.CoefficienteVendita * itema.Quantita;
                            }
                            else
                            {
                                CoefficienteVendita = ArticoloCorrente.CoefficienteVendita;
                                QuantitaVendita = itema.Quantita;
                            }
                        }

                        if (ArticoloCorrente.CoefficienteVendita.IsNullOrZero()&& LicenzaUso=="179")
                        {
                            CoefficienteVendita=null;
                        }

                        // Under licence "919", articles sold in "KG" print a sales quantity of 1.
                        if (ArticoloCorrente.UnitaMisura == "KG" && LicenzaUso == "919")
                            QuantitaVendita = CoefficienteCaricoScaricoApplicare;

                        DocumentoMagazzinoStampa.GetType().GetProperty("CoefficienteVendita_" + RigheStampa.ToString("00")).SetValue(DocumentoMagazzinoStampa, CoefficienteVendita, null);
                        DocumentoMagazzinoStampa.GetType().GetProperty("QuantitaVendita_" + RigheStampa.ToString("00")).SetValue(DocumentoMagazzinoStampa, QuantitaVendita, null);
                    }

                    switch (itema.TipoRigo)
                    {
                        // Goods-discount rows print their legal note and clear discounts, total
                        // and VAT code. Gift rows print "OMAGGIO" and clear discounts and total
                        // but keep the VAT code. The other listed types change nothing here.
                        case "M":
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("DescrizioneTipoRigo_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, "SC.M. DPR 633 art.15/2", null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto01_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto02_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto03_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Totale_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("CodiceIva_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, string.Empty, null);
                            break;
                        case "O":
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("DescrizioneTipoRigo_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, "OMAGGIO", null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto01_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto02_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Sconto03_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            DocumentoMagazzinoStampa.GetType().GetProperty("Totale_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, null, null);
                            break;
                        case "V":
                            break;
                        case "S":
                            break;
                        case "I":
                            break;
                        case "T":
                            break;
                        case "A":
                            //sconto a cascata non dovrà stampare niente 
                            break;
                        case "C":
                            //nota di testata della riga non dovrà stampare niente 
                            break;
                        case "R":
                            //rimanenze non dovrà stampare niente 
                            break;
                        case "D":
                            //riga disattivata
                            break;
                        case "E":
                            break;
                    }

                    //Aggiungo l'eventuale descrizione aggiuntiva del rigo
                    //e controllo i numero di righe stampa
                    if (!itema.IdArticolo.IsNullOrZero() && !string.IsNullOrEmpty(itema.DescrizioneAggiuntiva))
                    {
                        // The row's own additional description takes one more row, with a page
                        // check first.
                        if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                        {
                            DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                            PagineStampa++;
                            RigheStampa = 0;
                            CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine, swStampaDiretta,
                                ref DocumentoMagazzinoStampa,
                                ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                        }

                        RigheStampa++;
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, itema.DescrizioneAggiuntiva, null);
                    }

                    //concessa su richiesta di alcuni utenti
                    if ((dgm.swStampadescrizioneAggiuntivaArticoliDoc ?? false) && !itema.IdArticolo.IsNullOrZero() && !swDescrizioneUnRigone && (DocumentoMagazzino.swNoStampaDescrizioneAggiuntiva==null || DocumentoMagazzino.swNoStampaDescrizioneAggiuntiva == false))
                    {
                        if (!string.IsNullOrEmpty(ArticoloCorrente.DescrizioneAggiuntiva))
                        {
                            // The article's additional description is split on
                            // Environment.NewLine, and each paragraph is cut into 50-character
                            // rows with a page check before each. A blank paragraph yields no row.
                            string Testo = ArticoloCorrente.DescrizioneAggiuntiva;
                            string[] ListaParagrafi = Testo.Split(new[] { Environment.NewLine }, StringSplitOptions.None);
                            for (int i = 0; i < ListaParagrafi.Length; i++)
                            {
                                Testo = ListaParagrafi[i];

                                while (!string.IsNullOrEmpty(Testo))
                                {
                                    string TempDescrizione = string.Empty;
                                    if (Testo.Length < 50)
                                    {
                                        TempDescrizione = Testo;
                                        Testo = string.Empty;
                                    }
                                    else
                                    {
                                        TempDescrizione = Testo.Substring(0, 50);
                                        Testo = Testo.Substring(50);
                                    }

                                    if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                    {
                                        DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                        PagineStampa++;
                                        RigheStampa = 0;
                                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti,
                                            Deposito, DepositoCollegato, codiceagente, iddestinazione,
                                            PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                    }

                                    RigheStampa++;
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, TempDescrizione, null);
                                }
                            }
                        }
                    }

                    //Scrivo lotti,scadenze,serial number
                    var lista = MovimentiMagazzino.GetMovimentiArticoli(itema.Id);
                    string Riga;
                    if (lista != null)
                    {
                        // Sustainable-fishing documents ("FAP", "DDTP") print only the first lot
                        // with bridator FAO origin and fishing method, and print no expiry, lot or
                        // serial rows.
                        if (DocumentoMagazzinoStampa.TipoDocumento == "FAP" |
                            DocumentoMagazzinoStampa.TipoDocumento == "DDTP")
                        {
                            //Pesca sostenibile
                            if (!itema.IdArticolo.IsNullOrZero())
                            {
                                // Only the first movement with a lot is used. Origin and fishing
                                // method print only when their codes are found in the lookup
                                // tables.
                                Movimentazionearticoli lotto = lista.FirstOrDefault(x => x.Lotto != null);
                                if (lotto != null)
                                {
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("LottoLotto_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, lotto.Lotto, null);
                                    if (!string.IsNullOrEmpty(lotto.CodiceOriginePesca))
                                    {
                                        Tabelle OrigineLotto =
                                            ListaOrigineFAO.FirstOrDefault(x => x.Codice == lotto.CodiceOriginePesca);
                                        if (OrigineLotto != null)
                                        {
                                            DocumentoMagazzinoStampa
                                                .GetType()
                                                .GetProperty("CodiceOrigineFAO_" + RigheStampa.ToString("00"))
                                                .SetValue(DocumentoMagazzinoStampa,
                                                    lotto.CodiceOriginePesca,
                                                    null);
                                            DocumentoMagazzinoStampa
                                                .GetType()
                                                .GetProperty("OrigineFAO_" + RigheStampa.ToString("00"))
                                                .SetValue(DocumentoMagazzinoStampa,
                                                    OrigineLotto.Descrizione, null);
                                        }
                                    }

                                    if (!string.IsNullOrEmpty(lotto.CodiceModalitaPesca))
                                    {
                                        Tabelle ModalitaPesca =
                                            ListaModalitaPesca.FirstOrDefault(x =>
                                                x.Codice == lotto.CodiceModalitaPesca);
                                        if (ModalitaPesca != null)
                                            DocumentoMagazzinoStampa
                                                .GetType()
                                                .GetProperty("ModalitaPesca_" + RigheStampa.ToString("00"))
                                                .SetValue(DocumentoMagazzinoStampa, ModalitaPesca.Descrizione, null);
                                    }
                                }
                            }
                        }
                        else
                        {
                            //Scadenze
                            Riga = string.Empty;
                            // Expiry rows need expiry management "A" and a licence other than
                            // "176".
                            if (!itema.IdArticolo.IsNullOrZero() && ArticoloCorrente.GestioneScadenze == "A" &&
                                InfoGlobali.LicenzaUso != "176")
                            {
                                // Dates are appended after "Scadenze: ". Once the row is longer
                                // than 39 characters, it is written out and restarted empty before
                                // the next date is added.
                                Riga = "Scadenze: ";
                                foreach (var mov in lista.Where(x => x.DataScadenza.HasValue))
                                {
                                    if (Riga.Length > 39)
                                    {
                                        if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                        {
                                            DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                            PagineStampa++;
                                            RigheStampa = 0;
                                            CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti,
                                                Deposito, DepositoCollegato, codiceagente, iddestinazione,
                                                PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                                                ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                                swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                        }

                                        RigheStampa++;
                                        DocumentoMagazzinoStampa.GetType()
                                            .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                            .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                        Riga = string.Empty;
                                    }

                                    if (Riga.Length > 20) Riga += " - ";
                                    Riga += mov.DataScadenza.Value.ToShortDateString();
                                }

                                if (!string.IsNullOrEmpty(Riga))
                                {
                                    // The leftover row is written unless it is only the bare
                                    // 10-character prefix.
                                    if (Riga.Length != 10 || Riga.Length == 10 && Riga.Substring(0, 10) != "Scadenze: ")
                                    {
                                        if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                        {
                                            DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                            PagineStampa++;
                                            RigheStampa = 0;
                                            CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti,
                                                Deposito, DepositoCollegato, codiceagente, iddestinazione,
                                                PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                                                ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                                swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                        }

                                        RigheStampa++;
                                        DocumentoMagazzinoStampa.GetType()
                                            .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                            .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                        Riga = string.Empty;
                                    }
                                }
                            }

                            //Lotti
                            Riga = "Lotti: ";
                            foreach (var mov in lista.Where(x => x.Lotto != null))
                            {
                                if ((ArticoloCorrente.swLottoDataCarico ?? false) &&
                                    !(mov.Lotto.IndexOf("-") == -1))
                                    mov.Lotto = mov.Lotto.Substring(0, mov.Lotto.IndexOf("-"));

                                // With per-lot quantities on, each lot gets bridator own row with bridator
                                // quantity. Otherwise lots are joined on rows of at most 50
                                // characters.
                                if (DocumentoMagazzino.swStampaQuantitaLotti ?? false)
                                {
                                    if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                    {
                                        DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                        PagineStampa++;
                                        RigheStampa = 0;
                                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                            DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine,
                                            swStampaDiretta, ref DocumentoMagazzinoStampa,
                                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                    }

                                    RigheStampa++;
                                    // Per-lot rows read like "Lotto : A1 - quantità 3.00 KG". The
                                    // quantity uses the format "####0.00" in the current culture.
                                    Riga = "Lotto : " + mov.Lotto.Trim() + " - quantità " + mov.Quantita.ToString("####0.00") + " " + itema.CodiceUM;
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                    Riga = string.Empty;
                                }
                                else
                                {
                                    // Joined lots start from "Lotti: ". When the next lot would
                                    // push the row past 50 characters, the row is written first. A
                                    // separator is added only after the first lot, so "A1" then
                                    // "B2" give "Lotti: A1 - B2".
                                    if (Riga.Length + mov.Lotto.Trim().Length > 50)
                                    {
                                        if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                        {
                                            DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                            PagineStampa++;
                                            RigheStampa = 0;
                                            CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti,
                                                Deposito, DepositoCollegato, codiceagente, iddestinazione,
                                                PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                                                ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                                swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                        }

                                        RigheStampa++;
                                        DocumentoMagazzinoStampa.GetType()
                                            .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                            .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                        Riga = string.Empty;
                                    }

                                    if (Riga.Length > 7) Riga += " - ";
                                    Riga += mov.Lotto.Trim();
                                }
                            }

                            // A leftover lot row is written unless it is just the 7-character
                            // prefix.
                            if (!string.IsNullOrEmpty(Riga))
                                if (Riga.Length != 7 || Riga.Length == 7 && Riga.Substring(0, 7) != "Lotti: ")
                                {
                                    if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                    {
                                        DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                        PagineStampa++;
                                        RigheStampa = 0;
                                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                            DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine,
                                            swStampaDiretta, ref DocumentoMagazzinoStampa,
                                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                    }

                                    RigheStampa++;
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                    Riga = string.Empty;
                                }

                            //Matricole
                            Riga = "Matricole: ";
                            // Serial numbers use the "Matricole: " prefix and the same
                            // 50-character wrap. The leftover is skipped when it is only the
                            // 11-character prefix.
                            foreach (var mov in lista.Where(x => x.Matricola != null))
                            {
                                if (Riga.Length + mov.Matricola.Trim().Length > 50)
                                {
                                    if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                    {
                                        DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                        PagineStampa++;
                                        RigheStampa = 0;
                                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti,
                                            Deposito, DepositoCollegato, codiceagente, iddestinazione,
                                            PercorsoImmagine, swStampaDiretta, ref DocumentoMagazzinoStampa,
                                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                    }

                                    RigheStampa++;
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                    Riga = string.Empty;
                                }

                                if (Riga.Length > 7) Riga += " - ";
                                Riga += mov.Matricola.Trim();
                            }

                            if (!string.IsNullOrEmpty(Riga))
                                if (Riga.Length != 11 || Riga.Length == 11 && Riga.Substring(0, 11) != "Matricole: ")
                                {
                                    if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                                    {
                                        DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                        PagineStampa++;
                                        RigheStampa = 0;
                                        CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                            DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine,
                                            swStampaDiretta, ref DocumentoMagazzinoStampa,
                                            ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                            swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                                    }

                                    RigheStampa++;
                                    DocumentoMagazzinoStampa.GetType()
                                        .GetProperty("Descrizione_" + RigheStampa.ToString("00"))
                                        .SetValue(DocumentoMagazzinoStampa, Riga, null);
                                    Riga = string.Empty;
                                }
                        }
                    }
                }
            }
            else //stampa documento tipo HAPD: stampa per le consegne ai clienti delle schede haccp
            {
                // HAPD documents print lot traceability rows only for article rows.
                if (!itema.IdArticolo.IsNullOrZero())
                {
                    var paragrafinolotti = false;

                    var lista = MovimentiMagazzino.GetMovimentiArticoli(itema.Id);
                    // Existing lots are read for the article, the row's warehouse and the row Id,
                    // then matched to this row's movements by expiry, lot and serial. A match
                    // takes the movement quantity as QuantitaScaricata, and only lots with a
                    // nonzero unloaded quantity are printed.
                    var ListaEsistenza = Lotti.GetEsistenzaScadenzaLottiMatricola(ArticoloCorrente.Id, itema.IdDeposito, itema.Id);

                    if (ListaEsistenza.Count() != 0)
                    {
                        foreach (var movart in lista)
                        {
                            var EsistenzaLotto = ListaEsistenza.Where(dati => dati.DataScadenza == movart.DataScadenza
                                                                              && dati.Lotto == movart.Lotto &&
                                                                              dati.Matricola == movart.Matricola)
                                .FirstOrDefault();
                            if (EsistenzaLotto != null) EsistenzaLotto.QuantitaScaricata = movart.Quantita;
                        }

                        ListaEsistenza = new ObservableCollection<EsistenzaMovimentazionearticoli>(ListaEsistenza
                            .Where(x => x.QuantitaScaricata != 0));
                        foreach (var risultato in ListaEsistenza)
                        {
                            // Each lot row gets its own page check. It writes purchase date,
                            // number, supplier, article, quantity, blank column, lot and expiry.
                            if (RigheStampa == DocumentoMagazzino.NumeroRigheStampa)
                            {
                                DocumentoMagazzinoStampa.Segue = ">>> SEGUE >>>";
                                PagineStampa++;
                                RigheStampa = 0;
                                CreaTestata(Documento, CliFor, DocumentoMagazzino, TipiPagamenti, Deposito,
                                    DepositoCollegato, codiceagente, iddestinazione, PercorsoImmagine,
                                    swStampaDiretta, ref DocumentoMagazzinoStampa,
                                    ref ListaDocumentiStampa, ref RigheStampa, ref PagineStampa,
                                    swPrezziNettiIvati, dgm, swStampaDirettaDialog);
                            }

                            RigheStampa++;

                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("LottoDataAcquisto_" + RigheStampa.ToString("00")).SetValue(
                                    DocumentoMagazzinoStampa, risultato.DataCarico, null);
                            if (!string.IsNullOrEmpty(risultato.NumeroCarico))
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoNumeroAcquisto_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, risultato.NumeroCarico, null);
                            if (!string.IsNullOrEmpty(risultato.Fornitore))
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoFornitore_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, risultato.Fornitore, null);

                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("LottoArticolo_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, ArticoloCorrente.Descrizione, null);
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("LottoQuantita_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa,
                                    FunzioniNumeriche.Arrotonda(risultato.QuantitaScaricata,
                                        dgm.CifreDecimaliQuantita.Value), null);


                            DocumentoMagazzinoStampa.GetType().GetProperty("CampoVuoto_" + RigheStampa.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, "____________", null);

                            if (!string.IsNullOrEmpty(risultato.Lotto))
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoLotto_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, risultato.Lotto, null);
                            if (!risultato.DataScadenza.IsNullOrZero())
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoDataScadenza_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, risultato.DataScadenza.Value.ToShortDateString(),
                                        null);


                            paragrafinolotti = true;
                        }
                    }

                    // When no lot was printed, one row shows the article and, for rows with no
                    // type or an M, O, E or R type, its quantity.
                    if (!paragrafinolotti)
                    {
                        RigheStampa++;
                        DocumentoMagazzinoStampa.GetType()
                            .GetProperty("LottoArticolo_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, ArticoloCorrente.Descrizione, null);
                        if (!itema.Quantita.IsNullOrZero() &&
                            (itema.TipoRigo == null || Regex.IsMatch(itema.TipoRigo, "[MOER]")))
                        {
                            if (itema.CoefficienteCaricoScarico != CoefficienteCaricoScaricoApplicare)
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoQuantita_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa,
                                        FunzioniNumeriche.Arrotonda(itema.Quantita.Value,
                                            dgm.CifreDecimaliQuantita.Value), null);
                            else
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("LottoQuantita_" + RigheStampa.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa,
                                        FunzioniNumeriche.Arrotonda(itema.Quantita.Value,
                                            dgm.CifreDecimaliQuantita.Value), null);
                        }

                        DocumentoMagazzinoStampa.GetType().GetProperty("CampoVuoto_" + RigheStampa.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, "____________", null);
                    }
                }
            }
        }

        #endregion

        #region 6)METODO CREA PIEDE STAMPA

        private static void CreaPiede(Movimentimagazzino Documento, int? idanagraficavettore, Partite PartitaAperta,
            ObservableCollection<causalitrasporto> listacausalitrasporto,
            ObservableCollection<portospedizioni> listaportospedizioni,
            ref DocumentiMagazzinoReport DocumentoMagazzinoStampa, bool swstampaprezzi,
            Documentimagazzino DocumentoMagazzino, Dgmagazzino dgm)
        {
            // Port and transport reason descriptions are looked up by Id in the lists that
            // StampaDocumento loaded. A nonzero Id must be present in its list.
            if (!Documento.IdTipoPorto.IsNullOrZero())
                DocumentoMagazzinoStampa.DescrizionePorto = listaportospedizioni
                    .FirstOrDefault(x => x.Id == Documento.IdTipoPorto).Descrizione;
            if (!Documento.IdCausaleTrasporto.IsNullOrZero())
                DocumentoMagazzinoStampa.CausaleTrasporto = listacausalitrasporto
                    .FirstOrDefault(x => x.Id == Documento.IdCausaleTrasporto)
                    .Descrizione;
            if (!string.IsNullOrEmpty(Documento.TrasportoCura))
            {
                // Codes "D", "M" and "V" print "Destinatario", "Mittente" and "Vettore". Any other
                // code leaves the field unset.
                switch (Documento.TrasportoCura)
                {
                    case "D":
                        DocumentoMagazzinoStampa.TrasportoCura = "Destinatario";
                        break;
                    case "M":
                        DocumentoMagazzinoStampa.TrasportoCura = "Mittente";
                        break;
                    case "V":
                        DocumentoMagazzinoStampa.TrasportoCura = "Vettore";
                        break;
                }
            }

            DocumentoMagazzinoStampa.AspettoBeni = Documento.AspettoBeni;
            DocumentoMagazzinoStampa.NumeroColli = Documento.NumeroColli;
            DocumentoMagazzinoStampa.Peso = Documento.Peso;
            DocumentoMagazzinoStampa.PesoNetto = 0;
            // A nonzero document net weight is printed as is. Otherwise it is summed over article
            // rows as quantity × article net weight, each rounded to 2, skipping types V, S, I, T,
            // A and C: 3 × 0.25 gives 0.75.
            if (Documento.PesoNetto != null & Documento.PesoNetto != 0)
            {
                DocumentoMagazzinoStampa.PesoNetto = Documento.PesoNetto;
            }
            else
            {
                foreach (var ar in Documento.ListaMovimentiArticoli)
                    if (!ar.IdArticolo.IsNullOrZero())
                    {
                        var Articolo = ArchiviProvider.GetArticolo(ar.IdArticolo.Value);
                        if (ar.TipoRigo != "V" && ar.TipoRigo != "S" && ar.TipoRigo != "I" && ar.TipoRigo != "T" &&
                            ar.TipoRigo != "A" && ar.TipoRigo != "C" && !Articolo.PesoNetto.IsNullOrZero())
                            DocumentoMagazzinoStampa.PesoNetto +=
                                FunzioniNumeriche.Arrotonda(
                                    (ar.Quantita.ToDecimal() * Articolo.PesoNetto).Value,
                                    2);
                    }
            }

            DocumentoMagazzinoStampa.Volume = Documento.Volume;
            DocumentoMagazzinoStampa.DataTrasporto = Documento.DataTrasporto;
            // The transport time is printed as two-digit hours and minutes.
            if (!Documento.OraTrasporto.IsNullOrZero())
            {
                var ts = Documento.OraTrasporto.Value;
                DocumentoMagazzinoStampa.OraTrasporto = string.Format("{0:D2}:{1:D2}", ts.Hours, ts.Minutes);
            }

            DocumentoMagazzinoStampa.NoteDocumento = Documento.NoteDocumento;

            // Carrier line: the trimmed name, then address and locality when present, each after a
            // space.
            if (!idanagraficavettore.IsNullOrZero())
            {
                var infovettore = GestioneAnagrafica.Varie.GetAnagrafica(idanagraficavettore.Value);
                DocumentoMagazzinoStampa.Vettore = infovettore.RagionprineVane.Trim();
                if (!string.IsNullOrEmpty(infovettore.Indirizzo))
                    DocumentoMagazzinoStampa.Vettore += " " + infovettore.Indirizzo.Trim();
                if (!string.IsNullOrEmpty(infovettore.Localita))
                    DocumentoMagazzinoStampa.Vettore += " " + infovettore.Localita.Trim();
            }

            // d numbers the VAT summary rows from 01. Each VAT line of the document needs its own
            // set of numbered footer properties.
            var d = 0;
            if (Documento.ListaMovimentiIva != null && swstampaprezzi)
                foreach (var iva in Documento.ListaMovimentiIva)
                {
                    var codiceiva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(iva.CodiceIva);
                    d++;
                    DocumentoMagazzinoStampa.GetType().GetProperty("CodiceIvaPiede_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, iva.CodiceIva, null);
                    DocumentoMagazzinoStampa.GetType().GetProperty("AliquotaIva_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, codiceiva.Aliquota, null);
                    DocumentoMagazzinoStampa.GetType().GetProperty("DescrizioneCodiceIva_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, codiceiva.Descrizione, null);
                    DocumentoMagazzinoStampa.GetType().GetProperty("TipoRigoIva_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, iva.TipoRigoIva, null);
                    DocumentoMagazzinoStampa.GetType().GetProperty("Imponibile_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, iva.Imponibile, null);
                    // Tax is printed only for codes with a nonzero rate. Zero-rate codes print
                    // their print description, or the exemption article when that is empty.
                    if (!codiceiva.Aliquota.IsNullOrZero())
                        DocumentoMagazzinoStampa.GetType().GetProperty("Imposta_" + d.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, iva.Imposta, null);
                    DocumentoMagazzinoStampa.GetType().GetProperty("SoloImposta_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, iva.SoloImposta, null);
                    DocumentoMagazzinoStampa.GetType()
                        .GetProperty("DescrizioneTipoRigoIva_" + d.ToString("00"))
                        .SetValue(DocumentoMagazzinoStampa, iva.DescrizioneTipoRigoIva, null);
                    if (codiceiva.Aliquota.IsNullOrZero())
                    {
                        if (!string.IsNullOrEmpty(codiceiva.DescrizioneStampa))
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("DescrizioneImposta_" + d.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, codiceiva.DescrizioneStampa, null);
                        else
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("DescrizioneImposta_" + d.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, codiceiva.ArticoloEsenzione, null);
                    }
                }

            //spese di incasso è possibile solo nelle fatture
            if (Documento.ListaMovimentiConti != null && Documento.ListaMovimentiConti.Count() != 0 && swstampaprezzi)
                foreach (var conto in Documento.ListaMovimentiConti)
                    DocumentoMagazzinoStampa.TotaleSconto =
                        FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.TotaleSconto, conto.Sconto);
            //spese varie			
            //spese trasporto-bolli
            if (swstampaprezzi)
            {
                foreach (var item in Documento.ListaMovimentiArticoli)
                    switch (item.TipoRigo)
                    {
                        case "M":
                        case "O":
                        case "V":
                        case "S":
                            break;
                        case "I":
                        case "T":
                            DocumentoMagazzinoStampa.SpeseTrasporto =
                                FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.SpeseTrasporto,
                                    item.TotaleImponibile);
                            break;
                        case "A":
                        case "C":
                            break;
                        case "R":
                            DocumentoMagazzinoStampa.TotaleMerce =
                                FunzioniNumeriche.SottraiValore(DocumentoMagazzinoStampa.TotaleMerce,
                                    Math.Abs(item.TotaleImponibile.ToDecimal()));
                            break;
                        case "D":
                            break;
                        case "E":
                            DocumentoMagazzinoStampa.TotaleMerce =
                                FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.TotaleMerce, item.TotaleImponibile);
                            break;
                        default:
                            DocumentoMagazzinoStampa.TotaleMerce =
                                FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.TotaleMerce,
                                    item.TotaleImponibile);
                            break;
                    }

                DocumentoMagazzinoStampa.PercentualeSconto01 = Documento.Sconto01; //testo
                DocumentoMagazzinoStampa.ScontoCassa = Documento.ScontoCassa; //testo
                // Net merchandise is the merchandise total less the discount summed from the
                // account rows.
                DocumentoMagazzinoStampa.NettoMerce =
                    FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.NettoMerce,
                        DocumentoMagazzinoStampa.TotaleMerce);
                DocumentoMagazzinoStampa.NettoMerce = FunzioniNumeriche.SottraiValore(
                    DocumentoMagazzinoStampa.NettoMerce, DocumentoMagazzinoStampa.TotaleSconto);
                // Collection costs and stamp costs each combine two document fields.
                DocumentoMagazzinoStampa.SpeseIncasso = FunzioniNumeriche.AggiungiValore(
                    DocumentoMagazzinoStampa.SpeseIncasso, Documento.SpeseIncasso01);
                DocumentoMagazzinoStampa.SpeseIncasso = FunzioniNumeriche.AggiungiValore(
                    DocumentoMagazzinoStampa.SpeseIncasso, Documento.SpeseIncasso02);
                DocumentoMagazzinoStampa.SpeseBolli = FunzioniNumeriche.AggiungiValore(
                    DocumentoMagazzinoStampa.SpeseBolli, Documento.SpeseImponibili01);
                DocumentoMagazzinoStampa.SpeseBolli = FunzioniNumeriche.AggiungiValore(
                    DocumentoMagazzinoStampa.SpeseBolli, Documento.SpeseImponibili02);

                DocumentoMagazzinoStampa.TotaleImponibile = Documento.TotaleImponibile;
                DocumentoMagazzinoStampa.TotaleImposta = Documento.TotaleImposta;
                DocumentoMagazzinoStampa.TotaleDocumento = Documento.TotaleDocumento;

                // The four payment amounts together make up the deposit.
                DocumentoMagazzinoStampa.Acconto = FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.Acconto,
                    Documento.ImportoIncasso01);
                DocumentoMagazzinoStampa.Acconto = FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.Acconto,
                    Documento.ImportoIncasso02);
                DocumentoMagazzinoStampa.Acconto = FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.Acconto,
                    Documento.ImportoIncasso03);
                DocumentoMagazzinoStampa.Acconto = FunzioniNumeriche.AggiungiValore(DocumentoMagazzinoStampa.Acconto,
                    Documento.ImportoIncasso04);

                // Net to pay is the document total less deposit, cash discount and split amount.
                // With a certificate, withholding and Enasarco are also taken off: 1220 with 200
                // paid and 200 withheld gives 820.
                DocumentoMagazzinoStampa.NettoPagare = 0;
                DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.AggiungiValore(
                    DocumentoMagazzinoStampa.NettoPagare, DocumentoMagazzinoStampa.TotaleDocumento);
                DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.SottraiValore(
                    DocumentoMagazzinoStampa.NettoPagare, DocumentoMagazzinoStampa.Acconto);
                DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.SottraiValore(
                    DocumentoMagazzinoStampa.NettoPagare, DocumentoMagazzinoStampa.ScontoCassa);
                DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.SottraiValore(
                    DocumentoMagazzinoStampa.NettoPagare, Documento.ImportoSplit);


                //Scadenze
                if (PartitaAperta != null && PartitaAperta.ListaScadenze != null)
                {
                    // One date and amount pair per installment, numbered from 01.
                    d = 0;
                    foreach (var scadenza in PartitaAperta.ListaScadenze)
                    {
                        d++;
                        DocumentoMagazzinoStampa.GetType().GetProperty("DataScadenza_" + d.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, scadenza.Data, null);
                        DocumentoMagazzinoStampa.GetType().GetProperty("ImportoScadenza_" + d.ToString("00"))
                            .SetValue(DocumentoMagazzinoStampa, scadenza.Importo, null);
                    }
                }

                // Certificate figures are copied only when StampaDocumento left
                // CertificazioneCorrente set.
                if (CertificazioneCorrente != null)
                {
                    DocumentoMagazzinoStampa.Onorario = CertificazioneCorrente.Onorario;
                    DocumentoMagazzinoStampa.PercentualeContributoCassa =
                        CertificazioneCorrente.PercentualeContributoCassa;
                    DocumentoMagazzinoStampa.ContributoCassa = CertificazioneCorrente.ContributoCassa;
                    DocumentoMagazzinoStampa.CorrispettivoLordo = CertificazioneCorrente.CorrispettivoLordo;
                    DocumentoMagazzinoStampa.NonSoggettoRitenuta = CertificazioneCorrente.NonSoggettoRitenuta;
                    DocumentoMagazzinoStampa.CodiceIva = CertificazioneCorrente.CodiceIva;
                    DocumentoMagazzinoStampa.Imposta = CertificazioneCorrente.Imposta;
                    DocumentoMagazzinoStampa.Totale = CertificazioneCorrente.Totale;
                    DocumentoMagazzinoStampa.PercentualeRitenutaAcconto =
                        CertificazioneCorrente.PercentualeRitenutaAcconto;
                    DocumentoMagazzinoStampa.BaseImponibile = CertificazioneCorrente.BaseImponibile;
                    DocumentoMagazzinoStampa.ImponibileRitenuta = CertificazioneCorrente.ImponibileRitenuta;
                    DocumentoMagazzinoStampa.RitenutaAcconto = CertificazioneCorrente.RitenutaAcconto;
                    DocumentoMagazzinoStampa.ImponibileCertificazione = CertificazioneCorrente.Imponibile;
                    DocumentoMagazzinoStampa.CodiceIvaSpeseAnticipate = CertificazioneCorrente.CodiceIvaSpeseAnticipate;
                    DocumentoMagazzinoStampa.SpeseAnticipate = CertificazioneCorrente.SpeseAnticipate;
                    DocumentoMagazzinoStampa.PercentualeEnasarco = CertificazioneCorrente.PercentualeEnasarco;
                    DocumentoMagazzinoStampa.BaseImponibileEnasarco = CertificazioneCorrente.BaseImponibileEnasarco;
                    DocumentoMagazzinoStampa.Enasarco = CertificazioneCorrente.Enasarco.ToDecimal();
                    DocumentoMagazzinoStampa.ContributoENPAMMensile = CertificazioneCorrente.ContributoENPAMMensile;
                    DocumentoMagazzinoStampa.ContributoENPAMConguaglio = CertificazioneCorrente.ContributoENPAMConguaglio;
                    DocumentoMagazzinoStampa.NettoPagareCertificazione = CertificazioneCorrente.NettoPagare;
                    DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.SottraiValore(
                        DocumentoMagazzinoStampa.NettoPagare, CertificazioneCorrente.RitenutaAcconto);
                    DocumentoMagazzinoStampa.NettoPagare = FunzioniNumeriche.SottraiValore(
                        DocumentoMagazzinoStampa.NettoPagare, CertificazioneCorrente.Enasarco);
                }

                //Se attivata la gestione contenitori a rendere
                if (!Documento.IdClifor.IsNullOrZero() && DocumentoMagazzino.TipoRichiesta == "C" &&
                    Varie.controlloattivazionemodulo(72)) //Gestione contenitori a rendere
                {
                    //Carico gli articoli che sono vuoti
                    var ListaEsistenzaVuoti = Giacenze.LeggiVuoti("C", Documento.IdClifor.Value, null,
                        Documento.IdDeposito, null, Documento.DataDocumento,
                        Documento.NumeroDocumento, dgm);
                    // Returnable containers print only for customer documents with a customer and
                    // module 72 active. The last document is tracked as the latest date and, among
                    // equal dates, the higher numeric part of the number.
                    DateTime? DataMaxUltimoDocOriginale = null;
                    var UltimoNumeroDocOriginale = string.Empty;
                    //Verifico se ci sono vuoti da rendere quindi Quantita da restituire > 0 oppure ho fatto consegna e quindi vuoto consegnata
                    var count = 0;
                    // Only containers still to return, or with a delivered quantity, are counted.
                    foreach (var datavuoti in ListaEsistenzaVuoti.Where(x =>
                        x.QuantitaDaRendere > 0 || !x.Consegnata.IsNullOrZero()))
                    {
                        var NumeroDocTemp = (int) VarieMagazzino.EstraiNumero(datavuoti
                            .NumeroUltimoDocumento); // Numero documento della consegna del vuoto corrente
                        var NumeroDocFinale =
                            (int) VarieMagazzino.EstraiNumero(
                                UltimoNumeroDocOriginale); // Numero documento dell'ultimo vuoto caricato

                        if (DataMaxUltimoDocOriginale.IsNullOrZero() && string.IsNullOrEmpty(UltimoNumeroDocOriginale))
                        {
                            DataMaxUltimoDocOriginale = datavuoti.DataUltimoDocumento;
                            UltimoNumeroDocOriginale = datavuoti.NumeroUltimoDocumento;
                        }

                        if (datavuoti.DataUltimoDocumento >
                            DataMaxUltimoDocOriginale) //Memorizzo l'ultimo doc inserito
                        {
                            DataMaxUltimoDocOriginale = datavuoti.DataUltimoDocumento;
                            UltimoNumeroDocOriginale = datavuoti.NumeroUltimoDocumento;
                        }

                        if (datavuoti.DataUltimoDocumento == DataMaxUltimoDocOriginale &&
                            NumeroDocTemp > NumeroDocFinale)
                        {
                            DataMaxUltimoDocOriginale = datavuoti.DataUltimoDocumento;
                            UltimoNumeroDocOriginale = datavuoti.NumeroUltimoDocumento;
                        }

                        // count < 5 keeps the first four containers, written to CodiceVuoto01 to
                        // CodiceVuoto04 and their related properties. Later containers still
                        // update the last document.
                        count++; //Sono le righe rappresentate nel pdf
                        if (count < 5)
                        {
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("CodiceVuoto" + count.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, datavuoti.Articolo, null);
                            DocumentoMagazzinoStampa.GetType()
                                .GetProperty("DescrizioneVuoto" + count.ToString("00"))
                                .SetValue(DocumentoMagazzinoStampa, datavuoti.DescrizioneVuoto, null);
                            if (!datavuoti.Consegnata.IsNullOrZero())
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("ConsegnatoVuoto" + count.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, (int) datavuoti.Consegnata, null);

                            if (!datavuoti.QuantitaDaRendere.IsNullOrZero())
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("GiacenzaVuoto" + count.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, (int) datavuoti.QuantitaDaRendere, null);

                            // The total column is delivered plus to-return, cast to int and
                            // printed only when nonzero.
                            var Totale = FunzioniNumeriche.AggiungiValore(datavuoti.Consegnata,
                                datavuoti.QuantitaDaRendere);
                            if (!Totale.IsNullOrZero())
                                DocumentoMagazzinoStampa.GetType()
                                    .GetProperty("TotaleVuoto" + count.ToString("00"))
                                    .SetValue(DocumentoMagazzinoStampa, (int) Totale, null);
                        }
                    }

                    // The last document is printed as bridator number, six spaces, then bridator date.
                    if (!DataMaxUltimoDocOriginale.IsNullOrZero() &&
                        !string.IsNullOrEmpty(UltimoNumeroDocOriginale))
                        DocumentoMagazzinoStampa.UltimaFattura = UltimoNumeroDocOriginale.Trim() + "      " +
                                                                 DataMaxUltimoDocOriginale.Value.ToShortDateString();
                }
            }
        }

        #endregion
    }
}
