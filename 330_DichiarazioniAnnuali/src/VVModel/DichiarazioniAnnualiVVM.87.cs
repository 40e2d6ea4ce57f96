/*
 * Builds one merged PDF of 2020 CU certificates for the companies chosen in the view model.
 * StampaCUOrdinaria2020 picks the companies: only the one matching AziendaStampa, or every entry
 * of ListaAziende. It sorts them, then loads all header and detail rows for the selection in a
 * single provider call before any loop starts. For each company it may append a front page and a
 * text box. When swCULD and a copy flag are on, it writes each percipient's detail rows onto a
 * nine-page template clone, once per requested copy. When swCULA is on, it appends the
 * self-employed forms. Every page goes into one MergePdf in print order, and StringaStampa is kept
 * up to date as a progress text.
 */
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM:Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns the merged document without saving it. Every page is appended to mp through
        /// AggiungiPdf in print order, so the nesting of the loops below is exactly the page order
        /// of the output. Besides the provider, the method reads view-model state: the selection
        /// (AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi), OrdineStampaAziende,
        /// nomefile and the sw flags that choose which sections and which copies are produced.
        /// </summary>
        private LibreriaPDF.MergePdf StampaCUOrdinaria2020() {
            // The form year is fixed at 2020 and is separate from AnnoRedditi. It only builds the
            // template name ("CUORDINARIA" + anno gives "CUORDINARIA2020") and is passed to
            // AnagraficaCU. The data queries use AnnoRedditi or annoredditi instead.
            int anno = 2020;
            // These three collections only exist until GetDatiStampa replaces them through its out
            // arguments below. Declaring them up front gives the out call named targets of the
            // matching types.
            ObservableCollection<DichiarazioniAnnuali.Model.Ldtestata770> ldtestata = new ObservableCollection<DichiarazioniAnnuali.Model.Ldtestata770>();
            ObservableCollection<DichiarazioniAnnuali.Model.Lddettaglio770> ldpercipienti = new ObservableCollection<DichiarazioniAnnuali.Model.Lddettaglio770>();
            ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770> annotazioni = new ObservableCollection<DichiarazioniAnnuali.Model.Annotazioni770>();
            // Null until one of the two branches fills it. Both branches build a new
            // ObservableCollection from a query over ListaAziende, so the reordering done next
            // replaces this local collection and leaves ListaAziende as it is.
            ObservableCollection<GestioneAnagrafica.Model.Aziende> aziendestampare = null;
            if (AziendaStampa != null)
            {
                // With a company selected, only ListaAziende entries whose Id equals
                // AziendaStampa.Id are kept. If no entry matches, the collection is empty, the
                // company loop below never runs, and the returned document contains no company
                // pages.
                aziendestampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(from a in ListaAziende where a.Id == AziendaStampa.Id select a);
            }
            else aziendestampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(from a in ListaAziende select a);

            // Code "C" sorts companies by code. Any other value sorts them by business name
            // (RagionprineVane). OrdineStampaAziende must not be null here.
            if (OrdineStampaAziende.Codice == "C")
                aziendestampare =new ObservableCollection<GestioneAnagrafica.Model.Aziende>( aziendestampare.OrderBy(a => a.Codice));
            else
                aziendestampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(from a in aziendestampare orderby a.RagionprineVane select a);

            // Progress text shown while the bulk data loads. Inside the copy loop it is replaced
            // by the company name, the percipient name and the copy label, and in the
            // self-employed section by a loading message for that company.
            StringaStampa = "Caricamento dati...";
            // One call loads every header row (Ldtestata770) and detail row (Lddettaglio770) for
            // the whole selection. The selection is restricted by company, activity, employee and
            // year. The company loop never queries these rows again. It filters them in memory:
            // header rows by IdAzienda, then detail rows whose IdLdtestata770 equals the header
            // Id.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ldtestata, out ldpercipienti, out annotazioni);

            // The merged output is created once, named nomefile, and returned at the end, so every
            // section below appends to this same object. The blank "VUOTA" template created next
            // is reused for every padding page added in double-sided mode.
            LibreriaPDF.MergePdf mp = new LibreriaPDF.MergePdf(nomefile);
            //STAMPA CU CERTIFICAZIONI UNICHE
            LibreriaPDF.ClonePdf mpvuoto = new LibreriaPDF.ClonePdf("VUOTA");
        // Companies are handled one at a time in the sorted order. Each company's front matter,
        // employee certificates and self-employed forms are all appended before the next company
        // starts, so pages of different companies never interleave.
        foreach (GestioneAnagrafica.Model.Aziende aziendadastampare in aziendestampare)
            {
                // Counts the front-matter items added for this company: front page and text box,
                // so zero, one or two. It is reset for every company and is read only by the
                // double-sided padding check.
                int contapaginainseritefronte = 0;

                // Front matter is optional. With swFrontespizioCU off, the company's pages begin
                // directly with its certificates and no padding is considered.
                if (swFrontespizioCU) //stampa frontespizio e CT
                {
                    // A null result means there is no front page data for this company and year.
                    // In that case neither the front page nor the text box is printed, and the
                    // counter stays at zero.
                    DichiarazioniAnnuali.Model.FrontespizioCU frontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    //Aggiungo Frontespizio
                    if (frontespizio != null)
                    {
                        // The helper receives mp and appends its pages to it directly, so no
                        // return value is used here. The counter records the front page as one
                        // item.
                        StampaFrontespizioCU2020(mp, frontespizio, aziendadastampare);
                        contapaginainseritefronte++;
                    }
                    //Aggiungo CASELLA TESTO
                    if (frontespizio != null && frontespizio.swCT == true)
                    {
                        // The text box is printed only when the front page exists and swCT is
                        // true. Comparing the nullable flag with true treats a null flag as false.
                        StampaCT2015(mp, frontespizio, aziendadastampare);
                        contapaginainseritefronte++;
                    }
                    // In double-sided mode, a single front-matter item (a front page without a
                    // text box) is followed by one blank page, so the certificates start on a
                    // fresh sheet. With two items or none, nothing is added.
                    if (contapaginainseritefronte == 1 && swFronteRetroCUD) mp.AggiungiPdf(mpvuoto.StreamPdf());
                }
                //STAMPA CU
                DichiarazioniAnnuali.Model.AziendaStampa azi;
                // Starts as an empty percipient so it is never null. It is replaced when a header
                // row's IdAnagrafica changes, and again for every self-employed header in the
                // swCULA section.
                DichiarazioniAnnuali.Model.PercipienteStampa percstampa = new DichiarazioniAnnuali.Model.PercipienteStampa();
                // IdAnagrafica of the percipient currently held in percstampa. It is reset to 0
                // for each company, so the first header of a company always triggers a lookup,
                // unless that header's IdAnagrafica is itself 0.
                int idperc = 0;
                // Company data for the selected year. It is loaded once per company and passed to
                // AnagraficaCU in both the employee section and the self-employed section.
                azi = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Employee certificates are produced only when swCULD is on and at least one of
                // the three copy flags is set. With all copy flags off, every row would be skipped
                // anyway, so the whole block is bypassed.
                if (swCULD && ((swOriginaleCUD || swCopiaCUD) || swCopiaDatoreCUD )){
                // Only header rows of the current company are used, sorted by CodiceFiscale.
                // Certificates therefore come out in tax-code order, and header rows sharing a
                // CodiceFiscale sit next to each other.
                foreach (DichiarazioniAnnuali.Model.Ldtestata770 progressivo in ldtestata.Where(dd=>dd.IdAzienda==aziendadastampare.Id).OrderBy(v=>v.CodiceFiscale))
                {
                    // Percipient data is fetched only when IdAnagrafica differs from the previous
                    // header row. For example, three headers with IdAnagrafica 5, 5 and 9 cause
                    // two provider calls. The second header reuses what was loaded for the first.
                    if (progressivo.IdAnagrafica != idperc)
                    {
                        idperc = progressivo.IdAnagrafica;
                        percstampa = provider.GetDatiAnagraficiPercipiente(idperc, AnnoRedditi);
                    }
                    // The copy loop sits outside the row loop. For each header, copy 0
                    // (ORIGINALE), copy 1 (COPIA) and copy 2 (employer copy) are each printed in
                    // full, every detail row in turn, before the next copy starts. A copy whose
                    // flag is off still runs through the rows but adds no pages.
                    for (int i = 0; i < 3; i++)
                    {
                        // Detail rows of the current header, ordered by Rigo. The row numbered 1
                        // comes first, which matters because that row carries the personal-data
                        // pages and the notes. The query runs again for each of the three copies.
                        foreach (DichiarazioniAnnuali.Model.Lddettaglio770 percstampante in ldpercipienti.Where(dd => dd.IdLdtestata770 == progressivo.Id).OrderBy(r=>r.Rigo))
                        {
                            // Both values are reset for every row. Only the switch below turns
                            // printing on, and dest carries the copy label into the progress text
                            // and into AnagraficaCU.
                            string dest = string.Empty;
                            bool stampa = false;
                            switch (i)
                            {
                                case 0://STAMPA ORIGINALE PER IL DIPENDENTE
                                    if (swOriginaleCUD)
                                    {
                                        stampa = true;
                                        // The copy labels are padded with leading spaces to a
                                        // common width of 29 characters, so that the word of each
                                        // label ends at the same place when the labels are drawn
                                        // from the same starting point.
                                        dest= "  ORIGINALE PER IL DIPENDENTE";
                                    }
                                    break;
                                case 1: //STAMPA COPIA DA FAR VEDERE AL DIPENDENTE
                                    if (swCopiaCUD)
                                    {
                                        // Set only when swCopiaCUD is on. Otherwise stampa stays
                                        // false and this row is skipped for copy 1.
                                        dest="                        COPIA";
                                        stampa = true;
                                    }
                                    break;
                                case 2: //STAMPA COPIA DATORE DI LAVORO
                                    if (swCopiaDatoreCUD)
                                    {
                                        // Set only when swCopiaDatoreCUD is on. This is the last
                                        // of the three copies written for each header.
                                        dest= "COPIA PER IL DATORE DI LAVORO";
                                        stampa = true;
                                    }
                                    break;
                            }
                            // Rows reach this block only when the current copy's flag is on.
                            // Everything below builds and appends the pages for one row of one
                            // copy.
                            if (stampa)
                            {
                                // Progress text made of the company name, the percipient's surname
                                // and name, and the copy label, for example "Company | Surname
                                // Name" followed by the padded label.
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + percstampa.Cognome + " " + percstampa.Nome + " " + dest;
                                // AnagraficaCU pages are inserted only ahead of the row whose Rigo
                                // is 1. With rows 1 and 2, each copy therefore contains the
                                // personal-data pages, then the nine template pages of row 1, then
                                // those of row 2. A header with no row numbered 1 gets no
                                // personal-data pages.
                                if (percstampante.Rigo == 1) mp.AggiungiPdf(AnagraficaCU(dest,anno, azi, progressivo, percstampa));
                                // A new clone of the 2020 template is made for every row and every
                                // copy, so text written for one copy never lands in another. The
                                // clone is filled page by page: text calls write to the current
                                // page, and NuovaPagina moves on. The eight NuovaPagina calls
                                // below give nine pages.
                                LibreriaPDF.ClonePdf pdf = new LibreriaPDF.ClonePdf("CUORDINARIA" + anno.ToString());
                                // The horizontal shift is set once, before any text is written to
                                // this clone.
                                pdf.SpostamentoX = 4;
                                //Prima pagina
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());
                                // The second argument of formattavalore varies by box. These
                                // income amounts use 10, most withholding amounts further down use
                                // 8, and day counts use 3. Flags and dates use the overload
                                // without that argument.
                                pdf.AggiuntiTesto(17, 9, formattavalore(percstampante.RedditiDetrazioni,10));
                                pdf.AggiuntiTesto(31, 9, formattavalore(percstampante.RedditiDetrazioniTempoDeterminato,10));
                                pdf.AggiuntiTesto(45, 9, formattavalore(percstampante.RedditiPensione,10));
                                pdf.AggiuntiTesto(59, 9, formattavalore(percstampante.RedditiAssimilati,10));
                                pdf.AggiuntiTesto(17, 13, formattavalore(percstampante.AssegniConiuge,10));
                                pdf.AggiuntiTesto(31, 13, formattavalore(percstampante.GiorniDetrazioni,3));
                                pdf.AggiuntiTesto(36, 13, formattavalore(percstampante.GiorniPensione,3));
                                // Start and end dates are printed only when present. A date of 5
                                // March 2020 prints as "05 03 2020", with spaces between day,
                                // month and year.
                                if (percstampante.DataInizioRapportoLavoro.HasValue)
                                    pdf.AggiuntiTesto(42, 13, percstampante.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));

                                if (percstampante.DataFineRapportoLavoro.HasValue)
                                    pdf.AggiuntiTesto(53, 13, percstampante.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                // swInForza3112 goes through the overload without a width.
                                // swPeriodiParticolari, next, is passed to AggiuntiTesto without
                                // formattavalore.
                                pdf.AggiuntiTesto(64, 13, formattavalore(percstampante.swInForza3112));
                                pdf.AggiuntiTesto(68, 13, percstampante.swPeriodiParticolari);

                                // Row 16 holds the Irpef withholding and the regional addition
                                // amounts, all with width 8, at x positions 17, 28, 40 and 50.
                                pdf.AggiuntiTesto(17, 16, formattavalore(percstampante.RitenuteIrpef,8));
                                pdf.AggiuntiTesto(28, 16, formattavalore(percstampante.AddizionaleRegionale,8));
                                pdf.AggiuntiTesto(40, 16, formattavalore(percstampante.AddizionaleRegionaleAnnoPrecedente,8));
                                pdf.AggiuntiTesto(50, 16, formattavalore(percstampante.AddizionaleRegionaleRapportiCessati,8));

                                // Row 19 holds five municipal addition amounts. It reuses the x
                                // positions of row 16 and adds a fifth box at 60.
                                pdf.AggiuntiTesto(17, 19, formattavalore(percstampante.AddizionaleComunaleSaldoAnnoPrecedente,8));
                                pdf.AggiuntiTesto(28, 19, formattavalore(percstampante.AddizionaleComunaleAcconto,8));
                                pdf.AggiuntiTesto(40, 19, formattavalore(percstampante.AddizionaleComunaleSaldo,8));
                                pdf.AggiuntiTesto(50, 19, formattavalore(percstampante.AddizionaleComunaleRapportiCessati,8));
                                pdf.AggiuntiTesto(60, 19, formattavalore(percstampante.AddizionaleComunaleAccontoAnnoSuccessivo,8));

                                // Rows 22 and 25 hold the suspended amounts. Row 25 alternates
                                // widths 7 and 10, and its x positions (17, 27, 39, 53) differ
                                // from those of row 22.
                                pdf.AggiuntiTesto(17, 22, formattavalore(percstampante.RitenuteIrpefSospese,8));
                                pdf.AggiuntiTesto(28, 22, formattavalore(percstampante.AddizionaleRegionaleSospesa, 8));
                                pdf.AggiuntiTesto(40, 22, formattavalore(percstampante.AddizionaleRegionaleSospesaPerTrattenute,8));
                                pdf.AggiuntiTesto(17, 25, formattavalore(percstampante.AddizionaleComunaleSospesaAcconto,7));
                                pdf.AggiuntiTesto(27, 25, formattavalore(percstampante.AddizionaleComunaleSospesaSaldo,10));
                                pdf.AggiuntiTesto(39, 25, formattavalore(percstampante.AddizionaleComunaleSospesaTratSaldo,10));
                                pdf.AggiuntiTesto(53, 25, formattavalore(percstampante.AddizionaleComunaleSospesaTratAcconto,7)); 

                                // Row 27 mixes a value written as stored
                                // (AssistenzaFiscaleEsitoConguagli), two flags without a width,
                                // and two width-1 values.
                                pdf.AggiuntiTesto(17, 27, percstampante.AssistenzaFiscaleEsitoConguagli);
                                pdf.AggiuntiTesto(22, 27, formattavalore(percstampante.AssistenzaFiscaleswDiretta));
                                pdf.AggiuntiTesto(27, 27, formattavalore(percstampante.AssistenzaFiscaleVedereIstruzioni));
                                pdf.AggiuntiTesto(33, 27, formattavalore(percstampante.Integrativo730,1));
                                pdf.AggiuntiTesto(39, 27, formattavalore(percstampante.sw730Rettificativo,1));

                                // Rows 30 to 42 hold the Dich values. Each row pairs an amount
                                // withheld or refunded with the amount not withheld or not
                                // refunded. Page 2 repeats this layout for the Coniuge fields.
                                pdf.AggiuntiTesto(17, 30, formattavalore(percstampante.SaldoIrpefAPDichImpostaTrattenuto,8));
                                pdf.AggiuntiTesto(28, 30, formattavalore(percstampante.SaldoIrpefAPDichImportoRimborsato,8));
                                pdf.AggiuntiTesto(40, 30, formattavalore(percstampante.SaldoIrpefAPDichNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 30, formattavalore(percstampante.SaldoIrpefAPDichNonRimborsato,8));

                                pdf.AggiuntiTesto(17, 33, formattavalore(percstampante.AddRegionaleAPDichImportoTrattenuto, 8));
                                pdf.AggiuntiTesto(28, 33, formattavalore(percstampante.AddRegionaleAPDichImportoRimborsato, 8));
                                pdf.AggiuntiTesto(42, 33, formattavalore(percstampante.AddRegionaleAPDichNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 33, formattavalore(percstampante.AddRegionaleAPDichNonRimborsato,8));
                                // The region code goes through formattavalore with width 2. The
                                // municipality code on the next row is written as stored.
                                pdf.AggiuntiTesto(67, 33, formattavalore(percstampante.AddRegionaleAPDichCodiceRegione,2));

                                pdf.AggiuntiTesto(17, 36, formattavalore(percstampante.SaldoAddComunAPDichImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(28, 36, formattavalore(percstampante.SaldoAddComunAPDichImportoRimborsato,8));
                                pdf.AggiuntiTesto(42, 36, formattavalore(percstampante.SaldoAddComunAPDichNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 36, formattavalore(percstampante.SaldoAddComunAPDichNonRimborsato,8));
                                // SaldoAddComunAPDichCodiceComune is passed to AggiuntiTesto
                                // without formattavalore, at the same x position (65) used for the
                                // region box above.
                                pdf.AggiuntiTesto(65, 36, percstampante.SaldoAddComunAPDichCodiceComune);

                                pdf.AggiuntiTesto(17, 39, formattavalore(percstampante.CedolareDichiaranteImportoTrattenuto,8));
                                pdf.AggiuntiTesto(28, 39, formattavalore(percstampante.CedolareDichiaranteImportoRimborsato,8));
                                pdf.AggiuntiTesto(42, 39, formattavalore(percstampante.CedolareSeccaDichNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 39, formattavalore(percstampante.CedolareSeccaDichNonRimborsato,8));
                                
                                // Row 42 places the substitute-tax and the separate-taxation
                                // advance amounts at 17, 31, 48 and 61, a different spacing from
                                // the rows above.
                                pdf.AggiuntiTesto(17, 42, formattavalore(percstampante.ImpSostPremiProdDichImportoTrattenuto,8));
                                pdf.AggiuntiTesto(31, 42, formattavalore(percstampante.ImpostaSostPremiDichNonTrattenuto,8));
                                pdf.AggiuntiTesto(48, 42, formattavalore(percstampante.AccontoTassSepDichImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(61, 42, formattavalore(percstampante.AccontoTassSeparataDichNonTrattenuto,8));
                                
                                // Row 45 holds the two Irpef advances, a flag without width, the
                                // municipal advance with its municipality code written as stored,
                                // and the first cedolare instalment.
                                pdf.AggiuntiTesto(17, 45, formattavalore(percstampante.PrimoAccontoIrpef,8));
                                pdf.AggiuntiTesto(26, 45, formattavalore(percstampante.SecondoAccontoIrpef,8));
                                pdf.AggiuntiTesto(37, 45, formattavalore(percstampante.swMinorAccontoIrpefDichiarante));
                                pdf.AggiuntiTesto(41, 45, formattavalore(percstampante.AccontoAddizComDichImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(53, 45, percstampante.AccontoAddizComDichCodiceComune);
                                pdf.AggiuntiTesto(62, 45, formattavalore(percstampante.CedolareSeccaPrimaRataAcconto,8));
                                
                                // Row 48 continues with the second cedolare instalment, its flag,
                                // and the three suspended advance amounts.
                                pdf.AggiuntiTesto(17, 48, formattavalore(percstampante.CedolareSeccaSecondaRataAcconto,8));
                                pdf.AggiuntiTesto(30, 48, formattavalore(percstampante.swMinorAccontoCedolareDichiarante));
                                pdf.AggiuntiTesto(35, 48, formattavalore(percstampante.AccontiSospesi,8));
                                pdf.AggiuntiTesto(48, 48, formattavalore(percstampante.AccontoAddizionaleComunaleSospeso,8));
                                pdf.AggiuntiTesto(62, 48, formattavalore(percstampante.CedolareSeccaAccontiSospesi,8));

                                // Rows 51 and 54 hold the Erario, Regione and Comune interest
                                // amounts in the same three boxes, at 17, 28 and 41.
                                pdf.AggiuntiTesto(17, 51, formattavalore(percstampante.InteressiRateazioneErario,8));
                                pdf.AggiuntiTesto(28, 51, formattavalore(percstampante.InteressiRateazioneRegione,8));
                                pdf.AggiuntiTesto(41, 51, formattavalore(percstampante.InteressiRateazioneComune,8));

                                pdf.AggiuntiTesto(17, 54, formattavalore(percstampante.InteressiRettificaErario,8));
                                pdf.AggiuntiTesto(28, 54, formattavalore(percstampante.InteressiRettificaRegione,8));
                                pdf.AggiuntiTesto(41, 54, formattavalore(percstampante.InteressiRettificaComune,8));

                                // Rows 56 and 58 close page 1 with the suspended AssistenzaFiscale
                                // amounts.
                                pdf.AggiuntiTesto(17, 56, formattavalore(percstampante.AssistenzaFiscaleSospesaSaldo,8));
                                pdf.AggiuntiTesto(28, 56, formattavalore(percstampante.AssistenzaFiscaleSospesaRegionale,8));
                                pdf.AggiuntiTesto(38, 56, formattavalore(percstampante.AssistenzaFiscaleSospesaComunale,8));
                                pdf.AggiuntiTesto(50, 56, formattavalore(percstampante.AssistenzaFiscaleSospesaTassazioneSep,8));
                                pdf.AggiuntiTesto(62, 56, formattavalore(percstampante.AssistenzaFiscaleSospesaImpSost,2));
                                pdf.AggiuntiTesto(17, 58, formattavalore(percstampante.AssistenzaFiscaleSospesaCedolareLocaz,8));
                                pdf.AggiuntiTesto(28, 58, formattavalore(percstampante.AssistenzaFiscaleSospesaContribSolid,8));
                                
                                // Ends page 1. Every following call writes to page 2 of the
                                // template until the next NuovaPagina.
                                pdf.NuovaPagina();//fine pagina 1
                                //STAMPA PAGINA 2
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Each page opens with the same pair of calls: the percipient's
                                // CodiceFiscale at (16, 3) and the row's Rigo at (70, 3). Every
                                // page of the form therefore names the person and the row it
                                // belongs to.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());
                                
                                // Page 2 starts with the Coniuge counterparts of the page 1 Dich
                                // rows. They use the same x positions (17, 28, 42, 54) on rows 7
                                // to 16.
                                pdf.AggiuntiTesto(17, 7, formattavalore(percstampante.SaldoIrpefAPConiugeImpostaTrattenuto,8));
                                pdf.AggiuntiTesto(28, 7, formattavalore(percstampante.SaldoIrpefAPConiugeImportoRimborsato,8));
                                pdf.AggiuntiTesto(42, 7, formattavalore(percstampante.SaldoIrpefAPConiugeNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 7, formattavalore(percstampante.SaldoIrpefAPConiugeNonRimborsato,8));

                                pdf.AggiuntiTesto(17, 10, formattavalore(percstampante.AddRegionaleAPConiugeImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(28, 10, formattavalore(percstampante.AddRegionaleAPConiugeImportoRimborsato,8));
                                pdf.AggiuntiTesto(42, 10, formattavalore(percstampante.AddRegionaleAPConiugeNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 10, formattavalore(percstampante.AddRegionaleAPConiugeNonRimborsato,8));
                                // The region code here sits at 65, while the matching Dich box on
                                // page 1 sits at 67.
                                pdf.AggiuntiTesto(65, 10, formattavalore(percstampante.AddRegionaleAPConiugeCodiceRegione,2));

                                pdf.AggiuntiTesto(17, 13, formattavalore(percstampante.SaldoAddComunAPConiugeImportoTrattenuto,8));
                                pdf.AggiuntiTesto(28, 13, formattavalore(percstampante.SaldoAddComunAPConiugeImportoRimborsato,8));
                                pdf.AggiuntiTesto(42, 13, formattavalore(percstampante.SaldoAddComunAPConiugeNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 13, formattavalore(percstampante.SaldoAddComunAPConiugeNonRimborsato,8));
                                // The municipality code is written as stored, as in the Dich row
                                // on page 1.
                                pdf.AggiuntiTesto(65, 13, percstampante.SaldoAddComunAPConiugeCodiceComune);

                                pdf.AggiuntiTesto(17, 16, formattavalore(percstampante.CedolareConiugeImpostaTrat,8));
                                pdf.AggiuntiTesto(28, 16, formattavalore(percstampante.CedolareSeccaConiugeImpRimborsato,8));
                                pdf.AggiuntiTesto(42, 16, formattavalore(percstampante.CedolareSeccaConiugeNonTrattenuto,8));
                                pdf.AggiuntiTesto(54, 16, formattavalore(percstampante.CedolareSeccaConiugeNonRimborsato,8));

                                // Row 19 mirrors page 1 row 42, with the second box at 30 instead
                                // of 31.
                                pdf.AggiuntiTesto(17, 19, formattavalore(percstampante.ImpSostPremiProdConiugeImportoTrattenuto,8));
                                pdf.AggiuntiTesto(30, 19, formattavalore(percstampante.ImpostaSostPremiConiugeNonTrattenuto,8));
                                pdf.AggiuntiTesto(48, 19, formattavalore(percstampante.AccontoTassSepConiugeImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(61, 19, formattavalore(percstampante.AccontoTassSeparataConiugeNonTrattenuto,8));

                                // Rows 22 and 25 mirror the advance rows of page 1 for the Coniuge
                                // fields, including the two flags without width.
                                pdf.AggiuntiTesto(17, 22, formattavalore(percstampante.PrimoAccontoIrpefConiuge,8));
                                pdf.AggiuntiTesto(27, 22, formattavalore(percstampante.SecondoAccontoIrpefConiuge,8));
                                pdf.AggiuntiTesto(38, 22, formattavalore(percstampante.swMinorAccontoIrpefConiuge));
                                pdf.AggiuntiTesto(41, 22, formattavalore(percstampante.AccontoAddizComConiugeImpostaTrattenuta,8));
                                pdf.AggiuntiTesto(53, 22, percstampante.AccontoAddizComConiugeCodiceComune);
                                pdf.AggiuntiTesto(62, 22, formattavalore(percstampante.CedolareSeccaPrimaRataAccontoConiuge,8));

                                pdf.AggiuntiTesto(17, 25, formattavalore(percstampante.CedolareSeccaSecondaRataAccontoConiuge,8));
                                pdf.AggiuntiTesto(30, 25, formattavalore(percstampante.swMinorAccontoCedolareConiuge));
                                pdf.AggiuntiTesto(36, 25, formattavalore(percstampante.AccontiSospesiConiuge,8));
                                pdf.AggiuntiTesto(49, 25, formattavalore(percstampante.AccontoAddizionaleComunaleSospesoConiuge,8));
                                pdf.AggiuntiTesto(62, 25, formattavalore(percstampante.CedolareSeccaAccontiSospesiConiuge,8));

                                // The first three charge slots: each is a width-1 code followed by
                                // a width-8 amount, at 17/21, 32/36 and 47/51. Row 29 repeats the
                                // same layout for slots 4 to 6.
                                pdf.AggiuntiTesto(17, 27, formattavalore(percstampante.CodiceOnere1,1));
                                pdf.AggiuntiTesto(21, 27, formattavalore(percstampante.ImportoOnere1,8));
                                pdf.AggiuntiTesto(32, 27, formattavalore(percstampante.CodiceOnere2,1));
                                pdf.AggiuntiTesto(36, 27, formattavalore(percstampante.ImportoOnere2,8));
                                pdf.AggiuntiTesto(47, 27, formattavalore(percstampante.CodiceOnere3,1));
                                pdf.AggiuntiTesto(51, 27, formattavalore(percstampante.ImportoOnere3,8));

                                pdf.AggiuntiTesto(17, 29, formattavalore(percstampante.CodiceOnere4,1));
                                pdf.AggiuntiTesto(21, 29, formattavalore(percstampante.ImportoOnere4,8));
                                pdf.AggiuntiTesto(32, 29, formattavalore(percstampante.CodiceOnere5,1));
                                pdf.AggiuntiTesto(36, 29, formattavalore(percstampante.ImportoOnere5,8));
                                pdf.AggiuntiTesto(47, 29, formattavalore(percstampante.CodiceOnere6,1));
                                pdf.AggiuntiTesto(51, 29, formattavalore(percstampante.ImportoOnere6,8));

                                // Rows 31 to 46 use boxes at x 17, 31 and 45, and most rows add a
                                // fourth at 59, so neighbouring boxes are fourteen units apart.
                                pdf.AggiuntiTesto(17, 31, formattavalore(percstampante.ImpostaLorda,8));
                                pdf.AggiuntiTesto(31, 31, formattavalore(percstampante.DetrazioniFamiliari,8));
                                pdf.AggiuntiTesto(45, 31, formattavalore(percstampante.DetrazioniFamiglieNumerose,8));
                                pdf.AggiuntiTesto(59, 31, formattavalore(percstampante.CreditoFamiglieNumerose,8));

                                pdf.AggiuntiTesto(17, 33, formattavalore(percstampante.CreditoFamiglieNumeroseNonRiconosciuto,8));
                                pdf.AggiuntiTesto(31, 33, formattavalore(percstampante.CreditoFamiglieNumeroseRecuperato,8));
                                pdf.AggiuntiTesto(45, 33, formattavalore(percstampante.DetrazioniLavoroDipendente,8));
                                pdf.AggiuntiTesto(59, 33, formattavalore(percstampante.DetrazioniOneri,8));

                                pdf.AggiuntiTesto(17, 35, formattavalore(percstampante.DetrazioniCanoniLocazione,8));
                                pdf.AggiuntiTesto(31, 35, formattavalore(percstampante.CreditoPerCanoni,8));
                                pdf.AggiuntiTesto(45, 35, formattavalore(percstampante.CreditoPerCanoniNonRiconosciuto,8));
                                pdf.AggiuntiTesto(59, 35, formattavalore(percstampante.CreditoPerCanoniRecuperato,8));

                                pdf.AggiuntiTesto(17, 37, formattavalore(percstampante.TotaleDetrazioni,8));
                                pdf.AggiuntiTesto(31, 37, formattavalore(percstampante.CreditoImpostaEstero,8));
                                // CodiceEstero is written as stored. AnnoRedditoEstero, a year,
                                // uses width 4.
                                pdf.AggiuntiTesto(48, 37, percstampante.CodiceEstero);
                                pdf.AggiuntiTesto(61, 37, formattavalore(percstampante.AnnoRedditoEstero,4));

                                pdf.AggiuntiTesto(17, 40, formattavalore(percstampante.RedditoEstero,8));
                                pdf.AggiuntiTesto(31, 40, formattavalore(percstampante.ImpostaEstero,4));
                                pdf.AggiuntiTesto(45, 40, formattavalore(percstampante.CreditoApeUtilizzato,8));
                                pdf.AggiuntiTesto(59, 40, formattavalore(percstampante.CreditoApeRimborsato,8));

                                // Rows 43 and 46 hold the same three Sicurezza amounts, first for
                                // the current year and then with the AP suffix.
                                pdf.AggiuntiTesto(17, 43, formattavalore(percstampante.CompensoCompartoSicurezza,8));
                                pdf.AggiuntiTesto(31, 43, formattavalore(percstampante.DetrazioneCompartoSicurezza,8));
                                pdf.AggiuntiTesto(45, 43, formattavalore(percstampante.DetrazioneNoCompartoSicurezza,8));

                                pdf.AggiuntiTesto(17, 46, formattavalore(percstampante.CompensoCompartoSicurezzaAP,8));
                                pdf.AggiuntiTesto(31, 46, formattavalore(percstampante.DetrazioneCompartoSicurezzaAP,8));
                                pdf.AggiuntiTesto(45, 46, formattavalore(percstampante.DetrazioneNoCompartoSicurezzaAP,8));

                                // The bonus row starts at 16. Each of its two blocks is a width-1
                                // code followed by amounts, and row 51 continues the Altro block
                                // with a tax code written as stored.
                                pdf.AggiuntiTesto(16, 49, formattavalore(percstampante.CodiceBonus,1));
                                pdf.AggiuntiTesto(22, 49, formattavalore(percstampante.BonusErogato,8));
                                pdf.AggiuntiTesto(33, 49, formattavalore(percstampante.BonusNonErogato,8));
                                pdf.AggiuntiTesto(44, 49, formattavalore(percstampante.BonusRecuperato,8));
                                pdf.AggiuntiTesto(55, 49, formattavalore(percstampante.CodiceBonusAltro,1));
                                pdf.AggiuntiTesto(60, 49, formattavalore(percstampante.BonusErogatoAltro,8));

                                pdf.AggiuntiTesto(17, 51, formattavalore(percstampante.BonusNonErogatoAltro,8));
                                pdf.AggiuntiTesto(29, 51, formattavalore(percstampante.BonusRecuperatoAltro,8));
                                pdf.AggiuntiTesto(42, 51, percstampante.CodiceFiscaleBonusAltro);

                                // Row 54 opens with a width-1 code and ends with the fund
                                // enrolment date, which uses the overload without a width.
                                pdf.AggiuntiTesto(17, 54, formattavalore(percstampante.PrevidenzaComplementare,1));
                                pdf.AggiuntiTesto(22, 54, formattavalore(percstampante.ContibutiPrevCompEsclPunti1e2,8));
                                pdf.AggiuntiTesto(35, 54, formattavalore(percstampante.ContibutiPrevCompNonEsclPunti1e2,8));
                                pdf.AggiuntiTesto(49, 54, formattavalore(percstampante.TFRDestinatoAFondo,8));
                                pdf.AggiuntiTesto(61, 54, formattavalore(percstampante.DataIscrizioneFondo));

                                // Row 58 ends with AnniResidui at 68, width 4.
                                pdf.AggiuntiTesto(17, 58, formattavalore(percstampante.ContibutiPrevCompPrimaOccupazAnno,1));
                                pdf.AggiuntiTesto(30, 58, formattavalore(percstampante.ContibutiPrevCompEccedenti,8));
                                pdf.AggiuntiTesto(43, 58, formattavalore(percstampante.ContibutiPrevCompPrimaOccupazTotale,8));
                                pdf.AggiuntiTesto(54, 58, formattavalore(percstampante.Differenziale,8));
                                pdf.AggiuntiTesto(68, 58, formattavalore(percstampante.AnniResidui,4));

                                // The last box of row 61 is a family member's tax code, written as
                                // stored.
                                pdf.AggiuntiTesto(17, 61, formattavalore(percstampante.PrevCompFamiliariACarico,8));
                                pdf.AggiuntiTesto(30, 61, formattavalore(percstampante.PrevCompFamiliariACaricoDedotti,8));
                                pdf.AggiuntiTesto(43, 61, formattavalore(percstampante.PrevCompFamiliariACaricoNonDedotti,8));
                                pdf.AggiuntiTesto(54, 61, percstampante.CodiceFiscFamiliareACarico);

                                // Three fund tax codes, written as stored, 17 units apart.
                                pdf.AggiuntiTesto(17, 64, percstampante.PrevidenzaCompCodiceFiscale1);
                                pdf.AggiuntiTesto(34, 64, percstampante.PrevidenzaCompCodiceFiscale2);
                                pdf.AggiuntiTesto(51, 64, percstampante.PrevidenzaCompCodiceFiscale3);
                                // Ends page 2. The next calls write to page 3.
                                pdf.NuovaPagina();//FINE PAGINA 2
                                //STAMPA PAGINA 3
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 3 begins with its CodiceFiscale and Rigo header, like every
                                // other page of the clone.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());

                                // Row 7 holds a total followed by three deductible charge slots.
                                // Each slot is a width-1 code and a width-8 amount.
                                pdf.AggiuntiTesto(17, 7, formattavalore(percstampante.TotaleOneriEsclusiPunti1e2,8));
                                pdf.AggiuntiTesto(30, 7, formattavalore(percstampante.CodiceOnereDeducibile1,1));
                                pdf.AggiuntiTesto(34, 7, formattavalore(percstampante.ImportoOnereDeducibile1,8));
                                pdf.AggiuntiTesto(44, 7, formattavalore(percstampante.CodiceOnereDeducibile2,1));
                                pdf.AggiuntiTesto(49, 7, formattavalore(percstampante.ImportoOnereDeducibile2,8));
                                pdf.AggiuntiTesto(58, 7, formattavalore(percstampante.CodiceOnereDeducibile3,1));
                                pdf.AggiuntiTesto(63, 7, formattavalore(percstampante.ImportoOnereDeducibile3,8));

                                // Rows 10 and 13 hold further deductible amounts, the
                                // CodiceFiscaleEnti value written as stored, and the
                                // AssicurazioniSanitarie flag.
                                pdf.AggiuntiTesto(17, 10, formattavalore(percstampante.OneriDeducibiliSommeRestituite,8));
                                pdf.AggiuntiTesto(30, 10, formattavalore(percstampante.OneriDeducibiliResiduoAnnoPrecedente,8));
                                pdf.AggiuntiTesto(43, 10, formattavalore(percstampante.TotaleOneriNoEsclusiPunti1e2,8));
                                pdf.AggiuntiTesto(54, 10, formattavalore(percstampante.ContributiEntiAssistenzialiDedotti,8));

                                pdf.AggiuntiTesto(17, 13, formattavalore(percstampante.ContributiEntiAssistenzialiNonDedotti,8));
                                pdf.AggiuntiTesto(29, 13, percstampante.CodiceFiscaleEnti);
                                pdf.AggiuntiTesto(42, 13, formattavalore(percstampante.AssicurazioniSanitarie));

                                // Row 16 starts at 15 and uses narrow spacing (15, 23, 33, 42, 51,
                                // 59). GiorniMarittimi, AltriRedditi and PeriodoPensione take
                                // width 3.
                                pdf.AggiuntiTesto(15, 16, formattavalore(percstampante.ContrTrattPensFrontalieri,8));
                                pdf.AggiuntiTesto(23, 16, formattavalore(percstampante.RedditiFrontalieriTD,8));
                                pdf.AggiuntiTesto(33, 16, formattavalore(percstampante.CampionePensioneOrfani,8));
                                pdf.AggiuntiTesto(42, 16, formattavalore(percstampante.GiorniMarittimi,3));
                                pdf.AggiuntiTesto(51, 16, formattavalore(percstampante.AltriRedditi,3));
                                pdf.AggiuntiTesto(59, 16, formattavalore(percstampante.PeriodoPensione,3));

                                // Exempt incomes come in two pairs: a code written as stored, then
                                // an amount with width 5. After them come the stock option year
                                // (width 4) and two amounts.
                                pdf.AggiuntiTesto(17, 19, percstampante.RedditiEsentiCodice);
                                pdf.AggiuntiTesto(20, 19, formattavalore(percstampante.RedditiEsenti,5));
                                pdf.AggiuntiTesto(27, 19, percstampante.RedditiEsentiCodice2);
                                pdf.AggiuntiTesto(30, 19, formattavalore(percstampante.RedditiEsenti2,5));
                                pdf.AggiuntiTesto(37, 19, formattavalore(percstampante.AnnoBonusStockOption,4));
                                pdf.AggiuntiTesto(45, 19, formattavalore(percstampante.EccedenzaBonusStockOption,5));
                                pdf.AggiuntiTesto(53, 19, formattavalore(percstampante.RitenuteBonusStockOption,5));

                                // Row 23 holds three Irpef amounts, a flag without width, the
                                // CasiParticolari value written as stored, and ErogazioneNatura.
                                pdf.AggiuntiTesto(17, 23, formattavalore(percstampante.IrpefPost2802AnnoPrec,8));
                                pdf.AggiuntiTesto(29, 23, formattavalore(percstampante.IrpefPost2802,8));
                                pdf.AggiuntiTesto(40, 23, formattavalore(percstampante.IrpefDaVersare,8));
                                pdf.AggiuntiTesto(50, 23, formattavalore(percstampante.ApplicazioneMaggioreRitenuta));
                                pdf.AggiuntiTesto(56, 23, percstampante.CasiParticolari);
                                pdf.AggiuntiTesto(58, 23, formattavalore(percstampante.ErogazioneNatura,8));

                                // Rows 26 to 31 hold the TitoloImposta block: totals, a width-1
                                // cause, the title written as stored, years and months with width
                                // 2, and start and end dates without width.
                                pdf.AggiuntiTesto(17, 26, formattavalore(percstampante.TitoloImpostaTotaleRedditi,8));
                                pdf.AggiuntiTesto(33, 26, formattavalore(percstampante.TitoloImpostaTotaleRitenute,8));
                                pdf.AggiuntiTesto(49, 26, formattavalore(percstampante.TitoloImpostaTotaleIrpefSospesa,8));

                                pdf.AggiuntiTesto(17, 28, formattavalore(percstampante.TitoloImpostaCausale,1));
                                pdf.AggiuntiTesto(22, 28, formattavalore(percstampante.TitoloImpostaRedditiAltro,8));
                                pdf.AggiuntiTesto(34, 28, percstampante.TitoloImpostaTitolo);
                                pdf.AggiuntiTesto(39, 28, formattavalore(percstampante.TitoloImpostaRitenuteAltro,8));
                                pdf.AggiuntiTesto(51, 28, formattavalore(percstampante.TitoloImpostaRitenuteSospeseAltro,2));
                                pdf.AggiuntiTesto(62, 28, formattavalore(percstampante.TitoloImpostaAnniPartecipazione,2));
                                pdf.AggiuntiTesto(65, 28, formattavalore(percstampante.TitoloImpostaMesiPartecipazione,2));

                                pdf.AggiuntiTesto(16, 31, formattavalore(percstampante.TitoloImpostaAliquota,5));
                                pdf.AggiuntiTesto(20, 31, formattavalore(percstampante.TitoloImpostaAnticReintegrate,8));
                                pdf.AggiuntiTesto(29, 31, formattavalore(percstampante.TitoloImpostaGiorni,2));
                                pdf.AggiuntiTesto(34, 31, formattavalore(percstampante.TitoloImpostaInizio));
                                pdf.AggiuntiTesto(44, 31, formattavalore(percstampante.TitoloImpostaFine));
                                pdf.AggiuntiTesto(56, 31, percstampante.TitoloImpostaCodiceFiscale);

                                // Rows 34 and 36 hold the LSU amounts, all width 8.
                                pdf.AggiuntiTesto(17, 34, formattavalore(percstampante.LSUQuotaEsente,8));
                                pdf.AggiuntiTesto(33, 34, formattavalore(percstampante.LSUQuotaImponibile,8));
                                pdf.AggiuntiTesto(47, 34, formattavalore(percstampante.LSURitenuteIrpef,8));
                                pdf.AggiuntiTesto(60, 34, formattavalore(percstampante.LSUAddizionaleRegionale,8));

                                pdf.AggiuntiTesto(17, 36, formattavalore(percstampante.LSUIrpefSospesa,8));
                                pdf.AggiuntiTesto(33, 36, formattavalore(percstampante.LSUAddizionaleRegionaleSospesa,8));

                                // Rows 40 to 48 hold the separate-taxation block, with the
                                // inheritance year and the Altro period at width 4 and the Altro
                                // tax code written as stored.
                                pdf.AggiuntiTesto(17, 40, formattavalore(percstampante.TassSeparataCompensiDetrazioni,8));
                                pdf.AggiuntiTesto(32, 40, formattavalore(percstampante.TassSeparataCompensiNoDetrazioni,8));
                                pdf.AggiuntiTesto(47, 40, formattavalore(percstampante.TassSeparataRitenute,8));
                                pdf.AggiuntiTesto(62, 40, formattavalore(percstampante.TassSeparataRitenuteSospese,8));

                                pdf.AggiuntiTesto(17, 43, formattavalore(percstampante.TassSeparataSicurezza,8));
                                pdf.AggiuntiTesto(23, 43, formattavalore(percstampante.TassSeparataSicurezzaDetrazioni,8));
                                pdf.AggiuntiTesto(39, 43, formattavalore(percstampante.TassSeparataSicurezzaAP,8));
                                pdf.AggiuntiTesto(51, 43, formattavalore(percstampante.TassSeparataSicurezzaDetrazioniAP,8));

                                pdf.AggiuntiTesto(16, 46, formattavalore(percstampante.TassSeparataAnnoSuccessione,4));
                                pdf.AggiuntiTesto(32, 46, formattavalore(percstampante.TassSeparataCompensiAltroDetrazioni,8));
                                pdf.AggiuntiTesto(47, 46, formattavalore(percstampante.TassSeparataCompensiAltroNoDetrazioni,8));
                                pdf.AggiuntiTesto(62, 46, formattavalore(percstampante.TassSeparataRitentuteAltro,8));

                                pdf.AggiuntiTesto(17, 48, formattavalore(percstampante.TassSeparataRitentuteAltroSospese,8));
                                pdf.AggiuntiTesto(32, 48, formattavalore(percstampante.TassSeparataDetrazioniAltro,8));
                                pdf.AggiuntiTesto(45, 48, formattavalore(percstampante.TassSeparataPeriodoImpostaAltro,4));
                                pdf.AggiuntiTesto(53, 48, percstampante.TassSeparataCodiceFiscaleAltro);

                                // Five RedditoCompresoPunto amounts, eleven units apart from 17 to
                                // 61.
                                pdf.AggiuntiTesto(17, 52, formattavalore(percstampante.RedditoCompresoPunto1,8));
                                pdf.AggiuntiTesto(28, 52, formattavalore(percstampante.RedditoCompresoPunto2,8));
                                pdf.AggiuntiTesto(39, 52, formattavalore(percstampante.RedditoCompresoPunto3,8));
                                pdf.AggiuntiTesto(50, 52, formattavalore(percstampante.RedditoCompresoPunto4,8));
                                pdf.AggiuntiTesto(61, 52, formattavalore(percstampante.RedditoCompresoPunto5,8));

                                // CodiceFiscaleAltro and TipoPassaggio are written as stored. The
                                // conguagliato amounts continue onto row 56.
                                pdf.AggiuntiTesto(17, 54, percstampante.CodiceFiscaleAltro);
                                pdf.AggiuntiTesto(45, 54, percstampante.TipoPassaggio);
                                pdf.AggiuntiTesto(50, 54, formattavalore(percstampante.RedditoConguagliato,8));
                                pdf.AggiuntiTesto(61, 54, formattavalore(percstampante.RedditoConguagliato2,8));

                                pdf.AggiuntiTesto(17, 56, formattavalore(percstampante.RedditoConguagliato3,8));
                                pdf.AggiuntiTesto(28, 56, formattavalore(percstampante.RedditoConguagliato4,8));
                                pdf.AggiuntiTesto(39, 56, formattavalore(percstampante.RedditoConguagliato5,8));
                                pdf.AggiuntiTesto(50, 56, formattavalore(percstampante.RitenuteAltro,8));

                                // Rows 59 and 61 close page 3 with the Altro withholding and
                                // addition amounts, including the suspended ones.
                                pdf.AggiuntiTesto(17, 59, formattavalore(percstampante.AddizionaleRegionaleAltro,8));
                                pdf.AggiuntiTesto(28, 59, formattavalore(percstampante.AddizionaleComunaleAccontoAltro,8));
                                pdf.AggiuntiTesto(39, 59, formattavalore(percstampante.AddizionaleComunaleSaldoAltro,8));

                                pdf.AggiuntiTesto(17, 61,formattavalore(percstampante.RitenuteSospeseAltro,8));
                                pdf.AggiuntiTesto(28, 61, formattavalore(percstampante.AddizionaleRegionaleSospesaAltro,8));
                                pdf.AggiuntiTesto(39, 61, formattavalore(percstampante.AddizionaleComunaleAccontoSospesaAltro,8));
                                pdf.AggiuntiTesto(50, 61, formattavalore(percstampante.AddizionaleComunaleSospesaAltro,8));

                                // Ends page 3. The next calls write to page 4.
                                pdf.NuovaPagina();//FINE PAGINA 3
                                //STAMPA PAGINA 4
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 4 header: CodiceFiscale and Rigo, as on every page.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());

                                // Two Altro exempt-income pairs: a code written as stored, then a
                                // width-8 amount.
                                pdf.AggiuntiTesto(17, 7, percstampante.RedditiEsentiCodice1Altro);
                                pdf.AggiuntiTesto(21, 7, formattavalore(percstampante.RedditiEsentiAmmontare1Altro,8));
                                pdf.AggiuntiTesto(31, 7, percstampante.RedditiEsentiCodice2Altro);
                                pdf.AggiuntiTesto(35, 7, formattavalore(percstampante.RedditiEsentiAmmontare2Altro,8));

                                // Rows 10 and 12 hold the LSU Altro amounts, laid out like the LSU
                                // rows of page 3.
                                pdf.AggiuntiTesto(17, 10, formattavalore(percstampante.LSUQuotaEsenteAltro,8));
                                pdf.AggiuntiTesto(32, 10, formattavalore(percstampante.LSUQuotaImponibileAltro,8));
                                pdf.AggiuntiTesto(45, 10, formattavalore(percstampante.LSURitenuteIrpefAltro,8));
                                pdf.AggiuntiTesto(61, 10, formattavalore(percstampante.LSUAddizionaleRegionaleAltro,8));

                                pdf.AggiuntiTesto(17, 12, formattavalore(percstampante.LSUIrpefSospesaAltro,8));
                                pdf.AggiuntiTesto(27, 12, formattavalore(percstampante.LSUAddizionaleRegionaleSospesaAltro,8));

                                // The first premi block spans rows 15 and 18. Its code has width
                                // 2, and row 18 starts at 15 with boxes ten units apart.
                                pdf.AggiuntiTesto(17, 15, formattavalore(percstampante.PremiCodice,2));
                                pdf.AggiuntiTesto(22, 15, formattavalore(percstampante.PremiAssoggettati,8));
                                pdf.AggiuntiTesto(32, 15, formattavalore(percstampante.PremiBenefit,8));
                                pdf.AggiuntiTesto(44, 15, formattavalore(percstampante.PremiBenefitPensioneComp,8));
                                pdf.AggiuntiTesto(53, 15, formattavalore(percstampante.PremiBenefitAssistenzaSanitaria,8));
                                pdf.AggiuntiTesto(62, 15, formattavalore(percstampante.ImpostaSostitutiva,8));
                                pdf.AggiuntiTesto(15, 18, formattavalore(percstampante.ImpostaSostitutivaSospesa,8));
                                pdf.AggiuntiTesto(25, 18, formattavalore(percstampante.PremiTassazioneOrdinaria,8));
                                pdf.AggiuntiTesto(35, 18, formattavalore(percstampante.PremiBenefitArticolo51,8));
                                pdf.AggiuntiTesto(45, 18, formattavalore(percstampante.PremiBenefitNatura,8));
                                pdf.AggiuntiTesto(55, 18, formattavalore(percstampante.PremiBenefitLaurea,8));

                                // The second premi block repeats the first one's x positions on
                                // rows 21 and 24, using the fields with suffix 2.
                                pdf.AggiuntiTesto(17, 21, formattavalore(percstampante.PremiCodice2,2));
                                pdf.AggiuntiTesto(22, 21, formattavalore(percstampante.PremiAssoggettati2,8));
                                pdf.AggiuntiTesto(32, 21, formattavalore(percstampante.PremiBenefit2,8));
                                pdf.AggiuntiTesto(44, 21, formattavalore(percstampante.PremiBenefitPensioneComp2,8));
                                pdf.AggiuntiTesto(53, 21, formattavalore(percstampante.PremiBenefitAssistenzaSanitaria2,8));
                                pdf.AggiuntiTesto(62, 21, formattavalore(percstampante.ImpostaSostitutiva2,8));
                                pdf.AggiuntiTesto(15, 24, formattavalore(percstampante.ImpostaSostitutivaSospesa2,8));
                                pdf.AggiuntiTesto(25, 24, formattavalore(percstampante.PremiTassazioneOrdinaria2,8));
                                pdf.AggiuntiTesto(35, 24, formattavalore(percstampante.PremiBenefit2Articolo51,8));
                                pdf.AggiuntiTesto(45, 24, formattavalore(percstampante.PremiBenefit2Natura,8));
                                pdf.AggiuntiTesto(55, 24, formattavalore(percstampante.PremiBenefit2Laurea,8));

                                // Row 28 holds the two transfer amounts, the PremiCodiceFiscale
                                // value written as stored, and a width-2 code at 67.
                                pdf.AggiuntiTesto(16, 28, formattavalore(percstampante.DaSostitutivaAOrdinariaAltro,8));
                                pdf.AggiuntiTesto(28, 28,formattavalore(percstampante.DaOrdinariaASostitutivaAltro,8));
                                pdf.AggiuntiTesto(43, 28, percstampante.PremiCodiceFiscale);
                                pdf.AggiuntiTesto(67, 28, formattavalore(percstampante.PremiCodiceAltro,2));

                                pdf.AggiuntiTesto(16, 31, formattavalore(percstampante.PremiAssoggettatiAltro,8));
                                pdf.AggiuntiTesto(34, 31, formattavalore(percstampante.PremiBenefitAltro,2));
                                pdf.AggiuntiTesto(46, 31, formattavalore(percstampante.ImpostaSostitutivaAltro,2));
                                pdf.AggiuntiTesto(61, 31, formattavalore(percstampante.ImpostaSostitutivaSospesaAltro,2));

                                pdf.AggiuntiTesto(16, 34, formattavalore(percstampante.PremiTassazioneOrdinariaAltro,2));
                                pdf.AggiuntiTesto(34, 34, formattavalore(percstampante.PremiBenefitArticolo51Altro,2));
                                pdf.AggiuntiTesto(46, 34, formattavalore(percstampante.PremiBenefitNaturaAltro,2));

                                // Row 37 holds the two AP benefit values.
                                pdf.AggiuntiTesto(16, 37, formattavalore(percstampante.PremiBenefitFormePensAP,2));
                                pdf.AggiuntiTesto(36, 37, formattavalore(percstampante.PremiBenefitCtrAssistAP,2));

                                // The tax code is written as stored, followed by two flags without
                                // width.
                                pdf.AggiuntiTesto(16, 40, percstampante.OperazioniStraordinarieCodiceFiscale);
                                pdf.AggiuntiTesto(48, 40, formattavalore(percstampante.OperazioniStraordinarieVedereIstruzioni));
                                pdf.AggiuntiTesto(58, 40, formattavalore(percstampante.OperazioniStraordinarieNonContinuativo));

                                // The family table: spouse on row 43, first child on row 44, first
                                // other family member on row 45. Six further members follow on
                                // rows 46 to 51 through the loop below.
                                pdf.AggiuntiTesto(18, 43, formattavalore(percstampante.FamiliariswConiuge));
                                pdf.AggiuntiTesto(33, 43, percstampante.FamiliariConiugeCodiceFiscale);
                                pdf.AggiuntiTesto(54, 43, formattavalore(percstampante.FamiliariConiugeMesiCarico,2));

                                // The first-child row is a template for the other-member rows:
                                // flags at 18 and 27, tax code at 33, months at 54, the under-3
                                // value at 59, the percentage at 63 and the alternative flag at
                                // 69.
                                pdf.AggiuntiTesto(18, 44, formattavalore(percstampante.FamiliariswPrimoFiglio));
                                pdf.AggiuntiTesto(27, 44, formattavalore(percstampante.FamiliariswPrimoFiglioDisabile));
                                pdf.AggiuntiTesto(33, 44, percstampante.FamiliariPrimoFiglioCodiceFiscale);
                                pdf.AggiuntiTesto(54, 44, formattavalore(percstampante.FamiliariPrimoFiglioMesiCarico,2));
                                pdf.AggiuntiTesto(59, 44, formattavalore(percstampante.FamiliariPrimoFiglioswMinore3anni,2));
                                pdf.AggiuntiTesto(63, 44, formattavalore(percstampante.FamiliariPrimoFiglioPercDetrazione,3));
                                pdf.AggiuntiTesto(69, 44, formattavalore(percstampante.FamiliariPrimoFiglioPercDetraAlternativa));

                                // The other-member rows add a second flag at 22, between the child
                                // flag and the disability flag.
                                pdf.AggiuntiTesto(18, 45, formattavalore(percstampante.FamiliariAltroswFiglio));
                                pdf.AggiuntiTesto(22, 45, formattavalore(percstampante.FamiliariAltroswAltroFamiliare));
                                pdf.AggiuntiTesto(27, 45, formattavalore(percstampante.FamiliariAltroswDisabile));
                                pdf.AggiuntiTesto(33, 45, percstampante.FamiliariAltroCodiceFiscale);
                                pdf.AggiuntiTesto(54, 45, formattavalore(percstampante.FamiliariAltroMesiCarico,2));
                                pdf.AggiuntiTesto(59, 45, formattavalore(percstampante.FamiliariAltroswMinore3Anni,2));
                                pdf.AggiuntiTesto(63, 45, formattavalore(percstampante.FamiliariAltroPercDetrazione,3));
                                pdf.AggiuntiTesto(69, 45, formattavalore(percstampante.FamiliariAltroPercDetraAlternativa));

                                // j runs from 4 to 9, six members in total, and row 45 + (j - 3)
                                // places member 4 on row 46 and member 9 on row 51.
                                // FamiiliariPercentualeFamiglieNumerose then goes on row 52,
                                // directly below.
                                for (int j = 4; j < 10; j++)
                                {
                                    // Each value is read by name through reflection. GetProperty
                                    // returns null when the type has no property with that name,
                                    // and GetValue on that null throws NullReferenceException.
                                    // Lddettaglio770 must therefore define every name for suffixes
                                    // 4 to 9. If the property exists but holds another type, the
                                    // "as" conversion gives null.
                                    pdf.AggiuntiTesto(18, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroswFiglio" + j.ToString()).GetValue(percstampante, null) as Nullable<bool>));
                                    pdf.AggiuntiTesto(22, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + j.ToString()).GetValue(percstampante, null) as Nullable<bool>));
                                    pdf.AggiuntiTesto(27, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroswDisabile" + j.ToString()).GetValue(percstampante, null) as Nullable<bool>));
                                    // The tax code is cast to string and written as stored,
                                    // without formattavalore.
                                    pdf.AggiuntiTesto(33, 45 + (j - 3), percstampante.GetType().GetProperty("FamiliariAltroCodiceFiscale" + j.ToString()).GetValue(percstampante, null) as string);
                                    pdf.AggiuntiTesto(54, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroMesiCarico" + j.ToString()).GetValue(percstampante, null) as Nullable<int>,2));
                                    pdf.AggiuntiTesto(59, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroswMinore3Anni" + j.ToString()).GetValue(percstampante, null) as Nullable<int>,2));
                                    // The percentage is read as Nullable<decimal> and formatted
                                    // with width 3, the same width used for the first child and
                                    // the first other member.
                                    pdf.AggiuntiTesto(63, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroPercDetrazione" + j.ToString()).GetValue(percstampante, null) as Nullable<decimal>,3));
                                    pdf.AggiuntiTesto(69, 45 + (j - 3), formattavalore(percstampante.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + j.ToString()).GetValue(percstampante, null) as Nullable<bool>));

                                }

                                pdf.AggiuntiTesto(49, 52, formattavalore(percstampante.FamiiliariPercentualeFamiglieNumerose,3));
                                // The rimborsi beni block appears twice: rows 55 and 57 for the
                                // first set, rows 60 to 64 for the Altro set. Both use a year of
                                // width 4, two width-2 codes, an amount, tax codes written as
                                // stored, and a flag without width.
                                pdf.AggiuntiTesto(17, 55, formattavalore(percstampante.RimborsiBeniAnno,4));
                                pdf.AggiuntiTesto(29, 55, formattavalore(percstampante.RimborsiBeniCodiceDetraibile,2));
                                pdf.AggiuntiTesto(38, 55, formattavalore(percstampante.RimborsiBeniCodiceDeducibile,2));
                                pdf.AggiuntiTesto(44, 55, formattavalore(percstampante.RimborsiBeniImporto,8));
                                pdf.AggiuntiTesto(17, 57, percstampante.RimborsiBeniCodiceFiscale);
                                pdf.AggiuntiTesto(45, 57, formattavalore(percstampante.RimborsiBeniswDipendente));
                                pdf.AggiuntiTesto(17, 60, percstampante.RimborsiBeniCodiceFiscaleAltro);
                                pdf.AggiuntiTesto(17, 62, formattavalore(percstampante.RimborsiBeniAnnoAltro,4));
                                pdf.AggiuntiTesto(29, 62, formattavalore(percstampante.RimborsiBeniCodiceDetraibileAltro,2));
                                pdf.AggiuntiTesto(37, 62, formattavalore(percstampante.RimborsiBeniCodiceDeducibileAltro,2));
                                pdf.AggiuntiTesto(44, 62, formattavalore(percstampante.RimborsiBeniImportoAltro,8));
                                pdf.AggiuntiTesto(17, 64, percstampante.RimborsiBeniCodiceFiscaleSpesaAltro);
                                pdf.AggiuntiTesto(45, 64, formattavalore(percstampante.RimborsiBeniswDipendenteAltro));
                                //FINE PAGINA 4
                                pdf.NuovaPagina();//FINE PAGINA 4
                                //STAMPA PAGINA 5
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 5 holds only the header and one row of three
                                // ParticolariTipologie pairs.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());

                                // Each pair is a width-2 code followed by a width-8 amount.
                                pdf.AggiuntiTesto(16, 7, formattavalore(percstampante.ParticolariTipologieCodice,2));
                                pdf.AggiuntiTesto(23, 7, formattavalore(percstampante.ParticolariTipologieImporto,8));
                                pdf.AggiuntiTesto(32, 7, formattavalore(percstampante.ParticolariTipologieCodice2,2));
                                pdf.AggiuntiTesto(38, 7, formattavalore(percstampante.ParticolariTipologieImporto2,8));
                                pdf.AggiuntiTesto(49, 7, formattavalore(percstampante.ParticolariTipologieCodice3,2));
                                pdf.AggiuntiTesto(53, 7, formattavalore(percstampante.ParticolariTipologieImporto3,8));

                                //FINE PAGINA 5
                                pdf.NuovaPagina();//FINE PAGINA 5
                                //STAMPA PAGINA 6
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 6 header, followed by the social security data.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());
                                // MatricolaAzienda is written as stored. The INPS and AltroEnte
                                // flags come next, then three amounts with width 10.
                                pdf.AggiuntiTesto(16, 7, percstampante.DatiPrevidenzialiMatricolaAzienda);
                                pdf.AggiuntiTesto(29, 7, formattavalore(percstampante.DatiPrevidenzialiswINPS));
                                pdf.AggiuntiTesto(34, 7, formattavalore(percstampante.DatiPrevidenzialiswAltroEnte));
                                pdf.AggiuntiTesto(38, 7, formattavalore(percstampante.DatiPrevidenzialiImponibilePrevidenziale,10));
                                pdf.AggiuntiTesto(50, 7, formattavalore(percstampante.DatiPrevidenzialiImponibileIVS,10));
                                pdf.AggiuntiTesto(60, 7, formattavalore(percstampante.DatiPrevidenzialiContributiTrattenuti,10));
                                // The monthly boxes are not evenly spaced on the template. The
                                // extra arguments of AggiuntiTesto (offsets such as 2, 1, -1, -2,
                                // with 0 and false) shift each month mark so it falls inside bridator
                                // box.
                                pdf.AggiuntiTesto(46, 10, formattavalore(percstampante.DatiPrevidenzialiswTuttiMesiEMENS),2,0,false);
                                pdf.AggiuntiTesto(49, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens01),1,0,false);
                                pdf.AggiuntiTesto(51, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens02));
                                pdf.AggiuntiTesto(53, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens03),-1, 0, false);
                                pdf.AggiuntiTesto(55, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                pdf.AggiuntiTesto(56, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens05),2,0,false);
                                pdf.AggiuntiTesto(58, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens06));
                                pdf.AggiuntiTesto(60, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens07));
                                pdf.AggiuntiTesto(62, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens08));
                                // The month marks here and on the INPDAP rows 26 and 29 share one
                                // pattern of extra offsets. Month 1 gets 1, month 3 gets -1,
                                // months 4 and 9 get -2, and months 5 and 10 get 2. The other
                                // months use the overload without offsets.
                                pdf.AggiuntiTesto(64, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                pdf.AggiuntiTesto(65, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens10),2,0,false);
                                pdf.AggiuntiTesto(67, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens11));
                                pdf.AggiuntiTesto(69, 10, formattavalore(percstampante.DatiPrevidenzialiswUniemens12));

                                // The INPDAP row holds tax codes and identifiers written as
                                // stored, the NoiPaDichiarante flag, and the cassa codes with
                                // widths 1 and 4. The reference year takes width 4.
                                pdf.AggiuntiTesto(16, 14, percstampante.INPDAPCodiceFiscaleAmministrazione);
                                pdf.AggiuntiTesto(34, 14, percstampante.INPDAPCodiceIdentificativo);
                                pdf.AggiuntiTesto(40, 14, formattavalore(percstampante.NoiPaDichiarante));
                                pdf.AggiuntiTesto(44, 14, percstampante.INPDAPCodiceIdentificativoMEF);
                                pdf.AggiuntiTesto(50, 14, formattavalore(percstampante.INPDAPCassaPensionistica,1));
                                pdf.AggiuntiTesto(51, 14, formattavalore(percstampante.INPDAPCassaPrevidenziale,4));
                                pdf.AggiuntiTesto(57, 14, formattavalore(percstampante.INPDAPCassaCredito,1));
                                pdf.AggiuntiTesto(59, 14, formattavalore(percstampante.INPDAPCassaENPDEP,1));
                                pdf.AggiuntiTesto(61, 14, formattavalore(percstampante.INPDAPCassaENAM,1));
                                pdf.AggiuntiTesto(66, 14, formattavalore(percstampante.INPDAPAnnoRiferimento,4));
                                // The INPDAP amounts fill rows 17 to 26 with five boxes per row at
                                // 16, 27, 38, 50 and 60, all width 10.
                                pdf.AggiuntiTesto(16, 17, formattavalore(percstampante.INPDAPImponibilePensionistico,10));
                                pdf.AggiuntiTesto(27, 17, formattavalore(percstampante.INPDAPContributiPensionistici,10));
                                pdf.AggiuntiTesto(38, 17, formattavalore(percstampante.INPDAPContributiPensionisticiTrattenuti,10));
                                pdf.AggiuntiTesto(50, 17, formattavalore(percstampante.INPDAPImponibiliiTFS,10));
                                pdf.AggiuntiTesto(60, 17, formattavalore(percstampante.INPDAPContributiTFS,10));
                                pdf.AggiuntiTesto(16, 20, formattavalore(percstampante.INPDAPContributiTFSTrattenuti,10));
                                pdf.AggiuntiTesto(27, 20, formattavalore(percstampante.INPDAPImponibileTFR,10));
                                pdf.AggiuntiTesto(38, 20, formattavalore(percstampante.INPDAPContributiTFR,10));
                                pdf.AggiuntiTesto(50, 20, formattavalore(percstampante.INPDAPImponibileCassaCredito,10));
                                pdf.AggiuntiTesto(60, 20, formattavalore(percstampante.INPDAPContributiCassaCredito,10));
                                pdf.AggiuntiTesto(16, 23, formattavalore(percstampante.INPDAPContributiCassaCreditoTrattenuti,10));
                                pdf.AggiuntiTesto(27, 23, formattavalore(percstampante.INPDAPImponibileENPDEP,10));
                                pdf.AggiuntiTesto(38, 23, formattavalore(percstampante.INPDAPContributiENPDEP,10));
                                pdf.AggiuntiTesto(50, 23, formattavalore(percstampante.INPDAPContributiENPDEPTrattenuti,10));
                                pdf.AggiuntiTesto(60, 23, formattavalore(percstampante.INPDAPImponibileENAM,10));
                                pdf.AggiuntiTesto(16, 26, formattavalore(percstampante.INPDAPContributiENAM,10));
                                pdf.AggiuntiTesto(27, 26, formattavalore(percstampante.INPDAPContributiENAMTrattenuti,10));
                                // The INPDAP Uniemens marks start at 38 with an offset of 2 for
                                // the "all months" box, then follow the month pattern from 41 to
                                // 61.
                                pdf.AggiuntiTesto(38, 26, formattavalore(percstampante.INPDAPUniemensTutti),2,0,false);
                                pdf.AggiuntiTesto(41, 26, formattavalore(percstampante.INPDAPUniemens01),1,0,false);
                                pdf.AggiuntiTesto(43, 26, formattavalore(percstampante.INPDAPUniemens02));
                                pdf.AggiuntiTesto(45, 26, formattavalore(percstampante.INPDAPUniemens03),-1, 0, false);
                                pdf.AggiuntiTesto(47, 26, formattavalore(percstampante.INPDAPUniemens04), -2, 0, false);
                                pdf.AggiuntiTesto(48, 26, formattavalore(percstampante.INPDAPUniemens05),2,0,false);
                                pdf.AggiuntiTesto(50, 26, formattavalore(percstampante.INPDAPUniemens06));
                                pdf.AggiuntiTesto(52, 26, formattavalore(percstampante.INPDAPUniemens07));
                                pdf.AggiuntiTesto(54, 26, formattavalore(percstampante.INPDAPUniemens08));
                                pdf.AggiuntiTesto(56, 26, formattavalore(percstampante.INPDAPUniemens09), -2, 0, false);
                                pdf.AggiuntiTesto(57, 26, formattavalore(percstampante.INPDAPUniemens10),2,0,false);
                                pdf.AggiuntiTesto(59, 26, formattavalore(percstampante.INPDAPUniemens11));
                                pdf.AggiuntiTesto(61, 26, formattavalore(percstampante.INPDAPUniemens12));

                                // Row 29 holds the denuncia months between two tax codes written
                                // as stored. The month positions run from 31 to 51.
                                pdf.AggiuntiTesto(15, 29, percstampante.INPDAPCodiceFiscaleSoggetto);
                                pdf.AggiuntiTesto(31, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia01),1,0,false);
                                pdf.AggiuntiTesto(33, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia02));
                                pdf.AggiuntiTesto(35, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia03),-1, 0, false);
                                pdf.AggiuntiTesto(37, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia04), -2, 0, false);
                                pdf.AggiuntiTesto(38, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia05),2,0,false);
                                pdf.AggiuntiTesto(40, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia06));
                                pdf.AggiuntiTesto(42, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia07));
                                pdf.AggiuntiTesto(44, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia08));
                                pdf.AggiuntiTesto(46, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia09), -2, 0, false);
                                pdf.AggiuntiTesto(47, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia10),2,0,false);
                                pdf.AggiuntiTesto(49, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia11));
                                pdf.AggiuntiTesto(51, 29, formattavalore(percstampante.INPDAPPeriodoDenuncia12));
                                pdf.AggiuntiTesto(55, 29, percstampante.INPDAPCodiceFiscaleConguaglio);
                                pdf.AggiuntiTesto(17, 32, formattavalore(percstampante.INPDAPImponibileConguaglio,8));
                                // CodiceFiscalePerDenuncia is written as stored, and the month
                                // marks of row 32 follow it.
                                pdf.AggiuntiTesto(27, 32, percstampante.CodiceFiscalePerDenuncia);
                                pdf.AggiuntiTesto(41, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01),1,0,false);
                                pdf.AggiuntiTesto(43, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));
                                pdf.AggiuntiTesto(45, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01),-1, 0, false);
                                pdf.AggiuntiTesto(46, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01),-2,0,false);
                                pdf.AggiuntiTesto(48, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01),2,0,false);
                                pdf.AggiuntiTesto(50, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));
                                pdf.AggiuntiTesto(52, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));
                                pdf.AggiuntiTesto(54, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));
                                pdf.AggiuntiTesto(56, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01), -2, 0, false);
                                pdf.AggiuntiTesto(57, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01),2,0,false);
                                pdf.AggiuntiTesto(59, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));
                                pdf.AggiuntiTesto(61, 32, formattavalore(percstampante.PeriodiRetributiviDenuncia01));

                                // The collaborator amounts sit on row 35 at 16, 30, 45 and 57,
                                // with width 10.
                                pdf.AggiuntiTesto(16, 35, formattavalore(percstampante.DatiPrevidCollaboratoriCompensi,10));
                                pdf.AggiuntiTesto(30, 35, formattavalore(percstampante.DatiPrevidCollaboratoriContributiDovuti,10));
                                pdf.AggiuntiTesto(45, 35, formattavalore(percstampante.DatiPrevidCollaboratoriContributiTratten,10));
                                pdf.AggiuntiTesto(57, 35, formattavalore(percstampante.DatiPrevidCollaboratoriContributiVersati,10));
                                // The collaborator month marks on row 38 use a different offset
                                // pattern: months 2 and 3 both get -1. They are followed by the
                                // parasubordinate type and a tax code, both written as stored.
                                pdf.AggiuntiTesto(16, 38, formattavalore(percstampante.DatiPrevidCollaboratoriswMesiTuttiEmens),2,0,false);
                                pdf.AggiuntiTesto(19, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab01),1,0,false);
                                pdf.AggiuntiTesto(21, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab02),-1, 0, false);
                                pdf.AggiuntiTesto(22, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab03),-1,0,false);
                                pdf.AggiuntiTesto(24, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                pdf.AggiuntiTesto(26, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab05),2,0,false);
                                pdf.AggiuntiTesto(28, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab06));
                                pdf.AggiuntiTesto(29, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab07));
                                pdf.AggiuntiTesto(31, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab08));
                                pdf.AggiuntiTesto(33, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab09),-2,0,false);
                                pdf.AggiuntiTesto(35, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab10),2,0,false);
                                pdf.AggiuntiTesto(37, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab11));
                                pdf.AggiuntiTesto(38, 38, formattavalore(percstampante.DatiPrevidenzialiswMesiCollab12));
                                pdf.AggiuntiTesto(42, 38, percstampante.DatiPrevidenzialiTipoParasubordinato);
                                pdf.AggiuntiTesto(48, 38, percstampante.DatiPrevidenzialiCodiceFiscalePPAA);

                                // The AltriEnti block covers rows 41 to 45. The tax code, name,
                                // company code and category are written as stored, and the rest
                                // are width-8 amounts plus one flag.
                                pdf.AggiuntiTesto(16, 41, percstampante.AltriEntiCodiceFiscale);
                                pdf.AggiuntiTesto(31, 41, percstampante.AltriEntiDenominazione);
                                pdf.AggiuntiTesto(17, 43, percstampante.AltriEntiCodiceAzienda);
                                pdf.AggiuntiTesto(29, 43, percstampante.AltriEntiCategoria);
                                pdf.AggiuntiTesto(37, 43, formattavalore(percstampante.AltriEntiImponibile,8));
                                pdf.AggiuntiTesto(49, 43, formattavalore(percstampante.AltriEntiContributiDovuti,8));
                                pdf.AggiuntiTesto(17, 45, formattavalore(percstampante.AltriEntiContributiTrattenuti,8));
                                pdf.AggiuntiTesto(29, 45, formattavalore(percstampante.AltriEntiContributiVersati,8));
                                pdf.AggiuntiTesto(43, 45, formattavalore(percstampante.AltriEntiswAltriContributi));
                                pdf.AggiuntiTesto(48, 45, formattavalore(percstampante.AltriEntiImportoAltriContributi,8));

                                // INAILQualifica is written at 17 and INAILPAT at 18, the PAT
                                // going through scrivalternato with 11.
                                pdf.AggiuntiTesto(17, 49, percstampante.INAILQualifica);
                                pdf.AggiuntiTesto(18, 49, scrivalternato(percstampante.INAILPAT,11));
                                // Only day and month of the INAIL dates are printed, each as two
                                // digits. A start on 7 March prints "07" at 42 and "03" at 45, and
                                // the year is not written. A date without a value leaves both
                                // boxes blank.
                                if (percstampante.INAILDataInizio.HasValue)
                                {
                                    pdf.AggiuntiTesto(42, 49, percstampante.INAILDataInizio.Value.Day.ToString("00"));
                                    pdf.AggiuntiTesto(45, 49, percstampante.INAILDataInizio.Value.Month.ToString("00"));
                                }
                                if (percstampante.INAILDataIFine.HasValue)
                                {
                                    pdf.AggiuntiTesto(51, 49, percstampante.INAILDataIFine.Value.Day.ToString("00"));
                                    pdf.AggiuntiTesto(54, 49, percstampante.INAILDataIFine.Value.Month.ToString("00"));
                                }

                                // INAILCodiceComune is written as stored. The last box of page 6
                                // is the INAILPersonaleViaggiante flag.
                                pdf.AggiuntiTesto(61, 49, percstampante.INAILCodiceComune);
                                pdf.AggiuntiTesto(69, 49, formattavalore(percstampante.INAILPersonaleViaggiante));
                                //FINE PAGINA 6
                                pdf.NuovaPagina();//FINE PAGINA 6
                                //STAMPA PAGINA 7
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 7 header. The page holds the TFR data.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());

                                // Rows 8 to 12 hold TFR amounts of width 10 at 15, 26, 37, 48 and
                                // 59, five per row except on row 12.
                                pdf.AggiuntiTesto(15, 8,formattavalore(percstampante.TFRSommeAnno,10));
                                pdf.AggiuntiTesto(26, 8, formattavalore(percstampante.TFRAccontiAnno,10));
                                pdf.AggiuntiTesto(37, 8, formattavalore(percstampante.TFRDetrazioniAnno,10));
                                pdf.AggiuntiTesto(48, 8, formattavalore(percstampante.TFRRitenuteAnno,10));
                                pdf.AggiuntiTesto(59, 8, formattavalore(percstampante.TFRRitenuteSospeseAnno,10));

                                pdf.AggiuntiTesto(15, 10, formattavalore(percstampante.TFRRitenuteAnniPrecedenti,10));
                                pdf.AggiuntiTesto(26, 10, formattavalore(percstampante.TFRRitenuteAnniPrecedentiSospese,10));
                                pdf.AggiuntiTesto(37, 10, formattavalore(percstampante.TFRQuoteSpettanti2122,10));
                                pdf.AggiuntiTesto(48, 10, formattavalore(percstampante.TFRAccantonamentoAl2000,10));
                                pdf.AggiuntiTesto(59, 10, formattavalore(percstampante.TFRAccantonamentoDal2001,10));

                                pdf.AggiuntiTesto(15, 12, formattavalore(percstampante.TFRVersatoAlFondoAl2000,10));
                                pdf.AggiuntiTesto(26, 12, formattavalore(percstampante.TFRVersatoAlFondoDal2001,10));
                                pdf.AggiuntiTesto(37, 12, formattavalore(percstampante.TFRVersatoAlFondoDal2007,10));

                                // The TFR start and end dates use the overload without width.
                                // TFRswTempoDeterminato gets an extra offset of 4.
                                pdf.AggiuntiTesto(17, 16, formattavalore(percstampante.TFRDataInizioRapportoLavoro));
                                pdf.AggiuntiTesto(27, 16, formattavalore(percstampante.TFRDataCessazioneRapportoLavoro));
                                pdf.AggiuntiTesto(37, 16, formattavalore(percstampante.TFRQuotaEccedente,10));
                                pdf.AggiuntiTesto(50, 16, formattavalore(percstampante.TFRGiorniSospensione,3));
                                pdf.AggiuntiTesto(54, 16, formattavalore(percstampante.TFRswTempoDeterminato),4,0,false);
                                pdf.AggiuntiTesto(58, 16, percstampante.TFRCodiceFiscaleOperazioniStraordinarie);

                                // Years and months come in pairs, and each months box gets an
                                // extra offset of 4. The part-time percentage uses width 6.
                                pdf.AggiuntiTesto(16, 20, formattavalore(percstampante.TFRAnniCommisurazione,2));
                                pdf.AggiuntiTesto(19, 20, formattavalore(percstampante.TFRMesiCommisurazione,2),4,0,false);
                                pdf.AggiuntiTesto(23, 20, formattavalore(percstampante.TFRAnnoConvenzionale,2));
                                pdf.AggiuntiTesto(25, 20, formattavalore(percstampante.TFRMesiConvenzionale,2),4,0,false);
                                pdf.AggiuntiTesto(29, 20, formattavalore(percstampante.TFRAnniPartTime,2));
                                pdf.AggiuntiTesto(32, 20, formattavalore(percstampante.TFRMesiPartTime,2));
                                pdf.AggiuntiTesto(34, 20, formattavalore(percstampante.TFRPercentualePartTime,6));
                                pdf.AggiuntiTesto(40, 20, formattavalore(percstampante.TFRIndennitaEquipollenteErogata,10));
                                pdf.AggiuntiTesto(52, 20, percstampante.TFRTitoloIndennitaEquipollenteErogata);
                                pdf.AggiuntiTesto(55, 20, formattavalore(percstampante.TFRIndennitaEquipollenteRata,2));
                                pdf.AggiuntiTesto(57, 20, formattavalore(percstampante.TFRIndennitaEquipollenteTipoRata,2),4,0,false);
                                pdf.AggiuntiTesto(60, 20, formattavalore(percstampante.TFRIndennitaEquipollenteAnniPrecedenti,10));

                                // Row 24 holds the last payment year of the indemnity, the other
                                // indemnities with their title written as stored, and the
                                // substitute tax code formatted with width 2.
                                pdf.AggiuntiTesto(17, 24, formattavalore(percstampante.TFRIndennitaEquipollAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(21, 24, formattavalore(percstampante.TFRAltreIndennitaErogate,10));
                                pdf.AggiuntiTesto(33, 24, percstampante.TFRAltreIndennitaErogateTitolo);
                                pdf.AggiuntiTesto(37, 24, formattavalore(percstampante.TFRAltreIndennitaErogateAnniPrecedenti,10));
                                pdf.AggiuntiTesto(43, 24, formattavalore(percstampante.TFRAltreIndennitaAnnoUltimaErogazione,10));
                                pdf.AggiuntiTesto(54, 24, formattavalore(percstampante.TFRAltreIndennitaCodFiscaleSostituto,2));

                                // Row 29 repeats the years, months and part-time layout for the
                                // TFR2000 fields, with the same offset of 4 on the months boxes.
                                pdf.AggiuntiTesto(16, 29, formattavalore(percstampante.TFR2000IndEquipAnniCommisurazione,2));
                                pdf.AggiuntiTesto(19, 29, formattavalore(percstampante.TFR2000IndEquipMesiCommisurazione,2),4,0,false);
                                pdf.AggiuntiTesto(23,29, formattavalore(percstampante.TFR2000IndEquipAnniConvenzionali,2));
                                pdf.AggiuntiTesto(26, 29, formattavalore(percstampante.TFR2000IndEquipMesiConvenzionali,2),4,0,false);
                                pdf.AggiuntiTesto(30, 29, formattavalore(percstampante.TFR2000IndEquipAnniPartTime,2));
                                pdf.AggiuntiTesto(32, 29, formattavalore(percstampante.TFR2000IndEquipMesiiPartTime,2));
                                pdf.AggiuntiTesto(35, 29, formattavalore(percstampante.TFR2000IndEquipPercentualePartTime,6));
                                pdf.AggiuntiTesto(41, 29, formattavalore(percstampante.TFR2000IndEquipAmmontareMaturato,10));
                                pdf.AggiuntiTesto(52, 29, formattavalore(percstampante.TFR2000IndEquipAmmontareErogato,10));
                                pdf.AggiuntiTesto(63, 29, percstampante.TFR2000IndEquipAmmontareErogatoTitolo);
                                pdf.AggiuntiTesto(65, 29, formattavalore(percstampante.TFR2000IndEquipRata,2));
                                pdf.AggiuntiTesto(67, 29, formattavalore(percstampante.TFR2000IndEquipTipoRata,2));

                                // Row 32 holds the remaining TFR2000 amounts, the last payment
                                // year with width 4, and the fund values.
                                pdf.AggiuntiTesto(17, 32, formattavalore(percstampante.TFR2000IndEquipAmmontareErogatoAnniPrec,10));
                                pdf.AggiuntiTesto(30, 32, formattavalore(percstampante.TFR2000IndEquipAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(37, 32, formattavalore(percstampante.TFR2000IndEquipAmmontareDestinatoAFondo,10));
                                pdf.AggiuntiTesto(42, 32, formattavalore(percstampante.TFR2000IndEquiPercentualeDestinatoAFondo,10));
                                pdf.AggiuntiTesto(53, 32, formattavalore(percstampante.TFR2000IndEquipRiduzioniFondo,10));

                                // Row 36 holds the TFR2000 other indemnities, with the title
                                // written as stored.
                                pdf.AggiuntiTesto(16, 36, formattavalore(percstampante.TFR2000AltreIndenAmmontareErogato,10));
                                pdf.AggiuntiTesto(28, 36, percstampante.TFR2000AltreIndenAmmontareErogatoTitolo);
                                pdf.AggiuntiTesto(30, 36, formattavalore(percstampante.TFR2000AltreIndenAmmontErogatoAnniPrec,10));
                                pdf.AggiuntiTesto(42, 36, formattavalore(percstampante.TFR2000AltreIndenAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(49, 36, formattavalore(percstampante.TFR2000AltreIndenCodFiscSostituto,10));

                                // Two TFR2001 flags use the overload without width. The employer
                                // tax code that follows is padded, as the existing note explains.
                                pdf.AggiuntiTesto(17, 40, formattavalore(percstampante.TFR2001DatoreLavoro));
                                pdf.AggiuntiTesto(23, 40, formattavalore(percstampante.TFR2001FondoTesoreria));
                                // The employer's tax code is padded on the left to 16 characters,
                                // so it sits right-aligned in bridator box. A null value prints
                                // nothing.
                                if (percstampante.TFR2001CFDatoreLavoro != null)
                                    pdf.AggiuntiTesto(32, 40, percstampante.TFR2001CFDatoreLavoro.PadLeft(16));
                                // Rows 43 and 46 hold the TFR2001 years, months, percentage (width
                                // 5) and amounts (width 8). Here the months boxes get no extra
                                // offset.
                                pdf.AggiuntiTesto(17, 43, formattavalore(percstampante.TFR2001IndEquipAnniCommisurazione,2));
                                pdf.AggiuntiTesto(19, 43, formattavalore(percstampante.TFR2001IndEquipMesiCommisurazione,2));
                                pdf.AggiuntiTesto(26, 43, formattavalore(percstampante.TFR2001IndEquipAnniConvenzionali,2));
                                pdf.AggiuntiTesto(29, 43, formattavalore(percstampante.TFR2001IndEquipMesiiConvenzionali,2));
                                pdf.AggiuntiTesto(36, 43, formattavalore(percstampante.TFR2001IndEquipAnniPartTime,2));
                                pdf.AggiuntiTesto(39, 43, formattavalore(percstampante.TFR2001IndEquipMesiPartTime,2));
                                pdf.AggiuntiTesto(42, 43, formattavalore(percstampante.TFR2001IndEquipPercentualePartTime,5));
                                pdf.AggiuntiTesto(52, 43, formattavalore(percstampante.TFR2001IndEquipImportoMaturato,8));
                                pdf.AggiuntiTesto(62, 43, formattavalore(percstampante.TFR2001IndEquipAmmontareErogato,8));

                                pdf.AggiuntiTesto(17, 46, percstampante.TFR2001IndEquipAmmontareErogatoTitolo);
                                pdf.AggiuntiTesto(20, 46, formattavalore(percstampante.TFR2001IndEquipAmmontareErogRata,1));
                                pdf.AggiuntiTesto(22, 46, formattavalore(percstampante.TFR2001IndEquipAmmontareErogTipoRata,1));
                                pdf.AggiuntiTesto(29, 46, formattavalore(percstampante.TFR2001IndEquipAmmontErogatoAnniPrec,8));
                                pdf.AggiuntiTesto(52, 46, formattavalore(percstampante.TFR2001IndEquipAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(62, 46, formattavalore(percstampante.TFR2001IndEquipAmmontareDestinatoFondo,8));

                                // Row 50 holds the TFR2001 other indemnities. The title and the
                                // substitute tax code are written as stored.
                                pdf.AggiuntiTesto(17, 50,formattavalore(percstampante.TFR2001AltreIndenAmmontareErogato,8));
                                pdf.AggiuntiTesto(28, 50, percstampante.TFR2001AltreIndenAmmontareErogatoTitoli);
                                pdf.AggiuntiTesto(32, 50,formattavalore(percstampante.TFR2001AltreIndenAmmontarErogatoAnniPrec,8));
                                pdf.AggiuntiTesto(42, 50,  formattavalore(percstampante.TFR2001AltreIndenAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(53, 50, percstampante.TFR2001IncentivoEsodoCodFiscSostituto);

                                // Rows 55 and 57 hold the FormaCapitale values. Years and months
                                // take width 1, amounts width 8, and the title and tax code are
                                // written as stored.
                                pdf.AggiuntiTesto(17, 55, formattavalore(percstampante.FormaCapitaleNaturaIscritto,1));
                                pdf.AggiuntiTesto(25, 55, formattavalore(percstampante.FormaCapitaleAnniContribuzione,1));
                                pdf.AggiuntiTesto(27, 55, formattavalore(percstampante.FormaCapitaleMesiContribuzione,1));
                                pdf.AggiuntiTesto(39, 55, formattavalore(percstampante.FormaCapitaleAmmontareErogato,8));
                                pdf.AggiuntiTesto(52, 55, percstampante.FormaCapitaleAmmontareErogatoTitolo);
                                pdf.AggiuntiTesto(62, 55, formattavalore(percstampante.FormaCapitaleAmmontareErogatoAnniPrec,8));

                                pdf.AggiuntiTesto(16, 57, formattavalore(percstampante.FormaCapitaleAnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(26, 57, percstampante.FormaCapitaleCodiceFiscaleSostituto);
                                pdf.AggiuntiTesto(52, 57, formattavalore(percstampante.FormaCapitaleCasella478,1));
                                pdf.AggiuntiTesto(62, 57, formattavalore(percstampante.FormaCapitaleTFRDestinatoFondo,8));

                                // Row 62 holds the FormaCapitale2001 values and ends with the
                                // VecchiIscritti flag at 68.
                                pdf.AggiuntiTesto(16, 62, formattavalore(percstampante.FormaCapitale2001AnniContribuzione,2));
                                pdf.AggiuntiTesto(19, 62, formattavalore(percstampante.FormaCapitale2001MesiContribuzione,2));
                                pdf.AggiuntiTesto(26, 62, formattavalore(percstampante.FormaCapitale2001AmmontareErogato,8));
                                pdf.AggiuntiTesto(36, 62, percstampante.FormaCapitale2001AmmontareErogatoTitolo);
                                pdf.AggiuntiTesto(41, 62, formattavalore(percstampante.FormaCapitale2001AmmontErogatoAnniPrec,8));
                                pdf.AggiuntiTesto(51, 62, formattavalore(percstampante.FormaCapitale2001AnnoUltimaErogazione,4));
                                pdf.AggiuntiTesto(58, 62, formattavalore(percstampante.FormaCapitale2001RedditiGiaAssoggettati,8));
                                pdf.AggiuntiTesto(68, 62, formattavalore(percstampante.FormaCapitale2001VecchiIscritti));

                                // Row 66 holds the two-year retribution and rate at the left, and
                                // the TFR amounts for ended relationships at the right.
                                pdf.AggiuntiTesto(18, 66, formattavalore(percstampante.FormaCapitaleRetribuzioneBiennio,8));
                                pdf.AggiuntiTesto(28, 66, formattavalore(percstampante.FormaCapitaleAliquota,5));

                                pdf.AggiuntiTesto(50, 66, formattavalore(percstampante.TFRRapportiCessatiErogazione,8));
                                pdf.AggiuntiTesto(61, 66, formattavalore(percstampante.TFRRapportiCessatiTotaleImponibile,8));
                                //FINE PAGINA 7
                                pdf.NuovaPagina();//FINE PAGINA 7
                                //STAMPA PAGINA 8
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 8 header. The page holds the TFR summary.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());

                                // The summary row holds the reference income, a flag, two rates of
                                // width 5, each followed by its clause written as stored, and the
                                // reductions.
                                pdf.AggiuntiTesto(18, 8, formattavalore(percstampante.TFRDatiRiepilogativiRedditoRiferimento,8));
                                pdf.AggiuntiTesto(35, 8, formattavalore(percstampante.TFRDatiRiepilogativiVedereIstruzioni));
                                pdf.AggiuntiTesto(37, 8, formattavalore(percstampante.TFRDatiRiepilogativiAliquota1,5));
                                pdf.AggiuntiTesto(43, 8, percstampante.TFRDatiRiepilogativiClausola1);
                                pdf.AggiuntiTesto(45, 8, formattavalore(percstampante.TFRDatiRiepilogativiAliquota2,5));
                                pdf.AggiuntiTesto(51, 8, percstampante.TFRDatiRiepilogativiClausola2);
                                pdf.AggiuntiTesto(60, 8, formattavalore(percstampante.TFRDatiRiepilogativiRiduzioni,8));

                                // Rows 11 and 14 hold the summary taxes, deductions and
                                // withholdings, five width-8 amounts per row at 18, 28, 39, 50 and
                                // 61.
                                pdf.AggiuntiTesto(18, 11, formattavalore(percstampante.TFRDatiRiepilogativiTotaleImponibile,8));
                                pdf.AggiuntiTesto(28, 11, formattavalore(percstampante.TFRDatiRiepilogativiImpostaComplessiva,8));
                                pdf.AggiuntiTesto(39, 11, formattavalore(percstampante.TFRDatiRiepilogativiDetrazioniImposta,8));
                                pdf.AggiuntiTesto(50, 11, formattavalore(percstampante.TFRDatiRiepilogativiDetrazioni200308,8));
                                pdf.AggiuntiTesto(61, 11, formattavalore(percstampante.TFRDatiRiepilogativiRitenuteAnniPrec,8));

                                pdf.AggiuntiTesto(18, 14, formattavalore(percstampante.TFRDatiRiepilogativiRitenAnniPrecSospese,8));
                                pdf.AggiuntiTesto(28, 14, formattavalore(percstampante.TFRDatiRiepilogativiRitenute,8));
                                pdf.AggiuntiTesto(39, 14, formattavalore(percstampante.TFRDatiRiepilogativiRitenuteSospese,8));
                                pdf.AggiuntiTesto(50, 14, formattavalore(percstampante.TFRDatiRiepilogativiImportoTassOrdinaria,8));
                                pdf.AggiuntiTesto(61, 14, formattavalore(percstampante.TFRDatiRiepilogativiTassOrdAnniPrec,8));

                                // Row 17 holds the compensation amounts and the Detassazione
                                // values. DetassazioneTFSCodDetr takes width 1.
                                pdf.AggiuntiTesto(18, 17, formattavalore(percstampante.TFRDatiRiepilogativiCompensaz332003,8));
                                pdf.AggiuntiTesto(28, 17, formattavalore(percstampante.TFRDatiRiepilogativiCompensazPost2007,8));
                                pdf.AggiuntiTesto(37, 17, formattavalore(percstampante.TFRDatiRiepilogativiRivalAssoggettate,8));
                                pdf.AggiuntiTesto(45, 17, formattavalore(percstampante.DetassazioneTFSCodDetr,1));
                                pdf.AggiuntiTesto(37, 17, formattavalore(percstampante.TFRDatiRiepilogativiRivalAssoggettate,8));
                                pdf.AggiuntiTesto(50, 17, formattavalore(percstampante.DetassazioneTFSAnno,8));
                                pdf.AggiuntiTesto(61, 17, formattavalore(percstampante.DetassazioneTFSTotale,8));

                                // Two tax codes written as stored, followed by the share of
                                // indemnities due.
                                pdf.AggiuntiTesto(17, 21, percstampante.CodiceFiscaleDipendenteDeceduto);
                                pdf.AggiuntiTesto(38, 21, percstampante.CodiceFiscaleAventeDiritto);
                                pdf.AggiuntiTesto(61, 21, formattavalore(percstampante.QuotaSpettanteIndennitaErogate,8));

                                pdf.AggiuntiTesto(17, 24, formattavalore(percstampante.ImpostaSostitutivaSaldo,8));

                                //FINE PAGINA 8
                                pdf.NuovaPagina();//FINE PAGINA 8
                                                  //STAMPA PAGINA 9
                                pdf.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                // Page 9 header. The rest of the page is used only for the notes
                                // of the row numbered 1.
                                pdf.AggiuntiTesto(70, 3, percstampante.Rigo.ToString());
                                // Notes are printed once per certificate, on the row numbered 1.
                                // For other rows, page 9 carries only the header.
                                if (percstampante.Rigo == 1)
                                {
                                    // Notes are loaded per header row Id at the moment they are
                                    // printed, so each copy triggers its own provider call.
                                    ObservableCollection < DichiarazioniAnnuali.Model.Annotazioni770> Ann= provider.GetAnnotazioni(progressivo.Id);
                                    // c is the 1-based note number and ril is bridator position across
                                    // the page.
                                    int c = 1, ril = 0;
                                    // c is the 1-based note number. The switch maps c % 20 to the
                                    // first coordinate, and c picks the line.
                                    foreach (DichiarazioniAnnuali.Model.Annotazioni770 ann in Ann)
                                    {
                                        // Remainders 1 to 19 map to 19, 22 … 68, and remainder 0
                                        // maps to 17. Note 1 therefore lands at 19 and note 19 at
                                        // 68. Note 20 (remainder 0) starts the next line at 17,
                                        // note 21 follows at 19.
                                        switch (c % 20)
                                        {
                                            case 0:
                                                ril = 17;break;
                                            case 1:
                                                ril = 19;break;
                                            case 2:
                                                ril = 22;break;
                                            case 3:
                                                ril = 25;break;
                                            case 4:
                                                ril = 27;break;
                                            case 5:
                                                ril = 30;break;
                                            case 6:
                                                ril = 33;break;
                                            case 7:
                                                ril = 36;break;
                                            case 8:
                                                ril = 38;break;
                                            case 9:
                                                ril = 41;break;
                                            case 10:
                                                ril =43;break;
                                            case 11:
                                                ril = 46;break;
                                            case 12:
                                                ril = 49;break;
                                            case 13:
                                                ril = 52;break;
                                            case 14:
                                                ril = 55;break;
                                            case 15:
                                                ril = 57;break;
                                            case 16:
                                                ril = 60;break;
                                            case 17:
                                                ril = 63;break;
                                            case 18:
                                                ril = 65;break;
                                            case 19:
                                                ril = 68;break;
                                        }
                                        int coldestra = 0;
                                        // Notes 1 to 19 use 6, notes 20 to 39 use 8, and notes 40
                                        // and above use 10. For example, note 21 gives 21 % 20 =
                                        // 1, so it lands at (19, 8).
                                        if (c < 20) coldestra = 6;
                                        if (c > 19 && c < 40) coldestra = 8;
                                        if (c > 39) coldestra = 10;
                                        // ril goes in the first argument, where the other calls
                                        // put the across position, and coldestra in the second.
                                        // Only the note Codice is printed.
                                        pdf.AggiuntiTesto(ril, coldestra, ann.Codice);
                                        // c advances once per note, so both the position and the
                                        // line follow the note's order from GetAnnotazioni.
                                        c++;
                                    }
                                }
                                // The completed nine-page clone is appended to the merged
                                // document. AnagraficaCU pages for the row numbered 1 have already
                                // been added ahead of it.
                                mp.AggiungiPdf(pdf.StreamPdf());
                                    // In double-sided mode a blank page follows every nine-page
                                    // row, so the row occupies ten printed sides.
                                    if (swFronteRetroCUD) mp.AggiungiPdf(mpvuoto.StreamPdf());
                            }
                        }
                    }
                }
                }
                // The self-employed section depends only on swCULA, not on swCULD or the copy
                // flags. For each company it runs after that company's employee certificates.
                if (swCULA)
                {
                    // Both collections are replaced by the out arguments of GetDatiStampaLA.
                    ObservableCollection<DichiarazioniAnnuali.Model.Latestata770> ldlatestata = new ObservableCollection<DichiarazioniAnnuali.Model.Latestata770>();
                    ObservableCollection<DichiarazioniAnnuali.Model.Ladettaglio770> ldladettaglio = new ObservableCollection<DichiarazioniAnnuali.Model.Ladettaglio770>();
                    // Progress text naming the company while the self-employed data loads.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The call is made inside the company loop, once per company. The loop below
                    // keeps only the header rows whose IdAzienda matches the current company.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out ldlatestata, out ldladettaglio);
                    // A null or empty result adds no pages for this company.
                    if (ldlatestata != null && ldlatestata.Count > 0)
                    {
                        // Self-employed header rows of the current company, in CodiceFiscale
                        // order, like the employee section.
                        foreach (DichiarazioniAnnuali.Model.Latestata770 progressivola in ldlatestata.Where(dd => dd.IdAzienda == aziendadastampare.Id).OrderBy(v => v.CodiceFiscale))
                        {
                            // Unlike the employee section, the percipient is fetched for every
                            // header row, with no check against the previous IdAnagrafica.
                            percstampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            foreach (DichiarazioniAnnuali.Model.Ladettaglio770 percstampante in ldladettaglio.Where(dd => dd.IdLatestata770 == progressivola.Id).OrderBy(r => r.Rigo))
                            {
                                // For the row numbered 1, the CategorieParticolari are loaded into
                                // percstampa first, then the personal-data pages are appended.
                                // AnagraficaCU receives an empty label, the company data loaded
                                // for this company, and null in place of an employee header row.
                                if (percstampante.Rigo == 1)
                                {
                                    //leggo le categorie
                                    percstampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    mp.AggiungiPdf(AnagraficaCU(string.Empty, anno, azi, null, percstampa));
                                }

                                // Each self-employed row adds bridator own form pages. No blank page is
                                // added here, even when printing double-sided.
                                mp.AggiungiPdf(StampaCULA2020(percstampa, percstampante, false).StreamPdf());
                            }
                        }
                    }
                }
            }
            // Returns the merged document with every page appended so far. If nothing was selected
            // or printed, the returned MergePdf has no pages from this method, and the caller
            // decides what to do with it.
            return mp;
        }
    }
}
