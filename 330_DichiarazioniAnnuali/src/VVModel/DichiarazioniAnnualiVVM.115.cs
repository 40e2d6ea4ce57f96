/*
 * Builds one merged PDF of CU pages for the chosen companies by writing each row's values onto
 * page templates and appending every finished template in order. StampaCUSintetica2025 gets all
 * employee headers, rows and notes in one provider call, then walks companies, headers, up to
 * three copy types and rows. Each printed row produces an anagraphic page (first row only), five
 * data pages and a notes page. Each header may add an 8 per mille page, and each company may add
 * self-employment pages from a second provider call. The method reads the nomefile field, the sw
 * flags and the selection properties of the view model, and rewrites StringaStampa as it works.
 */
using DichiarazioniAnnuali.Data;
using DichiarazioniAnnuali.Gestione;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Data;
using GestioneAnagrafica.Gestione;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Tabelle;
using Libreria;
using LibreriaPDF;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns the merged document, or null in one case only: no employee header was loaded and
        /// a non-blank file name was passed. In every other case a MergePdf is returned, even one
        /// with no pages added, so callers that pass a name must handle null.
        /// </summary>
        private LibreriaPDF.MergePdf StampaCUSintetica2025(string nomefilePDF)
        {

            // A null, empty or whitespace argument leaves the nomefile field as it was. The
            // MergePdf built below is then created with whatever name the view model already
            // holds.
            if (!string.IsNullOrWhiteSpace(nomefilePDF))
                nomefile = nomefilePDF;

            // The value is fixed at 2025 and is used only to build template names and as an
            // argument to AnagraficaCU2024. For example "CUSINTETICA" + 2025 opens the
            // "CUSINTETICA2025" template, and the choice page opens "8PERMILLE2025". The data
            // itself is selected by AnnoRedditi, not by this variable.
            int annoPrec = 2025;

            // These three instances are only starting values. GetDatiStampa assigns all three
            // through out parameters, so the collections created here are replaced before anything
            // reads them.
            ObservableCollection<Ldtestata770> progressivi = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> righeCU = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioniCU = new ObservableCollection<Annotazioni770>();

            // Stampa Aziende scelte
            ObservableCollection<Aziende> aziende = null;
            // With AziendaStampa set, the list is narrowed to the ListaAziende entry with the same
            // Id. A selected company missing from ListaAziende therefore gives an empty list, and
            // no company pages are produced. Without a selection, every company in ListaAziende is
            // printed.
            if (AziendaStampa != null)
            {
                aziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                aziende = new ObservableCollection<Aziende>(ListaAziende);


            // Code "C" sorts companies by Codice. Any other code sorts them by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.Codice));
            else
                aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.RagionprineVane));


            // StringaStampa holds a text of the step in progress. It is rewritten before each load
            // and before each recipient's pages, so it always names the last piece of work that
            // was started.
            StringaStampa = "Caricamento dati...";
            // All headers, rows and notes are loaded in a single call. They are filtered by
            // company and by header Id inside the loops below, so each loop sees only bridator own
            // records.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out progressivi, out righeCU, out annotazioniCU);

            // The early return depends on both conditions. With no headers and no file name
            // passed, the method goes on: the company loop can still add self-employment pages
            // when swCULA is set, and the result is returned as usual.
            if (progressivi.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                return null;

            // A single MergePdf receives every page in the order of the AggiungiPdf calls. The
            // final page order is therefore company order, then CodiceFiscale order, then copy
            // type, then row number, with any 8 per mille page after the copies of its header.
            LibreriaPDF.MergePdf pdf = new LibreriaPDF.MergePdf(nomefile);

            // Page counter for one employee header. Only bridator parity is used, to decide when a
            // blank page is needed for double-sided printing.
            int cont;

            // The company list is already filtered and sorted before this loop, so the loop sets
            // the outer grouping of the whole document. Employee pages and self-employment pages
            // of one company are kept together.
            foreach (var aziendadastampare in aziende)
            {

                // Company master data is read once per company and shared by all of bridator
                // recipients.
                AziendaStampa azidati = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

                // perciStampa and wIDpercipiente are reset for each company. Together they work as
                // a one-entry cache of the last recipient read, so consecutive headers of the same
                // person do not repeat the provider call.
                PercipienteStampa perciStampa = new PercipienteStampa();
                int wIDpercipiente = 0;

                // && binds tighter than ||. Employee pages need swCULD plus at least one of the
                // three copies. The choice form alone also enters the loop, because sw8PermilleCUD
                // is enough on bridator own.
                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD) || sw8PermilleCUD)
                {

                    // The IdAzienda filter keeps only the current company's headers out of the
                    // single load. Sorting by CodiceFiscale puts headers of the same recipient
                    // next to each other, which is what lets the one-entry cache below reuse the
                    // previous read.
                    foreach (var progressivo in progressivi.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(y => y.CodiceFiscale))
                    {

                        // cont restarts at zero for each header. Page parity is therefore counted
                        // from the first page of this recipient's block and is never carried over
                        // from the previous header or company.
                        cont = 0;

                        #region dati anagrafici percipiente

                        // The recipient is read again only when IdAnagrafica changes. An
                        // IdAnagrafica of 0 matches the starting value of wIDpercipiente, so a
                        // company's first header with 0 keeps the empty PercipienteStampa created
                        // above without any provider call.
                        if (progressivo.IdAnagrafica != wIDpercipiente)
                        {
                            wIDpercipiente = progressivo.IdAnagrafica;


                            perciStampa = provider.GetDatiAnagraficiPercipiente(wIDpercipiente, AnnoRedditi);
                        }


                        #endregion
                        // i selects the copy type: 0 is the original, 1 is the copy and 2 is the
                        // employer copy. The copy loop encloses the row loop, so all rows of one
                        // header are printed for the original, then all of them again for each
                        // later copy. A copy whose switch is off adds no pages. Its cont stays
                        // even, so it adds no blank page either.
                        for (int i = 0; i < 3; i++)
                        {
                            // Rows are sorted by Rigo, so row 1 comes first in each copy. Row 1
                            // alone adds the anagraphic page and fills the notes. A header whose
                            // rows all have Rigo above 1 gets data pages but neither of those.
                            foreach (var rigo in righeCU.Where(x => x.IdIntestazione == progressivo.Id).OrderBy(y => y.Rigo))
                            {

                                // originale + copia + copiadatore = 3 volte tutto

                                string tipomodello = string.Empty;
                                // stampa stays false when the switch for the current copy type is
                                // off. The row is then skipped for this copy, and no pages or
                                // counts are added.
                                bool stampa = false;

                                // tipomodello is passed exactly as written, with its leading
                                // spaces, both to AnagraficaCU2024 and to the status text. Any
                                // change to these literals changes both outputs.
                                switch (i)
                                {
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            stampa = true;
                                            tipomodello = "  ORIGINALE PER IL DIPENDENTE";

                                        };
                                        break;
                                    case 1:

                                        if (swCopiaCUD)
                                        {
                                            tipomodello = "                        COPIA";
                                            stampa = true;
                                        }
                                        break;
                                    case 2:

                                        if (swCopiaDatoreCUD)
                                        {
                                            tipomodello = "COPIA PER IL DATORE DI LAVORO";
                                            stampa = true;
                                        }
                                        break;
                                }

                                if (stampa)
                                {
                                    // The status text combines company name, recipient surname and
                                    // name, and copy label. It is set once per printed row, before
                                    // that row's pages are built.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + perciStampa.Cognome + " " + perciStampa.Nome + " " + tipomodello;

                                    // The anagraphic page goes into the merged document before
                                    // this row's data pages. cont counts it as one page, which
                                    // keeps the parity check at the end of the copy correct.
                                    if (rigo.Rigo == 1)
                                    {
                                        pdf.AggiungiPdf(AnagraficaCU2024(tipomodello, annoPrec, azidati, progressivo, perciStampa));
                                        cont++;
                                    }


                                    // Each printed row gets a new clone of the "CUSINTETICA"
                                    // template. SpostamentoX is set on it before any text is
                                    // written, so every AggiuntiTesto call on this clone is made
                                    // with that setting in place.
                                    ClonePdf landing = new ClonePdf("CUSINTETICA" + annoPrec.ToString());
                                    landing.SpostamentoX = 4;


                                    // PAGINA 1
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);

                                    landing.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // The number passed to formattavalore varies from box to box
                                    // (10, 8, 6, 4, 3, 2 or 1 in this method). Keep each number
                                    // with its own box when moving a field or adding a new one.
                                    landing.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    landing.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    landing.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                    landing.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));

                                    landing.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    // The two day counts use 3 while the income amounts on the row
                                    // above use 10. Each value is formatted on its own before it
                                    // reaches its box.
                                    landing.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    landing.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));

                                    // Dates are printed only when set. The "dd MM yyyy" format
                                    // keeps spaces between the parts, so each part lands in bridator
                                    // own box group.
                                    if (rigo.DataInizioRapportoLavoro != null)
                                        landing.AggiuntiTesto(42, 13, ((DateTime)rigo.DataInizioRapportoLavoro).ToString("dd MM yyyy"));

                                    if (rigo.DataFineRapportoLavoro != null)
                                        landing.AggiuntiTesto(53, 13, ((DateTime)rigo.DataFineRapportoLavoro).ToString("dd MM yyyy"));

                                    // swInForza3112 uses the one-argument overload of
                                    // formattavalore, like most flags in this method.
                                    // swPeriodiParticolari on the next call is passed straight
                                    // through and printed as stored.
                                    landing.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    landing.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);

                                    landing.AggiuntiTesto(18, 16, formattavalore(rigo.RedditiInFranchi, 10));

                                    landing.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpef, 8));
                                    landing.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionale, 8));
                                    landing.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    landing.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    landing.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));

                                    landing.AggiuntiTesto(18, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    landing.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    landing.AggiuntiTesto(50, 22, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    landing.AggiuntiTesto(60, 22, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));

                                    // These two 730 fields use the width form with 1, unlike the
                                    // flags formatted with a single argument. A type change on the
                                    // row class may need the other overload.
                                    landing.AggiuntiTesto(19, 25, formattavalore(rigo.Integrativo730, 1));
                                    landing.AggiuntiTesto(25, 25, formattavalore(rigo.sw730Rettificativo, 1));
                                    landing.AggiuntiTesto(31, 25, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                    landing.AggiuntiTesto(41, 25, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                    landing.AggiuntiTesto(51, 25, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                    landing.AggiuntiTesto(60, 25, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));

                                    landing.AggiuntiTesto(17, 28, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    landing.AggiuntiTesto(26, 28, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    landing.AggiuntiTesto(35, 28, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    landing.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));

                                    landing.AggiuntiTesto(17, 31, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    landing.AggiuntiTesto(26, 31, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    landing.AggiuntiTesto(35, 31, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    landing.AggiuntiTesto(45, 31, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    landing.AggiuntiTesto(55, 31, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));

                                    landing.AggiuntiTesto(16, 33, formattavalore(rigo.AccontiSospesi, 8));
                                    landing.AggiuntiTesto(26, 33, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    landing.AggiuntiTesto(35, 33, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));

                                    landing.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    landing.AggiuntiTesto(28, 36, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    landing.AggiuntiTesto(39, 36, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    landing.AggiuntiTesto(49, 36, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));

                                    landing.AggiuntiTesto(17, 39, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    landing.AggiuntiTesto(28, 39, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    landing.AggiuntiTesto(39, 39, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    landing.AggiuntiTesto(49, 39, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));

                                    landing.AggiuntiTesto(18, 42, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    landing.AggiuntiTesto(32, 42, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    landing.AggiuntiTesto(46, 42, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    landing.AggiuntiTesto(60, 42, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    landing.AggiuntiTesto(18, 44, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    landing.AggiuntiTesto(32, 44, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    landing.AggiuntiTesto(46, 44, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    landing.AggiuntiTesto(60, 44, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));

                                    // The six deduction code and amount pairs are laid out three
                                    // per row over two rows. Codes are formatted with 1 and
                                    // amounts with 8, and the positions of the second row repeat
                                    // those of the first.
                                    landing.AggiuntiTesto(16, 46, formattavalore(rigo.CodiceOnere1, 1));
                                    landing.AggiuntiTesto(21, 46, formattavalore(rigo.ImportoOnere1, 8));
                                    landing.AggiuntiTesto(31, 46, formattavalore(rigo.CodiceOnere2, 1));
                                    landing.AggiuntiTesto(36, 46, formattavalore(rigo.ImportoOnere2, 8));
                                    landing.AggiuntiTesto(46, 46, formattavalore(rigo.CodiceOnere3, 1));
                                    landing.AggiuntiTesto(51, 46, formattavalore(rigo.ImportoOnere3, 8));

                                    landing.AggiuntiTesto(16, 48, formattavalore(rigo.CodiceOnere4, 1));
                                    landing.AggiuntiTesto(21, 48, formattavalore(rigo.ImportoOnere4, 8));
                                    landing.AggiuntiTesto(31, 48, formattavalore(rigo.CodiceOnere5, 1));
                                    landing.AggiuntiTesto(36, 48, formattavalore(rigo.ImportoOnere5, 8));
                                    landing.AggiuntiTesto(46, 48, formattavalore(rigo.CodiceOnere6, 1));
                                    landing.AggiuntiTesto(51, 48, formattavalore(rigo.ImportoOnere6, 8));

                                    // The tax computation block fills three rows of boxes in the
                                    // same four column positions. Only the first row uses three of
                                    // those four positions.
                                    landing.AggiuntiTesto(18, 51, formattavalore(rigo.ImpostaLorda, 8));
                                    landing.AggiuntiTesto(32, 51, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    landing.AggiuntiTesto(46, 51, formattavalore(rigo.DetrazioniLavoroDipendente, 8));

                                    landing.AggiuntiTesto(18, 53, formattavalore(rigo.DetrazioniOneri, 8));
                                    landing.AggiuntiTesto(32, 53, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    landing.AggiuntiTesto(46, 53, formattavalore(rigo.CreditoPerCanoni, 8));
                                    landing.AggiuntiTesto(60, 53, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));

                                    landing.AggiuntiTesto(18, 55, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    landing.AggiuntiTesto(32, 55, formattavalore(rigo.TotaleDetrazioni, 8));
                                    landing.AggiuntiTesto(46, 55, formattavalore(rigo.ImpostaNetta, 8));
                                    landing.AggiuntiTesto(60, 55, formattavalore(rigo.CreditoImpostaEstero, 8));

                                    // CodiceEstero and AnnoRedditoEstero are formatted with 8, the
                                    // same as the foreign amounts next to them.
                                    landing.AggiuntiTesto(18, 57, formattavalore(rigo.CodiceEstero, 8));
                                    landing.AggiuntiTesto(32, 57, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    landing.AggiuntiTesto(46, 57, formattavalore(rigo.RedditoEstero, 8));
                                    landing.AggiuntiTesto(60, 57, formattavalore(rigo.ImpostaEstero, 8));

                                    landing.AggiuntiTesto(18, 60, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                    landing.AggiuntiTesto(32, 60, formattavalore(rigo.CreditoApeRimborsato, 8));
                                    landing.AggiuntiTesto(45, 60, formattavalore(rigo.CompensoCompartoSicurezza, 8));
                                    landing.AggiuntiTesto(54, 60, formattavalore(rigo.DetrazioneCompartoSicurezza, 8));
                                    landing.AggiuntiTesto(62, 60, formattavalore(rigo.DetrazioneNoCompartoSicurezza, 8));

                                    // CodiceTrattamento is formatted with 1, and the two amounts
                                    // with 8. This is the last block of the first data page before
                                    // the count and the page break.
                                    landing.AggiuntiTesto(16, 63, formattavalore(rigo.CodiceTrattamento, 1));
                                    landing.AggiuntiTesto(20, 63, formattavalore(rigo.TrattamentoErogato, 8));
                                    landing.AggiuntiTesto(32, 63, formattavalore(rigo.TrattamentoNonErogato, 8));



                                    // Each cont++ sits beside the page it counts. Removing or
                                    // adding one flips the parity check and adds or drops a blank
                                    // page. For example, row 1 of the original gives 1
                                    // (anagraphic) + 5 (data) + 1 (notes) = 7, so a blank page is
                                    // added when swFronteRetroCUD is set.
                                    cont++;

                                    // PAGINA 2
                                    landing.NuovaPagina();

                                    // Every AggiuntiTesto after NuovaPagina writes on the new page
                                    // of the same clone. The five data pages and the notes page
                                    // leave together through a single StreamPdf call.
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);
                                    landing.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // PrevidenzaComplementare is formatted with 1 and the amounts
                                    // with 8. DataIscrizioneFondo goes through the one-argument
                                    // overload.
                                    landing.AggiuntiTesto(16, 7, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    landing.AggiuntiTesto(20, 7, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    landing.AggiuntiTesto(35, 7, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    landing.AggiuntiTesto(49, 7, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    landing.AggiuntiTesto(61, 7, formattavalore(rigo.DataIscrizioneFondo));

                                    landing.AggiuntiTesto(18, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    landing.AggiuntiTesto(30, 11, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    landing.AggiuntiTesto(43, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    landing.AggiuntiTesto(57, 11, formattavalore(rigo.Differenziale, 8));
                                    landing.AggiuntiTesto(68, 11, formattavalore(rigo.AnniResidui, 4));

                                    landing.AggiuntiTesto(18, 14, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    landing.AggiuntiTesto(30, 14, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    landing.AggiuntiTesto(43, 14, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));

                                    landing.AggiuntiTesto(18, 17, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    landing.AggiuntiTesto(30, 17, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    landing.AggiuntiTesto(34, 17, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    landing.AggiuntiTesto(44, 17, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    landing.AggiuntiTesto(48, 17, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    landing.AggiuntiTesto(58, 17, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    landing.AggiuntiTesto(63, 17, formattavalore(rigo.ImportoOnereDeducibile3, 8));

                                    landing.AggiuntiTesto(18, 20, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    landing.AggiuntiTesto(30, 20, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    landing.AggiuntiTesto(43, 20, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    // CodiceFiscaleEnti is printed as stored, between formatted
                                    // amounts. AssicurazioniSanitarie uses the one-argument
                                    // overload.
                                    landing.AggiuntiTesto(51, 20, rigo.CodiceFiscaleEnti);
                                    landing.AggiuntiTesto(67, 20, formattavalore(rigo.AssicurazioniSanitarie));

                                    landing.AggiuntiTesto(57, 24, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    landing.AggiuntiTesto(65, 24, formattavalore(rigo.RedditiFrontalieriTD, 6));

                                    landing.AggiuntiTesto(17, 27, formattavalore(rigo.CampionePensioneOrfani, 6));
                                    // The two exempt-income codes are raw strings, each placed
                                    // just left of its own amount formatted with 6.
                                    landing.AggiuntiTesto(27, 27, rigo.RedditiEsentiCodice);
                                    landing.AggiuntiTesto(29, 27, formattavalore(rigo.RedditiEsenti, 6));
                                    landing.AggiuntiTesto(37, 27, rigo.RedditiEsentiCodice2);
                                    landing.AggiuntiTesto(40, 27, formattavalore(rigo.RedditiEsenti2, 6));

                                    landing.AggiuntiTesto(49, 27, formattavalore(rigo.IrpefPost2802AnnoPrec, 6));

                                    landing.AggiuntiTesto(16, 30, formattavalore(rigo.IrpefDaVersare, 8));
                                    // ApplicazioneMaggioreRitenuta uses the one-argument overload.
                                    // CasiParticolari is printed as stored, and the other values
                                    // on this row use 8.
                                    landing.AggiuntiTesto(28, 30, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    landing.AggiuntiTesto(34, 30, rigo.CasiParticolari);
                                    landing.AggiuntiTesto(38, 30, formattavalore(rigo.ErogazioneNatura, 8));
                                    landing.AggiuntiTesto(49, 30, formattavalore(rigo.ErogazioneNaturaFigliaCarico, 8));
                                    landing.AggiuntiTesto(63, 30, formattavalore(rigo.TrattamentoIntegrativoSpeciale, 8));

                                    landing.AggiuntiTesto(17, 33, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    landing.AggiuntiTesto(32, 33, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    landing.AggiuntiTesto(48, 33, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));

                                    landing.AggiuntiTesto(17, 36, formattavalore(rigo.LSUQuotaEsente, 8));
                                    landing.AggiuntiTesto(31, 36, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    landing.AggiuntiTesto(45, 36, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    landing.AggiuntiTesto(59, 36, formattavalore(rigo.LSUAddizionaleRegionale, 8));

                                    landing.AggiuntiTesto(17, 38, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    landing.AggiuntiTesto(31, 38, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));

                                    // The separate-taxation values and all the later blocks of
                                    // this page use 6.
                                    landing.AggiuntiTesto(18, 41, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    landing.AggiuntiTesto(32, 41, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    landing.AggiuntiTesto(46, 41, formattavalore(rigo.TassSeparataRitenute, 6));
                                    landing.AggiuntiTesto(60, 41, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    landing.AggiuntiTesto(18, 44, formattavalore(rigo.TassSeparataSicurezza, 6));
                                    landing.AggiuntiTesto(28, 44, formattavalore(rigo.TassSeparataSicurezzaDetrazioni, 6));

                                    landing.AggiuntiTesto(17, 47, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    landing.AggiuntiTesto(29, 47, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    landing.AggiuntiTesto(40, 47, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    landing.AggiuntiTesto(51, 47, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    landing.AggiuntiTesto(62, 47, formattavalore(rigo.RedditoCompresoPunto5, 6));

                                    // CodiceFiscaleAltro is a raw string. The five
                                    // RedditoConguagliato values continue onto the next row in the
                                    // column positions used by the RedditoCompreso row above.
                                    landing.AggiuntiTesto(18, 49, rigo.CodiceFiscaleAltro);
                                    landing.AggiuntiTesto(51, 49, formattavalore(rigo.RedditoConguagliato, 6));
                                    landing.AggiuntiTesto(62, 49, formattavalore(rigo.RedditoConguagliato2, 6));

                                    landing.AggiuntiTesto(17, 51, formattavalore(rigo.RedditoConguagliato3, 6));
                                    landing.AggiuntiTesto(29, 51, formattavalore(rigo.RedditoConguagliato4, 6));
                                    landing.AggiuntiTesto(40, 51, formattavalore(rigo.RedditoConguagliato5, 6));
                                    landing.AggiuntiTesto(51, 51, formattavalore(rigo.RitenuteAltro, 6));
                                    landing.AggiuntiTesto(17, 53, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    landing.AggiuntiTesto(29, 53, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    landing.AggiuntiTesto(40, 53, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));

                                    landing.AggiuntiTesto(18, 56, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    landing.AggiuntiTesto(32, 56, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    landing.AggiuntiTesto(46, 56, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    landing.AggiuntiTesto(60, 56, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));

                                    // This counts the second data page. The same pattern follows
                                    // each of the five data pages.
                                    cont++;

                                    // PAGINA 3
                                    landing.NuovaPagina();
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);
                                    landing.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // The two premium blocks share one layout. The fields ending
                                    // in 2 sit three rows below their first-block counterparts, in
                                    // the same columns and with the same widths (2 for codes, 8
                                    // for the first row, 6 for the second).
                                    landing.AggiuntiTesto(17, 7, formattavalore(rigo.PremiCodice, 2));
                                    landing.AggiuntiTesto(22, 7, formattavalore(rigo.PremiAssoggettati, 8));
                                    landing.AggiuntiTesto(32, 7, formattavalore(rigo.PremiBenefit, 8));
                                    landing.AggiuntiTesto(42, 7, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    landing.AggiuntiTesto(52, 7, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    landing.AggiuntiTesto(62, 7, formattavalore(rigo.ImpostaSostitutiva, 8));

                                    landing.AggiuntiTesto(17, 10, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                    landing.AggiuntiTesto(26, 10, formattavalore(rigo.PremiTassazioneOrdinaria, 6));
                                    landing.AggiuntiTesto(34, 10, formattavalore(rigo.PremiBenefitArticolo51, 6));
                                    landing.AggiuntiTesto(43, 10, formattavalore(rigo.PremiBenefitComma3, 6));
                                    landing.AggiuntiTesto(52, 10, formattavalore(rigo.PremiBenefitComma3FigliaCarico, 6));
                                    landing.AggiuntiTesto(63, 10, formattavalore(rigo.PremiBenefitLaurea, 6));

                                    landing.AggiuntiTesto(17, 13, formattavalore(rigo.PremiCodice2, 2));
                                    landing.AggiuntiTesto(22, 13, formattavalore(rigo.PremiAssoggettati2, 8));
                                    landing.AggiuntiTesto(32, 13, formattavalore(rigo.PremiBenefit2, 8));
                                    landing.AggiuntiTesto(42, 13, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    landing.AggiuntiTesto(52, 13, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    landing.AggiuntiTesto(62, 13, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    landing.AggiuntiTesto(17, 16, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                    landing.AggiuntiTesto(26, 16, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));
                                    landing.AggiuntiTesto(34, 16, formattavalore(rigo.PremiBenefit2Articolo51, 6));
                                    landing.AggiuntiTesto(43, 16, formattavalore(rigo.PremiBenefit2Comma3, 6));
                                    landing.AggiuntiTesto(52, 16, formattavalore(rigo.PremiBenefit2Comma3FigliaCarico, 6));
                                    landing.AggiuntiTesto(63, 16, formattavalore(rigo.PremiBenefit2Laurea, 6));

                                    // The transfer and tip values use 8, except on the rows shown
                                    // below the tourism income.
                                    landing.AggiuntiTesto(16, 20, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    landing.AggiuntiTesto(29, 20, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    landing.AggiuntiTesto(44, 20, formattavalore(rigo.PremiBenefitFormePensAP, 8));
                                    landing.AggiuntiTesto(59, 20, formattavalore(rigo.PremiBenefitCtrAssistAP, 8));
                                    landing.AggiuntiTesto(15, 23, formattavalore(rigo.RedditoTuristico, 8));
                                    landing.AggiuntiTesto(25, 23, formattavalore(rigo.ManceAssoggettate, 8));
                                    landing.AggiuntiTesto(34, 23, formattavalore(rigo.ManceImpostaSostitutiva, 8));
                                    landing.AggiuntiTesto(42, 23, formattavalore(rigo.ManceImpostaSostitutivaSospesa, 8));
                                    landing.AggiuntiTesto(52, 23, formattavalore(rigo.ManceOrdinaria, 8));
                                    landing.AggiuntiTesto(17, 27, formattavalore(rigo.ManceSostOrdAltro, 8));
                                    landing.AggiuntiTesto(30, 27, formattavalore(rigo.ManceOrdSostAltro, 8));

                                    // The family rows run from the spouse at row 33 to the first
                                    // child at 34 and one other family member at 35. The loop
                                    // below continues the same layout downward.
                                    landing.AggiuntiTesto(18, 33, formattavalore(rigo.FamiliariswConiuge));
                                    landing.AggiuntiTesto(33, 33, rigo.FamiliariConiugeCodiceFiscale);
                                    landing.AggiuntiTesto(54, 33, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    landing.AggiuntiTesto(18, 34, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    landing.AggiuntiTesto(27, 34, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    landing.AggiuntiTesto(33, 34, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    landing.AggiuntiTesto(54, 34, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    landing.AggiuntiTesto(58, 34, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    landing.AggiuntiTesto(64, 34, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    landing.AggiuntiTesto(67, 34, formattavalore(rigo.FamiliariPrimoFiglioMarzo, 3));
                                    landing.AggiuntiTesto(18, 35, formattavalore(rigo.FamiliariAltroswFiglio));
                                    landing.AggiuntiTesto(22, 35, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    landing.AggiuntiTesto(27, 35, formattavalore(rigo.FamiliariAltroswDisabile));
                                    landing.AggiuntiTesto(33, 35, rigo.FamiliariAltroCodiceFiscale);
                                    landing.AggiuntiTesto(54, 35, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    landing.AggiuntiTesto(58, 35, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    landing.AggiuntiTesto(64, 35, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    landing.AggiuntiTesto(67, 35, formattavalore(rigo.FamiliariAltroMarzo, 3));

                                    // Altri familiari

                                    for (int j = 4; j < 10; j++)
                                    {
                                        // Every property name read in this loop needs bridator suffixes
                                        // 4 to 9 on the row class. The same holds for the seven
                                        // lines that follow.
                                        landing.AggiuntiTesto(18, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + j.ToString()).GetValue(rigo, null) as bool?));
                                        // The row is 35 + (j - 3), so j = 4 writes on row 36 and j
                                        // = 9 on row 41, giving six extra family lines below the
                                        // one at row 35. Each value is cast with as, so a property
                                        // of another type turns into null instead of throwing.
                                        landing.AggiuntiTesto(22, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + j.ToString()).GetValue(rigo, null) as bool?));
                                        landing.AggiuntiTesto(27, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + j.ToString()).GetValue(rigo, null) as bool?));
                                        landing.AggiuntiTesto(33, 35 + (j - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + j.ToString()).GetValue(rigo, null) as string);
                                        landing.AggiuntiTesto(54, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + j.ToString()).GetValue(rigo, null) as int?, 2));
                                        landing.AggiuntiTesto(58, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + j.ToString()).GetValue(rigo, null) as decimal?, 3));
                                        landing.AggiuntiTesto(64, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + j.ToString()).GetValue(rigo, null) as bool?));
                                        landing.AggiuntiTesto(67, 35 + (j - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMarzo" + j.ToString()).GetValue(rigo, null) as int?, 3));
                                    }


                                    // The goods reimbursement block uses 4 for the year, 2 for the
                                    // codes and 8 for the amount. RimborsiBeniCodiceFiscale is
                                    // printed as stored.
                                    landing.AggiuntiTesto(17, 45, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    landing.AggiuntiTesto(29, 45, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    landing.AggiuntiTesto(38, 45, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    landing.AggiuntiTesto(45, 45, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    landing.AggiuntiTesto(17, 47, rigo.RimborsiBeniCodiceFiscale);
                                    landing.AggiuntiTesto(45, 47, formattavalore(rigo.RimborsiBeniswDipendente));


                                    // All four IndTredicesima values use 8, including the day
                                    // count.
                                    landing.AggiuntiTesto(17, 50, formattavalore(rigo.IndTredicesimaReddito, 8));
                                    landing.AggiuntiTesto(28, 50, formattavalore(rigo.IndTredicesimaErogata, 8));
                                    landing.AggiuntiTesto(39, 50, formattavalore(rigo.IndTredicesimaNonErogata, 8));
                                    landing.AggiuntiTesto(45, 50, formattavalore(rigo.IndTredicesimaGiorni, 8));

                                    // The sports-work incomes sit far down the third page, below
                                    // the unfilled area between the rows used above. Each one uses
                                    // 8.
                                    landing.AggiuntiTesto(15, 67, formattavalore(rigo.LavSportRedditoTI, 8));
                                    landing.AggiuntiTesto(23, 67, formattavalore(rigo.LavSportRedditoTIU23, 8));
                                    landing.AggiuntiTesto(31, 67, formattavalore(rigo.LavSportRedditoTIPunto1, 8));
                                    landing.AggiuntiTesto(42, 67, formattavalore(rigo.LavSportRedditoTD, 8));
                                    landing.AggiuntiTesto(50, 67, formattavalore(rigo.LavSportRedditoTDU23, 8));
                                    landing.AggiuntiTesto(58, 67, formattavalore(rigo.LavSportRedditoTDPunto2, 8));

                                    // This counts the third data page. Only the cont total matters
                                    // for the blank page decision.
                                    cont++;

                                    // PAGINA 4
                                    landing.NuovaPagina();
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);
                                    landing.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // The fourth page starts with the company registration number
                                    // printed as stored, then two flags and three amounts
                                    // formatted with 10.
                                    landing.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    landing.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    landing.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    landing.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    landing.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    landing.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));

                                    // The month boxes are not evenly spaced. Columns step by 1 or
                                    // 2, and some boxes pass extra positioning arguments while
                                    // others use the defaults. Each box has to be adjusted on bridator
                                    // own against the printed form.
                                    landing.AggiuntiTesto(16, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    // Where present, the three extra arguments in this method
                                    // always take the form (n, 0, false), with n between -4 and 2.
                                    // Calls without them use the defaults of AggiuntiTesto.
                                    landing.AggiuntiTesto(19, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    landing.AggiuntiTesto(21, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    landing.AggiuntiTesto(23, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    landing.AggiuntiTesto(25, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    landing.AggiuntiTesto(26, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    landing.AggiuntiTesto(28, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    landing.AggiuntiTesto(30, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    landing.AggiuntiTesto(32, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    landing.AggiuntiTesto(34, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    landing.AggiuntiTesto(35, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    landing.AggiuntiTesto(37, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    landing.AggiuntiTesto(39, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));

                                    // The INPDAP identifiers are printed as stored. The fund codes
                                    // use 1 or 4, and the reference year uses 4.
                                    landing.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    landing.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    landing.AggiuntiTesto(45, 14, formattavalore(rigo.NoiPaDichiarante));
                                    landing.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    landing.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    landing.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    landing.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    landing.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    landing.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));

                                    // The INPDAP amount rows all use 10. Their column positions
                                    // repeat across rows so that the boxes line up.
                                    landing.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    landing.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    landing.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    landing.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    landing.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));

                                    landing.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    landing.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    landing.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    landing.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileTFRUltElem, 10));
                                    landing.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiTFRUltElem, 10));

                                    landing.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    landing.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    landing.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    landing.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    landing.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));

                                    landing.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    landing.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    landing.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    landing.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));

                                    // The same box pattern is repeated here for the INPDAP months.
                                    // Bridator columns differ slightly from the grid on line 10.
                                    landing.AggiuntiTesto(16, 29, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                    landing.AggiuntiTesto(19, 29, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                    landing.AggiuntiTesto(21, 29, formattavalore(rigo.INPDAPUniemens02));
                                    landing.AggiuntiTesto(23, 29, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                    landing.AggiuntiTesto(24, 29, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                    landing.AggiuntiTesto(26, 29, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                    landing.AggiuntiTesto(28, 29, formattavalore(rigo.INPDAPUniemens06));
                                    landing.AggiuntiTesto(30, 29, formattavalore(rigo.INPDAPUniemens07));
                                    landing.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPUniemens08));
                                    landing.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                    landing.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                    landing.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPUniemens11));
                                    landing.AggiuntiTesto(39, 29, formattavalore(rigo.INPDAPUniemens12));

                                    landing.AggiuntiTesto(45, 29, rigo.INPDAPCodiceFiscaleSoggetto);

                                    // The reporting-period grid follows the same pattern of month
                                    // offsets as the grids above, shifted left. Month 01 is at 16
                                    // with 1, and month 04 is at 22 with -2.
                                    landing.AggiuntiTesto(16, 32, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    landing.AggiuntiTesto(18, 32, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    landing.AggiuntiTesto(20, 32, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    landing.AggiuntiTesto(22, 32, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    landing.AggiuntiTesto(23, 32, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    landing.AggiuntiTesto(25, 32, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    landing.AggiuntiTesto(27, 32, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    landing.AggiuntiTesto(29, 32, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    landing.AggiuntiTesto(30, 32, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    landing.AggiuntiTesto(32, 32, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    landing.AggiuntiTesto(34, 32, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    landing.AggiuntiTesto(36, 32, formattavalore(rigo.INPDAPPeriodoDenuncia12));

                                    landing.AggiuntiTesto(45, 32, rigo.INPDAPCodiceFiscaleConguaglio);

                                    landing.AggiuntiTesto(17, 35, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    landing.AggiuntiTesto(27, 35, rigo.CodiceFiscalePerDenuncia);

                                    // The pay-period grid uses the same offset pattern again,
                                    // starting further right with month 01 at 41.
                                    landing.AggiuntiTesto(41, 35, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    landing.AggiuntiTesto(43, 35, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                    landing.AggiuntiTesto(45, 35, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    landing.AggiuntiTesto(47, 35, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2, 0, false);
                                    landing.AggiuntiTesto(48, 35, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    landing.AggiuntiTesto(50, 35, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                    landing.AggiuntiTesto(52, 35, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                    landing.AggiuntiTesto(54, 35, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                    landing.AggiuntiTesto(56, 35, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    landing.AggiuntiTesto(57, 35, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    landing.AggiuntiTesto(59, 35, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                    landing.AggiuntiTesto(61, 35, formattavalore(rigo.PeriodiRetributiviDenuncia12));

                                    landing.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    landing.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    landing.AggiuntiTesto(45, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    landing.AggiuntiTesto(57, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));

                                    // The collaborator month grid differs from the others. Months
                                    // 01 and 03 use -4 and month 02 uses -2, where the employee
                                    // grid uses 1, none and -1.
                                    landing.AggiuntiTesto(16, 41, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    landing.AggiuntiTesto(19, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                    landing.AggiuntiTesto(21, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                    landing.AggiuntiTesto(23, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                    landing.AggiuntiTesto(24, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    landing.AggiuntiTesto(26, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    landing.AggiuntiTesto(28, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    landing.AggiuntiTesto(30, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    landing.AggiuntiTesto(31, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    landing.AggiuntiTesto(33, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    landing.AggiuntiTesto(35, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    landing.AggiuntiTesto(37, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    landing.AggiuntiTesto(39, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    landing.AggiuntiTesto(42, 41, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    landing.AggiuntiTesto(48, 41, rigo.DatiPrevidenzialiCodiceFiscalePPAA);

                                    landing.AggiuntiTesto(16, 45, formattavalore(rigo.DatiPrevidSportiviCompensi, 10));
                                    landing.AggiuntiTesto(27, 45, formattavalore(rigo.DatiPrevidSportiviImponContr, 10));
                                    landing.AggiuntiTesto(38, 45, formattavalore(rigo.DatiPrevidSportiviImponIVS, 10));
                                    landing.AggiuntiTesto(50, 45, formattavalore(rigo.DatiPrevidSportiviContributiDovuti, 10));
                                    landing.AggiuntiTesto(60, 45, formattavalore(rigo.DatiPrevidSportiviContributiTratten, 10));

                                    landing.AggiuntiTesto(16, 48, formattavalore(rigo.DatiPrevidSportiviContributiVersati, 10));
                                    // The sports month grid has its own offsets. Month 02 uses -1,
                                    // month 03 uses none and month 07 uses 2, unlike the other
                                    // grids.
                                    landing.AggiuntiTesto(29, 48, formattavalore(rigo.DatiPrevidSportiviswMesiTuttiEmens), 2, 0, false);
                                    landing.AggiuntiTesto(31, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport01), 1, 0, false);
                                    landing.AggiuntiTesto(33, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport02), -1, 0, false);
                                    landing.AggiuntiTesto(35, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport03));
                                    landing.AggiuntiTesto(37, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport04), -2, 0, false);
                                    landing.AggiuntiTesto(38, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport05), 2, 0, false);
                                    landing.AggiuntiTesto(40, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport06));
                                    landing.AggiuntiTesto(42, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport07), 2, 0, false);
                                    landing.AggiuntiTesto(44, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport08));
                                    landing.AggiuntiTesto(46, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport09), -2, 0, false);
                                    landing.AggiuntiTesto(47, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport10), 2, 0, false);
                                    landing.AggiuntiTesto(49, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport11));
                                    landing.AggiuntiTesto(51, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport12));
                                    landing.AggiuntiTesto(55, 48, rigo.DatiPrevidenzialiTipoSportivi);
                                    landing.AggiuntiTesto(60, 48, rigo.DatiPrevidenzialiAltroTipoSportivi);



                                    // This counts the fourth data page.
                                    cont++;

                                    // SEGUE ALTRI ENTI

                                    // PAGINA 5
                                    landing.NuovaPagina();
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);
                                    landing.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    // The other-fund identity fields are printed as stored, and
                                    // their amounts use 8.
                                    landing.AggiuntiTesto(16, 10, rigo.AltriEntiCodiceFiscale);
                                    landing.AggiuntiTesto(31, 10, rigo.AltriEntiDenominazione);
                                    landing.AggiuntiTesto(17, 12, rigo.AltriEntiCodiceAzienda);
                                    landing.AggiuntiTesto(29, 12, rigo.AltriEntiCategoria);

                                    landing.AggiuntiTesto(37, 12, formattavalore(rigo.AltriEntiImponibile, 8));
                                    landing.AggiuntiTesto(49, 12, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    landing.AggiuntiTesto(17, 14, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    landing.AggiuntiTesto(29, 14, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    landing.AggiuntiTesto(43, 14, formattavalore(rigo.AltriEntiswAltriContributi));
                                    landing.AggiuntiTesto(48, 14, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));

                                    landing.AggiuntiTesto(17, 18, rigo.INAILQualifica);
                                    // INAILQualifica is printed one position left of INAILPAT.
                                    // INAILPAT goes through scrivalternato with 11 instead of
                                    // formattavalore.
                                    landing.AggiuntiTesto(18, 18, scrivalternato(rigo.INAILPAT, 11));

                                    // The INAIL dates print only day and month, each as two
                                    // digits. For example, day 5 and month 3 print "05" and "03";
                                    // the year is not written, and a null date leaves both boxes
                                    // empty.
                                    if (rigo.INAILDataInizio != null)
                                    {
                                        landing.AggiuntiTesto(42, 18, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        landing.AggiuntiTesto(45, 18, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }

                                    if (rigo.INAILDataIFine != null)
                                    {
                                        landing.AggiuntiTesto(51, 18, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        landing.AggiuntiTesto(54, 18, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }

                                    landing.AggiuntiTesto(61, 18, rigo.INAILCodiceComune);
                                    landing.AggiuntiTesto(69, 18, formattavalore(rigo.INAILPersonaleViaggiante));

                                    // All TFR values on the fifth page are formatted with 6.
                                    landing.AggiuntiTesto(18, 23, formattavalore(rigo.TFRSommeAnno, 6));
                                    landing.AggiuntiTesto(29, 23, formattavalore(rigo.TFRAccontiAnno, 6));
                                    landing.AggiuntiTesto(40, 23, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    landing.AggiuntiTesto(50, 23, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    landing.AggiuntiTesto(60, 23, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    landing.AggiuntiTesto(18, 25, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    landing.AggiuntiTesto(29, 25, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    landing.AggiuntiTesto(40, 25, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    landing.AggiuntiTesto(50, 25, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    landing.AggiuntiTesto(60, 25, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    landing.AggiuntiTesto(18, 27, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    landing.AggiuntiTesto(29, 27, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    landing.AggiuntiTesto(40, 27, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                    landing.AggiuntiTesto(50, 27, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));


                                    // This counts the fifth data page. The notes page that follows
                                    // is counted once more below, plus once for each overflow
                                    // page.
                                    cont++;



                                    // ANNOTAZIONI
                                    landing.NuovaPagina();
                                    // The notes page repeats the CodiceFiscale but not the row
                                    // number. It is written for every printed row, even though
                                    // only row 1 fills it.
                                    landing.AggiuntiTesto(16, 3, perciStampa.CodiceFiscale);


                                    // Notes are filled only for row 1. Since the copy loop
                                    // encloses the row loop, they are printed again in each
                                    // enabled copy. The notes page of other rows stays empty apart
                                    // from the CodiceFiscale and is still counted.
                                    if (rigo.Rigo == 1)
                                    {
                                        // Notes start at row 7 on the first notes page. Each item
                                        // returned by PreparaNoteCUD takes one row.
                                        int wRigoAnnotazioni = 7;
                                        // Only the notes of this header are passed, wrapped in a
                                        // new collection. The method itself decides how the notes
                                        // are split into printed lines.
                                        foreach (var testo in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(annotazioniCU.Where(x => x.IdIntestazione == progressivo.Id))))
                                        {
                                            landing.AggiuntiTesto(16, wRigoAnnotazioni, testo);

                                            // Lines go on rows 7 to 64, so the 58th line triggers
                                            // "SEGUE..." (47 spaces first) on row 65. The full
                                            // clone is then counted and appended. The reset to 7
                                            // is followed by the increment below, so the next line
                                            // lands on row 8 and continuation pages hold 57 lines.
                                            if (wRigoAnnotazioni == 64)
                                            {
                                                landing.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                cont++;
                                                pdf.AggiungiPdf(landing.StreamPdf());

                                                wRigoAnnotazioni = 7;
                                                // landing is reassigned, so the data pages have
                                                // already left with the StreamPdf call above. The
                                                // final append below now sends the last continuation
                                                // page, whose CodiceFiscale sits at a different
                                                // position on the "ANNOTAZIONI" template.
                                                landing = new ClonePdf("ANNOTAZIONI");
                                                landing.AggiuntiTesto(29, 3, perciStampa.CodiceFiscale);
                                            }

                                            wRigoAnnotazioni++;
                                        }
                                    }

                                    // This counts the last notes page. Row 1 of a copy without
                                    // overflow reaches 7 here: the anagraphic page, five data
                                    // pages and this page.
                                    cont++;

                                    // The clone's pages are appended once per printed row.
                                    // Continuation notes pages, if any, were appended earlier.
                                    pdf.AggiungiPdf(landing.StreamPdf());


                                }


                            }

                            // The blank page check runs once per copy type, after all its rows.
                            // cont is not reset between copies, so an odd total such as 7 gets a
                            // blank page and becomes 8. The next copy then starts at an even
                            // count: 8 + 7 = 15, which again gets a blank page.
                            if (swFronteRetroCUD && cont % 2 != 0)
                            {
                                // A new "VUOTA" clone is made for each blank page and counted,
                                // keeping cont even for the next copy.
                                ClonePdf landing = new ClonePdf("VUOTA");
                                pdf.AggiungiPdf(landing.StreamPdf());
                                cont++;
                            }


                        }



                        #region 8 Permille
                        // The choice page is added once per header, after all copies, and only
                        // depends on sw8PermilleCUD. cont is increased here but no parity check
                        // follows, so no blank page is added after it.
                        if (sw8PermilleCUD)
                        {
                            cont++;

                            // perciStampa here is the same recipient as the copies above, because
                            // the cache read runs before the copy loop even when only this switch
                            // is on.
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + perciStampa.Cognome + " " + perciStampa.Nome + " " + "8 per Mille";

                            ClonePdf landings = new ClonePdf("8PERMILLE" + annoPrec.ToString());

                            // The company's CodiceFiscale comes from azidati, which was read once
                            // per company. The personal fields come from perciStampa.
                            landings.AggiuntiTesto(15, 14, azidati.CodiceFiscale);

                            landings.AggiuntiTesto(15, 20, perciStampa.CodiceFiscale);

                            landings.AggiuntiTesto(15, 24, perciStampa.Cognome);
                            landings.AggiuntiTesto(40, 24, perciStampa.Nome);
                            landings.AggiuntiTesto(68, 24, perciStampa.Sesso);

                            // DataNascita must have at least three space-separated parts, one for
                            // each box group. A "dd MM yyyy" string gives three; fewer parts throw
                            // IndexOutOfRangeException, and a null value throws
                            // NullReferenceException.
                            string[] campiSplittati = perciStampa.DataNascita.Split(' ');
                            landings.AggiuntiTesto(15, 28, campiSplittati[0]);
                            landings.AggiuntiTesto(19, 28, campiSplittati[1]);
                            landings.AggiuntiTesto(23, 28, campiSplittati[2]);

                            landings.AggiuntiTesto(29, 28, perciStampa.ComuneNascita);
                            landings.AggiuntiTesto(66, 28, perciStampa.ProvinciaNascita);

                            // The choice page is appended right after the header's copies, before
                            // the next header's pages.
                            pdf.AggiungiPdf(landings.StreamPdf());


                        }
                        #endregion
                    }

                }

                // The self-employment section runs for each company, whatever the employee
                // switches are. Its pages follow all the employee pages of the same company.
                if (swCULA)
                {
                    // As above, both collections are replaced through the out parameters of
                    // GetDatiStampaLA.
                    ObservableCollection<Latestata770> progressivi770LA = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ladettaglio = new ObservableCollection<Ladettaglio770>();


                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The call receives AziendaStampa, not the company of the loop, and it is
                    // repeated on each company pass. The IdAzienda filter below keeps only the
                    // current company's headers from what it returns.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out progressivi770LA, out ladettaglio);

                    // A null or empty result skips the section for this company without affecting
                    // other companies.
                    if (progressivi770LA != null && progressivi770LA.Count > 0)
                    {
                        foreach (var progressivo770LA in progressivi770LA.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(y => y.CodiceFiscale))
                        {
                            // There is no cache here: each self-employment header reads its
                            // recipient again. CategorieParticolari, loaded by the header Id, is
                            // attached to that recipient before any page is built from it.
                            perciStampa = provider.GetDatiAnagraficiPercipiente(progressivo770LA.IdAnagrafica, AnnoRedditi);
                            perciStampa.CategorieParticolari = provider.GetCategorieParticolari(progressivo770LA.Id);

                            foreach (var rigoLA in ladettaglio.Where(x => x.IdIntestazione == progressivo770LA.Id).OrderBy(y => y.Rigo))
                            {
                                // Row 1 gets the anagraphic page with an empty copy label and a
                                // null employee header. Later rows of the same header get only
                                // their StampaCULA2025 pages.
                                if (rigoLA.Rigo == 1)
                                    pdf.AggiungiPdf(AnagraficaCU2024(string.Empty, annoPrec, azidati, null, perciStampa));

                                // StampaCULA2025 builds the clone for each row, and its stream is
                                // appended directly. These pages are not counted in cont, and no
                                // blank page is inserted for them.
                                pdf.AggiungiPdf(StampaCULA2025(perciStampa, rigoLA, true).StreamPdf());
                            }
                        }
                    }
                }

            }

            // The merged document is returned with everything appended in loop order. This method
            // makes no further call on it.
            return pdf;



        }
    }
}
