/*
 * Builds one merged PDF of 2023 ordinary CU certifications for the companies selected in the view
 * model, by writing text at grid coordinates on a fixed form template. Employee headers, detail
 * rows and annotations for the whole selection are loaded once before the company loop, then
 * filtered per company in memory; self-employed data is loaded inside the loop. For each company
 * the output order is: optional cover pages, then, when enabled, employee records in name order
 * with up to three labelled copies of every detail row, then self-employed forms. Every page goes
 * into one MergePdf, and blank filler pages are added where double-sided printing is on.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM
    {   
        /// <summary>
        /// Returns the merged document and does not save or show it, so the caller decides what to
        /// do with the result. The method reads many view-model values: swFrontespizioCU,
        /// swFronteRetroCUD, swCULD, swCULA, the three copy flags, OrdineStampaAziende,
        /// ListaAziende and the AziendaStampa / AttivitaStampa / DipendenteStampa filters. All of
        /// them must be set before the call, because none is checked or defaulted here apart from
        /// AziendaStampa being allowed to be null.
        /// </summary>
        private MergePdf StampaCUOrdinaria2023()
        {
            // Fixed year used in two places: to pick the template named "CUORDINARIA" plus this
            // number, and as the year argument passed to AnagraficaCU2023. It is independent of
            // AnnoRedditi, which drives the data queries, so data for any year sent through this
            // method is still laid out on the 2023 form.
            int annoredditipdf = 2023;
            // Filled by GetDatiStampa as out parameters. They hold header records for every
            // company in the selection, and the company loop narrows them with Where on IdAzienda
            // instead of querying again.
            ObservableCollection<Ldtestata770> progressivi;
            // Detail rows point to their header through IdLdtestata. A header can have several
            // rows, and the row number Rigo decides which pages get the personal-data page and the
            // annotation codes.
            ObservableCollection<Lddettaglio770> dettagli;
            ObservableCollection<Annotazioni770> annotazioni;
            // The null start is never used, because both branches below assign a new collection.
            // After them the variable is never null, though the collection can be empty.
            ObservableCollection<Aziende> aziendedastampare=null;
            if (AziendaStampa!=null)
            {
                // A chosen company is matched by Id against ListaAziende, so the objects printed
                // are the ones held in that list, not AziendaStampa itself. If no entry has that
                // Id, the collection is empty, the company loop never runs and the method returns
                // a MergePdf that received no pages.
                aziendedastampare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                aziendedastampare=new ObservableCollection<Aziende>(ListaAziende);
            // The code of OrdineStampaAziende picks the sort key: "C" sorts by CodiceAzienda, and
            // any other code sorts by RagionprineVane. OrdineStampaAziende must not be null at
            // this point. Each branch builds a new collection, because OrderBy returns a new
            // sequence and leaves the source order unchanged.
            if (OrdineStampaAziende.Codice == "C")
                aziendedastampare = new ObservableCollection<Aziende>(aziendedastampare.OrderBy(x => x.CodiceAzienda));
            else
                aziendedastampare = new ObservableCollection<Aziende>(aziendedastampare.OrderBy(x => x.RagionprineVane));
            // StringaStampa is a progress message. It is overwritten for each printed copy and
            // again for the self-employed section, so after a failure it shows the last step
            // reached.
            StringaStampa = "Caricamento dati...";
            // A single query for the whole selection. The AziendaStampa, AttivitaStampa and
            // DipendenteStampa filters narrow what comes back, and the per-company loop later
            // selects by IdAzienda. A company with no matching headers therefore gets no employee
            // pages, only its cover pages and self-employed forms.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi,
                        out progressivi, out dettagli,out annotazioni);
            // The single accumulator for every page this method produces, named from nomefile.
            // Pages appear in exactly the order AggiungiPdf is called, so moving a call changes
            // the printed order.
            MergePdf PDFStampato = new MergePdf(nomefile);
            // Blank-page template, created once and streamed again each time a filler page is
            // needed: after a single cover page and after each employee form when swFronteRetroCUD
            // is on.
            ClonePdf pdfpaginavuota = new ClonePdf("VUOTA");
            // All output for one company is appended before the next company starts: cover pages,
            // employee copies, then self-employed forms, in the sort order chosen above.
            foreach (Aziende aziendadastampare in aziendedastampare)
            {
                // Counts the cover pages printed for this company. It is reset for every company
                // so the filler decision below looks only at this one. Its value is 0, 1 or 2.
                int countfrontecudstampate = 0;
                // Cover pages are optional. When the flag is off, the counter stays at 0, no
                // filler is added and the company starts directly with its certifications.
                if (swFrontespizioCU)
                {
                    // Looked up by company Id and year. A null result means there is no cover
                    // data: then neither the frontispiece nor the CT page is printed, the counter
                    // stays 0 and no blank page follows.
                    FrontespizioCU? frontespizioCU = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontespizioCU != null)
                    {
                        // StampaFrontespizioCU2023 writes into PDFStampato itself instead of
                        // returning a stream, so its pages land before anything else for this
                        // company.
                        StampaFrontespizioCU2023(PDFStampato, frontespizioCU, aziendadastampare);
                        // Only counted after the frontispiece is actually printed, so the count
                        // matches the pages added.
                        countfrontecudstampate++;
                    }
                    // The CT page needs both the cover data and its swCT flag, and a null flag
                    // counts as false. Example: cover data with swCT true gives a count of 2, so
                    // no filler is added. With swCT null or false the count is 1, and in duplex
                    // mode one blank page follows.
                    if (frontespizioCU != null && (frontespizioCU.swCT ?? false))
                    {
                        StampaCT2015(PDFStampato, frontespizioCU, aziendadastampare);
                        countfrontecudstampate++;
                    }
                    // With exactly one cover page, a double-sided print would put the next
                    // document on bridator back. The blank page avoids that. With two pages the sheet
                    // is already full, so nothing is added.
                    if (countfrontecudstampate == 1 && swFronteRetroCUD)
                        PDFStampato.AggiungiPdf(pdfpaginavuota.StreamPdf());
                }
                // Company registry data for the personal-data page. It is fetched once per company
                // and used by both the employee and the self-employed sections, even when neither
                // runs.
                AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

                // Starts empty and is replaced whenever a new person is met. The self-employed
                // section reuses this same variable, so before its first lookup it still holds the
                // last employee printed.
                PercipienteStampa percipientestampa = new PercipienteStampa();
                // Holds the IdAnagrafica whose data is currently in percipientestampa, so the
                // lookup is skipped for consecutive headers of the same person. It resets to 0 for
                // every company, so the first person of each company is always fetched unless
                // their id is 0.
                int addetMotrenutenzionetrattamentofine = 0;
                // The employee section runs only when swCULD is on and at least one of the three
                // copies is requested. With all copy flags off, the section would produce nothing
                // anyway, so it is skipped as a whole.
                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD))
                {
                    // Headers of this company only, ordered by CognomeNome so copies come out
                    // alphabetically. OrderBy keeps the input order for equal names, so two
                    // headers of one person end up next to each other unless another person has
                    // the same CognomeNome.
                    foreach (Ldtestata770 progressivo in progressivi.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.CognomeNome))
                    {
                        // A person whose headers are not adjacent is simply fetched again. The
                        // printed data is the same either way; only the number of provider calls
                        // changes.
                        if (progressivo.IdAnagrafica != addetMotrenutenzionetrattamentofine)
                        {
                            addetMotrenutenzionetrattamentofine = progressivo.IdAnagrafica;
                            // Uses AnnoRedditi, the same year property passed to the bulk load
                            // above.
                            percipientestampa = provider.GetDatiAnagraficiPercipiente(addetMotrenutenzionetrattamentofine, AnnoRedditi);
                        }
                        // The copy loop sits outside the row loop. For a person with rows 1 and 2
                        // and all copies on, the order is: original row 1, original row 2, copy
                        // row 1, copy row 2, employer copy row 1, employer copy row 2. Each copy
                        // therefore opens with its own personal-data page from row 1.
                        for (int i = 0; i < 3; i++)
                        {

                            // Rows of this header only, in Rigo order. The query runs again for
                            // each of the three copies. Only a row whose Rigo is exactly 1 gets
                            // the personal-data page and the annotation codes; a header with no
                            // row 1 prints its forms without either.
                            foreach (Lddettaglio770 dettaglio in dettagli.Where(x => x.IdLdtestata == progressivo.Id).OrderBy(x => x.Rigo))
                            {
                                int numpagine = 0;
                                if (dettaglio.Rigo == 1)
                                    numpagine = 4;
                                else
                                    numpagine = 3;
                                #region COVER PAGE
                                // Each copy carries bridator own label. The labels are padded with
                                // leading spaces to different lengths, so they appear where the
                                // anagrafica page prints them.
                                string commento = string.Empty;
                                bool swprogressivodastampare = false;
                                // A copy whose flag is off leaves swprogressivodastampare false
                                // and is skipped entirely, including bridator filler page.
                                switch (i)
                                {
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            // With swOriginaleCUD on, index 0 produces a full set
                                            // of pages for this row. The label below goes only to
                                            // AnagraficaCU2023, so it appears on row 1's
                                            // personal-data page and not on the form pages.
                                            swprogressivodastampare = true;
                                            commento = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD)
                                        {
                                            // The label is passed unchanged to AnagraficaCU2023.
                                            // Trimming or re-padding it would move where it
                                            // prints.
                                            commento = "                        COPIA";
                                            swprogressivodastampare = true;
                                        }

                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                        {
                                            // The third copy uses the same form template and field
                                            // layout as the other two. Only the label and the flag
                                            // that enables it differ.
                                            commento = "COPIA PER IL DATORE DI LAVORO";
                                            swprogressivodastampare = true;
                                        }
                                        break;
                                }
                                #endregion
                                // Everything below, including the filler page after the form,
                                // happens only for an enabled copy. A disabled copy adds no pages
                                // at all.
                                if (swprogressivodastampare)
                                {
                                    // The status text names the company, the person and the copy
                                    // label. A null Cognome or Nome does not stop the
                                    // concatenation, because C# treats a null string operand as
                                    // empty.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + percipientestampa.Cognome + " " + percipientestampa.Nome + " " + commento;
                                    // The personal-data page comes before the form, and only for
                                    // row 1. Later rows of the same copy follow straight on with
                                    // no separate header page. It receives the copy label, the
                                    // fixed form year, the company data, the header and the
                                    // person.
                                    if (dettaglio.Rigo == 1)
                                        PDFStampato.AggiungiPdf(AnagraficaCU2023(commento, annoredditipdf, aziendastampa, progressivo, percipientestampa));
                                    // A fresh template instance for every row and copy, so text
                                    // from one row never carries into another. Its name is built
                                    // from annoredditipdf, which gives "CUORDINARIA2023".
                                    ClonePdf pdfstampatoCU = new ClonePdf("CUORDINARIA" + annoredditipdf.ToString());
                                    // Set on each new instance before any text is placed, so it is
                                    // in force for every AggiuntiTesto call on this form.
                                    pdfstampatoCU.SpostamentoX = 4;
                                    #region PRIMA PAGINA CU PRIMA FACCIATA
                                    // Every page repeats the tax code at (16,3) and the row number
                                    // at (70,3) in bridator header, so loose pages can be matched to
                                    // their person and row.
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);

                                    // The row number is turned into plain text with ToString, with
                                    // no padding, so row 12 prints as "12" in the same box that
                                    // holds a single digit for rows 1 to 9.
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // From here on, each call writes one field at a column/row
                                    // pair on the current page. Most values go through
                                    // formattavalore with a second numeric argument that differs
                                    // by field (10, 8, 3, 2, 1 and others). Some flags and dates
                                    // use the single-argument overload. Text fields such as codes
                                    // go out raw.
                                    pdfstampatoCU.AggiuntiTesto(17, 9, formattavalore(dettaglio.RedditiDetrazioni, 10));
                                    pdfstampatoCU.AggiuntiTesto(31, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato, 10));
                                    // The four income amounts on row 9 sit at columns 17, 31, 45
                                    // and 59, 14 apart. Each uses 10 as the second argument.
                                    pdfstampatoCU.AggiuntiTesto(45, 9, formattavalore(dettaglio.RedditiPensione, 10));
                                    pdfstampatoCU.AggiuntiTesto(59, 9, formattavalore(dettaglio.RedditiAssimilati, 10));
                                    pdfstampatoCU.AggiuntiTesto(17, 13, formattavalore(dettaglio.AssegniConiuge, 10));
                                    // The day counts use 3 instead of the 10 used by the amounts
                                    // next to them. When copying a line for a similar field, keep
                                    // the argument that matches the field's kind.
                                    pdfstampatoCU.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni, 3));
                                    pdfstampatoCU.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione, 3));
                                    // Dates are optional: a null start or end date leaves its box
                                    // empty. The format gives day, month and year separated by
                                    // spaces, for example 5 March 2023 becomes "05 03 2023".
                                    if (dettaglio.DataInizioRapportoLavoro != null)
                                        pdfstampatoCU.AggiuntiTesto(42, 13, dettaglio.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (dettaglio.DataFineRapportoLavoro != null)
                                        pdfstampatoCU.AggiuntiTesto(53, 13, dettaglio.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // The flag goes through the single-argument overload, while
                                    // swPeriodiParticolari on the next line is printed as raw
                                    // text.
                                    pdfstampatoCU.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                                    pdfstampatoCU.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);
                                    // RedditiInFranchi is alone on row 16, between the two busier
                                    // rows 13 and 19.
                                    pdfstampatoCU.AggiuntiTesto(17, 16, formattavalore(dettaglio.RedditiInFranchi, 10));
                                    // From row 19 the amounts use 8 instead of 10. Rows 19 and 22
                                    // share the columns 17, 28, 40 and 50, and row 22 adds a fifth
                                    // field at 60.
                                    pdfstampatoCU.AggiuntiTesto(17, 19, formattavalore(dettaglio.RitenuteIrpef, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleRegionale, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleRegionaleAnnoPrecedente, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleRegionaleRapportiCessati, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 22, formattavalore(dettaglio.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 22, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 22, formattavalore(dettaglio.AddizionaleComunaleRapportiCessati, 8));
                                    pdfstampatoCU.AggiuntiTesto(60, 22, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    // The three suspended amounts on row 25 reuse columns 17, 28
                                    // and 40 from the rows above.
                                    pdfstampatoCU.AggiuntiTesto(17, 25, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesaPerTrattenute, 8));

                                    // Row 28 mixes 7 and 10 as the second argument for its four
                                    // suspended municipal amounts, unlike the 8 used on the rows
                                    // around it.
                                    pdfstampatoCU.AggiuntiTesto(17, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 7));
                                    pdfstampatoCU.AggiuntiTesto(27, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 10));
                                    pdfstampatoCU.AggiuntiTesto(39, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratSaldo, 10));
                                    pdfstampatoCU.AggiuntiTesto(53, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratAcconto, 7));
                                    // AssistenzaFiscaleEsitoConguagli is raw text. The flag next
                                    // to it goes through the boolean-style overload, and
                                    // Integrativo730 and sw730Rettificativo pass 1.
                                    pdfstampatoCU.AggiuntiTesto(17, 30, dettaglio.AssistenzaFiscaleEsitoConguagli);
                                    pdfstampatoCU.AggiuntiTesto(24, 30, formattavalore(dettaglio.AssistenzaFiscaleswDiretta));
                                    pdfstampatoCU.AggiuntiTesto(32, 30, formattavalore(dettaglio.Integrativo730, 1));
                                    pdfstampatoCU.AggiuntiTesto(39, 30, formattavalore(dettaglio.sw730Rettificativo, 1));
                                    // Rows 33 to 45 hold the declarant's settlement amounts. Rows
                                    // 33 to 42 use columns 17, 28, 40 or 42, and 54. Row 45 shifts
                                    // to 17, 31, 48 and 61.
                                    pdfstampatoCU.AggiuntiTesto(17, 33, formattavalore(dettaglio.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 33, formattavalore(dettaglio.SaldoIrpefAPDichImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 36, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 36, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                                    // The region code ends row 36 at column 67 and goes through
                                    // formattavalore with 2. The municipal code ending row 39 at
                                    // 65 is printed raw.
                                    pdfstampatoCU.AggiuntiTesto(67, 36, formattavalore(dettaglio.AddRegionaleAPDichCodiceRegione, 2));
                                    pdfstampatoCU.AggiuntiTesto(17, 39, formattavalore(dettaglio.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 39, formattavalore(dettaglio.SaldoAddComunAPDichImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(65, 39, dettaglio.SaldoAddComunAPDichCodiceComune);
                                    pdfstampatoCU.AggiuntiTesto(17, 42, formattavalore(dettaglio.CedolareDichiaranteImportoTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 42, formattavalore(dettaglio.CedolareDichiaranteImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 42, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 42, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));
                                    // Row 45 places two pairs of retained/not-retained amounts
                                    // further apart than the rows above, so its columns differ.
                                    pdfstampatoCU.AggiuntiTesto(17, 45, formattavalore(dettaglio.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 45, formattavalore(dettaglio.ImpostaSostPremiDichNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(48, 45, formattavalore(dettaglio.AccontoTassSepDichImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 45, formattavalore(dettaglio.AccontoTassSeparataDichNonTrattenuto, 8));
                                    // Row 48 mixes the two IRPEF advance amounts, a flag at 37, an
                                    // amount with its municipal code at 41/53, and a further
                                    // amount at 62.
                                    pdfstampatoCU.AggiuntiTesto(17, 48, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                                    pdfstampatoCU.AggiuntiTesto(26, 48, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                                    // Flags such as swMinorAccontoIrpefDichiarante use the
                                    // single-argument overload, the same way as swInForza3112.
                                    pdfstampatoCU.AggiuntiTesto(37, 48, formattavalore(dettaglio.swMinorAccontoIrpefDichiarante));
                                    pdfstampatoCU.AggiuntiTesto(41, 48, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(53, 48, dettaglio.AccontoAddizComDichCodiceComune);
                                    pdfstampatoCU.AggiuntiTesto(62, 48, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));
                                    // Row 51 carries on from row 48: the second instalment, a
                                    // flag, then three suspended amounts at 35, 48 and 62.
                                    pdfstampatoCU.AggiuntiTesto(17, 51, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 51, formattavalore(dettaglio.swMinorAccontoCedolareDichiarante));
                                    pdfstampatoCU.AggiuntiTesto(35, 51, formattavalore(dettaglio.AccontiSospesi, 8));
                                    pdfstampatoCU.AggiuntiTesto(48, 51, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 51, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));
                                    // Rows 54 and 57 list three interest amounts each at columns
                                    // 17, 28 and 41. Keeping the same columns lines them up on the
                                    // form.
                                    pdfstampatoCU.AggiuntiTesto(17, 54, formattavalore(dettaglio.InteressiRateazioneErario, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 54, formattavalore(dettaglio.InteressiRateazioneRegione, 8));
                                    pdfstampatoCU.AggiuntiTesto(41, 54, formattavalore(dettaglio.InteressiRateazioneComune, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 57, formattavalore(dettaglio.InteressiRettificaErario, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 57, formattavalore(dettaglio.InteressiRettificaRegione, 8));
                                    pdfstampatoCU.AggiuntiTesto(41, 57, formattavalore(dettaglio.InteressiRettificaComune, 8));
                                    // Row 59 holds five suspended-assistance values. The last one,
                                    // at 62, uses 2 instead of 8.
                                    pdfstampatoCU.AggiuntiTesto(17, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaSaldo, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaRegionale, 8));
                                    pdfstampatoCU.AggiuntiTesto(38, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaComunale, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaImpSost, 2));
                                    pdfstampatoCU.AggiuntiTesto(17, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    // Last field of the first page. The page ends here, and the
                                    // next field needs NuovaPagina first.
                                    pdfstampatoCU.AggiuntiTesto(28, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaContribSolid, 8));
                                    #endregion
                                    #region SECONDA PAGINA CU PRIMA FACCIATA
                                    // NuovaPagina must come before the next page's fields. Every
                                    // AggiuntiTesto after it writes on the new page until the next
                                    // NuovaPagina, so moving a line across a region boundary moves
                                    // the field to another page.
                                    pdfstampatoCU.NuovaPagina();
                                    // Each new page starts by writing the fiscal code and the row
                                    // number again at the same two positions. This pair is
                                    // repeated on every page of the form.
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    //dati fiscali
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The second page mirrors the first page's settlement rows for
                                    // the Coniuge fields. Rows 7 to 16 use columns 17, 28, 42 and
                                    // 54, with codes at 65.
                                    pdfstampatoCU.AggiuntiTesto(17, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                                    // The region code uses 2 here as well, but sits at column 65
                                    // instead of the 67 used on the first page.
                                    pdfstampatoCU.AggiuntiTesto(65, 10, formattavalore(dettaglio.AddRegionaleAPConiugeCodiceRegione, 2));
                                    pdfstampatoCU.AggiuntiTesto(17, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    // The municipal code for the spouse's balance is raw text at
                                    // 65, matching the layout of row 10.
                                    pdfstampatoCU.AggiuntiTesto(65, 13, dettaglio.SaldoAddComunAPConiugeCodiceComune);
                                    pdfstampatoCU.AggiuntiTesto(17, 16, formattavalore(dettaglio.CedolareConiugeImpostaTrat, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 16, formattavalore(dettaglio.CedolareSeccaConiugeImpRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));
                                    // Row 19 uses the same four-field pattern as the first page's
                                    // row 45, except that the second column is 30 instead of 31.
                                    pdfstampatoCU.AggiuntiTesto(17, 19, formattavalore(dettaglio.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 19, formattavalore(dettaglio.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(48, 19, formattavalore(dettaglio.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 19, formattavalore(dettaglio.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                    // Rows 22 and 25 repeat the advance and instalment layout of
                                    // the first page's rows 48 and 51. Only a few columns differ
                                    // by one (27 and 38 on row 22, 36 and 49 on row 25).
                                    pdfstampatoCU.AggiuntiTesto(17, 22, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(27, 22, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(38, 22, formattavalore(dettaglio.swMinorAccontoIrpefConiuge));
                                    pdfstampatoCU.AggiuntiTesto(41, 22, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    pdfstampatoCU.AggiuntiTesto(53, 22, dettaglio.AccontoAddizComConiugeCodiceComune);
                                    pdfstampatoCU.AggiuntiTesto(62, 22, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 25, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 25, formattavalore(dettaglio.swMinorAccontoCedolareConiuge));
                                    pdfstampatoCU.AggiuntiTesto(36, 25, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(49, 25, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 25, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six code/amount pairs sit on rows 27 and 29, three per row
                                    // at columns 17/21, 32/36 and 47/51. The codes use 1 and the
                                    // amounts use 8.
                                    pdfstampatoCU.AggiuntiTesto(17, 27, formattavalore(dettaglio.CodiceOnere1, 1));
                                    pdfstampatoCU.AggiuntiTesto(21, 27, formattavalore(dettaglio.ImportoOnere1, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 27, formattavalore(dettaglio.CodiceOnere2, 1));
                                    pdfstampatoCU.AggiuntiTesto(36, 27, formattavalore(dettaglio.ImportoOnere2, 8));
                                    pdfstampatoCU.AggiuntiTesto(47, 27, formattavalore(dettaglio.CodiceOnere3, 1));
                                    pdfstampatoCU.AggiuntiTesto(51, 27, formattavalore(dettaglio.ImportoOnere3, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 29, formattavalore(dettaglio.CodiceOnere4, 1));
                                    pdfstampatoCU.AggiuntiTesto(21, 29, formattavalore(dettaglio.ImportoOnere4, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 29, formattavalore(dettaglio.CodiceOnere5, 1));
                                    pdfstampatoCU.AggiuntiTesto(36, 29, formattavalore(dettaglio.ImportoOnere5, 8));
                                    pdfstampatoCU.AggiuntiTesto(47, 29, formattavalore(dettaglio.CodiceOnere6, 1));
                                    pdfstampatoCU.AggiuntiTesto(51, 29, formattavalore(dettaglio.ImportoOnere6, 8));
                                    // Rows 31 to 40 are a grid of four columns: 17, 31, 45 and 59.
                                    pdfstampatoCU.AggiuntiTesto(17, 31, formattavalore(dettaglio.ImpostaLorda, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 31, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 31, formattavalore(dettaglio.DetrazioniFamiglieNumerose, 8));
                                    pdfstampatoCU.AggiuntiTesto(59, 31, formattavalore(dettaglio.CreditoFamiglieNumerose, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseRecuperato, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 34, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                                    pdfstampatoCU.AggiuntiTesto(59, 34, formattavalore(dettaglio.UlterioreDetrazioneDL32020, 8));
                                    // Row 37 continues the deduction grid. TotaleDetrazioni and
                                    // ImpostaNetta follow on row 40, in the middle columns.
                                    pdfstampatoCU.AggiuntiTesto(17, 37, formattavalore(dettaglio.DetrazioniOneri, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 37, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 37, formattavalore(dettaglio.CreditoPerCanoni, 8));
                                    pdfstampatoCU.AggiuntiTesto(59, 37, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 40, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 40, formattavalore(dettaglio.TotaleDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 40, formattavalore(dettaglio.ImpostaNetta, 8));
                                    pdfstampatoCU.AggiuntiTesto(59, 40, formattavalore(dettaglio.CreditoImpostaEstero, 8));
                                    // CodiceEstero is raw text. AnnoRedditoEstero and
                                    // ImpostaEstero both pass 4, and RedditoEstero passes 8.
                                    pdfstampatoCU.AggiuntiTesto(17, 43, dettaglio.CodiceEstero);
                                    pdfstampatoCU.AggiuntiTesto(31, 43, formattavalore(dettaglio.AnnoRedditoEstero, 4));
                                    pdfstampatoCU.AggiuntiTesto(45, 43, formattavalore(dettaglio.RedditoEstero, 8));
                                    pdfstampatoCU.AggiuntiTesto(59, 43, formattavalore(dettaglio.ImpostaEstero, 4));
                                    // Rows 46 and 49 leave the right-hand columns unused.
                                    pdfstampatoCU.AggiuntiTesto(17, 46, formattavalore(dettaglio.CreditoApeUtilizzato, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 46, formattavalore(dettaglio.CreditoApeRimborsato, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 49, formattavalore(dettaglio.CompensoCompartoSicurezza, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 49, formattavalore(dettaglio.DetrazioneCompartoSicurezza, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 49, formattavalore(dettaglio.DetrazioneNoCompartoSicurezza, 8));
                                    // Two treatment lines, rows 54 and 57, share the columns 16,
                                    // 20, 30, 40 and 51. Row 54 also has a field at 62; on row 57
                                    // that place holds nothing, and TrattamentoCodiceFiscale
                                    // starts at 52.
                                    pdfstampatoCU.AggiuntiTesto(16, 54, formattavalore(dettaglio.CodiceTrattamento, 1));
                                    pdfstampatoCU.AggiuntiTesto(20, 54, formattavalore(dettaglio.TrattamentoErogato, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 54, formattavalore(dettaglio.TrattamentoNonErogato, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 54, formattavalore(dettaglio.TrattamentoRecuperatoNoRate, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 54, formattavalore(dettaglio.TrattamentoRecuperatoRateizzato, 1));
                                    pdfstampatoCU.AggiuntiTesto(62, 54, formattavalore(dettaglio.TrattamentoAPRecuperato, 1));
                                    pdfstampatoCU.AggiuntiTesto(16, 57, formattavalore(dettaglio.CodiceTrattamentoAltro, 1));
                                    pdfstampatoCU.AggiuntiTesto(20, 57, formattavalore(dettaglio.TrattamentoErogatoAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 57, formattavalore(dettaglio.TrattamentoNonErogatoAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(40, 57, formattavalore(dettaglio.TrattamentoRecuperatoNoRateAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 57, formattavalore(dettaglio.TrattamentoRecuperatoRateizzatoAltro, 1));
                                    pdfstampatoCU.AggiuntiTesto(52, 57, dettaglio.TrattamentoCodiceFiscale);
                                    #endregion
                                    #region TERZA PAGINA CU PRIMA FACCIATA
                                    // Third page: fields named PrevidenzaComplementare,
                                    // ContibutiPrevComp, OneriDeducibile, RedditiEsenti,
                                    // TitoloImposta, LSU and TassSeparata.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);

                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // PrevidenzaComplementare passes 1, like a single-character
                                    // code. The two contribution amounts next to it pass 8, and
                                    // DataIscrizioneFondo at 61 uses the single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(17, 8, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                                    pdfstampatoCU.AggiuntiTesto(22, 8, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                                    pdfstampatoCU.AggiuntiTesto(35, 8, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 8, formattavalore(dettaglio.DataIscrizioneFondo));
                                    // Row 12 has five fields ending with AnniResidui at 68, which
                                    // passes 4.
                                    pdfstampatoCU.AggiuntiTesto(17, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    pdfstampatoCU.AggiuntiTesto(30, 12, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    pdfstampatoCU.AggiuntiTesto(56, 12, formattavalore(dettaglio.Differenziale, 8));
                                    pdfstampatoCU.AggiuntiTesto(68, 12, formattavalore(dettaglio.AnniResidui, 4));
                                    // The dependant fund amounts on row 15 are followed by a raw
                                    // fiscal code at 54.
                                    pdfstampatoCU.AggiuntiTesto(17, 15, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 15, dettaglio.CodiceFiscFamiliareACarico);
                                    // Three fund fiscal codes share row 18, 17 columns apart (17,
                                    // 34, 51), wide enough for a full code each.
                                    pdfstampatoCU.AggiuntiTesto(17, 18, dettaglio.PrevidenzaCompCodiceFiscale1);
                                    pdfstampatoCU.AggiuntiTesto(34, 18, dettaglio.PrevidenzaCompCodiceFiscale2);
                                    pdfstampatoCU.AggiuntiTesto(51, 18, dettaglio.PrevidenzaCompCodiceFiscale3);
                                    pdfstampatoCU.AggiuntiTesto(17, 21, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                                    // Three deductible code/amount pairs share row 21 at 30/34,
                                    // 44/49 and 58/63. The codes pass 1 and the amounts pass 8.
                                    pdfstampatoCU.AggiuntiTesto(30, 21, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                                    pdfstampatoCU.AggiuntiTesto(34, 21, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                                    pdfstampatoCU.AggiuntiTesto(44, 21, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                                    pdfstampatoCU.AggiuntiTesto(49, 21, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                                    pdfstampatoCU.AggiuntiTesto(58, 21, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                                    pdfstampatoCU.AggiuntiTesto(63, 21, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));
                                    // Rows 24 and 27 continue the deductions. CodiceFiscaleEnti is
                                    // raw text at 29, and AssicurazioniSanitarie uses the
                                    // single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(17, 24, formattavalore(dettaglio.OneriDeducibiliSommeRestituite, 8));
                                    pdfstampatoCU.AggiuntiTesto(30, 24, formattavalore(dettaglio.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 24, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 24, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 27, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                                    pdfstampatoCU.AggiuntiTesto(29, 27, dettaglio.CodiceFiscaleEnti);
                                    pdfstampatoCU.AggiuntiTesto(42, 27, formattavalore(dettaglio.AssicurazioniSanitarie));
                                    // Row 31 starts at column 15, further left than most rows. Its
                                    // last three fields pass 3.
                                    pdfstampatoCU.AggiuntiTesto(15, 31, formattavalore(dettaglio.ContrTrattPensFrontalieri, 8));
                                    pdfstampatoCU.AggiuntiTesto(23, 31, formattavalore(dettaglio.RedditiFrontalieriTD, 8));
                                    pdfstampatoCU.AggiuntiTesto(33, 31, formattavalore(dettaglio.CampionePensioneOrfani, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 31, formattavalore(dettaglio.GiorniMarittimi, 3));
                                    pdfstampatoCU.AggiuntiTesto(51, 31, formattavalore(dettaglio.AltriRedditi, 3));
                                    pdfstampatoCU.AggiuntiTesto(59, 31, formattavalore(dettaglio.PeriodoPensione, 3));
                                    // Two exempt-income code/amount pairs on row 34 at 17/20 and
                                    // 27/30. The codes are raw text and the amounts pass 5.
                                    pdfstampatoCU.AggiuntiTesto(17, 34, dettaglio.RedditiEsentiCodice);
                                    pdfstampatoCU.AggiuntiTesto(20, 34, formattavalore(dettaglio.RedditiEsenti, 5));
                                    pdfstampatoCU.AggiuntiTesto(27, 34, dettaglio.RedditiEsentiCodice2);
                                    pdfstampatoCU.AggiuntiTesto(30, 34, formattavalore(dettaglio.RedditiEsenti2, 5));
                                    // The stock-option year passes 4 and its two amounts pass 5,
                                    // fitting between the exempt-income pairs and the
                                    // IrpefPost2802AnnoPrec amount at 61.
                                    pdfstampatoCU.AggiuntiTesto(37, 34, formattavalore(dettaglio.AnnoBonusStockOption, 4));
                                    pdfstampatoCU.AggiuntiTesto(45, 34, formattavalore(dettaglio.EccedenzaBonusStockOption, 5));
                                    pdfstampatoCU.AggiuntiTesto(53, 34, formattavalore(dettaglio.RitenuteBonusStockOption, 5));
                                    // The pair IrpefPost2802AnnoPrec and IrpefPost2802 is split
                                    // across rows 34 and 37.
                                    pdfstampatoCU.AggiuntiTesto(61, 34, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(16, 37, formattavalore(dettaglio.IrpefPost2802, 8));
                                    pdfstampatoCU.AggiuntiTesto(23, 37, formattavalore(dettaglio.IrpefDaVersare, 8));
                                    // ApplicazioneMaggioreRitenuta uses the single-argument
                                    // overload. CasiParticolari is raw text at 37, only two
                                    // columns before the next amount.
                                    pdfstampatoCU.AggiuntiTesto(34, 37, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                                    pdfstampatoCU.AggiuntiTesto(37, 37, dettaglio.CasiParticolari);
                                    pdfstampatoCU.AggiuntiTesto(39, 37, formattavalore(dettaglio.ErogazioneNatura, 8));
                                    pdfstampatoCU.AggiuntiTesto(47, 37, formattavalore(dettaglio.BonusCarburante, 8));
                                    pdfstampatoCU.AggiuntiTesto(54, 37, formattavalore(dettaglio.AltriDatiSommeRestituite, 8));
                                    pdfstampatoCU.AggiuntiTesto(63, 37, formattavalore(dettaglio.AltriDatiNASPI, 8));
                                    // Rows 41 to 46 hold the TitoloImposta block. Row 41 has
                                    // totals, row 43 a causale/title line, and row 46 the rate,
                                    // days and dates.
                                    pdfstampatoCU.AggiuntiTesto(17, 41, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                                    pdfstampatoCU.AggiuntiTesto(33, 41, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                                    pdfstampatoCU.AggiuntiTesto(49, 41, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 43, formattavalore(dettaglio.TitoloImpostaCausale, 1));
                                    pdfstampatoCU.AggiuntiTesto(22, 43, formattavalore(dettaglio.TitoloImpostaRedditiAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(34, 43, dettaglio.TitoloImpostaTitolo);
                                    pdfstampatoCU.AggiuntiTesto(39, 43, formattavalore(dettaglio.TitoloImpostaRitenuteAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 43, formattavalore(dettaglio.TitoloImpostaRitenuteSospeseAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(62, 43, formattavalore(dettaglio.TitoloImpostaAnniPartecipazione, 2));
                                    pdfstampatoCU.AggiuntiTesto(65, 43, formattavalore(dettaglio.TitoloImpostaMesiPartecipazione, 2));
                                    // TitoloImpostaAliquota passes 5 and TitoloImpostaGiorni
                                    // passes 2. Inizio and Fine use the single-argument overload,
                                    // and the fiscal code ends the row raw.
                                    pdfstampatoCU.AggiuntiTesto(16, 46, formattavalore(dettaglio.TitoloImpostaAliquota, 5));
                                    pdfstampatoCU.AggiuntiTesto(20, 46, formattavalore(dettaglio.TitoloImpostaAnticReintegrate, 8));
                                    pdfstampatoCU.AggiuntiTesto(29, 46, formattavalore(dettaglio.TitoloImpostaGiorni, 2));
                                    pdfstampatoCU.AggiuntiTesto(34, 46, formattavalore(dettaglio.TitoloImpostaInizio));
                                    pdfstampatoCU.AggiuntiTesto(44, 46, formattavalore(dettaglio.TitoloImpostaFine));
                                    pdfstampatoCU.AggiuntiTesto(56, 46, dettaglio.TitoloImpostaCodiceFiscale);
                                    // The LSU amounts fill row 49 at 17, 33, 47 and 60. The two
                                    // suspended ones go on row 51 in the first two columns.
                                    pdfstampatoCU.AggiuntiTesto(17, 49, formattavalore(dettaglio.LSUQuotaEsente, 8));
                                    pdfstampatoCU.AggiuntiTesto(33, 49, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                                    pdfstampatoCU.AggiuntiTesto(47, 49, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                                    pdfstampatoCU.AggiuntiTesto(60, 49, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 51, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                                    pdfstampatoCU.AggiuntiTesto(33, 51, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));
                                    // Separate-taxation fields run over rows 56, 59, 62 and 65.
                                    // Row 59 includes TassSeparataAnnoSuccessione with 4, and row
                                    // 65 ends with the period value and a raw fiscal code at 35.
                                    pdfstampatoCU.AggiuntiTesto(17, 56, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 56, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(47, 56, formattavalore(dettaglio.TassSeparataRitenute, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 56, formattavalore(dettaglio.TassSeparataRitenuteSospese, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 59, formattavalore(dettaglio.TassSeparataSicurezza, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 59, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 59, formattavalore(dettaglio.TassSeparataAnnoSuccessione, 4));
                                    pdfstampatoCU.AggiuntiTesto(62, 59, formattavalore(dettaglio.TassSeparataCompensiAltroDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 62, formattavalore(dettaglio.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 62, formattavalore(dettaglio.TassSeparataRitentuteAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 62, formattavalore(dettaglio.TassSeparataRitentuteAltroSospese, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 62, formattavalore(dettaglio.TassSeparataDetrazioniAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 65, formattavalore(dettaglio.TassSeparataPeriodoImpostaAltro, 4));
                                    pdfstampatoCU.AggiuntiTesto(35, 65, dettaglio.TassSeparataCodiceFiscaleAltro);
                                    #endregion
                                    #region QUARTA PAGINA CU PRIMA FACCIATA
                                    // Fourth page: RedditoCompresoPunto values, the Altro
                                    // variants, two Premi blocks with their Altro counterparts,
                                    // and the dependants table.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The five RedditoCompresoPunto values share row 8 at columns
                                    // 17 to 61, 11 apart.
                                    pdfstampatoCU.AggiuntiTesto(17, 8, formattavalore(dettaglio.RedditoCompresoPunto1, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 8, formattavalore(dettaglio.RedditoCompresoPunto2, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 8, formattavalore(dettaglio.RedditoCompresoPunto3, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 8, formattavalore(dettaglio.RedditoCompresoPunto4, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 8, formattavalore(dettaglio.RedditoCompresoPunto5, 8));
                                    // CodiceFiscaleAltro and TipoPassaggio are raw text on row 10.
                                    // The five RedditoConguagliato amounts continue from column 50
                                    // onto row 12.
                                    pdfstampatoCU.AggiuntiTesto(17, 10, dettaglio.CodiceFiscaleAltro);
                                    pdfstampatoCU.AggiuntiTesto(45, 10, dettaglio.TipoPassaggio);
                                    pdfstampatoCU.AggiuntiTesto(50, 10, formattavalore(dettaglio.RedditoConguagliato, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 10, formattavalore(dettaglio.RedditoConguagliato2, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 12, formattavalore(dettaglio.RedditoConguagliato3, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 12, formattavalore(dettaglio.RedditoConguagliato4, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 12, formattavalore(dettaglio.RedditoConguagliato5, 8));
                                    // RitenuteAltro ends row 12. The Altro surcharge and suspended
                                    // amounts follow on rows 14 and 16 in the 17/28/39/50 grid.
                                    pdfstampatoCU.AggiuntiTesto(50, 12, formattavalore(dettaglio.RitenuteAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 14, formattavalore(dettaglio.AddizionaleRegionaleAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 14, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 14, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 16, formattavalore(dettaglio.RitenuteSospeseAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 16, formattavalore(dettaglio.AddizionaleRegionaleSospesaAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 16, formattavalore(dettaglio.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 16, formattavalore(dettaglio.AddizionaleComunaleSospesaAltro, 8));
                                    // Exempt-income codes on row 19 are raw text, each followed by
                                    // its amount with 8.
                                    pdfstampatoCU.AggiuntiTesto(17, 19, dettaglio.RedditiEsentiCodice1Altro);
                                    pdfstampatoCU.AggiuntiTesto(21, 19, formattavalore(dettaglio.RedditiEsentiAmmontare1Altro, 8));
                                    pdfstampatoCU.AggiuntiTesto(31, 19, dettaglio.RedditiEsentiCodice2Altro);
                                    pdfstampatoCU.AggiuntiTesto(35, 19, formattavalore(dettaglio.RedditiEsentiAmmontare2Altro, 8));
                                    // The LSU Altro amounts repeat the LSU layout of the third
                                    // page, but with columns 17, 32, 45 and 61 on row 22, and the
                                    // suspended ones on row 24.
                                    pdfstampatoCU.AggiuntiTesto(17, 22, formattavalore(dettaglio.LSUQuotaEsenteAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 22, formattavalore(dettaglio.LSUQuotaImponibileAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(45, 22, formattavalore(dettaglio.LSURitenuteIrpefAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 22, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 24, formattavalore(dettaglio.LSUIrpefSospesaAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(27, 24, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesaAltro, 8));
                                    // The two award blocks share a layout: rows 27/30 for the
                                    // first and 33/36 for the second. The columns match except on
                                    // row 36, where two fields sit at 35 and 41 instead of 33 and
                                    // 43.
                                    pdfstampatoCU.AggiuntiTesto(17, 27, formattavalore(dettaglio.PremiCodice, 2));
                                    pdfstampatoCU.AggiuntiTesto(22, 27, formattavalore(dettaglio.PremiAssoggettati, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 27, formattavalore(dettaglio.PremiBenefit, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 27, formattavalore(dettaglio.PremiBenefitPensioneComp, 8));
                                    pdfstampatoCU.AggiuntiTesto(53, 27, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 27, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                                    // Row 30 starts at 15, like row 36, so that the substitute-tax
                                    // amount lines up under the block's left edge.
                                    pdfstampatoCU.AggiuntiTesto(15, 30, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 8));
                                    pdfstampatoCU.AggiuntiTesto(25, 30, formattavalore(dettaglio.PremiTassazioneOrdinaria, 8));
                                    pdfstampatoCU.AggiuntiTesto(33, 30, formattavalore(dettaglio.PremiBenefitArticolo51, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 30, formattavalore(dettaglio.PremiBenefitNatura, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 30, formattavalore(dettaglio.PremiBenefitLaurea, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 30, formattavalore(dettaglio.PremiBenefitBonusCarburante, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 33, formattavalore(dettaglio.PremiCodice2, 2));
                                    pdfstampatoCU.AggiuntiTesto(22, 33, formattavalore(dettaglio.PremiAssoggettati2, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 33, formattavalore(dettaglio.PremiBenefit2, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 33, formattavalore(dettaglio.PremiBenefitPensioneComp2, 8));
                                    pdfstampatoCU.AggiuntiTesto(53, 33, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria2, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 33, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                                    pdfstampatoCU.AggiuntiTesto(15, 36, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 8));
                                    pdfstampatoCU.AggiuntiTesto(25, 36, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 8));
                                    pdfstampatoCU.AggiuntiTesto(35, 36, formattavalore(dettaglio.PremiBenefit2Articolo51, 8));
                                    pdfstampatoCU.AggiuntiTesto(41, 36, formattavalore(dettaglio.PremiBenefit2Natura, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 36, formattavalore(dettaglio.PremiBenefit2Laurea, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 36, formattavalore(dettaglio.PremiBenefit2BonusCarburante, 8));
                                    // Row 40 holds the two transfer amounts, the award fiscal code
                                    // as raw text at 43, and PremiCodiceAltro with 2 at 67.
                                    pdfstampatoCU.AggiuntiTesto(16, 40, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 40, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 40, dettaglio.PremiCodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(67, 40, formattavalore(dettaglio.PremiCodiceAltro, 2));
                                    // Several Altro award amounts on rows 43 to 49 pass 2 as the
                                    // second argument, not the 8 used in the main award blocks.
                                    pdfstampatoCU.AggiuntiTesto(16, 43, formattavalore(dettaglio.PremiAssoggettatiAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(34, 43, formattavalore(dettaglio.PremiBenefitAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(46, 43, formattavalore(dettaglio.ImpostaSostitutivaAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(61, 43, formattavalore(dettaglio.ImpostaSostitutivaSospesaAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(16, 46, formattavalore(dettaglio.PremiTassazioneOrdinariaAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(34, 46, formattavalore(dettaglio.PremiBenefitArticolo51Altro, 2));
                                    pdfstampatoCU.AggiuntiTesto(46, 46, formattavalore(dettaglio.PremiBenefitNaturaAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(16, 49, formattavalore(dettaglio.PremiBenefitFormePensAP, 2));
                                    pdfstampatoCU.AggiuntiTesto(36, 49, formattavalore(dettaglio.PremiBenefitCtrAssistAP, 2));
                                    // The raw fiscal code at 16 is followed by two flags at 48 and
                                    // 58 that use the single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(16, 52, dettaglio.OperazioniStraordinarieCodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(48, 52, formattavalore(dettaglio.OperazioniStraordinarieVedereIstruzioni));
                                    pdfstampatoCU.AggiuntiTesto(58, 52, formattavalore(dettaglio.OperazioniStraordinarieNonContinuativo));
                                    //famigliari

                                    pdfstampatoCU.AggiuntiTesto(18, 55, formattavalore(dettaglio.FamiliariswConiuge));
                                    // Rows 55 to 57 hold the spouse, the first child and the first
                                    // other dependant, each on bridator own row.
                                    pdfstampatoCU.AggiuntiTesto(29, 55, dettaglio.FamiliariConiugeCodiceFiscale);
                                    // Months of dependency pass 2. The detraction percentage
                                    // passes 3 in the lines below.
                                    pdfstampatoCU.AggiuntiTesto(46, 55, formattavalore(dettaglio.FamiliariConiugeMesiCarico, 2));
                                    // The first child's line carries a child flag at 18 and a
                                    // disability flag at 27, then the code, months and the
                                    // per-month values up to column 66.
                                    pdfstampatoCU.AggiuntiTesto(18, 56, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                                    pdfstampatoCU.AggiuntiTesto(27, 56, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                                    pdfstampatoCU.AggiuntiTesto(29, 56, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(46, 56, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico, 2));
                                    pdfstampatoCU.AggiuntiTesto(50, 56, formattavalore(dettaglio.FamiliariPrimoFiglioMin3anniGenFeb, 2));
                                    pdfstampatoCU.AggiuntiTesto(54, 56, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione, 3));
                                    pdfstampatoCU.AggiuntiTesto(62, 56, formattavalore(dettaglio.FamiliariPrimoFiglioGennaioFebbraio, 3));
                                    pdfstampatoCU.AggiuntiTesto(66, 56, formattavalore(dettaglio.FamiliariPrimoFiglioMarzo, 3));
                                    // Row 57 can mark the dependant as a child (column 18) or as
                                    // another family member (column 22). Both go through the
                                    // single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(18, 57, formattavalore(dettaglio.FamiliariAltroswFiglio));
                                    pdfstampatoCU.AggiuntiTesto(22, 57, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                                    pdfstampatoCU.AggiuntiTesto(27, 57, formattavalore(dettaglio.FamiliariAltroswDisabile));
                                    pdfstampatoCU.AggiuntiTesto(29, 57, dettaglio.FamiliariAltroCodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(46, 57, formattavalore(dettaglio.FamiliariAltroMesiCarico, 2));
                                    pdfstampatoCU.AggiuntiTesto(50, 57, formattavalore(dettaglio.FamiliariAltroMinore3AnniGenFeb, 2));
                                    pdfstampatoCU.AggiuntiTesto(54, 57, formattavalore(dettaglio.FamiliariAltroPercDetrazione, 3));
                                    // FamiliariAltroPercDetraAlternativa at 59 sits between the
                                    // percentage at 54 and the January–February value at 62.
                                    pdfstampatoCU.AggiuntiTesto(59, 57, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                                    pdfstampatoCU.AggiuntiTesto(62, 57, formattavalore(dettaglio.FamiliariAltroGennaioFebbraio, 3));
                                    pdfstampatoCU.AggiuntiTesto(65, 57, formattavalore(dettaglio.FamiliariAltroMarzo, 3));
                                    // Dependants 4 to 9 are read by name through reflection. For
                                    // example, numfigliaggiuntivi 4 reads FamiliariAltroswFiglio4
                                    // and writes on row 57 + (4 - 3) = 58, and number 9 lands on
                                    // row 63. The loop starts at 4 because the spouse, first child
                                    // and first other dependant take the three fixed lines above.
                                    for (int numfigliaggiuntivi = 4; numfigliaggiuntivi < 10; numfigliaggiuntivi++)
                                    {
                                        // GetProperty returns null when no public property has
                                        // that name, and calling GetValue on null throws. Every
                                        // suffix from 4 to 9 must therefore exist on the detail
                                        // type for each of these names. If the value has another
                                        // type, the as cast gives null and formattavalore receives
                                        // null.
                                        pdfstampatoCU.AggiuntiTesto(18, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Boolean?));
                                        pdfstampatoCU.AggiuntiTesto(22, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Boolean?));
                                        pdfstampatoCU.AggiuntiTesto(27, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Boolean?));
                                        // The fiscal code is read with as string and written
                                        // without formattavalore, like the fixed dependant lines
                                        // above.
                                        pdfstampatoCU.AggiuntiTesto(29, 57 + (numfigliaggiuntivi - 3), dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as string);
                                        pdfstampatoCU.AggiuntiTesto(46, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Int32?, 2));
                                        pdfstampatoCU.AggiuntiTesto(50, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMinore3AnniGenFeb" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Int32?, 2));
                                        // PercDetrazione is cast to Decimal? while the month
                                        // counts are cast to Int32?. Each cast must match the
                                        // property's declared type, or the value turns into null.
                                        pdfstampatoCU.AggiuntiTesto(54, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Decimal?, 3));
                                        pdfstampatoCU.AggiuntiTesto(59, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Boolean?));
                                        pdfstampatoCU.AggiuntiTesto(62, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroGennaioFebbraio" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Int32?, 3));
                                        pdfstampatoCU.AggiuntiTesto(65, 57 + (numfigliaggiuntivi - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMarzo" + numfigliaggiuntivi.ToString()).GetValue(dettaglio, null) as Int32?, 3));
                                    }
                                    // Row 64 sits just below the last reflected dependant line,
                                    // row 63, so adding more dependant lines would reach this
                                    // field.
                                    pdfstampatoCU.AggiuntiTesto(40, 64, formattavalore(dettaglio.FamiiliariPercentualeFamiglieNumerose, 3));
                                    #endregion
                                    #region QUINTA PAGINA CU PRIMA FACCIATA
                                    // Fifth page: the RimborsiBeni block with its Altro copy, and
                                    // three ParticolariTipologie code/amount pairs.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    //particolari rimborsi non dovuti
                                    
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Year passes 4, the two codes pass 2 and the amount passes 8.
                                    // The Altro line on row 13 repeats this layout, with the
                                    // deductible code shifted from 38 to 37.
                                    pdfstampatoCU.AggiuntiTesto(17, 7, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                                    pdfstampatoCU.AggiuntiTesto(29, 7, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                                    pdfstampatoCU.AggiuntiTesto(38, 7, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                                    pdfstampatoCU.AggiuntiTesto(44, 7, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                                    // Raw fiscal code on row 9, with a flag at 45 that uses the
                                    // single-argument overload. Row 15 repeats this for the Altro
                                    // line.
                                    pdfstampatoCU.AggiuntiTesto(17, 9, dettaglio.RimborsiBeniCodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(45, 9, formattavalore(dettaglio.RimborsiBeniswDipendente));
                                    pdfstampatoCU.AggiuntiTesto(17, 11, dettaglio.RimborsiBeniCodiceFiscaleAltro);
                                    pdfstampatoCU.AggiuntiTesto(17, 13, formattavalore(dettaglio.RimborsiBeniAnnoAltro, 4));
                                    pdfstampatoCU.AggiuntiTesto(29, 13, formattavalore(dettaglio.RimborsiBeniCodiceDetraibileAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(37, 13, formattavalore(dettaglio.RimborsiBeniCodiceDeducibileAltro, 2));
                                    pdfstampatoCU.AggiuntiTesto(44, 13, formattavalore(dettaglio.RimborsiBeniImportoAltro, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 15, dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                                    pdfstampatoCU.AggiuntiTesto(45, 15, formattavalore(dettaglio.RimborsiBeniswDipendenteAltro));
                                    // Codes pass 2 and amounts pass 8, in pairs at 16/23, 32/38
                                    // and 49/53 on row 18.
                                    pdfstampatoCU.AggiuntiTesto(16, 18, formattavalore(dettaglio.ParticolariTipologieCodice, 2));
                                    pdfstampatoCU.AggiuntiTesto(23, 18, formattavalore(dettaglio.ParticolariTipologieImporto, 8));
                                    pdfstampatoCU.AggiuntiTesto(32, 18, formattavalore(dettaglio.ParticolariTipologieCodice2, 2));
                                    pdfstampatoCU.AggiuntiTesto(38, 18, formattavalore(dettaglio.ParticolariTipologieImporto2, 8));
                                    pdfstampatoCU.AggiuntiTesto(49, 18, formattavalore(dettaglio.ParticolariTipologieCodice3, 2));
                                    pdfstampatoCU.AggiuntiTesto(53, 18, formattavalore(dettaglio.ParticolariTipologieImporto3, 8));
                                    #endregion
                                    #region SEXTA PAGINA CU PRIMA FACCIATA
                                    // Sixth page: social-security data. Rows 10, 29, 32, 35 and 41
                                    // hold rows of per-month flags.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    //inps
                                    
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The company number is raw text. The two flags and the three
                                    // amounts on row 7 pass 10.
                                    pdfstampatoCU.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                    pdfstampatoCU.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                                    pdfstampatoCU.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                                    pdfstampatoCU.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS, 10));
                                    pdfstampatoCU.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // Month flags: the all-months flag at 16, then months 01 to 12
                                    // about two columns apart. Some calls pass three more
                                    // arguments, such as 2, 0, false or -1, 0, false, and others
                                    // pass none. This pattern differs by month and by row, so keep
                                    // each call's extra arguments with its month when editing.
                                    pdfstampatoCU.AggiuntiTesto(16, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(18, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(20, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                                    pdfstampatoCU.AggiuntiTesto(22, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(24, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(25, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(27, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                                    pdfstampatoCU.AggiuntiTesto(29, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                                    pdfstampatoCU.AggiuntiTesto(31, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                                    pdfstampatoCU.AggiuntiTesto(33, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(35, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(37, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                                    pdfstampatoCU.AggiuntiTesto(39, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));
                                    // Row 14 starts with two raw identifiers at 16 and 34. It ends
                                    // with the INPDAPCassa fields passing 1 or 4 and the reference
                                    // year at 66 passing 4.
                                    pdfstampatoCU.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                    pdfstampatoCU.AggiuntiTesto(34, 14, dettaglio.INPDAPCodiceIdentificativo);
                                    pdfstampatoCU.AggiuntiTesto(45, 14, formattavalore(dettaglio.NoiPaDichiarante));
                                    pdfstampatoCU.AggiuntiTesto(44, 14, dettaglio.INPDAPCodiceIdentificativoMEF);
                                    pdfstampatoCU.AggiuntiTesto(50, 14, formattavalore(dettaglio.INPDAPCassaPensionistica, 1));
                                    pdfstampatoCU.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale, 4));
                                    pdfstampatoCU.AggiuntiTesto(57, 14, formattavalore(dettaglio.INPDAPCassaCredito, 1));
                                    pdfstampatoCU.AggiuntiTesto(59, 14, formattavalore(dettaglio.INPDAPCassaENPDEP, 1));
                                    pdfstampatoCU.AggiuntiTesto(61, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                                    pdfstampatoCU.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento, 4));
                                    // Rows 17 to 26 form a grid of INPDAP amounts in columns 16,
                                    // 27, 38, 50 and 60. Every amount passes 10.
                                    pdfstampatoCU.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico, 10));
                                    pdfstampatoCU.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                                    pdfstampatoCU.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                                    pdfstampatoCU.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));
                                    pdfstampatoCU.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                                    pdfstampatoCU.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                                    pdfstampatoCU.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileTFRUltElem, 10));
                                    pdfstampatoCU.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiTFRUltElem, 10));
                                    pdfstampatoCU.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                                    pdfstampatoCU.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                                    pdfstampatoCU.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                                    pdfstampatoCU.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));
                                    pdfstampatoCU.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                                    pdfstampatoCU.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                                    pdfstampatoCU.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));
                                    // The INPDAP month row uses the same flag scheme as row 10,
                                    // but some columns differ slightly: month 03 sits at 21
                                    // instead of 22, and month 08 at 31 instead of 33.
                                    pdfstampatoCU.AggiuntiTesto(16, 29, formattavalore(dettaglio.INPDAPUniemensTutti), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(18, 29, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(20, 29, formattavalore(dettaglio.INPDAPUniemens02));
                                    pdfstampatoCU.AggiuntiTesto(21, 29, formattavalore(dettaglio.INPDAPUniemens03), -1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(24, 29, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(26, 29, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(28, 29, formattavalore(dettaglio.INPDAPUniemens06));
                                    pdfstampatoCU.AggiuntiTesto(30, 29, formattavalore(dettaglio.INPDAPUniemens07));
                                    pdfstampatoCU.AggiuntiTesto(31, 29, formattavalore(dettaglio.INPDAPUniemens08));
                                    pdfstampatoCU.AggiuntiTesto(33, 29, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPUniemens11));
                                    pdfstampatoCU.AggiuntiTesto(39, 29, formattavalore(dettaglio.INPDAPUniemens12));

                                    // This raw fiscal code at 44 follows the month flags on the
                                    // same row, so it has to stay to the right of month 12 at
                                    // column 39.
                                    pdfstampatoCU.AggiuntiTesto(44, 29, dettaglio.INPDAPCodiceFiscaleSoggetto);
                                    // The Denuncia months begin at 01 with no all-months flag
                                    // before them, unlike rows 10, 29 and 41.
                                    pdfstampatoCU.AggiuntiTesto(16, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(18, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                                    pdfstampatoCU.AggiuntiTesto(20, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(22, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(23, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(25, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                                    pdfstampatoCU.AggiuntiTesto(27, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                                    pdfstampatoCU.AggiuntiTesto(29, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                                    pdfstampatoCU.AggiuntiTesto(31, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(32, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(34, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                                    pdfstampatoCU.AggiuntiTesto(36, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                                    // Row 32 ends with a raw fiscal code at 44. Row 35 starts with
                                    // an amount passing 8 and another raw code at 27.
                                    pdfstampatoCU.AggiuntiTesto(44, 32, dettaglio.INPDAPCodiceFiscaleConguaglio);
                                    pdfstampatoCU.AggiuntiTesto(17, 35, formattavalore(dettaglio.INPDAPImponibileConguaglio, 8));
                                    pdfstampatoCU.AggiuntiTesto(27, 35, dettaglio.CodiceFiscalePerDenuncia);
                                    // Row 35 places twelve more month flags from column 41. Month
                                    // 04 has no extra arguments here, while on rows 10, 29 and 32
                                    // it passes -2, 0, false.
                                    pdfstampatoCU.AggiuntiTesto(41, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(43, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia02));
                                    pdfstampatoCU.AggiuntiTesto(45, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(46, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia04));
                                    pdfstampatoCU.AggiuntiTesto(48, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(50, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia06));
                                    pdfstampatoCU.AggiuntiTesto(52, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia07));
                                    pdfstampatoCU.AggiuntiTesto(54, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia08));
                                    pdfstampatoCU.AggiuntiTesto(56, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(57, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(59, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia11));
                                    pdfstampatoCU.AggiuntiTesto(61, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia12));
                                    // The four collaborator amounts on row 38 pass 10, at 16, 30,
                                    // 45 and 57.
                                    pdfstampatoCU.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi, 10));
                                    pdfstampatoCU.AggiuntiTesto(30, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    pdfstampatoCU.AggiuntiTesto(45, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten, 10));
                                    pdfstampatoCU.AggiuntiTesto(57, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati, 10));
                                    // Collaborator month flags on row 41. Here months 02 and 07
                                    // pass extra arguments, where rows 10 and 29 pass none.
                                    pdfstampatoCU.AggiuntiTesto(16, 41, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(19, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(21, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(22, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03));
                                    pdfstampatoCU.AggiuntiTesto(24, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(26, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(28, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                                    pdfstampatoCU.AggiuntiTesto(29, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(31, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                                    pdfstampatoCU.AggiuntiTesto(33, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(35, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(37, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                                    pdfstampatoCU.AggiuntiTesto(39, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));
                                    // Two raw values end row 41 at 42 and 48, after month 12 at
                                    // 39.
                                    pdfstampatoCU.AggiuntiTesto(42, 41, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                    pdfstampatoCU.AggiuntiTesto(48, 41, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                                    //altri enti/INAIL
                                    pdfstampatoCU.AggiuntiTesto(16, 48, dettaglio.AltriEntiCodiceFiscale);
                                    // The AltriEnti fields sit on rows 48 to 52. Codes and names
                                    // are raw text, amounts pass 8, and the flag at 43 uses the
                                    // single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(31, 48, dettaglio.AltriEntiDenominazione);
                                    pdfstampatoCU.AggiuntiTesto(17, 50, dettaglio.AltriEntiCodiceAzienda);
                                    pdfstampatoCU.AggiuntiTesto(29, 50, dettaglio.AltriEntiCategoria);
                                    pdfstampatoCU.AggiuntiTesto(37, 50, formattavalore(dettaglio.AltriEntiImponibile, 8));
                                    pdfstampatoCU.AggiuntiTesto(49, 50, formattavalore(dettaglio.AltriEntiContributiDovuti, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 52, formattavalore(dettaglio.AltriEntiContributiTrattenuti, 8));
                                    pdfstampatoCU.AggiuntiTesto(29, 52, formattavalore(dettaglio.AltriEntiContributiVersati, 8));
                                    pdfstampatoCU.AggiuntiTesto(43, 52, formattavalore(dettaglio.AltriEntiswAltriContributi));
                                    pdfstampatoCU.AggiuntiTesto(48, 52, formattavalore(dettaglio.AltriEntiImportoAltriContributi, 8));
                                    // INAILQualifica is raw text at 17. The PAT value starts at 18
                                    // and goes through scrivalternato with 11 instead of
                                    // formattavalore.
                                    pdfstampatoCU.AggiuntiTesto(17, 56, dettaglio.INAILQualifica);
                                    pdfstampatoCU.AggiuntiTesto(18, 56, scrivalternato(dettaglio.INAILPAT, 11));
                                    // Only the day and month of the INAIL start date are printed,
                                    // each as two digits: 7 January gives "07" at 42 and "01" at
                                    // 45. The year is not written, and a null date leaves both
                                    // boxes empty.
                                    if (dettaglio.INAILDataInizio != null)
                                    {
                                        pdfstampatoCU.AggiuntiTesto(42, 56, dettaglio.INAILDataInizio.Value.Day.ToString("00"));
                                        pdfstampatoCU.AggiuntiTesto(45, 56, dettaglio.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    // The end date follows the same two-digit rule at columns 51
                                    // and 54.
                                    if (dettaglio.INAILDataIFine != null)
                                    {
                                        pdfstampatoCU.AggiuntiTesto(51, 56, dettaglio.INAILDataIFine.Value.Day.ToString("00"));
                                        pdfstampatoCU.AggiuntiTesto(54, 56, dettaglio.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    // A raw municipal code at 61, then a flag at 69 near the right
                                    // edge.
                                    pdfstampatoCU.AggiuntiTesto(61, 56, dettaglio.INAILCodiceComune);
                                    pdfstampatoCU.AggiuntiTesto(69, 56, formattavalore(dettaglio.INAILPersonaleViaggiante));
                                    #endregion
                                    #region SETTIMA PAGINA
                                    // Seventh page: TFR and FormaCapitale fields. The amounts on
                                    // the upper rows pass 10; further down, most pass 8.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                                    // Three rows of TFR amounts at columns 15, 26, 37, 48 and 59.
                                    // Row 12 fills only the first three.
                                    pdfstampatoCU.AggiuntiTesto(15, 8, formattavalore(dettaglio.TFRSommeAnno, 10));
                                    pdfstampatoCU.AggiuntiTesto(26, 8, formattavalore(dettaglio.TFRAccontiAnno, 10));
                                    pdfstampatoCU.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDetrazioniAnno, 10));
                                    pdfstampatoCU.AggiuntiTesto(48, 8, formattavalore(dettaglio.TFRRitenuteAnno, 10));
                                    pdfstampatoCU.AggiuntiTesto(59, 8, formattavalore(dettaglio.TFRRitenuteSospeseAnno, 10));
                                    pdfstampatoCU.AggiuntiTesto(15, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti, 10));
                                    pdfstampatoCU.AggiuntiTesto(26, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese, 10));
                                    pdfstampatoCU.AggiuntiTesto(37, 10, formattavalore(dettaglio.TFRQuoteSpettanti2122, 10));
                                    pdfstampatoCU.AggiuntiTesto(48, 10, formattavalore(dettaglio.TFRAccantonamentoAl2000, 10));
                                    pdfstampatoCU.AggiuntiTesto(59, 10, formattavalore(dettaglio.TFRAccantonamentoDal2001, 10));
                                    pdfstampatoCU.AggiuntiTesto(15, 12, formattavalore(dettaglio.TFRVersatoAlFondoAl2000, 10));
                                    pdfstampatoCU.AggiuntiTesto(26, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2001, 10));
                                    pdfstampatoCU.AggiuntiTesto(37, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2007, 10));

                                    // The two relationship dates use the single-argument overload,
                                    // unlike the first page, which formats its dates with "dd MM
                                    // yyyy".
                                    pdfstampatoCU.AggiuntiTesto(17, 16, formattavalore(dettaglio.TFRDataInizioRapportoLavoro));
                                    pdfstampatoCU.AggiuntiTesto(27, 16, formattavalore(dettaglio.TFRDataCessazioneRapportoLavoro));
                                    pdfstampatoCU.AggiuntiTesto(37, 16, formattavalore(dettaglio.TFRQuotaEccedente, 10));
                                    pdfstampatoCU.AggiuntiTesto(50, 16, formattavalore(dettaglio.TFRGiorniSospensione, 3));
                                    // Some fields on rows 16, 20 and 29 pass 4, 0, false as extra
                                    // arguments. These are mostly the month counts and rate types
                                    // that follow a year count.
                                    pdfstampatoCU.AggiuntiTesto(54, 16, formattavalore(dettaglio.TFRswTempoDeterminato), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(58, 16, dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                                    // Years and months of commisurazione, convenzionale and
                                    // part-time sit in pairs on row 20. The part-time percentage
                                    // passes 6.
                                    pdfstampatoCU.AggiuntiTesto(16, 20, formattavalore(dettaglio.TFRAnniCommisurazione, 2));
                                    pdfstampatoCU.AggiuntiTesto(19, 20, formattavalore(dettaglio.TFRMesiCommisurazione, 2), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(23, 20, formattavalore(dettaglio.TFRAnnoConvenzionale, 2));
                                    pdfstampatoCU.AggiuntiTesto(25, 20, formattavalore(dettaglio.TFRMesiConvenzionale, 2), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(29, 20, formattavalore(dettaglio.TFRAnniPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(32, 20, formattavalore(dettaglio.TFRMesiPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(34, 20, formattavalore(dettaglio.TFRPercentualePartTime, 6));
                                    pdfstampatoCU.AggiuntiTesto(40, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteErogata, 10));
                                    pdfstampatoCU.AggiuntiTesto(52, 20, dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                                    pdfstampatoCU.AggiuntiTesto(55, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteRata, 2));
                                    pdfstampatoCU.AggiuntiTesto(57, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(60, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                    // Row 24 mixes amounts with 10, a raw title at 33, a year with
                                    // 4 and a code with 2 at 54.
                                    pdfstampatoCU.AggiuntiTesto(17, 24, formattavalore(dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(21, 24, formattavalore(dettaglio.TFRAltreIndennitaErogate, 10));
                                    pdfstampatoCU.AggiuntiTesto(33, 24, dettaglio.TFRAltreIndennitaErogateTitolo);
                                    pdfstampatoCU.AggiuntiTesto(37, 24, formattavalore(dettaglio.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    pdfstampatoCU.AggiuntiTesto(43, 24, formattavalore(dettaglio.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    pdfstampatoCU.AggiuntiTesto(54, 24, formattavalore(dettaglio.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                    // Rows 29 and 32 repeat the row 20 pattern for the TFR2000
                                    // fields. Here the percentage at 35 passes 6.
                                    pdfstampatoCU.AggiuntiTesto(16, 29, formattavalore(dettaglio.TFR2000IndEquipAnniCommisurazione, 2));
                                    pdfstampatoCU.AggiuntiTesto(19, 29, formattavalore(dettaglio.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(23, 29, formattavalore(dettaglio.TFR2000IndEquipAnniConvenzionali, 2));
                                    pdfstampatoCU.AggiuntiTesto(26, 29, formattavalore(dettaglio.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    pdfstampatoCU.AggiuntiTesto(30, 29, formattavalore(dettaglio.TFR2000IndEquipAnniPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(32, 29, formattavalore(dettaglio.TFR2000IndEquipMesiiPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(35, 29, formattavalore(dettaglio.TFR2000IndEquipPercentualePartTime, 6));
                                    pdfstampatoCU.AggiuntiTesto(41, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareMaturato, 10));
                                    pdfstampatoCU.AggiuntiTesto(52, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogato, 10));
                                    pdfstampatoCU.AggiuntiTesto(63, 29, dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                                    pdfstampatoCU.AggiuntiTesto(65, 29, formattavalore(dettaglio.TFR2000IndEquipRata, 2));
                                    pdfstampatoCU.AggiuntiTesto(67, 29, formattavalore(dettaglio.TFR2000IndEquipTipoRata, 2));
                                    pdfstampatoCU.AggiuntiTesto(17, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    pdfstampatoCU.AggiuntiTesto(30, 32, formattavalore(dettaglio.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(37, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    pdfstampatoCU.AggiuntiTesto(42, 32, formattavalore(dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    pdfstampatoCU.AggiuntiTesto(53, 32, formattavalore(dettaglio.TFR2000IndEquipRiduzioniFondo, 10));
                                    // The TFR2000 AltreInden line on row 36 ends with a code at 49
                                    // that passes 10.
                                    pdfstampatoCU.AggiuntiTesto(16, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontareErogato, 10));
                                    pdfstampatoCU.AggiuntiTesto(28, 36, dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    pdfstampatoCU.AggiuntiTesto(30, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    pdfstampatoCU.AggiuntiTesto(42, 36, formattavalore(dettaglio.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(49, 36, formattavalore(dettaglio.TFR2000AltreIndenCodFiscSostituto, 10));
                                    // The two TFR2001 flags on row 40 use the single-argument
                                    // overload, before the employer fiscal code at 32.
                                    pdfstampatoCU.AggiuntiTesto(17, 40, formattavalore(dettaglio.TFR2001DatoreLavoro));
                                    pdfstampatoCU.AggiuntiTesto(23, 40, formattavalore(dettaglio.TFR2001FondoTesoreria));
                                    // The employer code is right-aligned in 16 characters: an
                                    // 11-character code gets 5 leading spaces, and a 16-character
                                    // code gets none. PadLeft leaves longer values unchanged. A
                                    // null code skips the call, since PadLeft on null would throw.
                                    if (dettaglio.TFR2001CFDatoreLavoro != null)
                                        pdfstampatoCU.AggiuntiTesto(32, 40, dettaglio.TFR2001CFDatoreLavoro.PadLeft(16));
                                    // Row 43 has no extra arguments on the month counts, unlike
                                    // rows 20 and 29. The percentage passes 5 and the amounts pass
                                    // 8.
                                    pdfstampatoCU.AggiuntiTesto(17, 43, formattavalore(dettaglio.TFR2001IndEquipAnniCommisurazione, 2));
                                    pdfstampatoCU.AggiuntiTesto(19, 43, formattavalore(dettaglio.TFR2001IndEquipMesiCommisurazione, 2));
                                    pdfstampatoCU.AggiuntiTesto(26, 43, formattavalore(dettaglio.TFR2001IndEquipAnniConvenzionali, 2));
                                    pdfstampatoCU.AggiuntiTesto(29, 43, formattavalore(dettaglio.TFR2001IndEquipMesiiConvenzionali, 2));
                                    pdfstampatoCU.AggiuntiTesto(36, 43, formattavalore(dettaglio.TFR2001IndEquipAnniPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(39, 43, formattavalore(dettaglio.TFR2001IndEquipMesiPartTime, 2));
                                    pdfstampatoCU.AggiuntiTesto(42, 43, formattavalore(dettaglio.TFR2001IndEquipPercentualePartTime, 5));
                                    pdfstampatoCU.AggiuntiTesto(52, 43, formattavalore(dettaglio.TFR2001IndEquipImportoMaturato, 8));
                                    pdfstampatoCU.AggiuntiTesto(62, 43, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogato, 8));
                                    // The title on row 46 is raw text, followed by the instalment
                                    // and type fields that pass 1.
                                    pdfstampatoCU.AggiuntiTesto(17, 46, dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                                    pdfstampatoCU.AggiuntiTesto(20, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogRata, 1));
                                    pdfstampatoCU.AggiuntiTesto(22, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    pdfstampatoCU.AggiuntiTesto(29, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(52, 46, formattavalore(dettaglio.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(62, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                    // Row 50 holds the TFR2001 AltreInden fields. It ends with a
                                    // raw fiscal code at 53.
                                    pdfstampatoCU.AggiuntiTesto(17, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontareErogato, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 50, dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    pdfstampatoCU.AggiuntiTesto(32, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(42, 50, formattavalore(dettaglio.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(53, 50, dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                                    // FormaCapitale fields cover rows 55, 57, 62 and 66. Rows 55
                                    // and 57 form the first group, row 62 the 2001 group, and row
                                    // 66 the remaining amounts.
                                    pdfstampatoCU.AggiuntiTesto(17, 55, formattavalore(dettaglio.FormaCapitaleNaturaIscritto, 1));
                                    pdfstampatoCU.AggiuntiTesto(25, 55, formattavalore(dettaglio.FormaCapitaleAnniContribuzione, 1));
                                    pdfstampatoCU.AggiuntiTesto(27, 55, formattavalore(dettaglio.FormaCapitaleMesiContribuzione, 1));
                                    pdfstampatoCU.AggiuntiTesto(39, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogato, 8));
                                    pdfstampatoCU.AggiuntiTesto(52, 55, dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                                    pdfstampatoCU.AggiuntiTesto(62, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(16, 57, formattavalore(dettaglio.FormaCapitaleAnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(26, 57, dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                                    pdfstampatoCU.AggiuntiTesto(52, 57, formattavalore(dettaglio.FormaCapitaleCasella478, 1));
                                    pdfstampatoCU.AggiuntiTesto(62, 57, formattavalore(dettaglio.FormaCapitaleTFRDestinatoFondo, 8));
                                    // The 2001 group on row 62 ends with
                                    // FormaCapitale2001VecchiIscritti at 68, which uses the
                                    // single-argument overload.
                                    pdfstampatoCU.AggiuntiTesto(16, 62, formattavalore(dettaglio.FormaCapitale2001AnniContribuzione, 2));
                                    pdfstampatoCU.AggiuntiTesto(19, 62, formattavalore(dettaglio.FormaCapitale2001MesiContribuzione, 2));
                                    pdfstampatoCU.AggiuntiTesto(26, 62, formattavalore(dettaglio.FormaCapitale2001AmmontareErogato, 8));
                                    pdfstampatoCU.AggiuntiTesto(36, 62, dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                                    pdfstampatoCU.AggiuntiTesto(41, 62, formattavalore(dettaglio.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(51, 62, formattavalore(dettaglio.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    pdfstampatoCU.AggiuntiTesto(58, 62, formattavalore(dettaglio.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    pdfstampatoCU.AggiuntiTesto(68, 62, formattavalore(dettaglio.FormaCapitale2001VecchiIscritti));
                                    // Row 66 ends the page with the biennium amount, a rate
                                    // passing 5 and the two TFRRapportiCessati amounts.
                                    pdfstampatoCU.AggiuntiTesto(18, 66, formattavalore(dettaglio.FormaCapitaleRetribuzioneBiennio, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 66, formattavalore(dettaglio.FormaCapitaleAliquota, 5));
                                    pdfstampatoCU.AggiuntiTesto(50, 66, formattavalore(dettaglio.TFRRapportiCessatiErogazione, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 66, formattavalore(dettaglio.TFRRapportiCessatiTotaleImponibile, 8));
                                    #endregion
                                    #region OTTAVA PAGINA
                                    // Eighth page: the TFRDatiRiepilogativi summary, the
                                    // DetassazioneTFS fields, and the
                                    // CodiceFiscaleDipendenteDeceduto / CodiceFiscaleAventeDiritto
                                    // pair.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Two rate/clause pairs on row 8 at 37/43 and 45/51. The rates
                                    // pass 5 and the clauses are raw text.
                                    pdfstampatoCU.AggiuntiTesto(18, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    pdfstampatoCU.AggiuntiTesto(35, 8, formattavalore(dettaglio.TFRDatiRiepilogativiVedereIstruzioni));
                                    pdfstampatoCU.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota1, 5));
                                    pdfstampatoCU.AggiuntiTesto(43, 8, dettaglio.TFRDatiRiepilogativiClausola1);
                                    pdfstampatoCU.AggiuntiTesto(45, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota2, 5));
                                    pdfstampatoCU.AggiuntiTesto(51, 8, dettaglio.TFRDatiRiepilogativiClausola2);
                                    pdfstampatoCU.AggiuntiTesto(60, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRiduzioni, 8));
                                    // Rows 11 to 17 form a grid of summary amounts at 18, 28, 39,
                                    // 50 and 61, each passing 8.
                                    pdfstampatoCU.AggiuntiTesto(18, 11, formattavalore(dettaglio.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 11, formattavalore(dettaglio.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 11, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(18, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenute, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    pdfstampatoCU.AggiuntiTesto(50, 14, formattavalore(dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 14, formattavalore(dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                    pdfstampatoCU.AggiuntiTesto(18, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensaz332003, 8));
                                    pdfstampatoCU.AggiuntiTesto(28, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    pdfstampatoCU.AggiuntiTesto(39, 17, formattavalore(dettaglio.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    // DetassazioneTFSCodDetr at 49 sits just before
                                    // DetassazioneTFSAnno at 50, which passes 8.
                                    pdfstampatoCU.AggiuntiTesto(49, 17, formattavalore(dettaglio.DetassazioneTFSCodDetr, 1));
                                    pdfstampatoCU.AggiuntiTesto(50, 17, formattavalore(dettaglio.DetassazioneTFSAnno, 8));
                                    pdfstampatoCU.AggiuntiTesto(61, 17, formattavalore(dettaglio.DetassazioneTFSTotale, 8));
                                    // Two raw fiscal codes at 17 and 38, then an amount at 61.
                                    // ImpostaSostitutivaSaldo alone fills row 24.
                                    pdfstampatoCU.AggiuntiTesto(17, 21, dettaglio.CodiceFiscaleDipendenteDeceduto);
                                    pdfstampatoCU.AggiuntiTesto(38, 21, dettaglio.CodiceFiscaleAventeDiritto);
                                    pdfstampatoCU.AggiuntiTesto(61, 21, formattavalore(dettaglio.QuotaSpettanteIndennitaErogate, 8));
                                    pdfstampatoCU.AggiuntiTesto(17, 24, formattavalore(dettaglio.ImpostaSostitutivaSaldo, 8));
                                    #endregion
                                    #region NONA PAGINA
                                    // The ninth page carries the annotation codes. Its header is
                                    // written for every row, but the codes only for row 1, so
                                    // other rows get a page with just the fiscal code and row
                                    // number.
                                    pdfstampatoCU.NuovaPagina();
                                    pdfstampatoCU.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    pdfstampatoCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Reset for each row, and set again inside the loop before
                                    // every annotation.
                                    int rigoAnnotazione = 0;
                                    if (dettaglio.Rigo == 1)
                                    {
                                        // Annotations are fetched per header here, not taken from
                                        // the bulk load. Because this runs once per enabled copy,
                                        // the same list is requested up to three times per person.
                                        ObservableCollection<Annotazioni770> annotazioniprogressivo = provider.GetAnnotazioni(progressivo.Id);
                                        // contatore starts at 1 and sets both the column and the
                                        // row. With the mod-20 table, the first annotation lands
                                        // at column 19 on row 6, and column 17 is used only when
                                        // contatore is a multiple of 20.
                                        int contatore = 1;
                                        int colonna = 0;
                                        foreach (Annotazioni770 annotazione in annotazioniprogressivo)
                                        {
                                            // Column table for positions 0 to 19. Case 0 (17) is
                                            // the leftmost and 19 (68) the rightmost, with steps
                                            // of 2 or 3 columns between boxes.
                                            switch (contatore % 20)
                                            {
                                                case 0:
                                                    colonna = 17;
                                                    break;
                                                case 1:
                                                    colonna = 19;
                                                    break;
                                                case 2:
                                                    colonna = 22;
                                                    break;
                                                case 3:
                                                    colonna = 25;
                                                    break;
                                                case 4:
                                                    colonna = 27;
                                                    break;
                                                case 5:
                                                    colonna = 30;
                                                    break;
                                                case 6:
                                                    colonna = 33;
                                                    break;
                                                case 7:
                                                    colonna = 36;
                                                    break;
                                                case 8:
                                                    colonna = 38;
                                                    break;
                                                case 9:
                                                    colonna = 41;
                                                    break;
                                                case 10:
                                                    colonna = 43;
                                                    break;
                                                case 11:
                                                    colonna = 46;
                                                    break;
                                                case 12:
                                                    colonna = 49;
                                                    break;
                                                case 13:
                                                    colonna = 52;
                                                    break;
                                                case 14:
                                                    colonna = 55;
                                                    break;
                                                case 15:
                                                    colonna = 57;
                                                    break;
                                                case 16:
                                                    colonna = 60;
                                                    break;
                                                case 17:
                                                    colonna = 63;
                                                    break;
                                                case 18:
                                                    colonna = 65;
                                                    break;
                                                case 19:
                                                    colonna = 68;
                                                    break;
                                            }
                                            // Row by count: 1 to 19 go on row 6, 20 to 39 on row
                                            // 8, and 40 and above on row 10. So row 6 holds 19
                                            // codes, row 8 holds 20 (20 goes to column 17, 39 to
                                            // column 68), and row 10 starts again at 17 with 40.
                                            // From 60 on, contatore % 20 repeats the columns of 40
                                            // to 59 on the same row, so those codes print over
                                            // earlier ones.
                                            rigoAnnotazione = 0;
                                            if (contatore <20) rigoAnnotazione = 6;
                                            if (contatore > 19 && contatore<40) rigoAnnotazione = 8;
                                            if (contatore > 39) rigoAnnotazione = 10;
                                            // Codice is written as it comes, with no formatting or
                                            // padding.
                                            pdfstampatoCU.AggiuntiTesto(colonna, rigoAnnotazione, annotazione.Codice);
                                            // Incremented after writing, so the next annotation's
                                            // column and row follow from the new value.
                                            contatore++;

                                        }
                                    }
                                    #endregion
                                    #region SALVATAGGIO PAGINE E CHIUSURA PDF
                                    // The finished form goes into the merged document only now,
                                    // after all its pages are filled. A failure while filling it
                                    // leaves no partial form in PDFStampato.
                                    PDFStampato.AggiungiPdf(pdfstampatoCU.StreamPdf());
                                    // In duplex mode one blank page follows every employee form,
                                    // on every copy and every row. The personal-data page from
                                    // AnagraficaCU2023 gets no filler of its own.
                                    if (swFronteRetroCUD)
                                        PDFStampato.AggiungiPdf(pdfpaginavuota.StreamPdf());
                                    #endregion
                                }
                            }
                        }
                    }
                }
                #region CUD prima facciata dei lavoratori autonomi
                // Self-employed forms depend only on swCULA, not on swCULD or the copy flags. They
                // produce one unlabelled copy per row.
                if (swCULA)
                {
                    // These empty collections are replaced by the out parameters of the call
                    // below.
                    ObservableCollection<Latestata770> lalatestata = new ObservableCollection<Latestata770>();
                    // Detail rows link to their header through IdLatestata.
                    ObservableCollection<Ladettaglio770> ladettaglio = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // Loaded inside the company loop with AziendaStampa, the overall selection,
                    // not the current company. The current company is picked out by IdAzienda just
                    // below, so with several companies the same data is requested once per
                    // company.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out lalatestata, out ladettaglio);
                    // A null or empty header list skips the section for this company.
                    if (lalatestata != null && lalatestata.Count > 0)
                    {
                        // Same alphabetical order as the employees, limited to the current
                        // company.
                        foreach (var progressivola in lalatestata.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.CognomeNome))
                        {
                            // There is no cache here: the person is fetched again for every
                            // header, with AnnoRedditi as the year.
                            percipientestampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            // Rows of this header in Rigo order. As with employees, only a row
                            // whose Rigo is 1 gets a personal-data page.
                            foreach (var dettagliola in ladettaglio.Where(x => x.IdLatestata == progressivola.Id).OrderBy(x => x.Rigo))
                            {
                                if (dettagliola.Rigo == 1)
                                {
                                    // The categories are stored on the person object just before
                                    // its personal-data page, and only when Rigo is 1. Later rows
                                    // reuse the same object.
                                    percipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    // An empty label and a null header are passed, since this
                                    // section has no copies and no employee header. No blank
                                    // filler page is added after this page or after the forms
                                    // below, whatever swFronteRetroCUD says.
                                    PDFStampato.AggiungiPdf(AnagraficaCU2023(string.Empty, annoredditipdf, aziendastampa, null, percipientestampa));
                                }
                                // Every row, including row 1, gets bridator own form appended after any
                                // personal-data page.
                                PDFStampato.AggiungiPdf(StampaCULA2023(percipientestampa, dettagliola, false).StreamPdf());
                            }
                        }
                    }
                }
                #endregion
            }
            // Returns the accumulated document even when nothing was added, for example when no
            // company matched or every section flag was off.
            return PDFStampato;
        }
    }
}
