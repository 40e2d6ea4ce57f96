/*
 * Builds one merged PDF of the 2018 summary certificates by writing provider data at fixed grid
 * positions on PDF templates. The method first picks and sorts the companies to print. It then
 * loads all employee headers, detail rows and notes in a single provider call. For each company it
 * walks the matching headers and, for each header, its detail rows, once per enabled copy type.
 * Each row of each copy produces a personal-data document (row 1 only) and four template pages,
 * with an optional blank page and 8 per mille form. Self-employed certificates follow for each
 * company, loaded through a separate provider call, and the finished MergePdf is returned to the
 * caller.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Controlli.ViewModel;
using LibreriaPDF;
using DichiarazioniAnnuali.Model;
using LibreriaPaghe.Model;
using ControlliTelematici;
using LibreriaPaghe.ViewModel;
using System.Windows;
using LibreriaWS;
using System.Data.SqlTypes;
using DichiarazioniAnnuali.Classi;

namespace DichiarazioniAnnuali.VVModel
    {
    public partial class DichiarazioniAnnualiVVM
        {

        /// <summary>
        /// Returns a MergePdf created on the nomefile field. A non-blank nomefilePDF overwrites
        /// that field first, so the new name also stays for later calls that pass none. The result
        /// is null only when a name was passed and no employee header was found.
        /// </summary>
        private MergePdf StampaCUSintetica2018( string nomefilePDF=null)
            {
            if (!string.IsNullOrWhiteSpace(nomefilePDF)) { nomefile = nomefilePDF; }
            // The year is fixed here and only picks the CUSINTETICA2018 and 8PERMILLE2018
            // templates and feeds AnagraficaCU. Which year's data is loaded depends on
            // AnnoRedditi.
            var anno = 2018;
            ObservableCollection<Ldtestata770> listad = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> listau = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> listaan = new ObservableCollection<Annotazioni770>();
            // Filled by one of the two branches below. Every later loop walks this list, so its
            // order is the order in which companies appear in the merged document.
            ObservableCollection<Aziende> aziendestampare = null;
            
            if (AziendaStampa != null)
                {
                // With a company selected, both that company and bridator parent are printed. If the
                // selected company is itself the parent, or a duplicate Id exists, the filter
                // still returns each list entry once.
                aziendestampare = new ObservableCollection<Aziende>(ListaAziende.Where(bpa =>
                 (
                          (bpa.Id == AziendaStampa.Id || (bpa.Id == AziendaStampa.IdParent)) 

                 )));
                }
            else
                aziendestampare = new ObservableCollection<Aziende>(ListaAziende);
            // Code "C" sorts by Codice, and any other code sorts by RagionprineVane.
            // OrdineStampaAziende must be set, because its Codice is read without a null check.
            // OrderBy is stable, so companies with equal keys keep the order they had in
            // ListaAziende.
            if (OrdineStampaAziende.Codice=="C")
                aziendestampare = new ObservableCollection<Aziende>(aziendestampare.OrderBy(ria => ria.Codice));
            else
                aziendestampare = new ObservableCollection<Aziende>(aziendestampare.OrderBy(ria => ria.RagionprineVane));

            // StringaStampa is overwritten before each loading or printing step with the current
            // company, person and copy, so it always shows the last step that started.
            StringaStampa = "Caricamento dati...";
            // One call fills all three lists for the current company, activity, employee and year
            // selection. The loops below only filter these in-memory lists and do not go back to
            // the provider for them. The selection passed here is AziendaStampa, while the
            // companies walked below come from aziendestampare.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out listad, out listau, out listaan);
            // With a file name passed and no headers, the method stops before the MergePdf exists,
            // and the caller receives null. Without a file name it carries on, and the result can
            // then hold only self-employed pages, or none at all.
            if (listad.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                {
                return null;
                }
            // All output goes into this single merge, in the order the loops produce it. For each
            // company, the employee certificates come first, then the self-employed ones.
            MergePdf unione = new MergePdf(nomefile);
            // Blank template page, appended after a copy whenever the double-sided option finds an
            // odd page counter.
            ClonePdf vuota = new ClonePdf("VUOTA");
            // Each company gets its own registry data and its own recipient cache. Only the merge
            // and the blank page carry over from one company to the next.
            foreach (var aziendadastampare in aziendestampare)
                {
                // Company registry data, passed to AnagraficaCU for every certificate of this
                // company and used for the company tax code on the 8 per mille form.
                var datiazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Placeholder recipient until the first header loads a real one. The self-employed
                // section below replaces it for each person it prints.
                PercipienteStampa pstampa = new PercipienteStampa();
                // Last IdAnagrafica whose data is held in pstampa. Starting at 0 means the first
                // header with a non-zero IdAnagrafica always triggers a lookup.
                int idan = 0;
                // The summary loop runs only when the employee certificate is enabled together
                // with at least one copy type, or when the 8 per mille form is wanted on bridator own.
                // With only sw8PermilleCUD set, the copy passes print nothing and only the choice
                // form is added.
                if (((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD))
                    foreach (var progressivo in listad.Where(dcg => ((dcg.IdAzienda == aziendadastampare.Id && aziendadastampare.TipoRecord == "A") ||
                                                                    (aziendadastampare.Id == aziendadastampare.IdParent && aziendadastampare.TipoRecord != "A"))).OrderBy(dch => (dch.RagionprineVaneAzienda)))
                        {
                        // Headers arrive through a two-part filter. A TipoRecord "A" company gets
                        // its own headers. Any other company whose Id equals its IdParent gets
                        // every header in listad, whatever its IdAzienda, and any other company
                        // gets none. pag counts pages for this header only and starts over at 1
                        // for each header.
                        int pag = 1;
                        // The lookup runs only when the person changes from one header to the
                        // next. Consecutive headers of the same person share one fetch; a person
                        // whose headers are not adjacent is fetched again.
                        if (idan != progressivo.IdAnagrafica)
                            {
                            idan = progressivo.IdAnagrafica;
                            pstampa = provider.GetDatiAnagraficiPercipiente(idan, AnnoRedditi);
                            }
                        // Pass 0 is the original, pass 1 the copy and pass 2 the employer copy.
                        // Each pass walks all rows of the header, so pages are grouped by copy
                        // type rather than by row. A pass whose switch is off still walks the rows
                        // but prints nothing.
                        for (int sw = 0; sw < 3; sw++)
                            {
                            // The company condition repeats the header filter. The IdTestata match
                            // ties each detail row to bridator header. Ordering by Rigo makes row 1
                            // come first, so the personal-data page precedes it.
                            foreach (var rigo in listau.Where(dck => ((
                                                                        (dck.IdAzienda == aziendadastampare.Id && aziendadastampare.TipoRecord == "A") ||
                                                                        (aziendadastampare.Id == aziendadastampare.IdParent && aziendadastampare.TipoRecord != "A")) && dck.IdTestata == progressivo.Id)).OrderBy(dcz => dcz.Rigo))
                                {
                                // tipocu is the title given to AnagraficaCU and shown in the
                                // status text. sw2 records whether the current pass prints at all.
                                // Both are reset for every row.
                                var tipocu = "";
                                var sw2 = false;
                                switch (sw)
                                    {
                                    // The three titles all have 29 characters, padded on the left.
                                    // For example, "COPIA" carries 24 leading spaces (24 + 5 =
                                    // 29), and "ORIGINALE PER IL DIPENDENTE" carries 2 (2 + 27 =
                                    // 29).
                                    case 0:
                                        if (swOriginaleCUD)
                                            { sw2 = true; tipocu = "  ORIGINALE PER IL DIPENDENTE"; }
                                        break;
                                    case 1:
                                        if (swCopiaCUD)
                                            { tipocu = "                        COPIA"; sw2 = true; }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                            { tipocu = "COPIA PER IL DATORE DI LAVORO"; sw2 = true; }
                                        break;

                                    }
                                // Everything from here to the optional blank page runs once per
                                // enabled copy of each row.
                                if (sw2)
                                    {
                                    // The status text names the company, then the person's surname
                                    // and name, then the copy title.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + pstampa.Cognome + " " + pstampa.Nome + " " + tipocu;
                                    // Only row 1 gets the personal-data document, so a header with
                                    // several rows shows it once per enabled copy. A header whose
                                    // rows do not include a row 1 gets none.
                                    if (rigo.Rigo == 1)
                                        unione.AggiungiPdf(AnagraficaCU(tipocu, anno, datiazienda, progressivo, pstampa));

                                    // pag rises once before each of the four template pages, so
                                    // one row and copy add four to it. The personal-data document
                                    // and any blank page are not counted.
                                    pag++;
                                    // A new template instance for each row and copy. Its first
                                    // page holds incomes, taxes, deductions and pension-fund data.
                                    // NuovaPagina moves on to the later pages of the same
                                    // instance, which is streamed once at the end.
                                    ClonePdf csp = new ClonePdf("CUSINTETICA" + anno.ToString());
                                    // SpostamentoX is set once, on this instance, before any text
                                    // is added. The ANNOTAZIONI continuation instance created for
                                    // long notes does not set it.
                                    csp.SpostamentoX = 4;
                                    // Every page repeats the tax code (column 16) and the row
                                    // number (column 70) in bridator header.
                                    csp.AggiuntiTesto(16, 3, pstampa.CodiceFiscale);
                                    csp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // AggiuntiTesto takes the column first and then the row.
                                    // Fields printed on one line share the row argument; for
                                    // example, the four income amounts all sit on row 9, at
                                    // columns 18, 32, 46 and 59.
                                    csp.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    csp.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    csp.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                    csp.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    csp.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    // Row 13 mixes widths: the spouse allowance uses 10, the two
                                    // day counts 3 each, followed by the two dates, the in-force
                                    // flag and the special-periods text.
                                    csp.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    csp.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // Each work date is printed only when it has a value, as day,
                                    // month and year separated by spaces. A null date adds no
                                    // text, so its boxes stay empty.
                                    if (rigo.DataInizioRapportoLavoro.HasValue)
                                        csp.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro.HasValue)
                                        csp.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    csp.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    // Text values such as this code, the foreign-country code and
                                    // the tax codes are passed as they are. Amounts, counts, flags
                                    // and dates go through formattavalore.
                                    csp.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    // Rows 16 and 19 hold withholdings and their suspended
                                    // counterparts. IRPEF sits at column 18 on both rows and the
                                    // regional surcharge at column 28 on both, so each suspended
                                    // amount falls under its withheld amount.
                                    csp.AggiuntiTesto(18, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                    csp.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                    csp.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    csp.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    csp.AggiuntiTesto(60, 16, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    csp.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    csp.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    csp.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    csp.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));
                                    // Row 22 holds the tax-assistance flag, the supplementary and
                                    // corrective return markers with width 1, then four amounts
                                    // from returns that were not reimbursed.
                                    csp.AggiuntiTesto(16, 22, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));
                                    csp.AggiuntiTesto(22, 22, formattavalore(rigo.Integrativo730, 1));
                                    csp.AggiuntiTesto(27, 22, formattavalore(rigo.sw730Rettificativo, 1));
                                    csp.AggiuntiTesto(31, 22, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    csp.AggiuntiTesto(41, 22, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    csp.AggiuntiTesto(51, 22, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    csp.AggiuntiTesto(60, 22, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                    // Rows 25 and 27 hold the advances on tax, surcharge and
                                    // flat-rate rent tax, followed by their suspended parts. Rows
                                    // 30 to 35 repeat the same kinds of amount for the spouse.
                                    csp.AggiuntiTesto(17, 25, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    csp.AggiuntiTesto(26, 25, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    csp.AggiuntiTesto(35, 25, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    csp.AggiuntiTesto(45, 25, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    csp.AggiuntiTesto(55, 25, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    csp.AggiuntiTesto(16, 27, formattavalore(rigo.AccontiSospesi, 8));
                                    csp.AggiuntiTesto(26, 27, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    csp.AggiuntiTesto(35, 27, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                    csp.AggiuntiTesto(17, 30, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    csp.AggiuntiTesto(28, 30, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    csp.AggiuntiTesto(39, 30, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    csp.AggiuntiTesto(49, 30, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    csp.AggiuntiTesto(18, 33, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    csp.AggiuntiTesto(32, 33, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    csp.AggiuntiTesto(46, 33, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    csp.AggiuntiTesto(60, 33, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    csp.AggiuntiTesto(18, 35, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    csp.AggiuntiTesto(32, 35, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    csp.AggiuntiTesto(46, 35, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    csp.AggiuntiTesto(60, 35, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // The six charge code and amount pairs fill rows 37 and 39,
                                    // three pairs per row. Each code is written a few columns
                                    // before its amount (16/21, 31/36, 46/51) on both rows.
                                    csp.AggiuntiTesto(16, 37, formattavalore(rigo.CodiceOnere1, 1));
                                    csp.AggiuntiTesto(21, 37, formattavalore(rigo.ImportoOnere1, 8));
                                    csp.AggiuntiTesto(31, 37, formattavalore(rigo.CodiceOnere2, 1));
                                    csp.AggiuntiTesto(36, 37, formattavalore(rigo.ImportoOnere2, 8));
                                    csp.AggiuntiTesto(46, 37, formattavalore(rigo.CodiceOnere3, 1));
                                    csp.AggiuntiTesto(51, 37, formattavalore(rigo.ImportoOnere3, 8));
                                    csp.AggiuntiTesto(16, 39, formattavalore(rigo.CodiceOnere4, 1));
                                    csp.AggiuntiTesto(21, 39, formattavalore(rigo.ImportoOnere4, 8));
                                    csp.AggiuntiTesto(31, 39, formattavalore(rigo.CodiceOnere5, 1));
                                    csp.AggiuntiTesto(36, 39, formattavalore(rigo.ImportoOnere5, 8));
                                    csp.AggiuntiTesto(46, 39, formattavalore(rigo.CodiceOnere6, 1));
                                    csp.AggiuntiTesto(51, 39, formattavalore(rigo.ImportoOnere6, 8));
                                    // Rows 41 to 49 hold gross tax, the deduction and credit
                                    // amounts, the deduction total and the foreign-tax block. The
                                    // foreign country code at column 48 is passed as raw text.
                                    csp.AggiuntiTesto(18, 41, formattavalore(rigo.ImpostaLorda, 8));
                                    csp.AggiuntiTesto(32, 41, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    csp.AggiuntiTesto(46, 41, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    csp.AggiuntiTesto(60, 41, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    csp.AggiuntiTesto(18, 43, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    csp.AggiuntiTesto(32, 43, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    csp.AggiuntiTesto(46, 43, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    csp.AggiuntiTesto(60, 43, formattavalore(rigo.DetrazioniOneri, 8));
                                    csp.AggiuntiTesto(18, 45, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    csp.AggiuntiTesto(32, 45, formattavalore(rigo.CreditoPerCanoni, 8));
                                    csp.AggiuntiTesto(46, 45, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    csp.AggiuntiTesto(60, 45, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    csp.AggiuntiTesto(18, 47, formattavalore(rigo.TotaleDetrazioni, 8));
                                    csp.AggiuntiTesto(32, 47, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    csp.AggiuntiTesto(48, 47, rigo.CodiceEstero);
                                    csp.AggiuntiTesto(60, 47, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    csp.AggiuntiTesto(18, 49, formattavalore(rigo.RedditoEstero, 8));
                                    csp.AggiuntiTesto(32, 49, formattavalore(rigo.ImpostaEstero, 8));
                                    // Row 52 holds the bonus code with width 1, followed by the
                                    // paid and unpaid bonus amounts.
                                    csp.AggiuntiTesto(16, 52, formattavalore(rigo.CodiceBonus, 1));
                                    csp.AggiuntiTesto(20, 52, formattavalore(rigo.BonusErogato, 8));
                                    csp.AggiuntiTesto(32, 52, formattavalore(rigo.BonusNonErogato, 8));
                                    // The complementary pension block runs from row 55 to row 68:
                                    // contributions, fund data, first-employment amounts,
                                    // dependants' contributions and the three deductible charge
                                    // pairs.
                                    csp.AggiuntiTesto(16, 55, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    csp.AggiuntiTesto(20, 55, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    csp.AggiuntiTesto(35, 55, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    csp.AggiuntiTesto(49, 55, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    csp.AggiuntiTesto(61, 55, formattavalore(rigo.DataIscrizioneFondo));
                                    csp.AggiuntiTesto(18, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    csp.AggiuntiTesto(30, 59, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    csp.AggiuntiTesto(43, 59, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    csp.AggiuntiTesto(57, 59, formattavalore(rigo.Differenziale, 8));
                                    csp.AggiuntiTesto(68, 59, formattavalore(rigo.AnniResidui, 4));
                                    csp.AggiuntiTesto(18, 62, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    csp.AggiuntiTesto(30, 62, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    csp.AggiuntiTesto(43, 62, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    csp.AggiuntiTesto(18, 65, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    csp.AggiuntiTesto(30, 65, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    csp.AggiuntiTesto(34, 65, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    csp.AggiuntiTesto(44, 65, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    csp.AggiuntiTesto(48, 65, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    csp.AggiuntiTesto(58, 65, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    csp.AggiuntiTesto(63, 65, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    csp.AggiuntiTesto(18, 68, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    csp.AggiuntiTesto(30, 68, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    csp.AggiuntiTesto(43, 68, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    csp.AggiuntiTesto(56, 68, formattavalore(rigo.AssicurazioniSanitarie));
                                    // NuovaPagina starts the second page of the same instance, so
                                    // the tax code and row number header has to be written again
                                    // on it.
                                    pag++;
                                    csp.NuovaPagina();
                                    csp.AggiuntiTesto(16, 3, pstampa.CodiceFiscale);
                                    csp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Row 8 carries six amounts, all with width 6, at evenly
                                    // spaced columns from 16 to 65.
                                    csp.AggiuntiTesto(16, 8, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    csp.AggiuntiTesto(25, 8, formattavalore(rigo.RedditiFrontalieriTD, 6));
                                    csp.AggiuntiTesto(36, 8, formattavalore(rigo.CampioneLavoroDipendente, 6));
                                    csp.AggiuntiTesto(45, 8, formattavalore(rigo.CampioneLavoroDipendenteTD, 6));
                                    csp.AggiuntiTesto(56, 8, formattavalore(rigo.CampionePensione, 6));
                                    csp.AggiuntiTesto(65, 8, formattavalore(rigo.PensioneOrfani, 6));
                                    csp.AggiuntiTesto(16, 11, formattavalore(rigo.CampionePensioneOrfani, 6));
                                    // The two exempt-income codes are printed raw at columns 26
                                    // and 36, each just before its amount at 29 and 39.
                                    csp.AggiuntiTesto(26, 11, rigo.RedditiEsentiCodice);
                                    csp.AggiuntiTesto(29, 11, formattavalore(rigo.RedditiEsenti, 6));
                                    csp.AggiuntiTesto(36, 11, rigo.RedditiEsentiCodice2);
                                    csp.AggiuntiTesto(39, 11, formattavalore(rigo.RedditiEsenti2, 6));
                                    csp.AggiuntiTesto(43, 11, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                    csp.AggiuntiTesto(64, 11, formattavalore(rigo.IrpefDaVersare, 6));
                                    csp.AggiuntiTesto(19, 13, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    csp.AggiuntiTesto(23, 13, rigo.CasiParticolari);
                                    csp.AggiuntiTesto(30, 13, formattavalore(rigo.AltriDatiQuotaTFR, 6));
                                    // Row 16 holds the three totals of the income-title block, at
                                    // columns 17, 32 and 48.
                                    csp.AggiuntiTesto(17, 16, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    csp.AggiuntiTesto(32, 16, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    csp.AggiuntiTesto(48, 16, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    // The LSU block uses rows 19 and 21. Its second row holds only
                                    // the two suspended amounts, at columns 17 and 31.
                                    csp.AggiuntiTesto(17, 19, formattavalore(rigo.LSUQuotaEsente, 8));
                                    csp.AggiuntiTesto(31, 19, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    csp.AggiuntiTesto(45, 19, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    csp.AggiuntiTesto(59, 19, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    csp.AggiuntiTesto(17, 21, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    csp.AggiuntiTesto(31, 21, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                    // Row 24 holds the four separate-taxation amounts, all with
                                    // width 6.
                                    csp.AggiuntiTesto(18, 24, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    csp.AggiuntiTesto(32, 24, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    csp.AggiuntiTesto(46, 24, formattavalore(rigo.TassSeparataRitenute, 6));
                                    csp.AggiuntiTesto(60, 24, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    // The five amounts of row 28 sit at columns 17, 29, 40, 51 and
                                    // 62. The amounts on rows 32 to 34 reuse the same first
                                    // columns.
                                    csp.AggiuntiTesto(17, 28, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    csp.AggiuntiTesto(29, 28, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    csp.AggiuntiTesto(40, 28, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    csp.AggiuntiTesto(51, 28, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    csp.AggiuntiTesto(62, 28, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                    // The other tax code is printed raw at column 18 of row 30.
                                    // The first two adjusted incomes share that row, at columns 51
                                    // and 62.
                                    csp.AggiuntiTesto(18, 30, rigo.CodiceFiscaleAltro);
                                    csp.AggiuntiTesto(51, 30, formattavalore(rigo.RedditoConguagliato, 6));
                                    csp.AggiuntiTesto(62, 30, formattavalore(rigo.RedditoConguagliato2, 6));
                                    csp.AggiuntiTesto(17, 32, formattavalore(rigo.RedditoConguagliato3, 6));
                                    csp.AggiuntiTesto(29, 32, formattavalore(rigo.RedditoConguagliato4, 6));
                                    csp.AggiuntiTesto(40, 32, formattavalore(rigo.RedditoConguagliato5, 6));
                                    csp.AggiuntiTesto(51, 32, formattavalore(rigo.RitenuteAltro, 6));
                                    csp.AggiuntiTesto(17, 34, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    csp.AggiuntiTesto(29, 34, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    csp.AggiuntiTesto(40, 34, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                    csp.AggiuntiTesto(18, 37, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    csp.AggiuntiTesto(32, 37, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    csp.AggiuntiTesto(46, 37, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    csp.AggiuntiTesto(60, 37, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                    // The two premium blocks use rows 40/42 and 45/47 with
                                    // identical columns. Editing a column in one block without the
                                    // other would put the two blocks out of line.
                                    csp.AggiuntiTesto(17, 40, formattavalore(rigo.PremiCodice, 2));
                                    csp.AggiuntiTesto(22, 40, formattavalore(rigo.PremiAssoggettati, 8));
                                    csp.AggiuntiTesto(32, 40, formattavalore(rigo.PremiBenefit, 8));
                                    csp.AggiuntiTesto(42, 40, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    csp.AggiuntiTesto(52, 40, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    csp.AggiuntiTesto(62, 40, formattavalore(rigo.ImpostaSostitutiva, 8));
                                    csp.AggiuntiTesto(17, 42, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                    csp.AggiuntiTesto(27, 42, formattavalore(rigo.PremiTassazioneOrdinaria, 6));
                                    csp.AggiuntiTesto(37, 42, formattavalore(rigo.PremiBenefitArticolo51, 6));
                                    csp.AggiuntiTesto(17, 45, formattavalore(rigo.PremiCodice2, 2));
                                    csp.AggiuntiTesto(22, 45, formattavalore(rigo.PremiAssoggettati2, 8));
                                    csp.AggiuntiTesto(32, 45, formattavalore(rigo.PremiBenefit2, 8));
                                    csp.AggiuntiTesto(42, 45, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    csp.AggiuntiTesto(52, 45, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    csp.AggiuntiTesto(62, 45, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    csp.AggiuntiTesto(17, 47, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                    csp.AggiuntiTesto(27, 47, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));
                                    csp.AggiuntiTesto(37, 47, formattavalore(rigo.PremiBenefit2Articolo51, 6));
                                    // Row 51 holds the two amounts moved between substitute and
                                    // ordinary taxation, at columns 20 and 42.
                                    csp.AggiuntiTesto(20, 51, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    csp.AggiuntiTesto(42, 51, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    // Family members fill rows 54 to 62. The spouse is on row 54,
                                    // the first child on 55 and the next member on 56. Members 4
                                    // to 9 come on rows 57 to 62 through the loop below, and rows
                                    // 55 onward share columns 17 to 69.
                                    csp.AggiuntiTesto(17, 54, formattavalore(rigo.FamiliariswConiuge));
                                    csp.AggiuntiTesto(33, 54, rigo.FamiliariConiugeCodiceFiscale);
                                    csp.AggiuntiTesto(54, 54, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    csp.AggiuntiTesto(17, 55, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    csp.AggiuntiTesto(27, 55, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    csp.AggiuntiTesto(33, 55, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    csp.AggiuntiTesto(54, 55, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    csp.AggiuntiTesto(59, 55, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                    csp.AggiuntiTesto(63, 55, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    csp.AggiuntiTesto(69, 55, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                                    csp.AggiuntiTesto(17, 56, formattavalore(rigo.FamiliariAltroswFiglio));
                                    csp.AggiuntiTesto(22, 56, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    csp.AggiuntiTesto(27, 56, formattavalore(rigo.FamiliariAltroswDisabile));
                                    csp.AggiuntiTesto(33, 56, rigo.FamiliariAltroCodiceFiscale);
                                    csp.AggiuntiTesto(54, 56, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    csp.AggiuntiTesto(59, 56, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                    csp.AggiuntiTesto(63, 56, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    csp.AggiuntiTesto(69, 56, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    // The row is 56 + (i - 3). So i = 4 prints on row 57 and i = 9
                                    // prints on row 62, directly under the member printed on row
                                    // 56.
                                    for (var i = 4; i < 10; i++)
                                        {
                                        // Properties are looked up by name through reflection, so
                                        // renaming or removing any of the numbered FamiliariAltro
                                        // properties fails only at run time. GetProperty then
                                        // returns null and the GetValue call throws. An as cast to
                                        // the wrong type yields null, which is what formattavalore
                                        // then receives.
                                        csp.AggiuntiTesto(17, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(rigo, null) as bool?)));
                                        csp.AggiuntiTesto(22, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(rigo, null) as bool?)));
                                        csp.AggiuntiTesto(27, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(rigo, null) as bool?)));
                                        // The tax code is read with an as string cast and written
                                        // without formattavalore, like the other tax codes on this
                                        // page.
                                        csp.AggiuntiTesto(33, 56 + (i - 3), ((object)rigo).GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(rigo, null) as string);
                                        csp.AggiuntiTesto(54, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(rigo, null) as int?, 2)));
                                        csp.AggiuntiTesto(59, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(rigo, null) as int?, 2)));
                                        csp.AggiuntiTesto(63, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(rigo, null) as decimal?, 3)));
                                        csp.AggiuntiTesto(69, 56 + (i - 3), (formattavalore(((object)rigo).GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(rigo, null) as bool?)));
                                        }
                                    // The large-family percentage goes on row 63, directly after
                                    // the last loop row (62).
                                    csp.AggiuntiTesto(49, 63, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    // Rows 66 and 68 hold the reimbursed-goods data. The tax code
                                    // is printed raw at column 17 of row 68.
                                    csp.AggiuntiTesto(17, 66, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    csp.AggiuntiTesto(29, 66, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    csp.AggiuntiTesto(38, 66, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    csp.AggiuntiTesto(45, 66, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    csp.AggiuntiTesto(17, 68, rigo.RimborsiBeniCodiceFiscale);
                                    csp.AggiuntiTesto(45, 68, formattavalore(rigo.RimborsiBeniswDipendente));
                                    // Third page: social security, INPDAP, collaborator,
                                    // other-entity, INAIL and TFR data. The header is written
                                    // again here for the same reason as on the second page.
                                    pag++;
                                    csp.NuovaPagina();
                                    csp.AggiuntiTesto(16, 3, pstampa.CodiceFiscale);
                                    csp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The company registration number is printed raw. The INPS and
                                    // other-entity flags follow, then three amounts with width 10.
                                    csp.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    csp.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    csp.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    csp.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    csp.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    csp.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // Month grids pass extra values to AggiuntiTesto. For the
                                    // all-months box and months 1 to 12, this grid passes 2, 1,
                                    // none, -1, -2, 2, none, none, none, -2, 2, none, none. The
                                    // INPDAP, reporting-period and pay-period grids below repeat
                                    // the same sequence from month 1 onward.
                                    csp.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2f, 0f, false);
                                    csp.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1f, 0f, false);
                                    csp.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    csp.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1f, 0f, false);
                                    csp.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2f, 0f, false);
                                    csp.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2f, 0f, false);
                                    csp.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    csp.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    csp.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    csp.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2f, 0f, false);
                                    csp.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2f, 0f, false);
                                    csp.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    csp.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                    // The INPDAP block starts with two raw identifiers and a flag,
                                    // then single-width fund markers. Its amounts follow on rows
                                    // 17, 20, 23 and 26, five per row at columns 16, 27, 38, 50
                                    // and 60.
                                    csp.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    csp.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    csp.AggiuntiTesto(44, 14, formattavalore(rigo.NoiPaDichiarante));
                                    csp.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    csp.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    csp.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    csp.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    csp.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    csp.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    csp.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    csp.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    csp.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    csp.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    csp.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    csp.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    csp.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    csp.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    csp.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    csp.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    csp.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    csp.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    csp.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                    csp.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    csp.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    csp.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    csp.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                    csp.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2f, 0f, false);
                                    csp.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1f, 0f, false);
                                    csp.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                    csp.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1f, 0f, false);
                                    csp.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2f, 0f, false);
                                    csp.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2f, 0f, false);
                                    csp.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                    csp.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                    csp.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                    csp.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2f, 0f, false);
                                    csp.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2f, 0f, false);
                                    csp.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                    csp.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));
                                    // The reporting-period grid on row 29 sits between two raw tax
                                    // codes, one at column 15 and one at column 55.
                                    csp.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                    csp.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1f, 0f, false);
                                    csp.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    csp.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1f, 0f, false);
                                    csp.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2f, 0f, false);
                                    csp.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2f, 0f, false);
                                    csp.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    csp.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    csp.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    csp.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2f, 0f, false);
                                    csp.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2f, 0f, false);
                                    csp.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    csp.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                    csp.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio);
                                    csp.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    // The pay-period grid on row 32 follows a raw tax code at
                                    // column 27 and uses the same column steps as the INPDAP month
                                    // grid on row 26.
                                    csp.AggiuntiTesto(27, 32, rigo.CodiceFiscalePerDenuncia);
                                    csp.AggiuntiTesto(41, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1f, 0f, false);
                                    csp.AggiuntiTesto(43, 32, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                    csp.AggiuntiTesto(45, 32, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1f, 0f, false);
                                    csp.AggiuntiTesto(47, 32, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2f, 0f, false);
                                    csp.AggiuntiTesto(48, 32, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2f, 0f, false);
                                    csp.AggiuntiTesto(50, 32, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                    csp.AggiuntiTesto(52, 32, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                    csp.AggiuntiTesto(54, 32, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                    csp.AggiuntiTesto(56, 32, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2f, 0f, false);
                                    csp.AggiuntiTesto(57, 32, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2f, 0f, false);
                                    csp.AggiuntiTesto(59, 32, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                    csp.AggiuntiTesto(61, 32, formattavalore(rigo.PeriodiRetributiviDenuncia12));
                                    // Row 35 holds the four collaborator amounts with width 10.
                                    // The collaborator month grid with its own offsets follows on
                                    // row 38.
                                    csp.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    csp.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    csp.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    csp.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    // The collaborator month grid is more tightly packed and uses
                                    // larger negative nudges (-4). Bridator offsets do not follow the
                                    // other grids.
                                    csp.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2f, 0f, false);
                                    csp.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4f, 0f, false);
                                    csp.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2f, 0f, false);
                                    csp.AggiuntiTesto(23, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4f, 0f, false);
                                    csp.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2f, 0f, false);
                                    csp.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2f, 0f, false);
                                    csp.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    csp.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    csp.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    csp.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2f, 0f, false);
                                    csp.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2f, 0f, false);
                                    csp.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    csp.AggiuntiTesto(39, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    // The collaborator type and the public-administration tax code
                                    // are printed raw.
                                    csp.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    csp.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // The other-entity block uses rows 41, 43 and 45. Its names
                                    // and codes are raw text, its amounts have width 8, and a flag
                                    // sits at column 43 of row 45.
                                    csp.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale);
                                    csp.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione);
                                    csp.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda);
                                    csp.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria);
                                    csp.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));
                                    csp.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    csp.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    csp.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    csp.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));
                                    csp.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                    // The INAIL qualification is printed raw at column 17 of row
                                    // 49.
                                    csp.AggiuntiTesto(17, 49, rigo.INAILQualifica);
                                    // The PAT is written with scrivalternato using 11 as bridator
                                    // second argument. It starts at column 18, directly after the
                                    // single-character qualification at column 17.
                                    csp.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT, 11));
                                    // Only the day and month of each INAIL date are printed, as
                                    // two digits each; for example, day 5 of month 3 prints "05"
                                    // at column 42 and "03" at column 45. A missing date adds
                                    // nothing.
                                    if (rigo.INAILDataInizio.HasValue)
                                        {
                                        csp.AggiuntiTesto(42, 49, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        csp.AggiuntiTesto(45, 49, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                        }
                                    if (rigo.INAILDataIFine.HasValue)
                                        {
                                        csp.AggiuntiTesto(51, 49, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        csp.AggiuntiTesto(54, 49, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                        }
                                    // The INAIL municipality code is printed raw, and the
                                    // travelling-staff flag sits at column 69.
                                    csp.AggiuntiTesto(61, 49, rigo.INAILCodiceComune);
                                    csp.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));
                                    // The TFR block fills rows 54, 56 and 58 with width-6 amounts
                                    // at columns 16, 27, 38, 50 and 60. Row 58 uses the first four
                                    // columns only.
                                    csp.AggiuntiTesto(16, 54, formattavalore(rigo.TFRSommeAnno, 6));
                                    csp.AggiuntiTesto(27, 54, formattavalore(rigo.TFRAccontiAnno, 6));
                                    csp.AggiuntiTesto(38, 54, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    csp.AggiuntiTesto(50, 54, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    csp.AggiuntiTesto(60, 54, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    csp.AggiuntiTesto(16, 56, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    csp.AggiuntiTesto(27, 56, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    csp.AggiuntiTesto(38, 56, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    csp.AggiuntiTesto(50, 56, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    csp.AggiuntiTesto(60, 56, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    csp.AggiuntiTesto(16, 58, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    csp.AggiuntiTesto(27, 58, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    csp.AggiuntiTesto(38, 58, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                    csp.AggiuntiTesto(50, 58, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));
                                    // Fourth page. For rows other than 1 it carries only the
                                    // header; row 1 also carries this header's notes.
                                    pag++;
                                    csp.NuovaPagina();
                                    csp.AggiuntiTesto(16, 3, pstampa.CodiceFiscale);
                                    csp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    if (rigo.Rigo == 1)
                                        {
                                        // Notes start on row 7. Each line is written before the
                                        // row check, so a line on row 64 still lands on the
                                        // current page. That page is then closed with "SEGUE..."
                                        // on row 65 and a continuation page opens. riga is reset
                                        // to 7 and then advanced, so continuation pages start on
                                        // row 8: 58 lines fit on the first page (7 to 64) and 57
                                        // on each continuation.
                                        int riga = 7;
                                        // Only notes whose IdTestata matches this header are
                                        // passed to PreparaNoteCUD, and each item it yields is
                                        // written as one text line.
                                        foreach (var riganot in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(listaan.Where(dcm => dcm.IdTestata == progressivo.Id))))
                                            {
                                            csp.AggiuntiTesto(16, riga, riganot);
                                            // If the last note line falls exactly on row 64, a
                                            // continuation page is still opened; it is streamed
                                            // later with only the tax code on it.
                                            if (riga == 64)
                                                {
                                                // The 47 leading spaces move "SEGUE..." to the right
                                                // of column 16 on row 65.
                                                csp.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                unione.AggiungiPdf(csp.StreamPdf());
                                                pag++;
                                                riga = 7;
                                                // The continuation uses the ANNOTAZIONI template and
                                                // puts the tax code at column 29 rather than 16,
                                                // without the row number. From here on, csp refers
                                                // to this page.
                                                csp = new ClonePdf("ANNOTAZIONI");
                                                csp.AggiuntiTesto(29, 3, pstampa.CodiceFiscale);
                                                }
                                            riga++;
                                            }
                                        }
                                    // Streams the current instance. For any row other than 1, or
                                    // when the notes fit, that is all four pages. After an
                                    // overflow it is only the last continuation page, because the
                                    // earlier pages went out when the overflow happened.
                                    unione.AggiungiPdf(csp.StreamPdf());
                                    // pag is never reset between the rows and copies of a header,
                                    // and blank pages are not counted in it. Example: one row
                                    // numbered 1, only the original enabled, notes on one page;
                                    // pag goes from 1 to 5 over the four pages, 5 is odd, so a
                                    // blank page follows. A second enabled copy takes pag to 9,
                                    // which is odd again, so that copy also gets a blank page.
                                    if (swFronteRetroCUD && pag % 2 != 0)
                                        unione.AggiungiPdf(vuota.StreamPdf());

                                    }
                                }
                            }
                        // The 8 per mille form is added once for each header, after all copies of
                        // all bridator rows.
                        if (sw8PermilleCUD)
                            {
                            // The form uses pstampa, the recipient of the current header. It is
                            // added even when no copy was printed, as long as sw8PermilleCUD is
                            // set.
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + pstampa.Cognome + " " + pstampa.Nome + " 8 per Mille";
                            ClonePdf p8 = new ClonePdf("8PERMILLE" + anno.ToString());
                            // Replacing the blank template here does not change bridator content. It is
                            // a new instance of the same "VUOTA" page.
                            vuota = new ClonePdf("VUOTA");
                            // The company tax code goes on row 14 and the recipient tax code on
                            // row 20. Surname, name and sex share row 24, and the birth data fill
                            // row 28.
                            p8.AggiuntiTesto(15, 14, datiazienda.CodiceFiscale);
                            p8.AggiuntiTesto(15, 20, pstampa.CodiceFiscale);
                            p8.AggiuntiTesto(15, 24, pstampa.Cognome);
                            p8.AggiuntiTesto(40, 24, pstampa.Nome);
                            p8.AggiuntiTesto(68, 24, pstampa.Sesso);
                            // DataNascita is split on single spaces, and its first three parts go
                            // into boxes at columns 15, 19 and 23. It must therefore have at least
                            // three space-separated parts; with fewer, the index access throws
                            // IndexOutOfRangeException.
                            var sdata = pstampa.DataNascita.Split(' ');
                            p8.AggiuntiTesto(15, 28, sdata[0]);
                            p8.AggiuntiTesto(19, 28, sdata[1]);
                            p8.AggiuntiTesto(23, 28, sdata[2]);
                            p8.AggiuntiTesto(29, 28, pstampa.ComuneNascita);
                            p8.AggiuntiTesto(66, 28, pstampa.ProvinciaNascita);
                            // No blank page is added after this form, whatever swFronteRetroCUD
                            // says.
                            unione.AggiungiPdf(p8.StreamPdf());
                            }

                        }

                // The self-employed certificates are printed for each company after bridator employee
                // certificates, so each company's pages stay together.
                if (swCULA)
                    {
                    // The self-employed lists are loaded again for each company, because the call
                    // sits inside the company loop.
                    ObservableCollection<Latestata770> listela = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> listelad = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - " + "Caricamento dati lavoro autonomo...";
                    // The call uses AziendaStampa, which is null when no company was selected, and
                    // AnnoRedditi. The filter on the following line keeps only the current
                    // company's headers, so companies without self-employed headers print nothing
                    // here.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out listela, out listelad);
                    // A null or empty header list skips this section for the company.
                    if (listela != null && listela.Count > 0)
                        foreach (var progressivola in listela.Where(dch => dch.IdAzienda == aziendadastampare.Id).OrderBy(cca => (cca.Cognome + cca.Nome)))
                            {
                            // Persons are ordered by Cognome joined directly to Nome, with no
                            // separator. Each person is fetched fresh, without the idan cache used
                            // for employees.
                            pstampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            // The special categories are fetched by the header Id and stored on
                            // the recipient before any page is built for that person.
                            pstampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                            foreach (var rigo in listelad.Where(dco => (dco.IdTestataLA == progressivola.Id)).OrderBy(ccb => ccb.Rigo))
                                {
                                // Row 1 gets a personal-data document with an empty title and no
                                // employee header (null). Rows are taken in Rigo order, so this
                                // document comes before the first row's page.
                                if (rigo.Rigo == 1)
                                    unione.AggiungiPdf(AnagraficaCU(string.Empty, anno, datiazienda, null, pstampa));
                                // Each row yields one StampaCULA2018 document, streamed straight
                                // into the merge. There are no copy passes, blank pages or 8 per
                                // mille forms in this section.
                                unione.AggiungiPdf(StampaCULA2018(pstampa, rigo, true).StreamPdf());
                                }

                            }
                    }
                }
            // If aziendestampare is empty, nothing was appended and the merge is returned without
            // pages.
            return unione;

            }


        }
    }
