/*
 * Builds one merged PDF of the 2017 annual certificates for the selected companies and returns it.
 * Companies are filtered and sorted first. For each company the method can add a cover page and a
 * CT page, then employee certificates in up to three labelled copies, then self-employed
 * certificates. For employees, each detail row becomes an eight-sheet filled template, and row 1
 * is also preceded by a registry page. Provider calls fill local collections that are filtered by
 * company id, and every finished page stream goes into the same MergePdf, so page order follows
 * call order. StringaStampa is overwritten as a progress message, and the class flags decide which
 * sections, copies and blank pages appear.
 */
using System.Collections.ObjectModel;
using System.Linq;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Funzione che gestisce la stampa dei Cu Ordinari anno 2017
        /// </summary>
        private MergePdf StampaCUOrdinaria2017()
        {
            // The fixed year 2017 is used for the cover-page lookup, the registry page and the
            // template name. The provider data calls use the AnnoRedditi property instead, so the
            // two years are independent. If AnnoRedditi held another year, its data would still be
            // drawn on the "CUORDINARIA2017" template.
            int annoredditi = 2017;
            //definizione dati da passare in stampa
            ObservableCollection<Ldtestata770> testate = new ObservableCollection<Ldtestata770>();
            // Detail rows are linked to their header record by Idprogressivo equal to the header's
            // Id. The filter inside the copy loop depends on that key to pick the rows of one
            // certificate.
            ObservableCollection<Lddettaglio770> dettagli = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni = new ObservableCollection<Annotazioni770>();
            // Starts as null and is always assigned by one of the two branches below. The company
            // loop therefore never sees a null collection.
            ObservableCollection<Aziende> aziende = null;
            // With a selected company, the list shrinks to the ListaAziende entries with the same
            // Id. Otherwise every company in ListaAziende is printed. The result is then re-sorted
            // by Codice when OrdineStampaAziende.Codice is exactly "C", and by RagionprineVane for
            // any other value. OrderBy is stable, so companies with equal keys keep their
            // ListaAziende order.
            if (AziendaStampa != null)
            {
                // If the selected company's Id is not in ListaAziende, this collection is empty.
                // The company loop then runs zero times and the returned document has no pages.
                aziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else aziende = new ObservableCollection<Aziende>(ListaAziende);
            //ordinamento per codice
            if (OrdineStampaAziende.Codice == "C")
                aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.Codice));
            else
                aziende = new ObservableCollection<Aziende>(aziende.OrderBy(x => x.RagionprineVane));
            // The progress text is set before the provider load so it is visible while
            // GetDatiStampa runs. The load fills testate, dettagli and annotazioni through out
            // parameters, narrowed by the selected company, activity and employee. It covers
            // employee data only. Self-employed data is loaded separately inside the company loop.
            StringaStampa = "Caricamento dati...";
            //recupero dati stampa (non si stampano i lavoratori autonomi)
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out testate, out dettagli, out annotazioni);
            // Every page of the run is appended to this one MergePdf with AggiungiPdf, in call
            // order, and the same object is returned at the end. The "VUOTA" template created next
            // is built once, and its StreamPdf is requested again each time a padding page is
            // needed.
            MergePdf Documento = new MergePdf(nomefile);
            //pagina bianca
            ClonePdf PaginaBianca = new ClonePdf("VUOTA");
            //ciclo sulle aziende selezionate
            foreach (Aziende aziendadastampare in aziende)
            {
                // Counts the cover-section pages added for this company: 0, 1 or 2. It is reset
                // per company because the padding rule below looks only at the current company's
                // front matter.
                int numdastampare = 0;
                //stampa frontespizio
                if (swFrontespizioCU)
                {
                    // The cover data is looked up by company id and the fixed year. A null result
                    // skips both the cover page and the CT page for this company.
                    FrontespizioCU les = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    // The cover page is added only when data exists. Adding it increments the page
                    // counter that drives the padding rule.
                    if (les != null)
                    {
                        // Draws the cover page for this company straight into Documento.
                        StampaFrontespizioCU2017(Documento, les, aziendadastampare);
                        // Counts the cover page toward this company's front-matter total.
                        numdastampare++;
                    }
                    // The CT page needs cover data and a true swCT. A null swCT is treated as
                    // false through the ?? operator, and a null cover record short-circuits to
                    // false before swCT is read.
                    if (les != null ? les.swCT ?? false : false)
                    {
                        // The CT page goes right after the cover page, so the two keep that
                        // relative order in the output.
                        StampaCT2015(Documento, les, aziendadastampare);
                        // Counts the CT page; with both pages present the total reaches 2.
                        numdastampare++;
                    }
                    // Padding example: cover present and CT absent gives 1, so with fronte-retro
                    // on one blank page is appended and the total becomes even. Cover and CT both
                    // present give 2, and no cover data gives 0. In both of those cases nothing is
                    // added.
                    if (numdastampare == 1 && swFronteRetroCUD)
                        Documento.AggiungiPdf(PaginaBianca.StreamPdf());
                }

                // Company registry data is loaded once per company, whatever sections are enabled.
                // The same object is passed to AnagraficaCU in both the employee branch and the
                // self-employed branch below.
                AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);
                // Starts as an empty object so the variable is never null. It is replaced when the
                // first header record with a nonzero IdAnagrafica is met, and it is reused by the
                // self-employed branch as a plain holder.
                PercipienteStampa percipientestampa = new PercipienteStampa();
                // Zero means "no person loaded yet". The first header record triggers a fetch
                // unless its own IdAnagrafica is also 0, in which case the empty object from the
                // line above is used.
                int idpercipiente = 0;
                // The employee section runs only when swCULD is set and at least one of the three
                // copy flags is on. With every copy flag off, the whole block is skipped rather
                // than running loops that would print nothing.
                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD))
                {
                    // Only header records whose IdAziendaDenunciante matches the current company
                    // are printed, in surname order. Records with the same surname keep their
                    // order from testate because OrderBy is stable.
                    foreach (Ldtestata770 progressivo in testate.Where(x=>x.IdAziendaDenunciante==aziendadastampare.Id).OrderBy(x=>x.Cognome))
                    {
                        //mi recupero i dati del percipiente (devono essere cambiati solo a interstampa)
                        if (progressivo.IdAnagrafica != idpercipiente)
                        {
                            // Remembers which person is loaded so the next header record can
                            // compare against it.
                            idpercipiente = progressivo.IdAnagrafica;
                            // Person data is fetched only when IdAnagrafica differs from the
                            // previous record's. Example: records for persons 12, 12, 15 in that
                            // order cause two fetches, and the second record for 12 reuses the
                            // first fetch. A person whose records are not adjacent after sorting
                            // is fetched again.
                            percipientestampa = provider.GetDatiAnagraficiPercipiente(idpercipiente, AnnoRedditi);
                        }
                        // The copy loop is outside the detail loop. Each selected copy therefore
                        // prints the whole set of detail rows, each with bridator own registry page on
                        // Rigo 1, before the next copy starts. Reversing the loops would
                        // interleave the copies row by row.
                        for (int copia = 0; copia < 3; copia++)
                        {
                            // Rows of the current header record only, in ascending Rigo order. Row
                            // 1 comes first, and it is the only row that also gets the registry
                            // page and the sheet-8 annotation codes.
                            foreach (Lddettaglio770 dettaglio in dettagli.Where(x => x.Idprogressivo == progressivo.Id)
                                .OrderBy(x => x.Rigo))
                            {
                                //se il rigo è = 1 stampo la prima pagina
                                if (dettaglio.Rigo == 1)
                                    numdastampare = 4;
                                else
                                    numdastampare = 3;
                                // Reset for every row of every copy, so a label or flag from an
                                // earlier iteration cannot carry over into an unselected copy.
                                string copiacu = string.Empty;
                                // Stays false unless the switch below finds the current copy
                                // selected. When it is false, the row is skipped for this copy and
                                // nothing is added.
                                bool @continue = false;
                                // Maps copy index to its flag and label: 0 is the employee
                                // original, 1 the plain copy, 2 the employer copy. Example with
                                // Originale and Datore on and Copia off, for a record with rows 1
                                // and 2: original row 1, original row 2, employer row 1, employer
                                // row 2.
                                switch (copia)
                                {
                                    // Index 0 is the first copy in the output when selected.
                                    case 0:
                                        // Controlled by swOriginaleCUD alone; the other copy flags
                                        // have no effect here.
                                        if (swOriginaleCUD)
                                        {
                                            // Marks the row as printable for the original copy.
                                            @continue = true;
                                            // The label is passed to the registry page and shown
                                            // in the progress text.
                                            copiacu = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        // Leaves the switch; the label stays empty when the flag
                                        // is off.
                                        break;
                                    // Index 1 is the plain copy, printed after every row of the
                                    // original.
                                    case 1:
                                        // Controlled by swCopiaCUD alone.
                                        if (swCopiaCUD)
                                        {
                                            // The leading spaces push the short word to the right
                                            // within the label area. Trimming them would change
                                            // where the text lands on the registry page.
                                            copiacu = "                        COPIA";
                                            // Marks the row as printable for the plain copy.
                                            @continue = true;
                                        }
                                        // Leaves the switch for index 1.
                                        break;
                                    // Index 2 is the employer copy, the last in the output for
                                    // this record.
                                    case 2:
                                        // Controlled by swCopiaDatoreCUD alone.
                                        if (swCopiaDatoreCUD)
                                        {
                                            // The employer label is passed unchanged to
                                            // AnagraficaCU.
                                            copiacu = "COPIA PER IL DATORE DI LAVORO";
                                            // Marks the row as printable for the employer copy.
                                            @continue = true;
                                        }
                                        // Leaves the switch; any other index would leave the row
                                        // unprinted, and the loop produces only 0 to 2.
                                        break;
                                }

                                // Unselected copies still loop over every detail row but add no
                                // pages. Only selected copies build the template, the registry
                                // page and the blank padding.
                                if (@continue)
                                {
                                    // Progress text names the company, the person and the copy
                                    // label. It reads percipientestampa, so it shows the empty
                                    // object's fields if no person was fetched.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + percipientestampa.Cognome +
                                                    " " + percipientestampa.Nome + " " + copiacu;
                                    //foglio1

                                    if (dettaglio.Rigo == 1)
                                        Documento.AggiungiPdf(AnagraficaCU(copiacu, annoredditi, aziendastampa, progressivo, percipientestampa));

                                    // A fresh template is built for every copy and detail row. Bridator
                                    // pages must not carry over text from a previous certificate,
                                    // because the 8 pages built here are streamed as one block.
                                    ClonePdf les = new ClonePdf("CUORDINARIA"+annoredditi.ToString());
                                    les.SpostamentoX = 4f; //spostamento tutta la pagina di 4 cm
                                    // Sheet 1 starts with the identity header: the person's tax
                                    // code and the detail row number, so a loose sheet can be
                                    // matched to its row. The same two values are written at the
                                    // same positions on the following seven sheets.
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Each nullable amount goes through formattavalore with a
                                    // second argument that depends on the field. The four income
                                    // amounts in this row use 10, and most tax amounts further
                                    // down use 8.
                                    les.AggiuntiTesto(17, 9, formattavalore(dettaglio.RedditiDetrazioni, 10));
                                    les.AggiuntiTesto(32, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato, 10));
                                    les.AggiuntiTesto(47, 9, formattavalore(dettaglio.RedditiPensione, 10));
                                    les.AggiuntiTesto(62, 9, formattavalore(dettaglio.RedditiAssimilati, 10));
                                    les.AggiuntiTesto(17, 13, formattavalore(dettaglio.AssegniConiuge, 10));
                                    // Day counts use the second argument 3, unlike the amounts
                                    // around them.
                                    les.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni, 3));
                                    les.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione, 3));
                                    // A date is written only when present, in "dd MM yyyy" with
                                    // spaces. For example, 1 March 2017 becomes "01 03 2017". A
                                    // null date leaves the box untouched and does not shift later
                                    // fields.
                                    if (dettaglio.DataInizioRapportoLavoro != null)
                                        les.AggiuntiTesto(42, 13, dettaglio.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (dettaglio.DataFineRapportoLavoro != null)
                                        les.AggiuntiTesto(53, 13, dettaglio.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Flags use the single-argument formattavalore overload.
                                    // swPeriodiParticolari on the next line is written as it is,
                                    // without formatting.
                                    les.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                                    les.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);
                                    // The withholding and surcharge blocks share the left column
                                    // at position 17 and move down through rows 16, 19, 22 and 25.
                                    // Rows 25 and 157 to 160 switch some fields to 7 or 10 instead
                                    // of 8.
                                    les.AggiuntiTesto(17, 16, formattavalore(dettaglio.RitenuteIrpef, 8));
                                    les.AggiuntiTesto(28, 16, formattavalore(dettaglio.AddizionaleRegionale, 8));
                                    les.AggiuntiTesto(40, 16, formattavalore(dettaglio.AddizionaleRegionaleAnnoPrecedente, 8));
                                    les.AggiuntiTesto(50, 16, formattavalore(dettaglio.AddizionaleRegionaleRapportiCessati, 8));
                                    les.AggiuntiTesto(17, 19, formattavalore(dettaglio.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    les.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                                    les.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                                    les.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleComunaleRapportiCessati, 8));
                                    les.AggiuntiTesto(60, 19, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    les.AggiuntiTesto(17, 22, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                                    les.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                                    les.AggiuntiTesto(40, 22, formattavalore(dettaglio.AddizionaleRegionaleSospesaPerTrattenute, 8));
                                    les.AggiuntiTesto(17, 25, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 7));
                                    les.AggiuntiTesto(27, 25, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 10));
                                    les.AggiuntiTesto(39, 25, formattavalore(dettaglio.AddizionaleComunaleSospesaTratSaldo, 10));
                                    les.AggiuntiTesto(53, 25, formattavalore(dettaglio.AddizionaleComunaleSospesaTratAcconto, 7));
                                    // The fiscal-assistance outcome is a plain string written
                                    // without formatting. The three flags beside it use the
                                    // single-argument overload.
                                    les.AggiuntiTesto(17, 27, dettaglio.AssistenzaFiscaleEsitoConguagli);
                                    les.AggiuntiTesto(22, 27, formattavalore(dettaglio.AssistenzaFiscaleswDiretta));
                                    les.AggiuntiTesto(27, 27, formattavalore(dettaglio.AssistenzaFiscaleVedereIstruzioni));
                                    les.AggiuntiTesto(32, 27, formattavalore(dettaglio.sw730Integrativo));
                                    // Declarant balance, rebate and not-withheld amounts follow on
                                    // rows 29 to 44, up to four amounts per row. The regional code
                                    // on row 32 uses 2, and the municipal code on row 35 is
                                    // written as a raw string.
                                    les.AggiuntiTesto(17, 29, formattavalore(dettaglio.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    les.AggiuntiTesto(28, 29, formattavalore(dettaglio.SaldoIrpefAPDichImportoRimborsato, 8));
                                    les.AggiuntiTesto(40, 29, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 29, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));
                                    les.AggiuntiTesto(17, 32, formattavalore(dettaglio.AddRegionaleAPDichImportoTrattenuto, 8));
                                    les.AggiuntiTesto(28, 32, formattavalore(dettaglio.AddRegionaleAPDichImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 32, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 32, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                                    les.AggiuntiTesto(67, 32, formattavalore(dettaglio.AddRegionaleAPDichCodiceRegione, 2));
                                    les.AggiuntiTesto(17, 35, formattavalore(dettaglio.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(28, 35, formattavalore(dettaglio.SaldoAddComunAPDichImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 35, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 35, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                                    les.AggiuntiTesto(65, 35, dettaglio.SaldoAddComunAPDichCodiceComune);
                                    // Cedolare amounts reuse the column positions of the two rows
                                    // above (17, 28, 42, 54), so these cells line up vertically on
                                    // the form.
                                    les.AggiuntiTesto(17, 38, formattavalore(dettaglio.CedolareDichiaranteImportoTrattenuto, 8));
                                    les.AggiuntiTesto(28, 38, formattavalore(dettaglio.CedolareDichiaranteImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 38, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 38, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));
                                    les.AggiuntiTesto(17, 41, formattavalore(dettaglio.ContribSolidDichiaranteImportoTrattenuto, 8));
                                    les.AggiuntiTesto(31, 41, formattavalore(dettaglio.ContribSolidDichNonTrattenuto, 8));
                                    les.AggiuntiTesto(48, 41, formattavalore(dettaglio.AccontoTassSepDichImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(61, 41, formattavalore(dettaglio.AccontoTassSeparataDichNonTrattenuto, 8));
                                    // IRPEF advance payments and the minor-advance flag share row
                                    // 44. The municipal code among them is again a raw string.
                                    les.AggiuntiTesto(17, 44, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                                    les.AggiuntiTesto(26, 44, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                                    les.AggiuntiTesto(37, 44, formattavalore(dettaglio.swMinorAccontoIrpefDichiarante));
                                    les.AggiuntiTesto(41, 44, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(53, 44, dettaglio.AccontoAddizComDichCodiceComune);
                                    les.AggiuntiTesto(62, 44, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));
                                    les.AggiuntiTesto(17, 47, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                                    les.AggiuntiTesto(30, 47, formattavalore(dettaglio.swMinorAccontoCedolareDichiarante));
                                    les.AggiuntiTesto(35, 47, formattavalore(dettaglio.AccontiSospesi, 8));
                                    les.AggiuntiTesto(48, 47, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                                    les.AggiuntiTesto(62, 47, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));
                                    // Instalment and correction interest rows 50 and 53 each hold
                                    // three amounts at positions 17, 28 and 41, in the order
                                    // state, region, municipality.
                                    les.AggiuntiTesto(17, 50, formattavalore(dettaglio.InteressiRateazioneErario, 8));
                                    les.AggiuntiTesto(28, 50, formattavalore(dettaglio.InteressiRateazioneRegione, 8));
                                    les.AggiuntiTesto(41, 50, formattavalore(dettaglio.InteressiRateazioneComune, 8));
                                    les.AggiuntiTesto(17, 53, formattavalore(dettaglio.InteressiRettificaErario, 8));
                                    les.AggiuntiTesto(28, 53, formattavalore(dettaglio.InteressiRettificaRegione, 8));
                                    les.AggiuntiTesto(41, 53, formattavalore(dettaglio.InteressiRettificaComune, 8));
                                    les.AggiuntiTesto(17, 55, formattavalore(dettaglio.AssistenzaFiscaleSospesaSaldo, 8));
                                    les.AggiuntiTesto(28, 55, formattavalore(dettaglio.AssistenzaFiscaleSospesaRegionale, 8));
                                    les.AggiuntiTesto(38, 55, formattavalore(dettaglio.AssistenzaFiscaleSospesaComunale, 8));
                                    les.AggiuntiTesto(50, 55, formattavalore(dettaglio.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    // ImpostaSostitutiva is written here with 2 and again on sheet
                                    // 4 with 8, so the same property appears on two sheets with
                                    // different second arguments.
                                    les.AggiuntiTesto(62, 55, formattavalore(dettaglio.ImpostaSostitutiva, 2));
                                    // The last two suspended-assistance amounts close sheet 1 on
                                    // row 57. The next NuovaPagina call moves all later text to
                                    // sheet 2.
                                    les.AggiuntiTesto(17, 57, formattavalore(dettaglio.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    les.AggiuntiTesto(28, 57, formattavalore(dettaglio.AssistenzaFiscaleSospesaContribSolid, 8));
                                    
                                    // Each NuovaPagina starts the next sheet of the same template.
                                    // The code and row number are written again at the top of
                                    // every sheet so that each page can be identified on bridator own.
                                    les.NuovaPagina();
                                    //foglio 2
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    // Same header pair as sheet 1, because later sheets are
                                    // identified only by these two values.
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The spouse block (Coniuge) mirrors the declarant fields of
                                    // sheet 1 with the same kinds of amounts, but at its own rows
                                    // 7 to 25. Editing one block does not move the other.
                                    les.AggiuntiTesto(17, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    les.AggiuntiTesto(28, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    les.AggiuntiTesto(17, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(28, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                                    // The spouse region code uses 2, and the municipal code on row
                                    // 13 is a raw string, as in the declarant block.
                                    les.AggiuntiTesto(65, 10, formattavalore(dettaglio.AddRegionaleAPConiugeCodiceRegione, 2));
                                    les.AggiuntiTesto(17, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    les.AggiuntiTesto(28, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    les.AggiuntiTesto(42, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    les.AggiuntiTesto(65, 13, dettaglio.SaldoAddComunAPConiugeCodiceComune);
                                    les.AggiuntiTesto(17, 16, formattavalore(dettaglio.CedolareConiugeImpostaTrat, 8));
                                    les.AggiuntiTesto(28, 16, formattavalore(dettaglio.CedolareSeccaConiugeImpRimborsato, 8));
                                    les.AggiuntiTesto(42, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(54, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));
                                    les.AggiuntiTesto(17, 19, formattavalore(dettaglio.ContribSolidConiugeImpTratt, 8));
                                    les.AggiuntiTesto(30, 19, formattavalore(dettaglio.ContribSolidConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(48, 19, formattavalore(dettaglio.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(61, 19, formattavalore(dettaglio.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                    les.AggiuntiTesto(17, 22, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                                    les.AggiuntiTesto(27, 22, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                                    les.AggiuntiTesto(38, 22, formattavalore(dettaglio.swMinorAccontoIrpefConiuge));
                                    les.AggiuntiTesto(41, 22, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    les.AggiuntiTesto(53, 22, dettaglio.AccontoAddizComConiugeCodiceComune);
                                    les.AggiuntiTesto(62, 22, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    les.AggiuntiTesto(17, 25, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    les.AggiuntiTesto(30, 25, formattavalore(dettaglio.swMinorAccontoCedolareConiuge));
                                    les.AggiuntiTesto(36, 25, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                                    les.AggiuntiTesto(49, 25, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    les.AggiuntiTesto(62, 25, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six deductible-charge pairs are laid out three per row: code
                                    // at 17, 32, 47 and amount at 21, 36, 51, on rows 27 and 29.
                                    // Example: pair 5 prints its code at (32, 29) and its amount
                                    // at (36, 29).
                                    les.AggiuntiTesto(17, 27, formattavalore(dettaglio.CodiceOnere1, 1));
                                    les.AggiuntiTesto(21, 27, formattavalore(dettaglio.ImportoOnere1, 8));
                                    les.AggiuntiTesto(32, 27, formattavalore(dettaglio.CodiceOnere2, 1));
                                    les.AggiuntiTesto(36, 27, formattavalore(dettaglio.ImportoOnere2, 8));
                                    les.AggiuntiTesto(47, 27, formattavalore(dettaglio.CodiceOnere3, 1));
                                    les.AggiuntiTesto(51, 27, formattavalore(dettaglio.ImportoOnere3, 8));
                                    les.AggiuntiTesto(17, 29, formattavalore(dettaglio.CodiceOnere4, 1));
                                    les.AggiuntiTesto(21, 29, formattavalore(dettaglio.ImportoOnere4, 8));
                                    les.AggiuntiTesto(32, 29, formattavalore(dettaglio.CodiceOnere5, 1));
                                    les.AggiuntiTesto(36, 29, formattavalore(dettaglio.ImportoOnere5, 8));
                                    les.AggiuntiTesto(47, 29, formattavalore(dettaglio.CodiceOnere6, 1));
                                    les.AggiuntiTesto(51, 29, formattavalore(dettaglio.ImportoOnere6, 8));
                                    // Gross tax, deductions and large-family credits fill rows 31
                                    // to 37 in four columns at 17, 31, 45 and 59.
                                    les.AggiuntiTesto(17, 31, formattavalore(dettaglio.ImpostaLorda, 8));
                                    les.AggiuntiTesto(31, 31, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                                    les.AggiuntiTesto(45, 31, formattavalore(dettaglio.DetrazioniFamiglieNumerose, 8));
                                    les.AggiuntiTesto(59, 31, formattavalore(dettaglio.CreditoFamiglieNumerose, 8));
                                    les.AggiuntiTesto(17, 33, formattavalore(dettaglio.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    les.AggiuntiTesto(31, 33, formattavalore(dettaglio.CreditoFamiglieNumeroseRecuperato, 8));
                                    les.AggiuntiTesto(45, 33, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                                    les.AggiuntiTesto(59, 33, formattavalore(dettaglio.DetrazioniOneri, 8));
                                    les.AggiuntiTesto(17, 35, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                                    les.AggiuntiTesto(31, 35, formattavalore(dettaglio.CreditoPerCanoni, 8));
                                    les.AggiuntiTesto(45, 35, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));
                                    les.AggiuntiTesto(59, 35, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                                    les.AggiuntiTesto(17, 37, formattavalore(dettaglio.TotaleDetrazioni, 8));
                                    les.AggiuntiTesto(31, 37, formattavalore(dettaglio.CreditoImpostaEstero, 8));
                                    // The foreign country code is written raw. Its year uses 4,
                                    // and the foreign tax amount on row 39 also uses 4.
                                    les.AggiuntiTesto(48, 37, dettaglio.CodiceEstero);
                                    les.AggiuntiTesto(61, 37, formattavalore(dettaglio.AnnoRedditoEstero, 4));
                                    les.AggiuntiTesto(17, 39, formattavalore(dettaglio.RedditoEstero, 8));
                                    les.AggiuntiTesto(31, 39, formattavalore(dettaglio.ImpostaEstero, 4));
                                    // Two bonus groups share row 42: codes at 17 and 56 use 1, and
                                    // amounts use 8. The second group's last amount and its tax
                                    // code wrap to row 44.
                                    les.AggiuntiTesto(17, 42, formattavalore(dettaglio.CodiceBonus, 1));
                                    les.AggiuntiTesto(22, 42, formattavalore(dettaglio.BonusErogato, 8));
                                    les.AggiuntiTesto(33, 42, formattavalore(dettaglio.BonusNonErogato, 8));
                                    les.AggiuntiTesto(44, 42, formattavalore(dettaglio.BonusRecuperato, 8));
                                    les.AggiuntiTesto(56, 42, formattavalore(dettaglio.CodiceBonusAltro, 1));
                                    les.AggiuntiTesto(60, 42, formattavalore(dettaglio.BonusErogatoAltro, 8));
                                    les.AggiuntiTesto(17, 44, formattavalore(dettaglio.BonusNonErogatoAltro, 8));
                                    les.AggiuntiTesto(42, 44, dettaglio.CodiceFiscaleBonusAltro);

                                    // Closes sheet 2, so the pension and deduction fields that
                                    // follow land on sheet 3.
                                    les.NuovaPagina();
                                    //foglio 3
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The complementary-pension block starts on row 7. Its
                                    // enrolment date goes through the single-argument overload
                                    // with no second argument.
                                    les.AggiuntiTesto(17, 7, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                                    les.AggiuntiTesto(22, 7, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                                    les.AggiuntiTesto(35, 7, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    les.AggiuntiTesto(49, 7, formattavalore(dettaglio.TFRDestinatoAFondo, 8));
                                    les.AggiuntiTesto(61, 7, formattavalore(dettaglio.DataIscrizioneFondo));
                                    les.AggiuntiTesto(17, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    les.AggiuntiTesto(30, 11, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                                    les.AggiuntiTesto(43, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    les.AggiuntiTesto(54, 11, formattavalore(dettaglio.Differenziale, 8));
                                    les.AggiuntiTesto(68, 11, formattavalore(dettaglio.AnniResidui, 4));
                                    les.AggiuntiTesto(17, 14, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                                    les.AggiuntiTesto(30, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                                    les.AggiuntiTesto(43, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                                    les.AggiuntiTesto(54, 14, dettaglio.CodiceFiscFamiliareACarico);
                                    // The three pension-fund tax codes are raw strings at 17, 34
                                    // and 51, spaced 17 apart.
                                    les.AggiuntiTesto(17, 17, dettaglio.PrevidenzaCompCodiceFiscale1);
                                    les.AggiuntiTesto(34, 17, dettaglio.PrevidenzaCompCodiceFiscale2);
                                    les.AggiuntiTesto(51, 17, dettaglio.PrevidenzaCompCodiceFiscale3);
                                    // Three deductible charges sit on row 20 as code/amount pairs
                                    // at 30/34, 44/49 and 58/63, after the total at 17.
                                    les.AggiuntiTesto(17, 20, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                                    les.AggiuntiTesto(30, 20, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                                    les.AggiuntiTesto(34, 20, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                                    les.AggiuntiTesto(44, 20, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                                    les.AggiuntiTesto(49, 20, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                                    les.AggiuntiTesto(58, 20, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                                    les.AggiuntiTesto(63, 20, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));
                                    les.AggiuntiTesto(17, 23, formattavalore(dettaglio.OneriDeducibiliSommeRestituite, 8));
                                    les.AggiuntiTesto(30, 23, formattavalore(dettaglio.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    les.AggiuntiTesto(43, 23, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                                    les.AggiuntiTesto(54, 23, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                                    les.AggiuntiTesto(17, 26, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                                    les.AggiuntiTesto(30, 26, dettaglio.CodiceFiscaleEnti);
                                    les.AggiuntiTesto(42, 26, formattavalore(dettaglio.AssicurazioniSanitarie));
                                    les.AggiuntiTesto(17, 29, formattavalore(dettaglio.ContributoSolidarieta, 8));
                                    les.AggiuntiTesto(25, 29, formattavalore(dettaglio.ContributoSolidarietaSospeso, 8));
                                    les.AggiuntiTesto(36, 29, formattavalore(dettaglio.ContrTrattPensRedditoNetto, 8));
                                    les.AggiuntiTesto(44, 29, formattavalore(dettaglio.ContrTrattPensTrattenuto, 8));
                                    les.AggiuntiTesto(56, 29, formattavalore(dettaglio.ContrTrattPensFrontalieri, 8));
                                    les.AggiuntiTesto(64, 29, formattavalore(dettaglio.RedditiFrontalieriTD, 8));
                                    // The sample and other-income row mixes amounts (8) with a day
                                    // count (3) at position 44.
                                    les.AggiuntiTesto(17, 32, formattavalore(dettaglio.CampioneLavoroDipendente, 8));
                                    les.AggiuntiTesto(25, 32, formattavalore(dettaglio.CampioneLavoroDipendenteTD, 8));
                                    les.AggiuntiTesto(33, 32, formattavalore(dettaglio.CampionePensione, 8));
                                    les.AggiuntiTesto(44, 32, formattavalore(dettaglio.GiorniMarittimi, 3));
                                    les.AggiuntiTesto(53, 32, formattavalore(dettaglio.AltriRedditi, 8));
                                    les.AggiuntiTesto(63, 32, formattavalore(dettaglio.AbitazionePrincipale, 8));
                                    les.AggiuntiTesto(17, 35, formattavalore(dettaglio.PeriodoPensione, 3));
                                    // Exempt-income codes are raw strings, each followed by its
                                    // amount with 5: code at 25 and amount at 27, then code at 35
                                    // and amount at 38.
                                    les.AggiuntiTesto(25, 35, dettaglio.RedditiEsentiCodice);
                                    les.AggiuntiTesto(27, 35, formattavalore(dettaglio.RedditiEsenti, 5));
                                    les.AggiuntiTesto(35, 35, dettaglio.RedditiEsentiCodice2);
                                    les.AggiuntiTesto(38, 35, formattavalore(dettaglio.RedditiEsenti2, 5));
                                    les.AggiuntiTesto(50, 35, formattavalore(dettaglio.AnnoBonusStockOption, 4));
                                    les.AggiuntiTesto(55, 35, formattavalore(dettaglio.EccedenzaBonusStockOption, 5));
                                    // IRPEF after-date amounts and the higher-withholding flag
                                    // share row 38. CasiParticolari is written raw at 59.
                                    les.AggiuntiTesto(17, 38, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 8));
                                    les.AggiuntiTesto(29, 38, formattavalore(dettaglio.IrpefPost2802, 8));
                                    les.AggiuntiTesto(40, 38, formattavalore(dettaglio.IrpefDaVersare, 8));
                                    les.AggiuntiTesto(54, 38, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                                    les.AggiuntiTesto(59, 38, dettaglio.CasiParticolari);
                                    les.AggiuntiTesto(64, 38, formattavalore(dettaglio.AltriDatiQuotaTFR, 8));
                                    // Title-of-tax amounts use rows 41 to 45. Rates use 5, and
                                    // years and months of participation use 2 each, at 62 and 65.
                                    les.AggiuntiTesto(17, 41, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                                    les.AggiuntiTesto(33, 41, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                                    les.AggiuntiTesto(49, 41, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));
                                    les.AggiuntiTesto(17, 43, formattavalore(dettaglio.TitoloImpostaCausale, 1));
                                    les.AggiuntiTesto(22, 43, formattavalore(dettaglio.TitoloImpostaRedditiAltro, 8));
                                    les.AggiuntiTesto(34, 43, dettaglio.TitoloImpostaTitolo);
                                    les.AggiuntiTesto(39, 43, formattavalore(dettaglio.TitoloImpostaRitenuteAltro, 8));
                                    les.AggiuntiTesto(51, 43, formattavalore(dettaglio.TitoloImpostaRitenuteSospeseAltro, 2));
                                    les.AggiuntiTesto(62, 43, formattavalore(dettaglio.TitoloImpostaAnniPartecipazione, 2));
                                    les.AggiuntiTesto(65, 43, formattavalore(dettaglio.TitoloImpostaMesiPartecipazione, 2));
                                    les.AggiuntiTesto(16, 45, formattavalore(dettaglio.TitoloImpostaAliquota, 5));
                                    les.AggiuntiTesto(22, 45, formattavalore(dettaglio.TitoloImpostaAnticReintegrate, 8));
                                    les.AggiuntiTesto(34, 45, dettaglio.TitoloImpostaCodiceFiscale);
                                    // LSU amounts fill row 48 at 17, 33, 49, 64 and continue on
                                    // row 50 with the two suspended amounts.
                                    les.AggiuntiTesto(17, 48, formattavalore(dettaglio.LSUQuotaEsente, 8));
                                    les.AggiuntiTesto(33, 48, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                                    les.AggiuntiTesto(49, 48, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                                    les.AggiuntiTesto(64, 48, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));
                                    les.AggiuntiTesto(17, 50, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                                    les.AggiuntiTesto(33, 50, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));
                                    // Closes sheet 3, so the separate-taxation and family fields
                                    // that follow land on sheet 4.
                                    les.NuovaPagina();
                                    //foglio 4
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Separate-taxation amounts use four columns at 17, 32, 47 and
                                    // 62 on rows 8 and 11, with the year of succession at 17 using
                                    // 4.
                                    les.AggiuntiTesto(17, 8, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 8));
                                    les.AggiuntiTesto(32, 8, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 8));
                                    les.AggiuntiTesto(47, 8, formattavalore(dettaglio.TassSeparataRitenute, 8));
                                    les.AggiuntiTesto(62, 8, formattavalore(dettaglio.TassSeparataRitenuteSospese, 8));
                                    les.AggiuntiTesto(17, 11, formattavalore(dettaglio.TassSeparataAnnoSuccessione, 4));
                                    les.AggiuntiTesto(32, 11, formattavalore(dettaglio.TassSeparataCompensiAltroDetrazioni, 8));
                                    les.AggiuntiTesto(47, 11, formattavalore(dettaglio.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    les.AggiuntiTesto(62, 11, formattavalore(dettaglio.TassSeparataRitentuteAltro, 8));
                                    les.AggiuntiTesto(17, 13, formattavalore(dettaglio.TassSeparataRitentuteAltroSospese, 8));
                                    les.AggiuntiTesto(32, 13, formattavalore(dettaglio.TassSeparataDetrazioniAltro, 8));
                                    les.AggiuntiTesto(45, 13, formattavalore(dettaglio.TassSeparataPeriodoImpostaAltro, 4));
                                    les.AggiuntiTesto(53, 13, dettaglio.TassSeparataCodiceFiscaleAltro);
                                    // The five RedditoCompresoPunto amounts are spaced 11 apart on
                                    // row 17, at 17, 28, 39, 50 and 61.
                                    les.AggiuntiTesto(17, 17, formattavalore(dettaglio.RedditoCompresoPunto1, 8));
                                    les.AggiuntiTesto(28, 17, formattavalore(dettaglio.RedditoCompresoPunto2, 8));
                                    les.AggiuntiTesto(39, 17, formattavalore(dettaglio.RedditoCompresoPunto3, 8));
                                    les.AggiuntiTesto(50, 17, formattavalore(dettaglio.RedditoCompresoPunto4, 8));
                                    les.AggiuntiTesto(61, 17, formattavalore(dettaglio.RedditoCompresoPunto5, 8));
                                    // The other party's tax code and the passage type are raw
                                    // strings. They are followed by five adjusted-income amounts
                                    // split across rows 19 and 21.
                                    les.AggiuntiTesto(17, 19, dettaglio.CodiceFiscaleAltro);
                                    les.AggiuntiTesto(45, 19, dettaglio.TipoPassaggio);
                                    les.AggiuntiTesto(50, 19, formattavalore(dettaglio.RedditoConguagliato, 8));
                                    les.AggiuntiTesto(61, 19, formattavalore(dettaglio.RedditoConguagliato2, 8));
                                    les.AggiuntiTesto(17, 21, formattavalore(dettaglio.RedditoConguagliato3, 8));
                                    les.AggiuntiTesto(28, 21, formattavalore(dettaglio.RedditoConguagliato4, 8));
                                    les.AggiuntiTesto(39, 21, formattavalore(dettaglio.RedditoConguagliato5, 8));
                                    les.AggiuntiTesto(50, 21, formattavalore(dettaglio.RitenuteAltro, 8));
                                    les.AggiuntiTesto(17, 23, formattavalore(dettaglio.AddizionaleRegionaleAltro, 8));
                                    les.AggiuntiTesto(28, 23, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 8));
                                    les.AggiuntiTesto(39, 23, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 8));
                                    les.AggiuntiTesto(17, 25, formattavalore(dettaglio.RitenuteSospeseAltro, 8));
                                    les.AggiuntiTesto(28, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesaAltro, 8));
                                    les.AggiuntiTesto(39, 25, formattavalore(dettaglio.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    les.AggiuntiTesto(50, 25, formattavalore(dettaglio.AddizionaleComunaleSospesaAltro, 8));
                                    les.AggiuntiTesto(17, 28, dettaglio.RedditiEsentiCodice1Altro);
                                    les.AggiuntiTesto(21, 28, formattavalore(dettaglio.RedditiEsentiAmmontare1Altro, 8));
                                    les.AggiuntiTesto(31, 28, dettaglio.RedditiEsentiCodice2Altro);
                                    les.AggiuntiTesto(35, 28, formattavalore(dettaglio.RedditiEsentiAmmontare2Altro, 8));
                                    les.AggiuntiTesto(17, 31, formattavalore(dettaglio.LSUQuotaEsenteAltro, 8));
                                    les.AggiuntiTesto(32, 31, formattavalore(dettaglio.LSUQuotaImponibileAltro, 8));
                                    les.AggiuntiTesto(45, 31, formattavalore(dettaglio.LSURitenuteIrpefAltro, 8));
                                    les.AggiuntiTesto(61, 31, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 8));
                                    les.AggiuntiTesto(17, 33, formattavalore(dettaglio.LSUIrpefSospesaAltro, 8));
                                    les.AggiuntiTesto(27, 33, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesaAltro, 8));
                                    // The two productivity-bonus rows, 36 and 38, share one column
                                    // layout at 17, 22, 33, 42, 52 and 62, so the second
                                    // code/amount set lines up under the first.
                                    les.AggiuntiTesto(17, 36, formattavalore(dettaglio.PremiCodice, 2));
                                    les.AggiuntiTesto(22, 36, formattavalore(dettaglio.PremiAssoggettati, 8));
                                    les.AggiuntiTesto(33, 36, formattavalore(dettaglio.PremiBenefit, 8));
                                    les.AggiuntiTesto(42, 36, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                                    les.AggiuntiTesto(52, 36, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 8));
                                    les.AggiuntiTesto(62, 36, formattavalore(dettaglio.PremiTassazioneOrdinaria, 8));
                                    les.AggiuntiTesto(17, 38, formattavalore(dettaglio.PremiCodice2, 2));
                                    les.AggiuntiTesto(22, 38, formattavalore(dettaglio.PremiAssoggettati2, 8));
                                    les.AggiuntiTesto(33, 38, formattavalore(dettaglio.PremiBenefit2, 8));
                                    les.AggiuntiTesto(42, 38, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                                    les.AggiuntiTesto(52, 38, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 8));
                                    les.AggiuntiTesto(62, 38, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 8));
                                    les.AggiuntiTesto(16, 42, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                                    les.AggiuntiTesto(28, 42, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                                    les.AggiuntiTesto(43, 42, dettaglio.PremiCodiceFiscale);
                                    les.AggiuntiTesto(67, 42, formattavalore(dettaglio.PremiCodiceAltro, 2));
                                    // In the "Altro" bonus row, four amounts use 2 rather than 8,
                                    // unlike the matching fields on rows 36 and 38.
                                    les.AggiuntiTesto(17, 45, formattavalore(dettaglio.PremiAssoggettatiAltro, 8));
                                    les.AggiuntiTesto(29, 45, formattavalore(dettaglio.PremiBenefitAltro, 2));
                                    les.AggiuntiTesto(41, 45, formattavalore(dettaglio.ImpostaSostitutivaAltro, 2));
                                    les.AggiuntiTesto(53, 45, formattavalore(dettaglio.ImpostaSostitutivaSospesaAltro, 2));
                                    les.AggiuntiTesto(65, 45, formattavalore(dettaglio.PremiTassazioneOrdinariaAltro, 2));
                                    les.AggiuntiTesto(17, 47, dettaglio.OperazioniStraordinarieCodiceFiscale);
                                    les.AggiuntiTesto(48, 47, formattavalore(dettaglio.OperazioniStraordinarieVedereIstruzioni));
                                    // Dependants fill consecutive rows: spouse on 50, first child
                                    // on 51, the third dependant on 52, and dependants 4 to 9 on
                                    // rows 53 to 58 from the loop below. The flag columns are 18,
                                    // 22 and 27, the tax code 33, the months 54, under-3 59 and
                                    // the percentage 63.
                                    les.AggiuntiTesto(18, 50, formattavalore(dettaglio.FamiliariswConiuge));
                                    les.AggiuntiTesto(33, 50, dettaglio.FamiliariConiugeCodiceFiscale);
                                    les.AggiuntiTesto(54, 50, formattavalore(dettaglio.FamiliariConiugeMesiCarico, 2));
                                    les.AggiuntiTesto(18, 51, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                                    les.AggiuntiTesto(27, 51, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                                    les.AggiuntiTesto(33, 51, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                    les.AggiuntiTesto(54, 51, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico, 2));
                                    les.AggiuntiTesto(59, 51, formattavalore(dettaglio.FamiliariPrimoFiglioswMinore3anni, 2));
                                    les.AggiuntiTesto(63, 51, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione, 3));
                                    les.AggiuntiTesto(69, 51, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetraAlternativa));
                                    // The third dependant uses named properties with no numeric
                                    // suffix. Only dependants 4 to 9 are reached through the
                                    // suffixed names built in the loop.
                                    les.AggiuntiTesto(18, 52, formattavalore(dettaglio.FamiliariAltroswFiglio));
                                    les.AggiuntiTesto(22, 52, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                                    les.AggiuntiTesto(27, 52, formattavalore(dettaglio.FamiliariAltroswDisabile));
                                    les.AggiuntiTesto(33, 52, dettaglio.FamiliariAltroCodiceFiscale);
                                    les.AggiuntiTesto(54, 52, formattavalore(dettaglio.FamiliariAltroMesiCarico, 2));
                                    les.AggiuntiTesto(59, 52, formattavalore(dettaglio.FamiliariAltroswMinore3Anni, 2));
                                    les.AggiuntiTesto(63, 52, formattavalore(dettaglio.FamiliariAltroPercDetrazione, 3));
                                    les.AggiuntiTesto(69, 52, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                                    // i runs from 4 to 9 and the row is 52 + (i - 3). For example,
                                    // i = 4 prints on row 53 and i = 9 on row 58, directly under
                                    // the fixed rows 50 to 52.
                                    for (int i = 4; i < 10; i++)
                                    {
                                        // Reflection builds the property name from the suffix, for
                                        // example "FamiliariAltroswFiglio7" when i is 7.
                                        // Type.GetProperty returns null for a missing name, and
                                        // GetValue on that null throws. So all eight suffixed
                                        // properties must exist for every suffix from 4 to 9.
                                        les.AggiuntiTesto(18, 52 + (i - 3),
                                            formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + i)
                                                .GetValue(dettaglio, null) as bool?));
                                        les.AggiuntiTesto(22, 52 + (i - 3),
                                            formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i)
                                                .GetValue(dettaglio, null) as bool?));
                                        les.AggiuntiTesto(27, 52 + (i - 3),
                                            formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + i)
                                                .GetValue(dettaglio, null) as bool?));
                                        // The tax code is cast with as string and written without
                                        // formatting. A value of any other type becomes null
                                        // through the as cast.
                                        les.AggiuntiTesto(33, 52 + (i - 3),
                                            dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i)
                                                .GetValue(dettaglio, null) as string);
                                        // Months are read as int? and formatted with 2. If the
                                        // property's type differs from int?, the as cast yields
                                        // null instead of throwing.
                                        les.AggiuntiTesto(54, 52 + (i - 3),
                                            formattavalore(
                                                dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + i)
                                                    .GetValue(dettaglio, null) as int?, 2));
                                        les.AggiuntiTesto(59, 52 + (i - 3),
                                            formattavalore(
                                                dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i)
                                                    .GetValue(dettaglio, null) as int?, 2));
                                        // The deduction percentage is read as decimal? with 3,
                                        // matching the fixed third-dependant row.
                                        les.AggiuntiTesto(63, 52 + (i - 3),
                                            formattavalore(
                                                dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + i)
                                                    .GetValue(dettaglio, null) as decimal?, 3));
                                        les.AggiuntiTesto(69, 52 + (i - 3),
                                            formattavalore(
                                                dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i)
                                                    .GetValue(dettaglio, null) as bool?));
                                    }
                                    // The large-family percentage sits on row 59, just below the
                                    // last loop row. Adding more loop iterations would write over
                                    // it.
                                    les.AggiuntiTesto(49, 59,
                                        formattavalore(dettaglio.FamiiliariPercentualeFamiglieNumerose, 3));
                                    // Refund data closes sheet 4: year (4), the two codes (2 each)
                                    // and the amount on row 61, then the tax code and employee
                                    // flag on row 63.
                                    les.AggiuntiTesto(17, 61, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                                    les.AggiuntiTesto(29, 61, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                                    les.AggiuntiTesto(38, 61, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                                    les.AggiuntiTesto(44, 61, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                                    les.AggiuntiTesto(17, 63, dettaglio.RimborsiBeniCodiceFiscale);
                                    les.AggiuntiTesto(45, 63, formattavalore(dettaglio.RimborsiBeniswDipendente));
                                    // Closes sheet 4, so the social-security and INAIL fields that
                                    // follow land on sheet 5.
                                    les.NuovaPagina();
                                    //foglio 5
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Social-security data begins with the company serial number
                                    // as a raw string. Two scheme flags and three amounts with 10
                                    // follow.
                                    les.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                    les.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                                    les.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                                    les.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    les.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS, 10));
                                    les.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // The "all months" box and the twelve monthly boxes use the
                                    // AggiuntiTesto overload with three extra arguments. Some
                                    // boxes take a first value of -2, -1, 1 or 2 and the rest use
                                    // the default call. The same month-by-month pattern is
                                    // repeated on the INPDAP and reporting-period rows below.
                                    les.AggiuntiTesto(46, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    les.AggiuntiTesto(49, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    les.AggiuntiTesto(51, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                                    les.AggiuntiTesto(53, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    les.AggiuntiTesto(55, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    les.AggiuntiTesto(56, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    les.AggiuntiTesto(58, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                                    les.AggiuntiTesto(60, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                                    les.AggiuntiTesto(62, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                                    les.AggiuntiTesto(64, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    les.AggiuntiTesto(65, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    les.AggiuntiTesto(67, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                                    les.AggiuntiTesto(69, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));
                                    // INPDAP identifiers are raw strings. The cash-fund codes use
                                    // 1, except INPDAPCassaPrevidenziale with 4, and the reference
                                    // year also uses 4.
                                    les.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                    les.AggiuntiTesto(32, 14, dettaglio.INPDAPCodiceIdentificativo);
                                    les.AggiuntiTesto(44, 14, dettaglio.INPDAPCodiceIdentificativoMEF);
                                    les.AggiuntiTesto(50, 14, formattavalore(dettaglio.INPDAPCassaPensionistica, 1));
                                    les.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale, 4));
                                    les.AggiuntiTesto(57, 14, formattavalore(dettaglio.INPDAPCassaCredito, 1));
                                    les.AggiuntiTesto(59, 14, formattavalore(dettaglio.INPDAPCassaENPDEP, 1));
                                    les.AggiuntiTesto(61, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                                    les.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento, 4));
                                    // The INPDAP amounts use 10 in five columns at 16, 27, 38, 50
                                    // and 60, and wrap across rows 17 to 26.
                                    les.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico, 10));
                                    les.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                                    les.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                                    les.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                                    les.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));
                                    les.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                                    les.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                                    les.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                                    les.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                                    les.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                                    les.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    les.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                                    les.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));
                                    les.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                                    les.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                                    les.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                                    les.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));
                                    // INPDAP monthly boxes repeat the first-argument pattern of
                                    // row 10: month 1 with 1, month 3 with -1, month 4 with -2,
                                    // month 5 with 2, month 9 with -2 and month 10 with 2.
                                    les.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPUniemensTutti), 2, 0, false);
                                    les.AggiuntiTesto(41, 26, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                                    les.AggiuntiTesto(43, 26, formattavalore(dettaglio.INPDAPUniemens02));
                                    les.AggiuntiTesto(45, 26, formattavalore(dettaglio.INPDAPUniemens03), -1, 0, false);
                                    les.AggiuntiTesto(47, 26, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                                    les.AggiuntiTesto(48, 26, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                                    les.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPUniemens06));
                                    les.AggiuntiTesto(52, 26, formattavalore(dettaglio.INPDAPUniemens07));
                                    les.AggiuntiTesto(54, 26, formattavalore(dettaglio.INPDAPUniemens08));
                                    les.AggiuntiTesto(56, 26, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                                    les.AggiuntiTesto(57, 26, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                                    les.AggiuntiTesto(59, 26, formattavalore(dettaglio.INPDAPUniemens11));
                                    les.AggiuntiTesto(61, 26, formattavalore(dettaglio.INPDAPUniemens12));
                                    les.AggiuntiTesto(15, 29, dettaglio.INPDAPCodiceFiscaleSoggetto);
                                    // The reporting-period boxes use that same pattern without an
                                    // "all months" box. The tax code of the adjustment subject
                                    // follows at 55.
                                    les.AggiuntiTesto(31, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    les.AggiuntiTesto(33, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                                    les.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    les.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    les.AggiuntiTesto(38, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    les.AggiuntiTesto(40, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                                    les.AggiuntiTesto(42, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                                    les.AggiuntiTesto(44, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                                    les.AggiuntiTesto(46, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    les.AggiuntiTesto(47, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    les.AggiuntiTesto(49, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                                    les.AggiuntiTesto(51, 29, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                                    les.AggiuntiTesto(55, 29, dettaglio.INPDAPCodiceFiscaleConguaglio);
                                    les.AggiuntiTesto(17, 32, formattavalore(dettaglio.INPDAPImponibileConguaglio, 8));
                                    les.AggiuntiTesto(16, 35, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi, 10));
                                    les.AggiuntiTesto(30, 35, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    les.AggiuntiTesto(45, 35, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten, 10));
                                    les.AggiuntiTesto(57, 35, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati, 10));
                                    // The collaborator month row differs from the others at month
                                    // 2, which uses -1 like month 3 instead of the default call.
                                    les.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    les.AggiuntiTesto(19, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    les.AggiuntiTesto(21, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    les.AggiuntiTesto(22, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                                    les.AggiuntiTesto(24, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    les.AggiuntiTesto(26, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    les.AggiuntiTesto(28, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                                    les.AggiuntiTesto(29, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07));
                                    les.AggiuntiTesto(31, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                                    les.AggiuntiTesto(33, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    les.AggiuntiTesto(35, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    les.AggiuntiTesto(37, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                                    les.AggiuntiTesto(38, 38, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));
                                    les.AggiuntiTesto(42, 38, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                    les.AggiuntiTesto(48, 38, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                                    les.AggiuntiTesto(16, 41, dettaglio.AltriEntiCodiceFiscale);
                                    les.AggiuntiTesto(31, 41, dettaglio.AltriEntiDenominazione);
                                    les.AggiuntiTesto(17, 43, dettaglio.AltriEntiCodiceAzienda);
                                    les.AggiuntiTesto(29, 43, dettaglio.AltriEntiCategoria);
                                    les.AggiuntiTesto(37, 43, formattavalore(dettaglio.AltriEntiImponibile, 8));
                                    les.AggiuntiTesto(49, 43, formattavalore(dettaglio.AltriEntiContributiDovuti, 8));
                                    les.AggiuntiTesto(17, 45, formattavalore(dettaglio.AltriEntiContributiTrattenuti, 8));
                                    les.AggiuntiTesto(29, 45, formattavalore(dettaglio.AltriEntiContributiVersati, 8));
                                    les.AggiuntiTesto(43, 45, formattavalore(dettaglio.AltriEntiswAltriContributi));
                                    les.AggiuntiTesto(48, 45, formattavalore(dettaglio.AltriEntiImportoAltriContributi, 8));
                                    // The INAIL classification is written raw at 17. The PAT is
                                    // the only field here passed through scrivalternato, with 11,
                                    // at 18.
                                    les.AggiuntiTesto(17, 49, dettaglio.INAILQualifica);
                                    les.AggiuntiTesto(18, 49, scrivalternato(dettaglio.INAILPAT, 11));
                                    // Only the day and month of the INAIL dates are printed, each
                                    // as two digits. For example, 5 July becomes "05" at 42 and
                                    // "07" at 45. The year is not written, and a null date leaves
                                    // both boxes empty.
                                    if (dettaglio.INAILDataInizio != null)
                                    {
                                        les.AggiuntiTesto(42, 49, dettaglio.INAILDataInizio.Value.Day.ToString("00"));
                                        les.AggiuntiTesto(45, 49, dettaglio.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (dettaglio.INAILDataIFine != null)
                                    {
                                        les.AggiuntiTesto(51, 49, dettaglio.INAILDataIFine.Value.Day.ToString("00"));
                                        les.AggiuntiTesto(54, 49, dettaglio.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    les.AggiuntiTesto(61, 49, dettaglio.INAILCodiceComune);
                                    les.AggiuntiTesto(69, 49, formattavalore(dettaglio.INAILPersonaleViaggiante));
                                    // Closes sheet 5, so the severance-pay (TFR) fields that
                                    // follow land on sheet 6.
                                    les.NuovaPagina();
                                    //foglio 6
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The TFR amounts use 10 in five columns spaced 11 apart (15,
                                    // 26, 37, 48, 59) over rows 8 to 12.
                                    les.AggiuntiTesto(15, 8, formattavalore(dettaglio.TFRSommeAnno, 10));
                                    les.AggiuntiTesto(26, 8, formattavalore(dettaglio.TFRAccontiAnno, 10));
                                    les.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDetrazioniAnno, 10));
                                    les.AggiuntiTesto(48, 8, formattavalore(dettaglio.TFRRitenuteAnno, 10));
                                    les.AggiuntiTesto(59, 8, formattavalore(dettaglio.TFRRitenuteSospeseAnno, 10));
                                    les.AggiuntiTesto(15, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti, 10));
                                    les.AggiuntiTesto(26, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese, 10));
                                    les.AggiuntiTesto(37, 10, formattavalore(dettaglio.TFRQuoteSpettanti2122, 10));
                                    les.AggiuntiTesto(48, 10, formattavalore(dettaglio.TFRAccantonamentoAl2000, 10));
                                    les.AggiuntiTesto(59, 10, formattavalore(dettaglio.TFRAccantonamentoDal2001, 10));
                                    les.AggiuntiTesto(15, 12, formattavalore(dettaglio.TFRVersatoAlFondoAl2000, 10));
                                    les.AggiuntiTesto(26, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2001, 10));
                                    les.AggiuntiTesto(37, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2007, 10));
                                    // The two TFR dates go through the single-argument overload,
                                    // unlike the "dd MM yyyy" dates of sheet 1.
                                    les.AggiuntiTesto(17, 16, formattavalore(dettaglio.TFRDataInizioRapportoLavoro));
                                    les.AggiuntiTesto(27, 16, formattavalore(dettaglio.TFRDataCessazioneRapportoLavoro));
                                    les.AggiuntiTesto(37, 16, formattavalore(dettaglio.TFRQuotaEccedente, 10));
                                    les.AggiuntiTesto(50, 16, formattavalore(dettaglio.TFRGiorniSospensione, 3));
                                    // Several TFR month fields use the extra-argument overload
                                    // with 4, 0, false, while the year fields beside them use the
                                    // plain call.
                                    les.AggiuntiTesto(54, 16, formattavalore(dettaglio.TFRswTempoDeterminato), 4, 0, false);
                                    les.AggiuntiTesto(58, 16, dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                                    les.AggiuntiTesto(16, 20, formattavalore(dettaglio.TFRAnniCommisurazione, 2));
                                    les.AggiuntiTesto(19, 20, formattavalore(dettaglio.TFRMesiCommisurazione, 2), 4, 0, false);
                                    les.AggiuntiTesto(23, 20, formattavalore(dettaglio.TFRAnnoConvenzionale, 2));
                                    les.AggiuntiTesto(25, 20, formattavalore(dettaglio.TFRMesiConvenzionale, 2), 4, 0, false);
                                    les.AggiuntiTesto(29, 20, formattavalore(dettaglio.TFRAnniPartTime, 2));
                                    les.AggiuntiTesto(32, 20, formattavalore(dettaglio.TFRMesiPartTime, 2));
                                    les.AggiuntiTesto(34, 20, formattavalore(dettaglio.TFRPercentualePartTime, 6));
                                    les.AggiuntiTesto(40, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteErogata, 10));
                                    les.AggiuntiTesto(52, 20, dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                                    les.AggiuntiTesto(55, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteRata, 2));
                                    les.AggiuntiTesto(57, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    les.AggiuntiTesto(60, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                    les.AggiuntiTesto(17, 24, formattavalore(dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(21, 24, formattavalore(dettaglio.TFRAltreIndennitaErogate, 10));
                                    les.AggiuntiTesto(33, 24, dettaglio.TFRAltreIndennitaErogateTitolo);
                                    les.AggiuntiTesto(37, 24, formattavalore(dettaglio.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    les.AggiuntiTesto(43, 24, formattavalore(dettaglio.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    les.AggiuntiTesto(54, 24, formattavalore(dettaglio.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                    // The pre-2001 indemnity block reuses the year/month/part-time
                                    // layout of row 20 on row 29, shifted slightly to the right.
                                    les.AggiuntiTesto(16, 29, formattavalore(dettaglio.TFR2000IndEquipAnniCommisurazione, 2));
                                    les.AggiuntiTesto(19, 29, formattavalore(dettaglio.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    les.AggiuntiTesto(23, 29, formattavalore(dettaglio.TFR2000IndEquipAnniConvenzionali, 2));
                                    les.AggiuntiTesto(26, 29, formattavalore(dettaglio.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    les.AggiuntiTesto(30, 29, formattavalore(dettaglio.TFR2000IndEquipAnniPartTime, 2));
                                    les.AggiuntiTesto(32, 29, formattavalore(dettaglio.TFR2000IndEquipMesiiPartTime, 2));
                                    les.AggiuntiTesto(35, 29, formattavalore(dettaglio.TFR2000IndEquipPercentualePartTime, 6));
                                    les.AggiuntiTesto(41, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareMaturato, 10));
                                    les.AggiuntiTesto(52, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogato, 10));
                                    les.AggiuntiTesto(63, 29, dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                                    les.AggiuntiTesto(65, 29, formattavalore(dettaglio.TFR2000IndEquipRata, 2));
                                    les.AggiuntiTesto(67, 29, formattavalore(dettaglio.TFR2000IndEquipTipoRata, 2));
                                    les.AggiuntiTesto(17, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    les.AggiuntiTesto(30, 32, formattavalore(dettaglio.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(37, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    les.AggiuntiTesto(42, 32, formattavalore(dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    les.AggiuntiTesto(53, 32, formattavalore(dettaglio.TFR2000IndEquipRiduzioniFondo, 10));
                                    les.AggiuntiTesto(16, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontareErogato, 10));
                                    les.AggiuntiTesto(28, 36, dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    les.AggiuntiTesto(30, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    les.AggiuntiTesto(42, 36, formattavalore(dettaglio.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(49, 36, formattavalore(dettaglio.TFR2000AltreIndenCodFiscSostituto, 10));
                                    les.AggiuntiTesto(17, 40, formattavalore(dettaglio.TFR2001DatoreLavoro));
                                    les.AggiuntiTesto(23, 40, formattavalore(dettaglio.TFR2001FondoTesoreria));
                                    // A present tax code is right-aligned in 16 characters with
                                    // PadLeft. For example, an 11-character code gets 5 leading
                                    // spaces. A code of 16 or more characters is unchanged, and a
                                    // null code is not written.
                                    if (dettaglio.TFR2001CFDatoreLavoro != null)
                                        les.AggiuntiTesto(32, 40, dettaglio.TFR2001CFDatoreLavoro.PadLeft(16));
                                    // The post-2001 indemnity block fills rows 43 and 46. Its
                                    // title and rate fields sit between the amounts with 1 each.
                                    les.AggiuntiTesto(17, 43, formattavalore(dettaglio.TFR2001IndEquipAnniCommisurazione, 2));
                                    les.AggiuntiTesto(19, 43, formattavalore(dettaglio.TFR2001IndEquipMesiCommisurazione, 2));
                                    les.AggiuntiTesto(26, 43, formattavalore(dettaglio.TFR2001IndEquipAnniConvenzionali, 2));
                                    les.AggiuntiTesto(29, 43, formattavalore(dettaglio.TFR2001IndEquipMesiiConvenzionali, 2));
                                    les.AggiuntiTesto(36, 43, formattavalore(dettaglio.TFR2001IndEquipAnniPartTime, 2));
                                    les.AggiuntiTesto(39, 43, formattavalore(dettaglio.TFR2001IndEquipMesiPartTime, 2));
                                    les.AggiuntiTesto(42, 43, formattavalore(dettaglio.TFR2001IndEquipPercentualePartTime, 5));
                                    les.AggiuntiTesto(52, 43, formattavalore(dettaglio.TFR2001IndEquipImportoMaturato, 8));
                                    les.AggiuntiTesto(62, 43, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogato, 8));
                                    les.AggiuntiTesto(17, 46, dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                                    les.AggiuntiTesto(20, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogRata, 1));
                                    les.AggiuntiTesto(22, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    les.AggiuntiTesto(29, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    les.AggiuntiTesto(52, 46, formattavalore(dettaglio.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(62, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                    les.AggiuntiTesto(17, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontareErogato, 8));
                                    les.AggiuntiTesto(28, 50, dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    les.AggiuntiTesto(32, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    les.AggiuntiTesto(42, 50, formattavalore(dettaglio.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(53, 50, dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                                    // The lump-sum (FormaCapitale) block uses rows 55 to 66. The
                                    // 2001 variant on row 62 mirrors the first block with 2 for
                                    // years and months.
                                    les.AggiuntiTesto(17, 55, formattavalore(dettaglio.FormaCapitaleNaturaIscritto, 1));
                                    les.AggiuntiTesto(25, 55, formattavalore(dettaglio.FormaCapitaleAnniContribuzione, 1));
                                    les.AggiuntiTesto(27, 55, formattavalore(dettaglio.FormaCapitaleMesiContribuzione, 1));
                                    les.AggiuntiTesto(39, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogato, 8));
                                    les.AggiuntiTesto(52, 55, dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                                    les.AggiuntiTesto(62, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                    les.AggiuntiTesto(16, 57, formattavalore(dettaglio.FormaCapitaleAnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(26, 57, dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                                    les.AggiuntiTesto(52, 57, formattavalore(dettaglio.FormaCapitaleCasella478, 1));
                                    les.AggiuntiTesto(62, 57, formattavalore(dettaglio.FormaCapitaleTFRDestinatoFondo, 8));
                                    les.AggiuntiTesto(16, 62, formattavalore(dettaglio.FormaCapitale2001AnniContribuzione, 2));
                                    les.AggiuntiTesto(19, 62, formattavalore(dettaglio.FormaCapitale2001MesiContribuzione, 2));
                                    les.AggiuntiTesto(26, 62, formattavalore(dettaglio.FormaCapitale2001AmmontareErogato, 8));
                                    les.AggiuntiTesto(36, 62, dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                                    les.AggiuntiTesto(41, 62, formattavalore(dettaglio.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    les.AggiuntiTesto(51, 62, formattavalore(dettaglio.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    les.AggiuntiTesto(58, 62, formattavalore(dettaglio.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    les.AggiuntiTesto(68, 62, formattavalore(dettaglio.FormaCapitale2001VecchiIscritti));
                                    les.AggiuntiTesto(18, 66, formattavalore(dettaglio.FormaCapitaleRetribuzioneBiennio, 8));
                                    les.AggiuntiTesto(28, 66, formattavalore(dettaglio.FormaCapitaleAliquota, 5));
                                    les.AggiuntiTesto(50, 66, formattavalore(dettaglio.TFRRapportiCessatiErogazione, 8));
                                    les.AggiuntiTesto(61, 66, formattavalore(dettaglio.TFRRapportiCessatiTotaleImponibile, 8));
                                    // Closes sheet 6, so the TFR summary fields that follow land
                                    // on sheet 7.
                                    les.NuovaPagina();
                                    //foglio 7
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The summary rates use 5 and each is followed by its clause
                                    // as a raw string: 43 after 37, 51 after 45.
                                    les.AggiuntiTesto(18, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    les.AggiuntiTesto(35, 8, formattavalore(dettaglio.TFRDatiRiepilogativiVedereIstruzioni));
                                    les.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota1, 5));
                                    les.AggiuntiTesto(43, 8, dettaglio.TFRDatiRiepilogativiClausola1);
                                    les.AggiuntiTesto(45, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota2, 5));
                                    les.AggiuntiTesto(51, 8, dettaglio.TFRDatiRiepilogativiClausola2);
                                    les.AggiuntiTesto(60, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRiduzioni, 8));
                                    les.AggiuntiTesto(18, 11, formattavalore(dettaglio.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    les.AggiuntiTesto(28, 11, formattavalore(dettaglio.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    les.AggiuntiTesto(39, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    les.AggiuntiTesto(50, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    les.AggiuntiTesto(61, 11, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                    les.AggiuntiTesto(18, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    les.AggiuntiTesto(28, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenute, 8));
                                    les.AggiuntiTesto(39, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    les.AggiuntiTesto(50, 14, formattavalore(dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    les.AggiuntiTesto(61, 14, formattavalore(dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                    les.AggiuntiTesto(18, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensaz332003, 8));
                                    les.AggiuntiTesto(28, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    les.AggiuntiTesto(41, 17, formattavalore(dettaglio.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    // The tax codes of the deceased employee and the entitled
                                    // person are raw strings on row 21, before the entitled share
                                    // amount.
                                    les.AggiuntiTesto(17, 21, dettaglio.CodiceFiscaleDipendenteDeceduto);
                                    les.AggiuntiTesto(38, 21, dettaglio.CodiceFiscaleAventeDiritto);
                                    les.AggiuntiTesto(61, 21, formattavalore(dettaglio.QuotaSpettanteIndennitaErogate, 8));
                                    les.AggiuntiTesto(17, 24, formattavalore(dettaglio.ImpostaSostitutivaSaldo, 8));
                                    // Closes sheet 7. Sheet 8 carries only the header and, for row
                                    // 1, the annotation codes.
                                    les.NuovaPagina();
                                    //foglio 8
                                    les.AggiuntiTesto(16, 3, percipientestampa.CodiceFiscale);
                                    les.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    //codici1

                                    if (dettaglio.Rigo == 1)
                                    {
                                        // Annotation codes are fetched from the provider by header
                                        // id, not taken from the collection loaded at the start.
                                        // The call runs once per selected copy, because it sits
                                        // inside the copy loop.
                                        ObservableCollection<Annotazioni770> codici1 = provider.GetAnnotazioni(progressivo.Id);
                                        // xr counts annotations from 1 and sets both placement
                                        // values below. yr and yt are recomputed for every code.
                                        int xr = 1;
                                        int yr = 0;
                                        foreach (Annotazioni770 codice1 in codici1)
                                        {
                                            // The remainder of xr divided by 20 picks the first
                                            // placement value from this table, and the band of xr
                                            // picks the second. For example, xr = 1 gives (19, 6),
                                            // xr = 20 gives (17, 8), xr = 21 gives (19, 8) and xr
                                            // = 40 gives (17, 10).
                                            switch (xr % 20)
                                            {
                                                // Remainder 0 occurs at xr = 20 and 40. The first
                                                // band (xr 1 to 19) therefore never uses value 17,
                                                // while the second and third bands start with it.
                                                case 0:
                                                    yr=17;
                                                    break;
                                                case 1:
                                                    yr= 19;
                                                    break;
                                                case 2:
                                                    yr = 22;
                                                    break;
                                                case 3:
                                                    yr = 25;
                                                    break;
                                                case 4:
                                                    yr = 27;
                                                    break;
                                                case 5:
                                                    yr = 30;
                                                    break;
                                                case 6:
                                                    yr = 33;
                                                    break;
                                                case 7:
                                                    yr = 36;
                                                    break;
                                                case 8:
                                                    yr = 38;
                                                    break;
                                                case 9:
                                                    yr = 41;
                                                    break;
                                                case 10:
                                                    yr = 43;
                                                    break;
                                                case 11:
                                                    yr = 46;
                                                    break;
                                                case 12:
                                                    yr = 49;
                                                    break;
                                                case 13:
                                                    yr = 52;
                                                    break;
                                                case 14:
                                                    yr = 55;
                                                    break;
                                                case 15:
                                                    yr = 57;
                                                    break;
                                                case 16:
                                                    yr = 60;
                                                    break;
                                                case 17:
                                                    yr = 63;
                                                    break;
                                                case 18:
                                                    yr = 65;
                                                    break;
                                                case 19:
                                                    yr = 68;
                                                    break;
                                            }
                                            // Band: xr 1 to 19 gives 6, 20 to 39 gives 8, and 40
                                            // or more gives 10. The bounds are contiguous, so
                                            // every xr from 1 upward gets a band value.
                                            int yt = 0;
                                            if (xr < 20) yt = 6;
                                            if (xr > 19 && xr < 40) yt = 8;
                                            if (xr > 39) yt = 10;
                                            // The table value goes in the first argument position
                                            // and the band value in the second.
                                            les.AggiuntiTesto(yr, yt, codice1.Codice);
                                            xr++;
                                        }
                                    }

                                    // All eight sheets of this row go into the document as one
                                    // stream, after the registry page that was added for row 1.
                                    Documento.AggiungiPdf(les.StreamPdf());
                                    // With fronte-retro on, one blank page follows each
                                    // eight-sheet block. A registry page added before row 1 is not
                                    // padded on its own.
                                    if (swFronteRetroCUD)
                                        Documento.AggiungiPdf(PaginaBianca.StreamPdf());
                                }
                            }
                        }
                    }
                }
                //Lavoratori autonomi
                if (swCULA)
                {
                    // Self-employed certificates run independently of the employee flags, after
                    // this company's employee pages.
                    ObservableCollection<Latestata770> testatela = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> dettagliola = new ObservableCollection<Ladettaglio770>();
                    // Progress text for the self-employed load, prefixed with the current
                    // company's name.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The load receives the selected company property, not the loop's company, and
                    // runs again on every company iteration. Filtering by IdAzienda below keeps
                    // only the current company's records.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out testatela, out dettagliola);
                    // A null or empty result skips the section for this company without error.
                    if (testatela != null && testatela.Count > 0)
                    {
                        // Records are filtered by company and printed in Progressivo order, unlike
                        // the surname order used for employees.
                        foreach (Latestata770 progressivola in testatela.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Progressivo))
                        {
                            // The person is fetched again for every self-employed record, with no
                            // reuse of the previous fetch. The employee cache variable is not
                            // updated here.
                            percipientestampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            // Rows of the current record in ascending Rigo order, linked by
                            // Idprogressivo as in the employee branch.
                            foreach (Ladettaglio770 dettaglio in dettagliola.Where(x => x.Idprogressivo == progressivola.Id)
                                .OrderBy(x => x.Rigo))
                            {
                                // Row 1 is the only row that triggers the category lookup and the
                                // registry page.
                                if (dettaglio.Rigo == 1)
                                {
                                    // Special categories are attached to the person object before
                                    // the registry page is drawn, so AnagraficaCU can read them
                                    // from percipientestampa.
                                    percipientestampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    // The self-employed registry page has an empty copy label and
                                    // a null header record, because only one unlabelled copy is
                                    // printed here.
                                    Documento.AggiungiPdf(AnagraficaCU(string.Empty, annoredditi, aziendastampa, null, percipientestampa));
                                }
                                
                                // Each detail row adds one page stream from StampaCULA2017. No
                                // blank padding page is added in this branch.
                                Documento.AggiungiPdf(StampaCULA2017(2016, percipientestampa, dettaglio, false).StreamPdf());
                            }
                        }
                    }
                }
            }
            // The merged document holds, per company in the chosen order: the cover section, the
            // employee certificates by copy, then the self-employed certificates.
            return Documento;
        }
    }
}
