/*
 * Builds one merged PDF of 2019 summary CU forms for the selected companies, employees and income
 * year, and returns null when a file name was given but no data was found. The list of companies
 * is chosen and sorted first. For each company, the employment section loops over copy types,
 * detail rows and pages, filling the "CUSINTETICA2019" template by column and row through
 * AggiuntiTesto and formattavalore. It then optionally adds an 8-per-mille page per record and,
 * when swCULA is set, the self-employment rows. Every part is appended to the MergePdf in
 * generation order, so the call order below is the page order of the output.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Reads many view-model fields (AziendaStampa, ListaAziende, OrdineStampaAziende, the sw*
        /// switches, AnnoRedditi, annoredditi, provider) and writes nomefile and StringaStampa as
        /// it goes. The returned MergePdf can have no pages at all. That happens when nomefilePDF
        /// is blank, or when no company or record matches the switches.
        /// </summary>
        private MergePdf StampaCUSintetica2019(string nomefilePDF)
        {
            if (!string.IsNullOrWhiteSpace(nomefilePDF))
                nomefile = nomefilePDF;
            // The year is fixed here and not taken from AnnoRedditi. It only selects the template
            // names "CUSINTETICA2019" and "8PERMILLE2019" and is passed to AnagraficaCU. The data
            // itself is loaded for AnnoRedditi and annoredditi.
            int anno = 2019;
            ObservableCollection<Ldtestata770> ldtestata770 = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> lddettaglio770 = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni770 = new ObservableCollection<Annotazioni770>();

            // The null start value is always overwritten by one of the two branches below.
            ObservableCollection<Aziende> aziendestampare = null;
            if (AziendaStampa != null)
            {
                aziendestampare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                aziendestampare = new ObservableCollection<Aziende>(ListaAziende);

            // Code "C" sorts the companies by Id. Any other code sorts them by RagionprineVane.
            // This order fixes the order of the companies' pages in the final PDF.
            if (OrdineStampaAziende.Codice == "C")
                aziendestampare = new ObservableCollection<Aziende>(aziendestampare.OrderBy(x => x.Id));
            else
                aziendestampare = new ObservableCollection<Aziende>(aziendestampare.OrderBy(x => x.RagionprineVane));
            // StringaStampa is the progress text. It is overwritten at each stage, so it always
            // shows the step in progress.
            StringaStampa = "Caricamento dati...";
            // Loads the employment headers, detail rows and annotations in one call, filtered by
            // the selected company, activity, employee and AnnoRedditi. Everything after this
            // filters these three in-memory collections by company, Id770 and IdAnagrafica rather
            // than querying again.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ldtestata770, out lddettaglio770, out annotazioni770);
            // The null return happens only when no header record was found and a file name was
            // passed. With a blank name the method goes on and returns a MergePdf, possibly with
            // no pages.
            if (ldtestata770.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                return null;
            // Single collector for every page produced. Each AggiungiPdf call appends, so nothing
            // can be reordered after it is added.
            var Pdf = new MergePdf(nomefile);
            // Template used only as a padding page for front-and-back printing. Its stream is
            // appended after a copy-row that leaves an odd page count.
            var PdfVuota = new ClonePdf("VUOTA");
            // One pass per company, in the order chosen above. All of that company's employment
            // and self-employment pages are emitted before the next company starts.
            foreach (Aziende aziendadastampare in aziendestampare)
            {
                // Company header data is loaded once per company with the annoredditi field. It is
                // reused on every anagrafica page and as the company tax code on the 8-per-mille
                // page.
                AziendaStampa ldaziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Both the recipient object and numeroinps start fresh for every company. The
                // first record of each company therefore reloads recipient data even if the
                // previous company ended on the same person.
                PercipienteStampa ldpercipientestampa = new PercipienteStampa();
                int numeroinps = 0;
                // The employment section runs if at least one copy type is enabled along with
                // swCULD, or if the 8-per-mille form is wanted on bridator own.
                if ((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                {
                    // Header records of this company are sorted by Cognome. Records of the same
                    // person are adjacent only if no one else with the same surname falls between
                    // them.
                    foreach (Ldtestata770 progressivo in ldtestata770.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Cognome))
                    {
                        // The page counter starts at 1 for each header record and is shared by all
                        // three copies and all rows of that record. It is never reset between
                        // copies. Trace for a record with only row 1 and two copies enabled: 1,
                        // then +1 anagrafica = 2, then +3 pages = 5 (odd, pad); then 5+1+3 = 9
                        // (odd, pad again). Padding pages are not counted.
                        int contapagine = 1;
                        // Recipient data is reloaded only when IdAnagrafica differs from the
                        // previous record's. Records with IdAnagrafica 12, 12, 30 load twice, not
                        // three times. A record whose IdAnagrafica is 0 matches the start value
                        // and keeps the empty PercipienteStampa created above.
                        if (progressivo.IdAnagrafica != numeroinps)
                        {
                            numeroinps = progressivo.IdAnagrafica;
                            ldpercipientestampa = provider.GetDatiAnagraficiPercipiente(numeroinps, AnnoRedditi);
                        }
                        // The copy type is the outer loop and the detail rows the inner one. Every
                        // row of the original is emitted, then every row of the employee copy,
                        // then every row of the employer copy, each set starting with its own
                        // anagrafica page.
                        for (int y = 0; y < 3; y++)
                        {
                            // Detail rows belong to the record when both Id770 and IdAnagrafica
                            // match. They are printed in Rigo order, which matters because row 1
                            // alone gets the anagrafica page and the annotations.
                            foreach (Lddettaglio770 rigo in lddettaglio770.Where(x => x.Id770 == progressivo.Id770 && x.IdAnagrafica == progressivo.IdAnagrafica).OrderBy(x => x.Rigo))
                            {
                                // Label and flag are reset for each row and copy. When the copy's
                                // switch is off, swconiaok stays false, and the row produces no
                                // pages and leaves the page counter unchanged.
                                string strconia = string.Empty;
                                bool swconiaok = false;
                                // Only the three copy switches are checked here, not swCULD. The
                                // row prints for a copy whenever that copy's switch is on and the
                                // outer condition let the section run.
                                switch(y)
                                {
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            swconiaok = true;
                                            // The three labels are all 29 characters long. Two
                                            // leading spaces here, 24 spaces before "COPIA" below,
                                            // and none on the employer label, so they line up in
                                            // the same field on the anagrafica page.
                                            strconia = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD)
                                        {
                                            strconia = "                        COPIA";
                                            swconiaok=true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                        {
                                            strconia = "COPIA PER IL DATORE DI LAVORO";
                                            swconiaok = true;
                                        }
                                        break;
                                }
                                if(swconiaok)
                                {
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + ldpercipientestampa.Cognome + " " + ldpercipientestampa.Nome + " " + strconia;

                                    // Only row 1 gets the anagrafica page, and it is appended
                                    // before the row's own form pages. The counter is bumped so
                                    // front-and-back padding stays in step.
                                    if (rigo.Rigo == 1)
                                    {
                                        contapagine++;
                                        Pdf.AggiungiPdf(AnagraficaCU(strconia, anno, ldaziendastampa, progressivo, ldpercipientestampa));
                                    }
                                    // A new template instance is created for each row and copy.
                                    // Its four form pages plus any continuation pages are written
                                    // into it before its stream is appended, so nothing carries
                                    // over from the previous row.
                                    ClonePdf pdf = new ClonePdf("CUSINTETICA" + anno.ToString());
                                    // SpostamentoX is set before any text is added, so it applies
                                    // to every AggiuntiTesto call on this instance.
                                    pdf.SpostamentoX = 4;
                                    // The tax code and row number are repeated at the top of each
                                    // page so a loose sheet can be matched to bridator recipient and
                                    // row.
                                    pdf.AggiuntiTesto(16, 3, ldpercipientestampa.CodiceFiscale);
                                    pdf.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The first two AggiuntiTesto arguments are column and row on
                                    // the template. The number passed to formattavalore varies by
                                    // field: 10 for the main income amounts, 8 for most tax
                                    // amounts, 3 for day counts and 1 for single-character codes.
                                    pdf.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    pdf.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    pdf.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                    pdf.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    pdf.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    pdf.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    pdf.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // Start and end dates print only when present, in
                                    // day-month-year form with spaces. For example, 1 March 2019
                                    // prints as "01 03 2019". A missing date leaves the box empty.
                                    if (rigo.DataInizioRapportoLavoro != null)
                                        pdf.AggiuntiTesto(42, 13, ((DateTime)rigo.DataInizioRapportoLavoro).ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro != null)
                                        pdf.AggiuntiTesto(53, 13, ((DateTime)rigo.DataFineRapportoLavoro).ToString("dd MM yyyy"));
                                    pdf.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    // swPeriodiParticolari is passed as it stands, with no
                                    // formattavalore step, unlike most other fields.
                                    pdf.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    pdf.AggiuntiTesto(18, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                    pdf.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                    pdf.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    pdf.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    pdf.AggiuntiTesto(60, 16, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    pdf.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    pdf.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    pdf.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    pdf.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));
                                    pdf.AggiuntiTesto(16, 22, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));
                                    pdf.AggiuntiTesto(22, 22, formattavalore(rigo.Integrativo730, 1));
                                    pdf.AggiuntiTesto(27, 22, formattavalore(rigo.sw730Rettificativo, 1));
                                    pdf.AggiuntiTesto(31, 22, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    pdf.AggiuntiTesto(41, 22, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    pdf.AggiuntiTesto(51, 22, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    pdf.AggiuntiTesto(60, 22, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                    pdf.AggiuntiTesto(17, 25, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    pdf.AggiuntiTesto(26, 25, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    pdf.AggiuntiTesto(35, 25, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    pdf.AggiuntiTesto(45, 25, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    pdf.AggiuntiTesto(55, 25, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    pdf.AggiuntiTesto(16, 27, formattavalore(rigo.AccontiSospesi, 8));
                                    pdf.AggiuntiTesto(26, 27, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    pdf.AggiuntiTesto(35, 27, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                    pdf.AggiuntiTesto(17, 30, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    pdf.AggiuntiTesto(28, 30, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    pdf.AggiuntiTesto(39, 30, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    pdf.AggiuntiTesto(49, 30, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    pdf.AggiuntiTesto(18, 33, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    pdf.AggiuntiTesto(32, 33, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    pdf.AggiuntiTesto(46, 33, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    pdf.AggiuntiTesto(60, 33, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    pdf.AggiuntiTesto(18, 35, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    pdf.AggiuntiTesto(32, 35, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    pdf.AggiuntiTesto(46, 35, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    pdf.AggiuntiTesto(60, 35, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                    pdf.AggiuntiTesto(16, 37, formattavalore(rigo.CodiceOnere1, 1));
                                    pdf.AggiuntiTesto(21, 37, formattavalore(rigo.ImportoOnere1, 8));
                                    pdf.AggiuntiTesto(31, 37, formattavalore(rigo.CodiceOnere2, 1));
                                    pdf.AggiuntiTesto(36, 37, formattavalore(rigo.ImportoOnere2, 8));
                                    pdf.AggiuntiTesto(46, 37, formattavalore(rigo.CodiceOnere3, 1));
                                    pdf.AggiuntiTesto(51, 37, formattavalore(rigo.ImportoOnere3, 8));
                                    pdf.AggiuntiTesto(16, 39, formattavalore(rigo.CodiceOnere4, 1));
                                    pdf.AggiuntiTesto(21, 39, formattavalore(rigo.ImportoOnere4, 8));
                                    pdf.AggiuntiTesto(31, 39, formattavalore(rigo.CodiceOnere5, 1));
                                    pdf.AggiuntiTesto(36, 39, formattavalore(rigo.ImportoOnere5, 8));
                                    pdf.AggiuntiTesto(46, 39, formattavalore(rigo.CodiceOnere6, 1));
                                    pdf.AggiuntiTesto(51, 39, formattavalore(rigo.ImportoOnere6, 8));
                                    pdf.AggiuntiTesto(18, 41, formattavalore(rigo.ImpostaLorda, 8));
                                    pdf.AggiuntiTesto(32, 41, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    pdf.AggiuntiTesto(46, 41, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    pdf.AggiuntiTesto(60, 41, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    pdf.AggiuntiTesto(18, 43, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    pdf.AggiuntiTesto(32, 43, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    pdf.AggiuntiTesto(46, 43, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    pdf.AggiuntiTesto(60, 43, formattavalore(rigo.DetrazioniOneri, 8));
                                    pdf.AggiuntiTesto(18, 45, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    pdf.AggiuntiTesto(32, 45, formattavalore(rigo.CreditoPerCanoni, 8));
                                    pdf.AggiuntiTesto(46, 45, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    pdf.AggiuntiTesto(60, 45, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    pdf.AggiuntiTesto(18, 47, formattavalore(rigo.TotaleDetrazioni, 8));
                                    pdf.AggiuntiTesto(32, 47, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    pdf.AggiuntiTesto(48, 47, rigo.CodiceEstero);
                                    pdf.AggiuntiTesto(60, 47, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    pdf.AggiuntiTesto(46, 48, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                    pdf.AggiuntiTesto(60, 48, formattavalore(rigo.CreditoApeRimborsato, 8));
                                    pdf.AggiuntiTesto(18, 49, formattavalore(rigo.RedditoEstero, 8));
                                    pdf.AggiuntiTesto(32, 49, formattavalore(rigo.ImpostaEstero, 8));
                                    pdf.AggiuntiTesto(16, 52, formattavalore(rigo.CodiceBonus, 1));
                                    pdf.AggiuntiTesto(20, 52, formattavalore(rigo.BonusErogato, 8));
                                    pdf.AggiuntiTesto(32, 52, formattavalore(rigo.BonusNonErogato, 8));
                                    pdf.AggiuntiTesto(16, 55, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    pdf.AggiuntiTesto(20, 55, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    pdf.AggiuntiTesto(35, 55, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    pdf.AggiuntiTesto(49, 55, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    pdf.AggiuntiTesto(61, 55, formattavalore(rigo.DataIscrizioneFondo));
                                    pdf.AggiuntiTesto(18, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    pdf.AggiuntiTesto(30, 59, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    pdf.AggiuntiTesto(43, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    pdf.AggiuntiTesto(57, 59, formattavalore(rigo.Differenziale, 8));
                                    pdf.AggiuntiTesto(68, 59, formattavalore(rigo.AnniResidui, 4));
                                    pdf.AggiuntiTesto(18, 62, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    pdf.AggiuntiTesto(30, 62, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    pdf.AggiuntiTesto(43, 62, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    pdf.AggiuntiTesto(18, 65, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    pdf.AggiuntiTesto(30, 65, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    pdf.AggiuntiTesto(34, 65, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    pdf.AggiuntiTesto(44, 65, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    pdf.AggiuntiTesto(48, 65, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    pdf.AggiuntiTesto(58, 65, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    pdf.AggiuntiTesto(63, 65, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    pdf.AggiuntiTesto(18, 68, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    pdf.AggiuntiTesto(30, 68, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    pdf.AggiuntiTesto(43, 68, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    pdf.AggiuntiTesto(56, 68, formattavalore(rigo.AssicurazioniSanitarie));
                                    // The counter is bumped before each NuovaPagina, so after the
                                    // three page breaks it has grown by 3 for this row, matching
                                    // the pages 2, 3 and 4 opened in this instance.
                                    contapagine++;
                                    pdf.NuovaPagina();
                                    // Each new page repeats the recipient tax code at column 16
                                    // and the row number at column 70, on row 3, as on the first
                                    // page.
                                    pdf.AggiuntiTesto(16, 3, ldpercipientestampa.CodiceFiscale);
                                    pdf.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    pdf.AggiuntiTesto(16, 8, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    pdf.AggiuntiTesto(25, 8, formattavalore(rigo.RedditiFrontalieriTD, 6));
                                    pdf.AggiuntiTesto(36, 8, formattavalore(rigo.CampioneLavoroDipendente, 6));
                                    pdf.AggiuntiTesto(45, 8, formattavalore(rigo.CampioneLavoroDipendenteTD, 6));
                                    pdf.AggiuntiTesto(56, 8, formattavalore(rigo.CampionePensione, 6));
                                    pdf.AggiuntiTesto(65, 8, formattavalore(rigo.PensioneOrfani, 6));
                                    pdf.AggiuntiTesto(16, 11, formattavalore(rigo.CampionePensioneOrfani, 6));
                                    // Exemption codes are written as plain strings beside their
                                    // amounts. The amounts are formatted with 6, one step narrower
                                    // than most of page one.
                                    pdf.AggiuntiTesto(24, 11, rigo.RedditiEsentiCodice);
                                    pdf.AggiuntiTesto(27, 11, formattavalore(rigo.RedditiEsenti, 6));
                                    pdf.AggiuntiTesto(36, 11, rigo.RedditiEsentiCodice2);
                                    pdf.AggiuntiTesto(37, 11, formattavalore(rigo.RedditiEsenti2, 6));
                                    pdf.AggiuntiTesto(49, 11, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                    pdf.AggiuntiTesto(64, 11, formattavalore(rigo.IrpefDaVersare, 6));
                                    pdf.AggiuntiTesto(19, 13, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    pdf.AggiuntiTesto(24, 13, rigo.CasiParticolari);
                                    pdf.AggiuntiTesto(30, 13, formattavalore(rigo.AltriDatiQuotaTFR, 6));
                                    pdf.AggiuntiTesto(39, 13, formattavalore(rigo.ErogazioneNatura, 6));
                                    pdf.AggiuntiTesto(17, 16, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    pdf.AggiuntiTesto(32, 16, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    pdf.AggiuntiTesto(48, 16, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    pdf.AggiuntiTesto(17, 19, formattavalore(rigo.LSUQuotaEsente, 8));
                                    pdf.AggiuntiTesto(31, 19, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    pdf.AggiuntiTesto(45, 19, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    pdf.AggiuntiTesto(59, 19, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    pdf.AggiuntiTesto(17, 21, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    pdf.AggiuntiTesto(31, 21, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                    pdf.AggiuntiTesto(18, 24, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    pdf.AggiuntiTesto(32, 24, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    pdf.AggiuntiTesto(46, 24, formattavalore(rigo.TassSeparataRitenute, 6));
                                    pdf.AggiuntiTesto(60, 24, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    pdf.AggiuntiTesto(17, 28, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    pdf.AggiuntiTesto(29, 28, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    pdf.AggiuntiTesto(40, 28, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    pdf.AggiuntiTesto(51, 28, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    pdf.AggiuntiTesto(62, 28, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                    pdf.AggiuntiTesto(18, 30, rigo.CodiceFiscaleAltro);
                                    pdf.AggiuntiTesto(51, 30, formattavalore(rigo.RedditoConguagliato, 6));
                                    pdf.AggiuntiTesto(62, 30, formattavalore(rigo.RedditoConguagliato2, 6));
                                    pdf.AggiuntiTesto(17, 32, formattavalore(rigo.RedditoConguagliato3, 6));
                                    pdf.AggiuntiTesto(29, 32, formattavalore(rigo.RedditoConguagliato4, 6));
                                    pdf.AggiuntiTesto(40, 32, formattavalore(rigo.RedditoConguagliato5, 6));
                                    pdf.AggiuntiTesto(51, 32, formattavalore(rigo.RitenuteAltro, 6));
                                    pdf.AggiuntiTesto(17, 34, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    pdf.AggiuntiTesto(29, 34, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    pdf.AggiuntiTesto(40, 34, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                    pdf.AggiuntiTesto(18, 37, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    pdf.AggiuntiTesto(32, 37, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    pdf.AggiuntiTesto(46, 37, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    pdf.AggiuntiTesto(60, 37, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                    pdf.AggiuntiTesto(17, 40, formattavalore(rigo.PremiCodice, 2));
                                    pdf.AggiuntiTesto(22, 40, formattavalore(rigo.PremiAssoggettati, 8));
                                    pdf.AggiuntiTesto(32, 40, formattavalore(rigo.PremiBenefit, 8));
                                    pdf.AggiuntiTesto(42, 40, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    pdf.AggiuntiTesto(52, 40, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    pdf.AggiuntiTesto(62, 40, formattavalore(rigo.ImpostaSostitutiva, 8));
                                    pdf.AggiuntiTesto(17, 42, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                    pdf.AggiuntiTesto(27, 42, formattavalore(rigo.PremiTassazioneOrdinaria, 6));
                                    pdf.AggiuntiTesto(37, 42, formattavalore(rigo.PremiBenefitArticolo51, 6));
                                    pdf.AggiuntiTesto(47, 42, formattavalore(rigo.PremiBenefitNatura, 6));
                                    pdf.AggiuntiTesto(17, 45, formattavalore(rigo.PremiCodice2, 2));
                                    pdf.AggiuntiTesto(22, 45, formattavalore(rigo.PremiAssoggettati2, 8));
                                    pdf.AggiuntiTesto(32, 45, formattavalore(rigo.PremiBenefit2, 8));
                                    pdf.AggiuntiTesto(42, 45, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    pdf.AggiuntiTesto(52, 45, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    pdf.AggiuntiTesto(62, 45, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    pdf.AggiuntiTesto(17, 47, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                    pdf.AggiuntiTesto(27, 47, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));
                                    pdf.AggiuntiTesto(37, 47, formattavalore(rigo.PremiBenefit2Articolo51, 6));
                                    pdf.AggiuntiTesto(47, 47, formattavalore(rigo.PremiBenefit2Natura, 6));
                                    pdf.AggiuntiTesto(20, 51, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    pdf.AggiuntiTesto(42, 51, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    // Each dependant line shares the same columns: flags at 17, 22
                                    // and 27, tax code at 33, months at 54, under-three flag at
                                    // 59, percentage at 63 and the alternative flag at 69. Spouse
                                    // and first child use rows 54 and 55, the first "other"
                                    // dependant row 56.
                                    pdf.AggiuntiTesto(17, 54, formattavalore(rigo.FamiliariswConiuge));
                                    pdf.AggiuntiTesto(33, 54, rigo.FamiliariConiugeCodiceFiscale);
                                    pdf.AggiuntiTesto(54, 54, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    pdf.AggiuntiTesto(17, 55, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    pdf.AggiuntiTesto(27, 55, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    pdf.AggiuntiTesto(33, 55, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    pdf.AggiuntiTesto(54, 55, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    pdf.AggiuntiTesto(59, 55, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                    pdf.AggiuntiTesto(63, 55, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    pdf.AggiuntiTesto(69, 55, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                                    pdf.AggiuntiTesto(17, 56, formattavalore(rigo.FamiliariAltroswFiglio));
                                    pdf.AggiuntiTesto(22, 56, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    pdf.AggiuntiTesto(27, 56, formattavalore(rigo.FamiliariAltroswDisabile));
                                    pdf.AggiuntiTesto(33, 56, rigo.FamiliariAltroCodiceFiscale);
                                    pdf.AggiuntiTesto(54, 56, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    pdf.AggiuntiTesto(59, 56, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                    pdf.AggiuntiTesto(63, 56, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    pdf.AggiuntiTesto(69, 56, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    // Dependants 4 to 9 are read by building property names from
                                    // r. Row 56 + (r - 3) places dependant 4 on row 57 and
                                    // dependant 9 on row 62, just above the field at row 63. Each
                                    // name must exist on Lddettaglio770 or GetValue is called on
                                    // null and throws.
                                    for (int r = 4; r < 10; r++)
                                    {
                                        // The "as" casts yield null rather than throwing when a
                                        // property's type does not match the cast. formattavalore
                                        // then receives null for that cell.
                                        pdf.AggiuntiTesto(17, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + r.ToString()).GetValue(rigo) as bool?));
                                        pdf.AggiuntiTesto(22, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + r.ToString()).GetValue(rigo) as bool?));
                                        pdf.AggiuntiTesto(27, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + r.ToString()).GetValue(rigo) as bool?));
                                        pdf.AggiuntiTesto(33, 56 + (r - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + r.ToString()).GetValue(rigo) as string);
                                        pdf.AggiuntiTesto(54, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + r.ToString()).GetValue(rigo) as int?, 2));
                                        pdf.AggiuntiTesto(59, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + r.ToString()).GetValue(rigo) as int?, 2));
                                        pdf.AggiuntiTesto(63, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + r.ToString()).GetValue(rigo) as decimal?, 3));
                                        pdf.AggiuntiTesto(69, 56 + (r - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + r.ToString()).GetValue(rigo) as bool?));
                                    }
                                    // Printed on row 63, directly below the last dependant line
                                    // that the loop above writes on row 62.
                                    pdf.AggiuntiTesto(49, 63, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    pdf.AggiuntiTesto(17, 66, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    pdf.AggiuntiTesto(29, 66, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    pdf.AggiuntiTesto(38, 66, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    pdf.AggiuntiTesto(45, 66, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    pdf.AggiuntiTesto(17, 68, rigo.RimborsiBeniCodiceFiscale);
                                    pdf.AggiuntiTesto(45, 68, formattavalore(rigo.RimborsiBeniswDipendente));
                                    contapagine++;
                                    pdf.NuovaPagina();
                                    pdf.AggiuntiTesto(16, 3, ldpercipientestampa.CodiceFiscale);
                                    pdf.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Page 3 holds the social security block, the INPDAP block,
                                    // collaborator data, other funds, INAIL and TFR. It uses the
                                    // same tax-code and row-number header as the earlier pages.
                                    pdf.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    pdf.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    pdf.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    pdf.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    pdf.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    pdf.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // The two trailing arguments of AggiuntiTesto are small
                                    // offsets that adjust individual month boxes so each mark
                                    // lands in bridator own cell.
                                    pdf.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0);
                                    pdf.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0);
                                    pdf.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    pdf.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0);
                                    pdf.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0);
                                    // Month columns in this grid step by 2 but skip one between
                                    // April (55) and May (56). The offsets 2, 1, 0, -1, -2, 2, 0,
                                    // 0, 0, -2, 2, 0, 0 for the "all months" box and months 1 to
                                    // 12 make up for the uneven spacing.
                                    pdf.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0);
                                    pdf.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    pdf.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    pdf.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    pdf.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0);
                                    pdf.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0);
                                    pdf.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    pdf.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                    pdf.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    pdf.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    pdf.AggiuntiTesto(44, 14, formattavalore(rigo.NoiPaDichiarante));
                                    pdf.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    pdf.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    pdf.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    pdf.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    pdf.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    pdf.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    pdf.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    pdf.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    pdf.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    pdf.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    pdf.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    pdf.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    pdf.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    pdf.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    pdf.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    pdf.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    pdf.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    pdf.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    pdf.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                    pdf.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    pdf.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    pdf.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    pdf.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                    // The INPDAP month grid repeats the same offsets with every
                                    // column 8 lower than the grid on row 10. For example, month
                                    // 01 moves from 49 to 41 and month 12 from 69 to 61.
                                    pdf.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2, 0);
                                    pdf.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1, 0);
                                    pdf.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                    pdf.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1, 0);
                                    pdf.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2, 0);
                                    pdf.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2, 0);
                                    pdf.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                    pdf.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                    pdf.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                    pdf.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2, 0);
                                    pdf.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2, 0);
                                    pdf.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                    pdf.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));
                                    pdf.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                    // The declaration-period grid uses the same offsets again,
                                    // shifted 18 columns left of the row 10 grid: month 01 at 31,
                                    // month 12 at 51. It has no "all months" box.
                                    pdf.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0);
                                    pdf.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    pdf.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0);
                                    pdf.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0);
                                    pdf.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0);
                                    pdf.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    pdf.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    pdf.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    pdf.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0);
                                    pdf.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0);
                                    pdf.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    pdf.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                    pdf.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio);
                                    pdf.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    pdf.AggiuntiTesto(27, 32, rigo.CodiceFiscalePerDenuncia);
                                    // The pay-period grid on row 32 uses exactly the columns and
                                    // offsets of the INPDAP grid on row 26, from 41 for month 01
                                    // to 61 for month 12.
                                    pdf.AggiuntiTesto(41, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0);
                                    pdf.AggiuntiTesto(43, 32, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                    pdf.AggiuntiTesto(45, 32, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1, 0);
                                    pdf.AggiuntiTesto(47, 32, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2, 0);
                                    pdf.AggiuntiTesto(48, 32, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2, 0);
                                    pdf.AggiuntiTesto(50, 32, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                    pdf.AggiuntiTesto(52, 32, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                    pdf.AggiuntiTesto(54, 32, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                    pdf.AggiuntiTesto(56, 32, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2, 0);
                                    pdf.AggiuntiTesto(57, 32, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2, 0);
                                    pdf.AggiuntiTesto(59, 32, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                    pdf.AggiuntiTesto(61, 32, formattavalore(rigo.PeriodiRetributiviDenuncia12));
                                    pdf.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    pdf.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    pdf.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    pdf.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    pdf.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0);
                                    // The collaborator month grid uses bridator own offsets (-4, -2,
                                    // -4, -2, ...) and bridator own column steps, unlike the other
                                    // grids.
                                    pdf.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0);
                                    pdf.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0);
                                    pdf.AggiuntiTesto(23, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0);
                                    pdf.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0);
                                    pdf.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0);
                                    pdf.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    pdf.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    pdf.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    pdf.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0);
                                    pdf.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0);
                                    pdf.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    pdf.AggiuntiTesto(39, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    pdf.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    pdf.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                    pdf.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale);
                                    pdf.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione);
                                    pdf.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda);
                                    pdf.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria);
                                    pdf.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));
                                    pdf.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    pdf.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    pdf.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    pdf.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));
                                    pdf.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                    pdf.AggiuntiTesto(17, 49, rigo.INAILQualifica);

                                    // The INAIL position code goes through scrivalternato with 11
                                    // instead of formattavalore. It is written one column after
                                    // the qualification at 17.
                                    pdf.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT, 11));
                                    if (rigo.INAILDataInizio != null)
                                    {
                                        // Only day and month of the INAIL dates are printed, each
                                        // as two digits in separate boxes. For example, 5 July
                                        // gives "05" at column 42 and "07" at column 45. The year
                                        // is not written.
                                        pdf.AggiuntiTesto(42, 49, ((DateTime)rigo.INAILDataInizio).Day.ToString("00"));
                                        pdf.AggiuntiTesto(45, 49, ((DateTime)rigo.INAILDataInizio).Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine != null)
                                    {
                                        pdf.AggiuntiTesto(51, 49, ((DateTime)rigo.INAILDataIFine).Day.ToString("00"));
                                        pdf.AggiuntiTesto(54, 49, ((DateTime)rigo.INAILDataIFine).Month.ToString("00"));
                                    }
                                    pdf.AggiuntiTesto(61, 49, rigo.INAILCodiceComune);
                                    pdf.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));
                                    pdf.AggiuntiTesto(18, 54, formattavalore(rigo.TFRSommeAnno, 6));
                                    pdf.AggiuntiTesto(29, 54, formattavalore(rigo.TFRAccontiAnno, 6));
                                    pdf.AggiuntiTesto(40, 54, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    pdf.AggiuntiTesto(50, 54, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    pdf.AggiuntiTesto(60, 54, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    pdf.AggiuntiTesto(18, 56, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    pdf.AggiuntiTesto(29, 56, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    pdf.AggiuntiTesto(40, 56, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    pdf.AggiuntiTesto(50, 56, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    pdf.AggiuntiTesto(60, 56, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    pdf.AggiuntiTesto(18, 58, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    pdf.AggiuntiTesto(29, 58, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    pdf.AggiuntiTesto(40, 58, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                    pdf.AggiuntiTesto(50, 58, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));
                                    contapagine++;
                                    pdf.NuovaPagina();
                                    pdf.AggiuntiTesto(16, 3, ldpercipientestampa.CodiceFiscale);
                                    pdf.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Annotations are printed only on the fourth page of row 1.
                                    // Later rows get a fourth page that carries just the header.
                                    if (rigo.Rigo == 1)
                                    {
                                        // Annotation lines start on row 7. A line printed on row
                                        // 64 triggers a continuation page. The first page holds
                                        // rows 7 to 64, that is 58 lines. Because riga is reset to
                                        // 7 and then incremented, each continuation page starts on
                                        // row 8 and holds 57 lines.
                                        int riga = 7;
                                        // Annotations are narrowed to this row's Id770 and turned
                                        // into printable lines by PreparaNoteCUD before placement.
                                        foreach (string annotazione in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(annotazioni770.Where(x => x.Id770 == rigo.Id770))))
                                        {
                                            pdf.AggiuntiTesto(16, riga, annotazione);
                                            if (riga == 64)
                                            {
                                                // "SEGUE..." is pushed right by 47 spaces, 55
                                                // characters in all, on row 65, just below the last
                                                // annotation line. The full instance, with this
                                                // row's four pages, is then appended to the merge
                                                // before a fresh "ANNOTAZIONI" template replaces it.
                                                pdf.AggiuntiTesto(16, 65, (new string(' ', 47)) + "SEGUE...");
                                                Pdf.AggiungiPdf(pdf.StreamPdf());
                                                contapagine++;
                                                riga = 7;
                                                pdf = new ClonePdf("ANNOTAZIONI");
                                                // Continuation pages show only the tax code, at
                                                // column 29 instead of 16, with no row number. The
                                                // remaining annotations continue on them.
                                                pdf.AggiuntiTesto(29, 3, ldpercipientestampa.CodiceFiscale);
                                            }
                                            riga++;
                                        }
                                    }
                                    // Appends whatever instance is current: the full four-page
                                    // row, or the last annotation continuation page if the notes
                                    // overflowed.
                                    Pdf.AggiungiPdf(pdf.StreamPdf());
                                    // With front-and-back printing on, a blank page follows any
                                    // copy-row that leaves the counter odd. The next record or
                                    // copy then starts on a fresh sheet. The padding page itself
                                    // is not counted.
                                    if (swFronteRetroCUD && contapagine % 2 != 0)
                                        Pdf.AggiungiPdf(PdfVuota.StreamPdf());
                                }
                            }
                        }
                        // The 8-per-mille page is added once per header record, after all copies
                        // and rows of that record. It depends only on sw8PermilleCUD, not on the
                        // copy switches.
                        if (sw8PermilleCUD)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + ldpercipientestampa.Cognome + " " + ldpercipientestampa.Nome + " 8 per Mille";
                            ClonePdf pdf = new ClonePdf("8PERMILLE" + anno.ToString());
                            // A fresh blank template is assigned to PdfVuota here. Later
                            // front-and-back padding uses this new instance.
                            PdfVuota = new ClonePdf("VUOTA");
                            pdf.AggiuntiTesto(15, 14, ldaziendastampa.CodiceFiscale);
                            pdf.AggiuntiTesto(15, 20, ldpercipientestampa.CodiceFiscale);
                            pdf.AggiuntiTesto(15, 24, ldpercipientestampa.Cognome);
                            pdf.AggiuntiTesto(40, 24, ldpercipientestampa.Nome);
                            pdf.AggiuntiTesto(68, 24, ldpercipientestampa.Sesso);
                            // The birth date string is split on spaces and its first three parts
                            // are printed in separate boxes. For example, "07 11 1980" gives "07",
                            // "11" and "1980". It must hold at least three space-separated parts,
                            // or indexing data[2] throws.
                            string[] data = ldpercipientestampa.DataNascita.Split(' ');
                            pdf.AggiuntiTesto(15, 28, data[0]);
                            pdf.AggiuntiTesto(19, 28, data[1]);
                            pdf.AggiuntiTesto(23, 28, data[2]);
                            pdf.AggiuntiTesto(29, 28, ldpercipientestampa.ComuneNascita);
                            pdf.AggiuntiTesto(66, 28, ldpercipientestampa.ProvinciaNascita);
                            Pdf.AggiungiPdf(pdf.StreamPdf());
                        }
                    }
                }
                // Gestione CU LAVORO AUTONOMO
                if (swCULA)
                {
                    // Self-employment headers and rows are loaded for each company that passes
                    // through here, using the selected AziendaStampa rather than the loop's
                    // company. They are then filtered to the current company below.
                    ObservableCollection<Latestata770> latestata = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ladettaglio = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out latestata, out ladettaglio);
                    if (latestata != null && latestata.Count > 0)
                    {
                        // Records flagged swExtracomunitari or swSoggettoEstero are left out of
                        // this print. The rest are printed in Progressivo order.
                        foreach (Latestata770 progressivola in latestata.Where(x => x.IdAzienda == aziendadastampare.Id && x.swExtracomunitari == false && x.swSoggettoEstero == false).OrderBy(x => x.Progressivo))
                        {
                            // Recipient data is reloaded for every record here, with no caching.
                            // Bridator special categories are attached before the pages are built.
                            ldpercipientestampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            // Special categories are looked up by the header record's Id and
                            // attached to the freshly loaded recipient before any page for it is
                            // built.
                            ldpercipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                            // For each self-employment row, row 1 is first given an anagrafica
                            // page with an empty copy label and no employment header.
                            // StampaCULA2019 then builds the row's pages. This section adds no
                            // blank padding pages itself.
                            foreach (Ladettaglio770 rigoLa in ladettaglio.Where(x => x.Id770 == progressivola.Id770 && x.IdAnagrafica == progressivola.IdAnagrafica).OrderBy(x => x.Rigo))
                            {
                                if (rigoLa.Rigo == 1)
                                    Pdf.AggiungiPdf(AnagraficaCU(string.Empty, anno, ldaziendastampa, null, ldpercipientestampa));
                                Pdf.AggiungiPdf(StampaCULA2019(ldpercipientestampa, rigoLa, true).StreamPdf());
                            }
                        }
                    }
                }
            }
            // The merge holds every company's pages in the order they were appended. It may be
            // empty when nothing matched.
            return Pdf;
        }
    }
}
