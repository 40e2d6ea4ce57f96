/*
 * Builds one merged PDF of CU certification forms for tax year 2021 by writing text at fixed
 * coordinates onto form templates. StampaCUOrdinaria2021 picks and sorts the companies and loads
 * all employee headers and detail rows once through provider.GetDatiStampa. For each company it
 * then appends, in order, an optional frontespizio and CT page, the employee section and the
 * self-employed section to a single MergePdf. In the employee section each detail row is printed
 * once per enabled copy type, as a nine-page document, with a registry page before the first row.
 * StringaStampa carries progress text while this runs, and a VUOTA page is inserted for
 * double-sided printing when swFronteRetroCUD is set.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;
using GestioneAnagrafica.ClassiAnagrafica;
using System.Collections.ObjectModel;
using GestioneAnagrafica.ClassiAnagrafica.AnagraficheStatiche;
using System.Linq;
using Libreria;
using static DichiarazioniAnnuali.Model.CUOrdinaria2021;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        #region StampaCU

        /// <summary>
        /// Returns the merged document without saving it; nomefile is only handed to the MergePdf
        /// constructor here. The selection properties (AziendaStampa, AttivitaStampa,
        /// DipendenteStampa, AnnoRedditi, annoredditi, OrdineStampaAziende) and the sw flags are
        /// read as they stand at call time, so they must be set before calling. An empty company
        /// selection yields an output to which no page was added.
        /// </summary>
        MergePdf StampaCUOrdinaria2021()
        {

            // Fixed year used for the template name CUORDINARIA2021 and passed to AnagraficaCU. It
            // is separate from AnnoRedditi and annoredditi, which choose the data loaded, so the
            // page layout stays the 2021 one whatever year of data is requested.
            int anno = 2021;

            // These collections are replaced by the out parameters of GetDatiStampa below. The
            // headers and detail rows loaded there serve every company, and the loops narrow them
            // in memory by IdAzienda and IdLdtestata770.
            ObservableCollection<Ldtestata770> ldtestata = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> lddettaglio = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni = new ObservableCollection<Annotazioni770>();

            // Holds the companies to print, in print order. Each step below builds a new
            // collection from the previous one instead of changing it in place.
            ObservableCollection<Aziende> aziendeordinate = null;

            // With one company chosen, only bridator rows with Sede 0 or -1 are kept. Without a choice
            // every company in ListaAziende is printed, whatever bridator Sede.
            if (AziendaStampa != null)
            {
                // Example: with AziendaStampa.Id 3 and ListaAziende rows (Id 3, Sede 0), (Id 3,
                // Sede 2) and (Id 4, Sede 0), only the first row is kept. If no row matches, the
                // list is empty, the company loop never runs and the method returns an output with
                // no pages.
                aziendeordinate = new ObservableCollection<Aziende>(ListaAziende.Where((x) => (x.Id == AziendaStampa.Id && (x.Sede == 0 || x.Sede == -1))));
            }
            else
                aziendeordinate = new ObservableCollection<Aziende>(ListaAziende);

            // Code "C" sorts by Codice and any other code sorts by RagionprineVane.
            // OrdineStampaAziende is read here without a null check, so it must already be set.
            // OrderBy is stable, so companies with equal keys keep their ListaAziende order.
            if (OrdineStampaAziende.Codice == "C")
                aziendeordinate = new ObservableCollection<Aziende>(aziendeordinate.OrderBy(k => k.Codice));
            else
                aziendeordinate = new ObservableCollection<Aziende>(aziendeordinate.OrderBy(k => k.RagionprineVane));



            // First progress text. It is overwritten before each employee page set and at the
            // start of each self-employed section, so it shows where the run has got to.
            StringaStampa = "Caricamento dati...";

            // One call loads the employee headers, detail rows and annotations for the whole
            // selection before the company loop, so the per-company work below only filters in
            // memory. AziendaStampa can be null here, as the branch above allows, and is passed to
            // the provider as it is.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ldtestata, out lddettaglio, out annotazioni);

            // Every page of every company is appended to this one MergePdf in call order. Nothing
            // is removed or reordered later, so the order of the AggiungiPdf calls is the print
            // order.
            MergePdf output = new MergePdf(nomefile);

            // One VUOTA template instance is reused throughout. Its StreamPdf is requested each
            // time a filler page is needed: after a single frontespizio page and after each
            // employee detail document, both only when swFronteRetroCUD is set.
            ClonePdf vuota = new ClonePdf("VUOTA");

            // Companies are handled one at a time in the sorted order. Each gets its frontespizio
            // block, then its employee section, then its self-employed section, so all pages of
            // one company are contiguous in the output.
            foreach (var aziendadastampare in aziendeordinate)
            {
                // Counts the pages appended by the frontespizio block for this company only. It is
                // reset for each company, so the padding test below sees only this company's
                // frontespizio and CT pages.
                int paginestampate = 0;


                // When swFrontespizioCU is false the whole block is skipped, and no filler page is
                // added for it either.
                if (swFrontespizioCU)
                {
                    // Looked up per company with annoredditi. A null result means neither a
                    // frontespizio page nor a CT page is printed for that company.
                    FrontespizioCU frontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontespizio != null)
                    {
                        // Each call here counts as one page in paginestampate, which is what the
                        // padding test below relies on.
                        StampaFrontespizioCU2021(output, frontespizio, aziendadastampare);
                        paginestampate++;
                    }
                    // The CT page needs the same non-null frontespizio record with swCT true, and
                    // it always comes after the frontespizio page.
                    if (frontespizio !=null && frontespizio.swCT==true)
                    {
                        StampaCT2015(output, frontespizio, aziendadastampare);
                        paginestampate++;
                    }
                    // Keeps this block's page count even in double-sided mode. One page
                    // (frontespizio without CT) gets a VUOTA page. Two pages (frontespizio and CT)
                    // or zero pages get none, so the employee pages that follow start on a new
                    // sheet.
                    if (paginestampate==1 && swFronteRetroCUD)
                        output.AggiungiPdf(vuota.StreamPdf());
                }

                // Company registry data, loaded once per company with annoredditi. It is shared by
                // every AnagraficaCU registry page of this company, in both the employee and the
                // self-employed section.
                AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);


                // Recipient data shared by both sections of this company. The employee loop
                // refills it only when IdAnagrafica changes, and the self-employed loop overwrites
                // it. A fresh empty instance for each company keeps the previous company's
                // recipient out of this one.
                PercipienteStampa percipente = new PercipienteStampa();
                // Id of the recipient currently held in percipente, where 0 means none loaded yet.
                // A header whose IdAnagrafica is 0 never triggers a load, so it prints with the
                // empty PercipienteStampa.
                int progressivoid = 0;

                // Runs when swCULD is set and at least one copy flag is true. The inner
                // parentheses only group, so the test is the same as "any of the three". Headers
                // of this company are ordered by Cognome, and because OrderBy is stable, headers
                // with the same surname keep their loaded order.
                if (swCULD &&
                    ((swOriginaleCUD==true || swCopiaCUD==true)
                    || swCopiaDatoreCUD==true))
                    foreach (var progressivo in ldtestata.Where(k => k.IdAzienda == aziendadastampare.Id).OrderBy(k => k.Cognome))
                    { 
                        // Example: headers with IdAnagrafica 5, 5, 7 in that order load recipient
                        // 5 once, reuse it for the second header, then load 7. Two headers of one
                        // person separated by another person's header cause a second load.
                        if (progressivo.IdAnagrafica != progressivoid)
                        {
                            // This is updated before the call that uses it, so the comparison
                            // above always checks against the recipient actually held in
                            // percipente.
                            progressivoid = progressivo.IdAnagrafica;
                            percipente = provider.GetDatiAnagraficiPercipiente(progressivoid, AnnoRedditi);
                        }

                        // The copy type is the outer loop. For one header, all bridator detail rows
                        // print as originals, then all as copies, then all as employer copies.
                        // Each pass starts with bridator own registry page.
                        for (int i = 0; i < 3; i++)
                            foreach (var dettaglio in lddettaglio.Where(k=>k.IdLdtestata770==progressivo.Id).OrderBy(k => k.Rigo))
                        {
                            // The label printed on the registry page and shown in the progress
                            // text. Bridator spaces align the three labels on the form.
                            string stringa = string.Empty;
                            // Set only when the flag of the current pass is true. When it stays
                            // false, the whole block below is skipped, so that pass produces no
                            // registry page, no progress update, no pages and no filler page.
                            bool swstampa = false;

                            // The three cases differ only in the flag they test and the label they
                            // set. A pass whose flag is off leaves stringa empty and swstampa
                            // false.
                            switch (i)
                            {
                                case 0:
                                    if (swOriginaleCUD == true)
                                    {
                                        swstampa = true;
                                        stringa = "  ORIGINALE PER IL DIPENDENTE";
                                    }
                                    break;
                                case 1:
                                    if (swCopiaCUD == true)
                                    {
                                        stringa = "                        COPIA";
                                        swstampa = true;
                                    }
                                    break;
                                case 2:
                                    if (swCopiaDatoreCUD == true)
                                    {
                                        stringa = "COPIA PER IL DATORE DI LAVORO";
                                        swstampa = true;
                                    }
                                    break;
                            }
                            if (swstampa == true)
                            {
                                // Progress text is built as company name, " | ", surname, first
                                // name and the pass label. For the copy pass it looks like
                                // "<company> | <surname> <name>                         COPIA".
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + percipente.Cognome + " " + percipente.Nome + " " + stringa;

                                // The registry page is added only before the row whose Rigo is 1,
                                // so a header whose rows do not include Rigo 1 gets no registry
                                // page. It is built with the pass label, so each enabled copy type
                                // gets its own registry page in front of its rows.
                                if (dettaglio.Rigo == 1)
                                    output.AggiungiPdf(AnagraficaCU(stringa, anno, azienda, progressivo, percipente));
 
                            // A new template instance is created for each detail row and each
                            // pass, so text written for one row never carries into the next. All
                            // nine pages filled below come from this instance.
                            ClonePdf pdf = new ClonePdf("CUORDINARIA" + anno.ToString());
                            // Set once, before any text is added to this instance, and not changed
                            // again for the nine pages.
                            pdf.SpostamentoX = 4;
                            // Every page begins with the recipient's CodiceFiscale at (16, 3) and
                            // the row number Rigo at (70, 3). Across all calls the first
                            // AggiuntiTesto argument ranges from 15 to 70 and the second from 3 to
                            // 68, and fields on one form row share the second argument.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            // Page one: incomes, days and dates, withholdings and additions,
                            // assistance results, advances and interest. The four income amounts
                            // on row 9 sit at 17, 31, 45 and 59 with 10 passed to formattavalore,
                            // while the withholdings and additions from row 19 on mostly pass 8.
                            pdf.AggiuntiTesto(17, 9, formattavalore(dettaglio.RedditiDetrazioni, 10));
                            pdf.AggiuntiTesto(31, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato, 10));
                            pdf.AggiuntiTesto(45, 9, formattavalore(dettaglio.RedditiPensione, 10));
                            pdf.AggiuntiTesto(59, 9, formattavalore(dettaglio.RedditiAssimilati, 10));
                            pdf.AggiuntiTesto(17, 13, formattavalore(dettaglio.AssegniConiuge, 10));
                            // Day counts pass 3 to formattavalore; the two counts on row 13 sit
                            // only five apart, at 31 and 36, with the dates following at 42 and
                            // 53.
                            pdf.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni, 3));
                            pdf.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione, 3));
                            // These nullable dates print only when set, in "dd MM yyyy" form, so 1
                            // February 2021 becomes "01 02 2021". An unset date leaves its box
                            // empty and does not go through formattavalore.
                            if (dettaglio.DataInizioRapportoLavoro.HasValue)
                                pdf.AggiuntiTesto(42, 13, dettaglio.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                            if (dettaglio.DataFineRapportoLavoro.HasValue)
                                pdf.AggiuntiTesto(53, 13, dettaglio.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                            // Flags use the one-argument formattavalore, while string properties
                            // such as swPeriodiParticolari on the next line are written as they
                            // are, with no formatting.
                            pdf.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                            pdf.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);
                            pdf.AggiuntiTesto(17, 16, formattavalore(dettaglio.RedditiInFranchi, 10));
                            pdf.AggiuntiTesto(31, 16, formattavalore(dettaglio.GiorniPrimoSemestre, 3));
                            pdf.AggiuntiTesto(36, 16, formattavalore(dettaglio.GiorniSecondoSemestre, 3));
                            // Row 19 holds IRPEF withholding and three regional additions; rows 22
                            // to 28 continue with municipal additions and the suspended amounts,
                            // on columns 17, 28, 40, 50 and 60.
                            pdf.AggiuntiTesto(17, 19, formattavalore(dettaglio.RitenuteIrpef, 8));
                            pdf.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleRegionale, 8));
                            pdf.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleRegionaleAnnoPrecedente, 8));
                            pdf.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleRegionaleRapportiCessati, 8));
                            pdf.AggiuntiTesto(17, 22, formattavalore(dettaglio.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                            pdf.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                            pdf.AggiuntiTesto(40, 22, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                            pdf.AggiuntiTesto(50, 22, formattavalore(dettaglio.AddizionaleComunaleRapportiCessati, 8));
                            pdf.AggiuntiTesto(60, 22, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                            pdf.AggiuntiTesto(17, 25, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                            pdf.AggiuntiTesto(28, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                            pdf.AggiuntiTesto(40, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesaPerTrattenute, 8));
                            // Row 28 mixes 7 and 10 as formattavalore arguments, while most
                            // amounts on this page pass 8. The value belongs to each field, so
                            // copy it exactly when moving or adding a field.
                            pdf.AggiuntiTesto(17, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 7));
                            pdf.AggiuntiTesto(27, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 10));
                            pdf.AggiuntiTesto(39, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratSaldo, 10));
                            pdf.AggiuntiTesto(53, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratAcconto, 7));
                            // The outcome code is a string written raw, beside formatted flags and
                            // values on row 30 at 24, 32 and 39.
                            pdf.AggiuntiTesto(17, 30, dettaglio.AssistenzaFiscaleEsitoConguagli);
                            pdf.AggiuntiTesto(24, 30, formattavalore(dettaglio.AssistenzaFiscaleswDiretta));
                            pdf.AggiuntiTesto(32, 30, formattavalore(dettaglio.Integrativo730, 1));
                            pdf.AggiuntiTesto(39, 30, formattavalore(dettaglio.sw730Rettificativo, 1));
                            // Rows 33 to 42 hold the declarant's balances. Each group lists
                            // trattenuto, rimborsato, non trattenuto and non rimborsato at 17, 28,
                            // 40 or 42, and 54, with a region or municipality code at 65 or 67 on
                            // the same row.
                            pdf.AggiuntiTesto(17, 33, formattavalore(dettaglio.SaldoIrpefAPDichImpostaTrattenuto, 8));
                            pdf.AggiuntiTesto(28, 33, formattavalore(dettaglio.SaldoIrpefAPDichImportoRimborsato, 8));
                            pdf.AggiuntiTesto(40, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));
                            pdf.AggiuntiTesto(17, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoTrattenuto, 8));
                            pdf.AggiuntiTesto(28, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 36, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 36, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                            pdf.AggiuntiTesto(67, 36, formattavalore(dettaglio.AddRegionaleAPDichCodiceRegione, 2));
                            pdf.AggiuntiTesto(17, 39, formattavalore(dettaglio.SaldoAddComunAPDichImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(28, 39, formattavalore(dettaglio.SaldoAddComunAPDichImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                            pdf.AggiuntiTesto(65, 39, dettaglio.SaldoAddComunAPDichCodiceComune);
                            pdf.AggiuntiTesto(17, 42, formattavalore(dettaglio.CedolareDichiaranteImportoTrattenuto, 8));
                            pdf.AggiuntiTesto(28, 42, formattavalore(dettaglio.CedolareDichiaranteImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 42, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 42, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));
                            // Row 45 pairs substitute tax and separate-taxation advances, each as
                            // an amount withheld and an amount not withheld, at 17, 31, 48 and 61.
                            pdf.AggiuntiTesto(17, 45, formattavalore(dettaglio.ImpSostPremiProdDichImportoTrattenuto, 8));
                            pdf.AggiuntiTesto(31, 45, formattavalore(dettaglio.ImpostaSostPremiDichNonTrattenuto, 8));
                            pdf.AggiuntiTesto(48, 45, formattavalore(dettaglio.AccontoTassSepDichImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(61, 45, formattavalore(dettaglio.AccontoTassSeparataDichNonTrattenuto, 8));
                            // Rows 48 and 51 hold IRPEF, municipal and flat-rate tax advances with
                            // the reduced-advance flags in between. The municipality code at 53 is
                            // a raw string.
                            pdf.AggiuntiTesto(17, 48, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                            pdf.AggiuntiTesto(26, 48, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                            pdf.AggiuntiTesto(37, 48, formattavalore(dettaglio.swMinorAccontoIrpefDichiarante));
                            pdf.AggiuntiTesto(41, 48, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(53, 48, dettaglio.AccontoAddizComDichCodiceComune);
                            pdf.AggiuntiTesto(62, 48, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));
                            pdf.AggiuntiTesto(17, 51, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                            pdf.AggiuntiTesto(30, 51, formattavalore(dettaglio.swMinorAccontoCedolareDichiarante));
                            pdf.AggiuntiTesto(35, 51, formattavalore(dettaglio.AccontiSospesi, 8));
                            pdf.AggiuntiTesto(48, 51, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                            pdf.AggiuntiTesto(62, 51, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));
                            // Interest rows 54 and 57 share the same three columns, 17, 28 and 41,
                            // for the state, region and municipality values.
                            pdf.AggiuntiTesto(17, 54, formattavalore(dettaglio.InteressiRateazioneErario, 8));
                            pdf.AggiuntiTesto(28, 54, formattavalore(dettaglio.InteressiRateazioneRegione, 8));
                            pdf.AggiuntiTesto(41, 54, formattavalore(dettaglio.InteressiRateazioneComune, 8));
                            pdf.AggiuntiTesto(17, 57, formattavalore(dettaglio.InteressiRettificaErario, 8));
                            pdf.AggiuntiTesto(28, 57, formattavalore(dettaglio.InteressiRettificaRegione, 8));
                            pdf.AggiuntiTesto(41, 57, formattavalore(dettaglio.InteressiRettificaComune, 8));
                            // The suspended assistance amounts fill rows 59 and 61.
                            // AssistenzaFiscaleSospesaImpSost passes 2 while its neighbours pass
                            // 8.
                            pdf.AggiuntiTesto(17, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaSaldo, 8));
                            pdf.AggiuntiTesto(28, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaRegionale, 8));
                            pdf.AggiuntiTesto(38, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaComunale, 8));
                            pdf.AggiuntiTesto(50, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaTassazioneSep, 8));
                            pdf.AggiuntiTesto(62, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaImpSost, 2));
                            pdf.AggiuntiTesto(17, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                            pdf.AggiuntiTesto(28, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaContribSolid, 8));

                            // Ends page one; the writes that follow land on the next page of the
                            // same instance. Eight NuovaPagina calls give nine pages per detail
                            // row, and their order must match the page order of the
                            // CUORDINARIA2021 template.
                            pdf.NuovaPagina();

                            // Page two repeats the header, then rows 7 to 25 hold the same balance
                            // and advance groups as page one for the spouse (Coniuge) fields, on
                            // nearly the same columns.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(17, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                            pdf.AggiuntiTesto(28, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));
                            pdf.AggiuntiTesto(17, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(28, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                            pdf.AggiuntiTesto(65, 10, formattavalore(dettaglio.AddRegionaleAPConiugeCodiceRegione, 2));
                            pdf.AggiuntiTesto(17, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                            pdf.AggiuntiTesto(28, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoRimborsato, 8));
                            pdf.AggiuntiTesto(42, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                            pdf.AggiuntiTesto(65, 13, dettaglio.SaldoAddComunAPConiugeCodiceComune);
                            // The flat-rate tax and substitute tax rows for the spouse follow the
                            // declarant layout of page one, except that one column moves from 31
                            // to 30.
                            pdf.AggiuntiTesto(17, 16, formattavalore(dettaglio.CedolareConiugeImpostaTrat, 8));
                            pdf.AggiuntiTesto(28, 16, formattavalore(dettaglio.CedolareSeccaConiugeImpRimborsato, 8));
                            pdf.AggiuntiTesto(42, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(54, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));
                            pdf.AggiuntiTesto(17, 19, formattavalore(dettaglio.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                            pdf.AggiuntiTesto(30, 19, formattavalore(dettaglio.ImpostaSostPremiConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(48, 19, formattavalore(dettaglio.AccontoTassSepConiugeImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(61, 19, formattavalore(dettaglio.AccontoTassSeparataConiugeNonTrattenuto, 8));
                            pdf.AggiuntiTesto(17, 22, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                            pdf.AggiuntiTesto(27, 22, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                            pdf.AggiuntiTesto(38, 22, formattavalore(dettaglio.swMinorAccontoIrpefConiuge));
                            pdf.AggiuntiTesto(41, 22, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                            pdf.AggiuntiTesto(53, 22, dettaglio.AccontoAddizComConiugeCodiceComune);
                            pdf.AggiuntiTesto(62, 22, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));
                            pdf.AggiuntiTesto(17, 25, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                            pdf.AggiuntiTesto(30, 25, formattavalore(dettaglio.swMinorAccontoCedolareConiuge));
                            pdf.AggiuntiTesto(36, 25, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                            pdf.AggiuntiTesto(49, 25, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                            pdf.AggiuntiTesto(62, 25, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));
                            // The six charge codes and amounts fill two rows of three pairs. Each
                            // code is one character and sits just before bridator 8-digit amount.
                            pdf.AggiuntiTesto(17, 27, formattavalore(dettaglio.CodiceOnere1, 1));
                            // Amounts sit four units right of their codes (17 to 21, 32 to 36, 47
                            // to 51), and the second row of pairs repeats the first row's columns
                            // exactly.
                            pdf.AggiuntiTesto(21, 27, formattavalore(dettaglio.ImportoOnere1, 8));
                            pdf.AggiuntiTesto(32, 27, formattavalore(dettaglio.CodiceOnere2, 1));
                            pdf.AggiuntiTesto(36, 27, formattavalore(dettaglio.ImportoOnere2, 8));
                            pdf.AggiuntiTesto(47, 27, formattavalore(dettaglio.CodiceOnere3, 1));
                            pdf.AggiuntiTesto(51, 27, formattavalore(dettaglio.ImportoOnere3, 8));
                            pdf.AggiuntiTesto(17, 29, formattavalore(dettaglio.CodiceOnere4, 1));
                            pdf.AggiuntiTesto(21, 29, formattavalore(dettaglio.ImportoOnere4, 8));
                            pdf.AggiuntiTesto(32, 29, formattavalore(dettaglio.CodiceOnere5, 1));
                            pdf.AggiuntiTesto(36, 29, formattavalore(dettaglio.ImportoOnere5, 8));
                            pdf.AggiuntiTesto(47, 29, formattavalore(dettaglio.CodiceOnere6, 1));
                            pdf.AggiuntiTesto(51, 29, formattavalore(dettaglio.ImportoOnere6, 8));
                            // Rows 31 to 40 hold gross tax, deductions and credits in four
                            // columns, 17, 31, 45 and 59. TotaleDetrazioni and ImpostaNetta share
                            // row 40 with the remaining credit fields.
                            pdf.AggiuntiTesto(17, 31, formattavalore(dettaglio.ImpostaLorda, 8));
                            pdf.AggiuntiTesto(31, 31, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                            pdf.AggiuntiTesto(45, 31, formattavalore(dettaglio.DetrazioniFamiglieNumerose, 8));
                            pdf.AggiuntiTesto(59, 31, formattavalore(dettaglio.CreditoFamiglieNumerose, 8));
                            pdf.AggiuntiTesto(17, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                            pdf.AggiuntiTesto(31, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseRecuperato, 8));
                            pdf.AggiuntiTesto(45, 34, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                            pdf.AggiuntiTesto(59, 34, formattavalore(dettaglio.UlterioreDetrazioneDL32020, 8));
                            pdf.AggiuntiTesto(17, 37, formattavalore(dettaglio.DetrazioniOneri, 8));
                            pdf.AggiuntiTesto(31, 37, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                            pdf.AggiuntiTesto(45, 37, formattavalore(dettaglio.CreditoPerCanoni, 8));
                            pdf.AggiuntiTesto(59, 37, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));
                            pdf.AggiuntiTesto(17, 40, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                            pdf.AggiuntiTesto(31, 40, formattavalore(dettaglio.TotaleDetrazioni, 8));
                            pdf.AggiuntiTesto(45, 40, formattavalore(dettaglio.ImpostaNetta, 8));
                            pdf.AggiuntiTesto(59, 40, formattavalore(dettaglio.CreditoImpostaEstero, 8));
                            // The foreign credit row writes the code raw, then the income year
                            // with 4, the income with 8 and the foreign tax with 4.
                            pdf.AggiuntiTesto(17, 43, dettaglio.CodiceEstero);
                            pdf.AggiuntiTesto(31, 43, formattavalore(dettaglio.AnnoRedditoEstero, 4));
                            pdf.AggiuntiTesto(45, 43, formattavalore(dettaglio.RedditoEstero, 8));
                            pdf.AggiuntiTesto(59, 43, formattavalore(dettaglio.ImpostaEstero, 4));
                            pdf.AggiuntiTesto(17, 46, formattavalore(dettaglio.CreditoApeUtilizzato, 8));
                            pdf.AggiuntiTesto(31, 46, formattavalore(dettaglio.CreditoApeRimborsato, 8));
                            // The security-sector compensation and its two deduction amounts share
                            // row 49 at 17, 31 and 45.
                            pdf.AggiuntiTesto(17, 49, formattavalore(dettaglio.CompensoCompartoSicurezza, 8));
                            pdf.AggiuntiTesto(31, 49, formattavalore(dettaglio.DetrazioneCompartoSicurezza, 8));
                            pdf.AggiuntiTesto(45, 49, formattavalore(dettaglio.DetrazioneNoCompartoSicurezza, 8));
                            // Bonus and treatment rows each start with a one-character code at 16
                            // and amounts from 22 on. The Altro variants repeat the layout on
                            // later rows: 52 and 54 for the bonus, 58 and 60 for the treatment.
                            // Fiscal codes are written as plain strings.
                            pdf.AggiuntiTesto(16, 52, formattavalore(dettaglio.CodiceBonus, 1));
                            pdf.AggiuntiTesto(22, 52, formattavalore(dettaglio.BonusErogato, 8));
                            pdf.AggiuntiTesto(33, 52, formattavalore(dettaglio.BonusNonErogato, 8));
                            pdf.AggiuntiTesto(44, 52, formattavalore(dettaglio.BonusRecuperato, 8));
                            pdf.AggiuntiTesto(55, 52, formattavalore(dettaglio.CodiceBonusAltro, 1));
                            pdf.AggiuntiTesto(60, 52, formattavalore(dettaglio.BonusErogatoAltro, 8));
                            pdf.AggiuntiTesto(17, 54, formattavalore(dettaglio.BonusNonErogatoAltro, 8));
                            pdf.AggiuntiTesto(29, 54, formattavalore(dettaglio.BonusRecuperatoAltro, 8));
                            pdf.AggiuntiTesto(42, 54, dettaglio.CodiceFiscaleBonusAltro);
                            pdf.AggiuntiTesto(16, 58, formattavalore(dettaglio.CodiceTrattamento, 1));
                            pdf.AggiuntiTesto(22, 58, formattavalore(dettaglio.TrattamentoErogato, 8));
                            pdf.AggiuntiTesto(34, 58, formattavalore(dettaglio.TrattamentoNonErogato, 8));
                            pdf.AggiuntiTesto(47, 58, formattavalore(dettaglio.TrattamentoRecuperatoNoRate, 8));
                            pdf.AggiuntiTesto(61, 58, formattavalore(dettaglio.TrattamentoRecuperatoRateizzato, 1));
                            pdf.AggiuntiTesto(16, 60, formattavalore(dettaglio.CodiceTrattamentoAltro, 1));
                            pdf.AggiuntiTesto(22, 60, formattavalore(dettaglio.TrattamentoErogatoAltro, 8));
                            pdf.AggiuntiTesto(34, 60, formattavalore(dettaglio.TrattamentoNonErogatoAltro, 8));
                            pdf.AggiuntiTesto(47, 60, formattavalore(dettaglio.TrattamentoRecuperatoNoRateAltro, 8));
                            pdf.AggiuntiTesto(61, 60, formattavalore(dettaglio.TrattamentoRecuperatoRateizzatoAltro, 1));
                            pdf.AggiuntiTesto(17, 62, dettaglio.TrattamentoCodiceFiscale);

                            // Ends page two.
                            pdf.NuovaPagina();

                            // Page three: supplementary pension, deductible charges, other data,
                            // title-of-tax data, LSU and separate taxation. The three
                            // deductible-charge code and amount pairs share row 20 at 30/34, 44/49
                            // and 58/63.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(17, 7, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                            pdf.AggiuntiTesto(22, 7, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                            pdf.AggiuntiTesto(35, 7, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                            pdf.AggiuntiTesto(49, 7, formattavalore(dettaglio.TFRDestinatoAFondo, 8));
                            // DataIscrizioneFondo goes through the one-argument formattavalore,
                            // unlike the page-one dates, which are formatted here with ToString.
                            pdf.AggiuntiTesto(61, 7, formattavalore(dettaglio.DataIscrizioneFondo));
                            pdf.AggiuntiTesto(17, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 1));
                            pdf.AggiuntiTesto(30, 11, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                            pdf.AggiuntiTesto(43, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                            pdf.AggiuntiTesto(54, 11, formattavalore(dettaglio.Differenziale, 8));
                            pdf.AggiuntiTesto(68, 11, formattavalore(dettaglio.AnniResidui, 4));
                            pdf.AggiuntiTesto(17, 14, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                            pdf.AggiuntiTesto(30, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                            pdf.AggiuntiTesto(43, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                            pdf.AggiuntiTesto(54, 14, dettaglio.CodiceFiscFamiliareACarico);
                            // The three fiscal codes share row 17 at 17, 34 and 51, spaced
                            // seventeen apart.
                            pdf.AggiuntiTesto(17, 17, dettaglio.PrevidenzaCompCodiceFiscale1);
                            pdf.AggiuntiTesto(34, 17, dettaglio.PrevidenzaCompCodiceFiscale2);
                            pdf.AggiuntiTesto(51, 17, dettaglio.PrevidenzaCompCodiceFiscale3);
                            pdf.AggiuntiTesto(17, 20, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                            pdf.AggiuntiTesto(30, 20, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                            pdf.AggiuntiTesto(34, 20, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                            pdf.AggiuntiTesto(44, 20, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                            pdf.AggiuntiTesto(49, 20, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                            pdf.AggiuntiTesto(58, 20, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                            pdf.AggiuntiTesto(63, 20, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));
                            pdf.AggiuntiTesto(17, 23, formattavalore(dettaglio.OneriDeducibiliSommeRestituite, 8));
                            pdf.AggiuntiTesto(30, 23, formattavalore(dettaglio.OneriDeducibiliResiduoAnnoPrecedente, 8));
                            pdf.AggiuntiTesto(43, 23, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                            pdf.AggiuntiTesto(54, 23, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                            pdf.AggiuntiTesto(17, 26, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                            pdf.AggiuntiTesto(29, 26, dettaglio.CodiceFiscaleEnti);
                            pdf.AggiuntiTesto(42, 26, formattavalore(dettaglio.AssicurazioniSanitarie));
                            // Row 29 packs six values between 15 and 59, with neighbouring fields
                            // only eight to ten apart. Three of them pass 3 to formattavalore.
                            pdf.AggiuntiTesto(15, 29, formattavalore(dettaglio.ContrTrattPensFrontalieri, 8));
                            pdf.AggiuntiTesto(23, 29, formattavalore(dettaglio.RedditiFrontalieriTD, 8));
                            pdf.AggiuntiTesto(33, 29, formattavalore(dettaglio.CampionePensioneOrfani, 8));
                            pdf.AggiuntiTesto(42, 29, formattavalore(dettaglio.GiorniMarittimi, 3));
                            pdf.AggiuntiTesto(51, 29, formattavalore(dettaglio.AltriRedditi, 3));
                            pdf.AggiuntiTesto(59, 29, formattavalore(dettaglio.PeriodoPensione, 3));
                            // Exempt incomes are code and amount pairs on row 32. The codes are
                            // raw strings at 17 and 27, and the amounts pass 5 at 20 and 30.
                            pdf.AggiuntiTesto(17, 32, dettaglio.RedditiEsentiCodice);
                            pdf.AggiuntiTesto(20, 32, formattavalore(dettaglio.RedditiEsenti, 5));
                            pdf.AggiuntiTesto(27, 32, dettaglio.RedditiEsentiCodice2);
                            pdf.AggiuntiTesto(30, 32, formattavalore(dettaglio.RedditiEsenti2, 5));
                            pdf.AggiuntiTesto(37, 32, formattavalore(dettaglio.AnnoBonusStockOption, 4));
                            pdf.AggiuntiTesto(45, 32, formattavalore(dettaglio.EccedenzaBonusStockOption, 5));
                            pdf.AggiuntiTesto(53, 32, formattavalore(dettaglio.RitenuteBonusStockOption, 5));
                            // Row 35 holds IRPEF after 28 February for the previous and current
                            // year, the amount to pay, a flag, a raw special-case code and two
                            // amounts.
                            pdf.AggiuntiTesto(17, 35, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 8));
                            pdf.AggiuntiTesto(28, 35, formattavalore(dettaglio.IrpefPost2802, 8));
                            pdf.AggiuntiTesto(39, 35, formattavalore(dettaglio.IrpefDaVersare, 8));
                            pdf.AggiuntiTesto(50, 35, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                            pdf.AggiuntiTesto(54, 35, dettaglio.CasiParticolari);
                            pdf.AggiuntiTesto(58, 35, formattavalore(dettaglio.ErogazioneNatura, 8));
                            pdf.AggiuntiTesto(64, 35, formattavalore(dettaglio.AltriDatiSommeRestituite, 8));
                            pdf.AggiuntiTesto(17, 38, formattavalore(dettaglio.PremioMarzo2020, 8));
                            pdf.AggiuntiTesto(32, 38, formattavalore(dettaglio.ClausolaSalvaguardiaSostReddito));
                            pdf.AggiuntiTesto(38, 38, formattavalore(dettaglio.ClausolaSalvaguardiaRedditoPercepito, 8));
                            pdf.AggiuntiTesto(54, 38, formattavalore(dettaglio.ClausolaSalvaguardiaRedditoContrattuale,1));
                            // The title-of-tax block spans rows 41 to 46. Its start and end dates
                            // use the one-argument formattavalore, and its fiscal code is written
                            // raw at 56.
                            pdf.AggiuntiTesto(17, 41, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                            pdf.AggiuntiTesto(33, 41, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                            pdf.AggiuntiTesto(49, 41, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));
                            pdf.AggiuntiTesto(17, 43, formattavalore(dettaglio.TitoloImpostaCausale, 1));
                            pdf.AggiuntiTesto(22, 43, formattavalore(dettaglio.TitoloImpostaRedditiAltro, 8));
                            pdf.AggiuntiTesto(34, 43, dettaglio.TitoloImpostaTitolo);
                            pdf.AggiuntiTesto(39, 43, formattavalore(dettaglio.TitoloImpostaRitenuteAltro, 8));
                            pdf.AggiuntiTesto(51, 43, formattavalore(dettaglio.TitoloImpostaRitenuteSospeseAltro, 2));
                            pdf.AggiuntiTesto(62, 43, formattavalore(dettaglio.TitoloImpostaAnniPartecipazione, 2));
                            pdf.AggiuntiTesto(65, 43, formattavalore(dettaglio.TitoloImpostaMesiPartecipazione, 2));
                            pdf.AggiuntiTesto(16, 46, formattavalore(dettaglio.TitoloImpostaAliquota, 5));
                            pdf.AggiuntiTesto(20, 46, formattavalore(dettaglio.TitoloImpostaAnticReintegrate, 8));
                            pdf.AggiuntiTesto(29, 46, formattavalore(dettaglio.TitoloImpostaGiorni, 2));
                            pdf.AggiuntiTesto(34, 46, formattavalore(dettaglio.TitoloImpostaInizio));
                            pdf.AggiuntiTesto(44, 46, formattavalore(dettaglio.TitoloImpostaFine));
                            pdf.AggiuntiTesto(56, 46, dettaglio.TitoloImpostaCodiceFiscale);
                            // The LSU block uses rows 49 and 51 on columns 17, 33, 47 and 60.
                            pdf.AggiuntiTesto(17, 49, formattavalore(dettaglio.LSUQuotaEsente, 8));
                            pdf.AggiuntiTesto(33, 49, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                            pdf.AggiuntiTesto(47, 49, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                            pdf.AggiuntiTesto(60, 49, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));
                            pdf.AggiuntiTesto(17, 51, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                            pdf.AggiuntiTesto(33, 51, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));
                            // Separate-taxation amounts fill rows 55 to 61 in four columns, 17, 31
                            // or 32, 45 or 47, and 62. The tax period on row 63 passes 4, and the
                            // fiscal code at 35 is raw.
                            pdf.AggiuntiTesto(17, 55, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 8));
                            pdf.AggiuntiTesto(32, 55, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 8));
                            pdf.AggiuntiTesto(47, 55, formattavalore(dettaglio.TassSeparataRitenute, 8));
                            pdf.AggiuntiTesto(62, 55, formattavalore(dettaglio.TassSeparataRitenuteSospese, 8));
                            pdf.AggiuntiTesto(17, 58, formattavalore(dettaglio.TassSeparataSicurezza, 8));
                            pdf.AggiuntiTesto(31, 58, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioni, 8));
                            pdf.AggiuntiTesto(45, 58, formattavalore(dettaglio.TassSeparataAnnoSuccessione, 4));
                            pdf.AggiuntiTesto(62, 58, formattavalore(dettaglio.TassSeparataCompensiAltroDetrazioni, 8));
                            pdf.AggiuntiTesto(17, 61, formattavalore(dettaglio.TassSeparataCompensiAltroNoDetrazioni, 8));
                            pdf.AggiuntiTesto(31, 61, formattavalore(dettaglio.TassSeparataRitentuteAltro, 8));
                            pdf.AggiuntiTesto(45, 61, formattavalore(dettaglio.TassSeparataRitentuteAltroSospese, 8));
                            pdf.AggiuntiTesto(62, 61, formattavalore(dettaglio.TassSeparataDetrazioniAltro, 8));
                            pdf.AggiuntiTesto(17, 63, formattavalore(dettaglio.TassSeparataPeriodoImpostaAltro, 4));
                            pdf.AggiuntiTesto(35, 63, dettaglio.TassSeparataCodiceFiscaleAltro);

                            // Ends page three.
                            pdf.NuovaPagina();

                            // Page four: incomes included and other-employer data on rows 8 to 24,
                            // productivity premiums on rows 27 to 36, premiums from another party
                            // on rows 40 to 49, extraordinary operations on row 52, and family
                            // members from row 55.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(17, 8, formattavalore(dettaglio.RedditoCompresoPunto1, 8));
                            pdf.AggiuntiTesto(28, 8, formattavalore(dettaglio.RedditoCompresoPunto2, 8));
                            pdf.AggiuntiTesto(39, 8, formattavalore(dettaglio.RedditoCompresoPunto3, 8));
                            pdf.AggiuntiTesto(50, 8, formattavalore(dettaglio.RedditoCompresoPunto4, 8));
                            pdf.AggiuntiTesto(61, 8, formattavalore(dettaglio.RedditoCompresoPunto5, 8));
                            pdf.AggiuntiTesto(17, 10, dettaglio.CodiceFiscaleAltro);
                            pdf.AggiuntiTesto(45, 10, dettaglio.TipoPassaggio);
                            pdf.AggiuntiTesto(50, 10, formattavalore(dettaglio.RedditoConguagliato, 8));
                            pdf.AggiuntiTesto(61, 10, formattavalore(dettaglio.RedditoConguagliato2, 8));
                            pdf.AggiuntiTesto(17, 12, formattavalore(dettaglio.RedditoConguagliato3, 8));
                            pdf.AggiuntiTesto(28, 12, formattavalore(dettaglio.RedditoConguagliato4, 8));
                            pdf.AggiuntiTesto(39, 12, formattavalore(dettaglio.RedditoConguagliato5, 8));
                            pdf.AggiuntiTesto(50, 12, formattavalore(dettaglio.RitenuteAltro, 8));
                            pdf.AggiuntiTesto(17, 14, formattavalore(dettaglio.AddizionaleRegionaleAltro, 8));
                            pdf.AggiuntiTesto(28, 14, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 8));
                            pdf.AggiuntiTesto(39, 14, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 8));
                            pdf.AggiuntiTesto(17, 16, formattavalore(dettaglio.RitenuteSospeseAltro, 8));
                            pdf.AggiuntiTesto(28, 16, formattavalore(dettaglio.AddizionaleRegionaleSospesaAltro, 8));
                            pdf.AggiuntiTesto(39, 16, formattavalore(dettaglio.AddizionaleComunaleAccontoSospesaAltro, 8));
                            pdf.AggiuntiTesto(50, 16, formattavalore(dettaglio.AddizionaleComunaleSospesaAltro, 8));
                            pdf.AggiuntiTesto(17, 19, dettaglio.RedditiEsentiCodice1Altro);
                            pdf.AggiuntiTesto(21, 19, formattavalore(dettaglio.RedditiEsentiAmmontare1Altro, 8));
                            pdf.AggiuntiTesto(31, 19, dettaglio.RedditiEsentiCodice2Altro);
                            pdf.AggiuntiTesto(35, 19, formattavalore(dettaglio.RedditiEsentiAmmontare2Altro, 8));
                            pdf.AggiuntiTesto(17, 22, formattavalore(dettaglio.LSUQuotaEsenteAltro, 8));
                            pdf.AggiuntiTesto(32, 22, formattavalore(dettaglio.LSUQuotaImponibileAltro, 8));
                            pdf.AggiuntiTesto(45, 22, formattavalore(dettaglio.LSURitenuteIrpefAltro, 8));
                            pdf.AggiuntiTesto(61, 22, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 8));
                            pdf.AggiuntiTesto(17, 24, formattavalore(dettaglio.LSUIrpefSospesaAltro, 8));
                            pdf.AggiuntiTesto(27, 24, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesaAltro, 8));
                            // The PremiCodice block (rows 27 and 30) and the PremiCodice2 block
                            // (rows 33 and 36) use identical columns; only their rows differ, by
                            // six.
                            pdf.AggiuntiTesto(17, 27, formattavalore(dettaglio.PremiCodice, 2));
                            pdf.AggiuntiTesto(22, 27, formattavalore(dettaglio.PremiAssoggettati, 8));
                            pdf.AggiuntiTesto(32, 27, formattavalore(dettaglio.PremiBenefit, 8));
                            pdf.AggiuntiTesto(44, 27, formattavalore(dettaglio.PremiBenefitPensioneComp, 8));
                            pdf.AggiuntiTesto(53, 27, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria, 8));
                            pdf.AggiuntiTesto(62, 27, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                            pdf.AggiuntiTesto(15, 30, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 8));
                            pdf.AggiuntiTesto(25, 30, formattavalore(dettaglio.PremiTassazioneOrdinaria, 8));
                            pdf.AggiuntiTesto(35, 30, formattavalore(dettaglio.PremiBenefitArticolo51, 8));
                            pdf.AggiuntiTesto(45, 30, formattavalore(dettaglio.PremiBenefitNatura, 8));
                            pdf.AggiuntiTesto(52, 30, formattavalore(dettaglio.PremiBenefitLaurea, 8));
                            pdf.AggiuntiTesto(17, 33, formattavalore(dettaglio.PremiCodice2, 2));
                            pdf.AggiuntiTesto(22, 33, formattavalore(dettaglio.PremiAssoggettati2, 8));
                            pdf.AggiuntiTesto(32, 33, formattavalore(dettaglio.PremiBenefit2, 8));
                            pdf.AggiuntiTesto(44, 33, formattavalore(dettaglio.PremiBenefitPensioneComp2, 8));
                            pdf.AggiuntiTesto(53, 33, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria2, 8));
                            pdf.AggiuntiTesto(62, 33, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                            pdf.AggiuntiTesto(15, 36, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 8));
                            pdf.AggiuntiTesto(25, 36, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 8));
                            pdf.AggiuntiTesto(35, 36, formattavalore(dettaglio.PremiBenefit2Articolo51, 8));
                            pdf.AggiuntiTesto(45, 36, formattavalore(dettaglio.PremiBenefit2Natura, 8));
                            pdf.AggiuntiTesto(52, 36, formattavalore(dettaglio.PremiBenefit2Laurea, 8));
                            // The premium fields for the other party mostly pass 2 to
                            // formattavalore, unlike the first two premium blocks, which pass 8
                            // for amounts.
                            pdf.AggiuntiTesto(16, 40, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                            pdf.AggiuntiTesto(28, 40, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                            pdf.AggiuntiTesto(43, 40, dettaglio.PremiCodiceFiscale);
                            pdf.AggiuntiTesto(67, 40, formattavalore(dettaglio.PremiCodiceAltro, 2));
                            pdf.AggiuntiTesto(16, 43, formattavalore(dettaglio.PremiAssoggettatiAltro, 8));
                            pdf.AggiuntiTesto(34, 43, formattavalore(dettaglio.PremiBenefitAltro, 2));
                            pdf.AggiuntiTesto(46, 43, formattavalore(dettaglio.ImpostaSostitutivaAltro, 2));
                            pdf.AggiuntiTesto(61, 43, formattavalore(dettaglio.ImpostaSostitutivaSospesaAltro, 2));
                            pdf.AggiuntiTesto(16, 46, formattavalore(dettaglio.PremiTassazioneOrdinariaAltro, 2));
                            pdf.AggiuntiTesto(34, 46, formattavalore(dettaglio.PremiBenefitArticolo51Altro, 2));
                            pdf.AggiuntiTesto(46, 46, formattavalore(dettaglio.PremiBenefitNaturaAltro, 2));
                            pdf.AggiuntiTesto(16, 49, formattavalore(dettaglio.PremiBenefitFormePensAP, 2));
                            pdf.AggiuntiTesto(36, 49, formattavalore(dettaglio.PremiBenefitCtrAssistAP, 2));
                            pdf.AggiuntiTesto(16, 52, dettaglio.OperazioniStraordinarieCodiceFiscale);
                            pdf.AggiuntiTesto(48, 52, formattavalore(dettaglio.OperazioniStraordinarieVedereIstruzioni));
                            pdf.AggiuntiTesto(58, 52, formattavalore(dettaglio.OperazioniStraordinarieNonContinuativo));
                            // Family rows: spouse on 55, first child on 56 and the unsuffixed
                            // other family member on 57, with the loop below continuing from 58.
                            // All rows share columns: flags at 18, 22 and 27, fiscal code at 33,
                            // months at 54, under-three at 59, percentage at 63 and alternative
                            // percentage at 69.
                            pdf.AggiuntiTesto(18, 55, formattavalore(dettaglio.FamiliariswConiuge));
                            pdf.AggiuntiTesto(33, 55, dettaglio.FamiliariConiugeCodiceFiscale);
                            pdf.AggiuntiTesto(54, 55, formattavalore(dettaglio.FamiliariConiugeMesiCarico,2));
                            pdf.AggiuntiTesto(18, 56, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                            pdf.AggiuntiTesto(27, 56, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                            pdf.AggiuntiTesto(33, 56, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                            pdf.AggiuntiTesto(54, 56, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico,2));
                            pdf.AggiuntiTesto(59, 56, formattavalore(dettaglio.FamiliariPrimoFiglioswMinore3anni,2));
                            pdf.AggiuntiTesto(63, 56, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione,3));
                            pdf.AggiuntiTesto(69, 56, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetraAlternativa));
                            pdf.AggiuntiTesto(18, 57, formattavalore(dettaglio.FamiliariAltroswFiglio));
                            pdf.AggiuntiTesto(22, 57, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                            pdf.AggiuntiTesto(27, 57, formattavalore(dettaglio.FamiliariAltroswDisabile));
                            pdf.AggiuntiTesto(33, 57, dettaglio.FamiliariAltroCodiceFiscale);
                            pdf.AggiuntiTesto(54, 57, formattavalore(dettaglio.FamiliariAltroMesiCarico,2));
                            pdf.AggiuntiTesto(59, 57, formattavalore(dettaglio.FamiliariAltroswMinore3Anni,2));
                            pdf.AggiuntiTesto(63, 57, formattavalore(dettaglio.FamiliariAltroPercDetrazione,3));
                            pdf.AggiuntiTesto(69, 57, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                            // Family members 4 to 9 are read by reflection from properties named
                            // with the number appended, such as FamiliariAltroswFiglio4 to
                            // FamiliariAltroswFiglio9. Each is placed on row 57 + (count - 3), so
                            // count 4 lands on 58 and count 9 on 63. A missing property makes
                            // GetProperty return null and the GetValue call then throws.
                            for (int count = 4; count < 10; count++)
                            {
                                // Each as cast must match its property type: bool? for flags,
                                // string for the fiscal code, int? for months and under-three,
                                // decimal? for the percentage. A property of another type gives
                                // null through as, and that null is what formattavalore receives.
                                pdf.AggiuntiTesto(18, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + count.ToString()).GetValue(dettaglio,null) as bool?));
                                pdf.AggiuntiTesto(22, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + count.ToString()).GetValue(dettaglio, null) as bool?));
                                pdf.AggiuntiTesto(27, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + count.ToString()).GetValue(dettaglio, null) as bool?));
                                pdf.AggiuntiTesto(33, 57+(count-3), dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + count.ToString()).GetValue(dettaglio, null) as string);
                                pdf.AggiuntiTesto(54, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + count.ToString()).GetValue(dettaglio, null) as int?,2));
                                pdf.AggiuntiTesto(59, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + count.ToString()).GetValue(dettaglio, null) as int?,2));
                                pdf.AggiuntiTesto(63, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + count.ToString()).GetValue(dettaglio, null) as decimal?,3));
                                pdf.AggiuntiTesto(69, 57+(count-3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + count.ToString()).GetValue      (dettaglio, null) as bool?));
                            }
                            // Goes on row 64, one below row 63, the last row written by the loop.
                            pdf.AggiuntiTesto(49, 64, formattavalore(dettaglio.FamiiliariPercentualeFamiglieNumerose, 3));

                            // Ends page four.
                            pdf.NuovaPagina();

                            // Page five: reimbursed goods on rows 7 to 9, an Altro copy of the
                            // same fields on rows 12 to 16, and three code and amount pairs for
                            // particular types on row 19.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(17, 7, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                            pdf.AggiuntiTesto(29, 7, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                            pdf.AggiuntiTesto(38, 7, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                            pdf.AggiuntiTesto(44, 7, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                            pdf.AggiuntiTesto(17, 9, dettaglio.RimborsiBeniCodiceFiscale);
                            pdf.AggiuntiTesto(45, 9, formattavalore(dettaglio.RimborsiBeniswDipendente));
                            pdf.AggiuntiTesto(17, 12, dettaglio.RimborsiBeniCodiceFiscaleAltro);
                            pdf.AggiuntiTesto(17, 14, formattavalore(dettaglio.RimborsiBeniAnnoAltro, 4));
                            pdf.AggiuntiTesto(29, 14, formattavalore(dettaglio.RimborsiBeniCodiceDetraibileAltro, 2));
                            pdf.AggiuntiTesto(37, 14, formattavalore(dettaglio.RimborsiBeniCodiceDeducibileAltro, 2));
                            pdf.AggiuntiTesto(44, 14, formattavalore(dettaglio.RimborsiBeniImportoAltro, 8));
                            pdf.AggiuntiTesto(17, 16, dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                            pdf.AggiuntiTesto(45, 16, formattavalore(dettaglio.RimborsiBeniswDipendenteAltro));
                            pdf.AggiuntiTesto(16, 19, formattavalore(dettaglio.ParticolariTipologieCodice, 2));
                            pdf.AggiuntiTesto(23, 19, formattavalore(dettaglio.ParticolariTipologieImporto, 8));
                            pdf.AggiuntiTesto(32, 19, formattavalore(dettaglio.ParticolariTipologieCodice2, 2));
                            pdf.AggiuntiTesto(38, 19, formattavalore(dettaglio.ParticolariTipologieImporto2, 8));
                            pdf.AggiuntiTesto(49, 19, formattavalore(dettaglio.ParticolariTipologieCodice3, 2));
                            pdf.AggiuntiTesto(53, 19, formattavalore(dettaglio.ParticolariTipologieImporto3, 8));

                            // Ends page five.
                            pdf.NuovaPagina();

                            // Page six: social security data. Row 7 holds the company number, the
                            // INPS and other-entity flags and three amounts passing 10. Row 10
                            // holds the all-months flag at 46, then one flag per month from 49 to
                            // 69.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                            pdf.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                            pdf.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                            pdf.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale, 10));
                            pdf.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS, 10));
                            pdf.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti, 10));
                            // Some month flags use the overload with three extra arguments. The
                            // extra values by position (2 on the all-months flag, 1 on 01, -1 on
                            // 03, -2 on 04, 2 on 05, -2 on 09, 2 on 10) repeat on INPDAP rows 29
                            // and 32, and on row 41 except that row 41 also passes -1 on month 02.
                            // Change these rows together.
                            pdf.AggiuntiTesto(46, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2,
                                    0, false);
                            pdf.AggiuntiTesto(49, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01),1,0,false);
                            pdf.AggiuntiTesto(51, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                            pdf.AggiuntiTesto(53, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1,
                                0, false);
                            pdf.AggiuntiTesto(55, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04),-2,0,false);
                            pdf.AggiuntiTesto(56, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2,0,false);
                            pdf.AggiuntiTesto(58, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                            pdf.AggiuntiTesto(60, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                            pdf.AggiuntiTesto(62, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                            pdf.AggiuntiTesto(64, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                            pdf.AggiuntiTesto(65, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                            pdf.AggiuntiTesto(67, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                            pdf.AggiuntiTesto(69, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));
                            // The INPDAP identification row 14 holds raw codes and fund flags,
                            // with the reference year at 66 passing 4.
                            pdf.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                            pdf.AggiuntiTesto(34, 14, dettaglio.INPDAPCodiceIdentificativo);
                            pdf.AggiuntiTesto(45, 14, formattavalore(dettaglio.NoiPaDichiarante));
                            pdf.AggiuntiTesto(44, 14, dettaglio.INPDAPCodiceIdentificativoMEF);
                            pdf.AggiuntiTesto(50, 14, formattavalore(dettaglio.INPDAPCassaPensionistica,1));
                            pdf.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale,4));
                            pdf.AggiuntiTesto(57, 14, formattavalore(dettaglio.INPDAPCassaCredito,1));
                            pdf.AggiuntiTesto(59, 14, formattavalore(dettaglio.INPDAPCassaENPDEP,1));
                            pdf.AggiuntiTesto(61, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                            pdf.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento,4));
                            // INPDAP amounts on rows 17 to 26 run as imponibile, contributi and
                            // trattenuti groups across columns 16, 27, 38, 50 and 60. A group that
                            // does not fit on one row wraps onto the next row, so the TFS
                            // trattenuti, for example, start row 20.
                            pdf.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico,10));
                            pdf.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                            pdf.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                            pdf.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                            pdf.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));
                            pdf.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                            pdf.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                            pdf.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                            pdf.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileTFRUltElem, 10));
                            pdf.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiTFRUltElem, 10));
                            pdf.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                            pdf.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                            pdf.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                            pdf.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                            pdf.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));
                            pdf.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                            pdf.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                            pdf.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                            pdf.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));


                            // The INPDAP month flags on row 29 run from 16 to 39, with a fiscal
                            // code at 57. The declaration-period flags on row 32 use the same
                            // pattern from 16 to 36, with a fiscal code at 57.
                            pdf.AggiuntiTesto(16, 29, formattavalore(dettaglio.INPDAPUniemensTutti), 2,
                                0, false);
                            pdf.AggiuntiTesto(19, 29, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                            pdf.AggiuntiTesto(21, 29, formattavalore(dettaglio.INPDAPUniemens02));
                            pdf.AggiuntiTesto(23, 29, formattavalore(dettaglio.INPDAPUniemens03), -1,
                                0, false);
                            pdf.AggiuntiTesto(25, 29, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                            pdf.AggiuntiTesto(26, 29, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                            pdf.AggiuntiTesto(28, 29, formattavalore(dettaglio.INPDAPUniemens06));
                            pdf.AggiuntiTesto(30, 29, formattavalore(dettaglio.INPDAPUniemens07));
                            pdf.AggiuntiTesto(32, 29, formattavalore(dettaglio.INPDAPUniemens08));
                            pdf.AggiuntiTesto(34, 29, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                            pdf.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                            pdf.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPUniemens11));
                            pdf.AggiuntiTesto(39, 29, formattavalore(dettaglio.INPDAPUniemens12));
                            pdf.AggiuntiTesto(57,29,dettaglio.INPDAPCodiceFiscaleSoggetto);
                            pdf.AggiuntiTesto(16, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                            pdf.AggiuntiTesto(18, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                            pdf.AggiuntiTesto(20, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1,
                                0, false);
                            pdf.AggiuntiTesto(22, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                            pdf.AggiuntiTesto(23, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                            pdf.AggiuntiTesto(25, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                            pdf.AggiuntiTesto(27, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                            pdf.AggiuntiTesto(29, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                            pdf.AggiuntiTesto(31, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                            pdf.AggiuntiTesto(32, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                            pdf.AggiuntiTesto(34, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                            pdf.AggiuntiTesto(36, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                            pdf.AggiuntiTesto(57, 32, dettaglio.INPDAPCodiceFiscaleConguaglio);
                            // Row 35 holds the adjustment taxable amount, a raw fiscal code at 27,
                            // and twelve month positions from 41 to 61.
                            pdf.AggiuntiTesto(17, 35, formattavalore(dettaglio.INPDAPImponibileConguaglio, 8));
                            pdf.AggiuntiTesto(27, 35, dettaglio.CodiceFiscalePerDenuncia);
                            pdf.AggiuntiTesto(41, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 1,0,false);
                            pdf.AggiuntiTesto(43, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            pdf.AggiuntiTesto(45, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), -1,0,false);
                            pdf.AggiuntiTesto(46, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), -2,0,false);
                            pdf.AggiuntiTesto(48, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 2,0,false);
                            pdf.AggiuntiTesto(50, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            pdf.AggiuntiTesto(52, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            pdf.AggiuntiTesto(54, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            pdf.AggiuntiTesto(56, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01),-2,0,false);
                            pdf.AggiuntiTesto(57, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 2,0,false);
                            pdf.AggiuntiTesto(59, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            pdf.AggiuntiTesto(61, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                            // The collaborator amounts on row 38 pass 10. Row 41 then holds the
                            // collaborator month flags from 19 to 38, the parasubordinate type at
                            // 42 and a fiscal code at 48.
                            pdf.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi,10));
                            pdf.AggiuntiTesto(30, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti,10));
                            pdf.AggiuntiTesto(45, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten,10));
                            pdf.AggiuntiTesto(57, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati, 10));
                            pdf.AggiuntiTesto(16, 41, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2,
                     0, false);
                            pdf.AggiuntiTesto(19, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01),1,0,false);
                            pdf.AggiuntiTesto(21, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02),-1,0,false);
                            pdf.AggiuntiTesto(22, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03),-1,0,false);
                            pdf.AggiuntiTesto(24, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04),-2,0,false);
                            pdf.AggiuntiTesto(26, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05),2,0,false);
                            pdf.AggiuntiTesto(28, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                            pdf.AggiuntiTesto(29, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07));
                            pdf.AggiuntiTesto(31, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                            pdf.AggiuntiTesto(33, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                            pdf.AggiuntiTesto(35, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                            pdf.AggiuntiTesto(37, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                            pdf.AggiuntiTesto(38, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));
                            pdf.AggiuntiTesto(42, 41, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                            pdf.AggiuntiTesto(48, 41, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);

                            // Other-entities data: fiscal code and name on row 48, then company
                            // code, category and amounts on rows 50 and 52.
                            pdf.AggiuntiTesto(16, 48, dettaglio.AltriEntiCodiceFiscale);
                            pdf.AggiuntiTesto(31, 48, dettaglio.AltriEntiDenominazione);
                            pdf.AggiuntiTesto(17, 50, dettaglio.AltriEntiCodiceAzienda);
                            pdf.AggiuntiTesto(29, 50, dettaglio.AltriEntiCategoria);
                            pdf.AggiuntiTesto(37, 50, formattavalore(dettaglio.AltriEntiImponibile, 8));
                            pdf.AggiuntiTesto(49, 50, formattavalore(dettaglio.AltriEntiContributiDovuti, 8));
                            pdf.AggiuntiTesto(17, 52, formattavalore(dettaglio.AltriEntiContributiTrattenuti, 8));
                            pdf.AggiuntiTesto(29, 52, formattavalore(dettaglio.AltriEntiContributiVersati, 8));
                            pdf.AggiuntiTesto(43, 52, formattavalore(dettaglio.AltriEntiswAltriContributi));
                            pdf.AggiuntiTesto(48, 52, formattavalore(dettaglio.AltriEntiImportoAltriContributi, 8));
                            // The INAIL qualification is a raw string at 17, with the position
                            // number directly after it at 18.
                            pdf.AggiuntiTesto(17, 56, dettaglio.INAILQualifica);
                            // The INAIL position number is written through scrivalternato with 11
                            // as bridator second argument, unlike the other fields on the page.
                            pdf.AggiuntiTesto(18, 56, scrivalternato(dettaglio.INAILPAT, 11));
                            // Only the day and month of the INAIL dates are printed, each as two
                            // digits through "00"; the year is not written. Example: 5 March gives
                            // "05" at 42 and "03" at 45. An unset date leaves both boxes empty.
                            if (dettaglio.INAILDataInizio.HasValue)
                            {
                                pdf.AggiuntiTesto(42, 56, dettaglio.INAILDataInizio.Value.Day.ToString("00"));
                                pdf.AggiuntiTesto(45, 56, dettaglio.INAILDataInizio.Value.Month.ToString("00"));
                            }
                            if (dettaglio.INAILDataIFine.HasValue)
                            { 
                                pdf.AggiuntiTesto(51, 56, dettaglio.INAILDataIFine.Value.Day.ToString("00"));
                                pdf.AggiuntiTesto(54, 56, dettaglio.INAILDataIFine.Value.Month.ToString("00"));
                            }
                            pdf.AggiuntiTesto(61, 56, dettaglio.INAILCodiceComune);
                            pdf.AggiuntiTesto(69, 56, formattavalore(dettaglio.INAILPersonaleViaggiante));

                            // Ends page six.
                            pdf.NuovaPagina();

                            // Page seven: severance (TFR) and equivalent indemnities. Amounts
                            // mostly pass 10, and year and month counts pass 2. Several month
                            // counts, on rows 20 and 29, use the extended overload with 4, 0 and
                            // false.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(15, 8, formattavalore(dettaglio.TFRSommeAnno,10));
                            pdf.AggiuntiTesto(26, 8, formattavalore(dettaglio.TFRAccontiAnno, 10));
                            pdf.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDetrazioniAnno, 10));
                            pdf.AggiuntiTesto(48, 8, formattavalore(dettaglio.TFRRitenuteAnno, 10));
                            pdf.AggiuntiTesto(59, 8, formattavalore(dettaglio.TFRRitenuteSospeseAnno, 10));
                            pdf.AggiuntiTesto(15, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti, 10));
                            pdf.AggiuntiTesto(26, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese, 10));
                            // Row 10 and row 12 carry the TFR remaining after the year's amounts,
                            // split by accrual and fund periods, on the same five columns as row
                            // 8.
                            pdf.AggiuntiTesto(37, 10, formattavalore(dettaglio.TFRQuoteSpettanti2122, 10));
                            pdf.AggiuntiTesto(48, 10, formattavalore(dettaglio.TFRAccantonamentoAl2000, 10));
                            pdf.AggiuntiTesto(59, 10, formattavalore(dettaglio.TFRAccantonamentoDal2001, 10));
                            pdf.AggiuntiTesto(15, 12, formattavalore(dettaglio.TFRVersatoAlFondoAl2000, 10));
                            pdf.AggiuntiTesto(26, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2001, 10));
                            pdf.AggiuntiTesto(37, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2007, 10));
                            pdf.AggiuntiTesto(17, 16, formattavalore(dettaglio.TFRDataInizioRapportoLavoro));
                            pdf.AggiuntiTesto(27, 16, formattavalore(dettaglio.TFRDataCessazioneRapportoLavoro));
                            pdf.AggiuntiTesto(37, 16, formattavalore(dettaglio.TFRQuotaEccedente, 10));
                            pdf.AggiuntiTesto(50, 16, formattavalore(dettaglio.TFRGiorniSospensione, 3));
                            pdf.AggiuntiTesto(54, 16, formattavalore(dettaglio.TFRswTempoDeterminato),4,0,false);
                            pdf.AggiuntiTesto(58, 16, dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                            // Rows 20 and 24 hold the commisurazione, conventional and part-time
                            // periods as year and month pairs, followed by the
                            // equivalent-indemnity amounts and raw title codes.
                            pdf.AggiuntiTesto(16, 20, formattavalore(dettaglio.TFRAnniCommisurazione, 2));
                            pdf.AggiuntiTesto(19, 20, formattavalore(dettaglio.TFRMesiCommisurazione, 2),4,0,false);
                            pdf.AggiuntiTesto(23, 20, formattavalore(dettaglio.TFRAnnoConvenzionale, 2));
                            pdf.AggiuntiTesto(25, 20, formattavalore(dettaglio.TFRMesiConvenzionale, 2), 4, 0, false);
                            pdf.AggiuntiTesto(29, 20, formattavalore(dettaglio.TFRAnniPartTime, 2));
                            pdf.AggiuntiTesto(32, 20, formattavalore(dettaglio.TFRMesiPartTime, 2));
                            pdf.AggiuntiTesto(34, 20, formattavalore(dettaglio.TFRPercentualePartTime,6));
                            pdf.AggiuntiTesto(40, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteErogata, 10));
                            pdf.AggiuntiTesto(52, 20, dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                            pdf.AggiuntiTesto(55, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteRata, 2));
                            pdf.AggiuntiTesto(57, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                            pdf.AggiuntiTesto(60, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                            pdf.AggiuntiTesto(17, 24, formattavalore(dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                            pdf.AggiuntiTesto(21, 24, formattavalore(dettaglio.TFRAltreIndennitaErogate, 10));
                            pdf.AggiuntiTesto(33, 24, dettaglio.TFRAltreIndennitaErogateTitolo);
                            pdf.AggiuntiTesto(37, 24, formattavalore(dettaglio.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                            pdf.AggiuntiTesto(43, 24, formattavalore(dettaglio.TFRAltreIndennitaAnnoUltimaErogazione,10));
                            pdf.AggiuntiTesto(54, 24, formattavalore(dettaglio.TFRAltreIndennitaCodFiscaleSostituto,2));
                            // The pre-2000 indemnity block on rows 29 to 36 repeats the
                            // period-pair layout of row 20, shifted by one or two units in places.
                            pdf.AggiuntiTesto(16, 29, formattavalore(dettaglio.TFR2000IndEquipAnniCommisurazione, 2));
                            pdf.AggiuntiTesto(19, 29, formattavalore(dettaglio.TFR2000IndEquipMesiCommisurazione, 2),4,0,false);
                            pdf.AggiuntiTesto(23, 29, formattavalore(dettaglio.TFR2000IndEquipAnniConvenzionali, 2));
                            pdf.AggiuntiTesto(26, 29, formattavalore(dettaglio.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                            pdf.AggiuntiTesto(30, 29, formattavalore(dettaglio.TFR2000IndEquipAnniPartTime, 2));
                            pdf.AggiuntiTesto(32, 29, formattavalore(dettaglio.TFR2000IndEquipMesiiPartTime, 2));
                            pdf.AggiuntiTesto(35, 29, formattavalore(dettaglio.TFR2000IndEquipPercentualePartTime,6));
                            pdf.AggiuntiTesto(41, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareMaturato,10));
                            pdf.AggiuntiTesto(52, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogato,10));
                            pdf.AggiuntiTesto(63, 29, dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                            pdf.AggiuntiTesto(65, 29, formattavalore(dettaglio.TFR2000IndEquipRata,2));
                            pdf.AggiuntiTesto(67, 29, formattavalore(dettaglio.TFR2000IndEquipTipoRata,2));
                            pdf.AggiuntiTesto(17, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec,10));
                            pdf.AggiuntiTesto(30, 32, formattavalore(dettaglio.TFR2000IndEquipAnnoUltimaErogazione,4));
                            pdf.AggiuntiTesto(37, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                            pdf.AggiuntiTesto(42, 32, formattavalore(dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo,10));
                            pdf.AggiuntiTesto(53, 32, formattavalore(dettaglio.TFR2000IndEquipRiduzioniFondo, 10));
                            pdf.AggiuntiTesto(16, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontareErogato, 10));
                            pdf.AggiuntiTesto(28, 36, dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                            pdf.AggiuntiTesto(30, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                            pdf.AggiuntiTesto(42, 36, formattavalore(dettaglio.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                            pdf.AggiuntiTesto(49, 36, formattavalore(dettaglio.TFR2000AltreIndenCodFiscSostituto, 10));
                            // The post-2001 block starts with two flags at 17 and 23 on row 40.
                            pdf.AggiuntiTesto(17, 40, formattavalore(dettaglio.TFR2001DatoreLavoro));
                            pdf.AggiuntiTesto(23, 40, formattavalore(dettaglio.TFR2001FondoTesoreria));
                            // PadLeft(16) right-aligns the employer fiscal code in a run of 16
                            // characters: an 11-character code gets 5 leading spaces, and a
                            // 16-character code gets none. A null code is skipped, since PadLeft
                            // cannot be called on null.
                            if (dettaglio.TFR2001CFDatoreLavoro != null)
                                pdf.AggiuntiTesto(32, 40,dettaglio.TFR2001CFDatoreLavoro.PadLeft(16));
                            // The post-2001 period pairs on row 43 pass 2 without the extended
                            // overload, unlike rows 20 and 29. The part-time percentage passes 5
                            // here, against 6 in the earlier blocks.
                            pdf.AggiuntiTesto(17, 43, formattavalore(dettaglio.TFR2001IndEquipAnniCommisurazione,2));
                            pdf.AggiuntiTesto(19, 43, formattavalore(dettaglio.TFR2001IndEquipMesiCommisurazione,2));
                            pdf.AggiuntiTesto(26, 43, formattavalore(dettaglio.TFR2001IndEquipAnniConvenzionali,2));
                            pdf.AggiuntiTesto(29, 43, formattavalore(dettaglio.TFR2001IndEquipMesiiConvenzionali,2));
                            pdf.AggiuntiTesto(36, 43, formattavalore(dettaglio.TFR2001IndEquipAnniPartTime,2));
                            pdf.AggiuntiTesto(39, 43, formattavalore(dettaglio.TFR2001IndEquipMesiPartTime,2));
                            pdf.AggiuntiTesto(42, 43, formattavalore(dettaglio.TFR2001IndEquipPercentualePartTime,5));
                            pdf.AggiuntiTesto(52, 43, formattavalore(dettaglio.TFR2001IndEquipImportoMaturato, 8));
                            pdf.AggiuntiTesto(62, 43, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogato, 8));
                            pdf.AggiuntiTesto(17, 46, dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                            pdf.AggiuntiTesto(20, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogRata,1));
                            pdf.AggiuntiTesto(22, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogTipoRata,1));
                            pdf.AggiuntiTesto(29, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec,8));
                            pdf.AggiuntiTesto(52, 46, formattavalore(dettaglio.TFR2001IndEquipAnnoUltimaErogazione,4));
                            pdf.AggiuntiTesto(62, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareDestinatoFondo,8));
                            pdf.AggiuntiTesto(17, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontareErogato, 8));
                            pdf.AggiuntiTesto(28, 50, dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                            pdf.AggiuntiTesto(32, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec,8));
                            pdf.AggiuntiTesto(42, 50, formattavalore(dettaglio.TFR2001AltreIndenAnnoUltimaErogazione,4));
                            pdf.AggiuntiTesto(53, 50, dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                            // Lump-sum pension benefits take rows 55 to 66. Rows 55 and 57 hold
                            // the pre-2001 fields, row 62 the 2001 fields, and row 66 the two-year
                            // pay, the rate and the totals for terminated employment.
                            pdf.AggiuntiTesto(17, 55, formattavalore(dettaglio.FormaCapitaleNaturaIscritto,1));
                            pdf.AggiuntiTesto(25, 55, formattavalore(dettaglio.FormaCapitaleAnniContribuzione,1));
                            pdf.AggiuntiTesto(27, 55, formattavalore(dettaglio.FormaCapitaleMesiContribuzione, 1));
                            pdf.AggiuntiTesto(39, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogato,8));
                            pdf.AggiuntiTesto(52, 55, dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                            pdf.AggiuntiTesto(62, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogatoAnniPrec,8));
                            pdf.AggiuntiTesto(16, 57, formattavalore(dettaglio.FormaCapitaleAnnoUltimaErogazione,4));
                            pdf.AggiuntiTesto(26, 57, dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                            pdf.AggiuntiTesto(52, 57, formattavalore(dettaglio.FormaCapitaleCasella478,1));
                            pdf.AggiuntiTesto(62, 57, formattavalore(dettaglio.FormaCapitaleTFRDestinatoFondo,8));
                            pdf.AggiuntiTesto(16, 62, formattavalore(dettaglio.FormaCapitale2001AnniContribuzione,2));
                            pdf.AggiuntiTesto(19, 62, formattavalore(dettaglio.FormaCapitale2001MesiContribuzione,2));
                            pdf.AggiuntiTesto(26, 62, formattavalore(dettaglio.FormaCapitale2001AmmontareErogato, 8));
                            pdf.AggiuntiTesto(36, 62, dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                            pdf.AggiuntiTesto(41, 62, formattavalore(dettaglio.FormaCapitale2001AmmontErogatoAnniPrec,8));
                            pdf.AggiuntiTesto(51, 62, formattavalore(dettaglio.FormaCapitale2001AnnoUltimaErogazione,4));
                            pdf.AggiuntiTesto(58, 62, formattavalore(dettaglio.FormaCapitale2001RedditiGiaAssoggettati, 8));
                            pdf.AggiuntiTesto(68, 62, formattavalore(dettaglio.FormaCapitale2001VecchiIscritti));
                            pdf.AggiuntiTesto(18, 66, formattavalore(dettaglio.FormaCapitaleRetribuzioneBiennio,8));
                            pdf.AggiuntiTesto(28, 66, formattavalore(dettaglio.FormaCapitaleAliquota,5));
                            pdf.AggiuntiTesto(50, 66, formattavalore(dettaglio.TFRRapportiCessatiErogazione, 8));
                            pdf.AggiuntiTesto(61, 66, formattavalore(dettaglio.TFRRapportiCessatiTotaleImponibile, 8));

                            // Ends page seven.
                            pdf.NuovaPagina();

                            // Page eight: summary data of the TFR taxation on rows 8 to 17, the
                            // deceased-employee and heir fields on row 21, and the substitute-tax
                            // balance on row 24.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                            pdf.AggiuntiTesto(18, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRedditoRiferimento,8));
                            pdf.AggiuntiTesto(35, 8, formattavalore(dettaglio.TFRDatiRiepilogativiVedereIstruzioni));
                            // The two rates pass 5 and are each followed by a raw clause code two
                            // units to the right, at 43 and 51.
                            pdf.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota1, 5));
                            pdf.AggiuntiTesto(43, 8, dettaglio.TFRDatiRiepilogativiClausola1);
                            pdf.AggiuntiTesto(45, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota2, 5));
                            pdf.AggiuntiTesto(51, 8, dettaglio.TFRDatiRiepilogativiClausola2);
                            pdf.AggiuntiTesto(60, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRiduzioni,8));
                            pdf.AggiuntiTesto(18, 11, formattavalore(dettaglio.TFRDatiRiepilogativiTotaleImponibile, 8));
                            pdf.AggiuntiTesto(28, 11, formattavalore(dettaglio.TFRDatiRiepilogativiImpostaComplessiva, 8));
                            pdf.AggiuntiTesto(39, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioniImposta, 8));
                            pdf.AggiuntiTesto(50, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioni200308, 8));
                            pdf.AggiuntiTesto(61, 11, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec,8));
                            pdf.AggiuntiTesto(18, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese,8));
                            pdf.AggiuntiTesto(28, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenute,8));
                            pdf.AggiuntiTesto(39, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteSospese,8));
                            pdf.AggiuntiTesto(50, 14, formattavalore(dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                            pdf.AggiuntiTesto(61, 14, formattavalore(dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                            pdf.AggiuntiTesto(18, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensaz332003, 8));
                            pdf.AggiuntiTesto(28, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensazPost2007, 8));
                            pdf.AggiuntiTesto(39, 17, formattavalore(dettaglio.TFRDatiRiepilogativiRivalAssoggettate, 8));
                            // The one-character code at 49 sits directly before the amount at 50.
                            pdf.AggiuntiTesto(49, 17, formattavalore(dettaglio.DetassazioneTFSCodDetr, 1));
                            pdf.AggiuntiTesto(50, 17, formattavalore(dettaglio.DetassazioneTFSAnno, 8));
                            pdf.AggiuntiTesto(61, 17, formattavalore(dettaglio.DetassazioneTFSTotale, 8));
                            pdf.AggiuntiTesto(17, 21, dettaglio.CodiceFiscaleDipendenteDeceduto);
                            pdf.AggiuntiTesto(38, 21, dettaglio.CodiceFiscaleAventeDiritto);
                            pdf.AggiuntiTesto(61, 21, formattavalore(dettaglio.QuotaSpettanteIndennitaErogate, 8));
                            pdf.AggiuntiTesto(17, 24, formattavalore(dettaglio.ImpostaSostitutivaSaldo, 8));

                            // Ends page eight; the ninth and last page of the row starts here.
                            pdf.NuovaPagina();

                            // Page nine always gets the header. Only on the row with Rigo 1 does
                            // it also get the annotation codes, so the other rows still include
                            // this page with just the header.
                            pdf.AggiuntiTesto(16, 3, percipente.CodiceFiscale);
                            pdf.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                            // Annotations are fetched per header with provider.GetAnnotazioni on
                            // the Rigo 1 row only, so they print once per enabled copy pass. With
                            // all three passes enabled, the same call runs three times for one
                            // header.
                            if (dettaglio.Rigo==1)
                            {
                                ObservableCollection<Annotazioni770> ann = provider.GetAnnotazioni(progressivo.Id);
                                // i1 numbers the annotations from 1 and chooses each one's slot.
                                // riga comes from the switch on i1 % 20, and colonna from which
                                // range i1 falls in.
                                int i1 = 1;
                                int riga = 0;
                                foreach (var annotazione in ann)
                                {
                                    // Slot map: i1 % 20 values 1 to 19 give 19, 22, 25, 27, 30,
                                    // and so on up to 68, while 0 gives 17. So the first 19
                                    // annotations take 19 through 68, and the 20th takes 17 at the
                                    // start of the next group.
                                    switch (i1 % 20)
                                    {
                                        case 0:
                                            riga = 17;
                                            break;
                                        case 1:
                                            riga = 19;
                                            break;
                                        case 2:
                                            riga = 22;
                                            break;
                                        case 3:
                                            riga = 25;
                                            break;
                                        case 4:
                                            riga = 27;
                                            break;
                                        case 5:
                                            riga = 30;
                                            break;
                                        case 6:
                                            riga = 33;
                                            break;
                                        case 7:
                                            riga = 36;
                                            break;
                                        case 8:
                                            riga = 38;
                                            break;
                                        case 9:
                                            riga = 41;
                                            break;
                                        case 10:
                                            riga = 43;
                                            break;
                                        case 11:
                                            riga = 46;
                                            break;
                                        case 12:
                                            riga = 49;
                                            break;
                                        case 13:
                                            riga = 52;
                                            break;
                                        case 14:
                                            riga = 55;
                                            break;
                                        case 15:
                                            riga = 57;
                                            break;
                                        case 16:
                                            riga = 60;
                                            break;
                                        case 17:
                                            riga = 63;
                                            break;
                                        case 18:
                                            riga = 65;
                                            break;
                                        case 19:
                                            riga = 68;
                                            break;
                                    }
                                    // Groups: i1 from 1 to 19 uses 6, 20 to 39 uses 8, and 40 and
                                    // above uses 10. Example: the 21st annotation gives i1 % 20 =
                                    // 1, so riga 19 and colonna 8. riga is passed as the first
                                    // AggiuntiTesto argument and colonna as the second.
                                    int colonna = 0;
                                    if (i1 < 20)
                                        colonna = 6;
                                    if (i1> 19 && i1 < 40)
                                        colonna = 8;
                                    if (i1 > 39)
                                        colonna = 10;

                                    // Only the annotation code is printed, not bridator description.
                                    pdf.AggiuntiTesto(riga, colonna, annotazione.Codice);

                                    // Advances the counter after writing, so the next annotation
                                    // gets the next slot.
                                    i1++;

                                }
                            }

                            // The nine pages of this row are appended right after its registry
                            // page, if it had one. In double-sided mode a VUOTA page follows, so
                            // every detail document is followed by one filler page.
                            output.AggiungiPdf(pdf.StreamPdf());
                            if (swFronteRetroCUD)
                                output.AggiungiPdf(vuota.StreamPdf());
                        }
                    }
                }



                

                // LAVORO AUTONOMO
                if (swCULA)
                {
                    // Replaced by the out parameters of GetDatiStampaLA below.
                    ObservableCollection<Latestata770> latestata = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ladettaglio = new ObservableCollection<Ladettaglio770>();

                    // Progress text for the self-employed section: the company name followed by a
                    // fixed loading message.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";

                    // Called once per company iteration, with AziendaStampa and AnnoRedditi rather
                    // than the current company; the rows are narrowed to aziendadastampare.Id
                    // below. A null or empty header list skips the whole section for this company.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out latestata, out ladettaglio);
                    if (latestata != null && latestata.Count > 0)
                        foreach (var progressivo in latestata.Where(k => k.IdAzienda == aziendadastampare.Id).OrderBy(k => k.Cognome))
                        {
                            // The recipient is loaded for every header here, with no reuse as in
                            // the employee section. It replaces whatever percipente held from the
                            // employee section.
                            percipente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);

                            // Detail rows of this header, in Rigo order. Unlike the employee
                            // section there are no copy passes and no VUOTA padding.
                            foreach (var dettaglio in ladettaglio.Where(k=>k.IdLatestata770==progressivo.Id).OrderBy(k=>k.Rigo))
                            {
                                if (dettaglio.Rigo == 1)
                                {
                                    // The special categories are attached to the recipient just
                                    // before bridator registry page is built, since that page is where
                                    // they are printed.
                                    percipente.CategorieParticolari = provider.GetCategorieParticolari(progressivo.Id);
                                    // The registry page gets an empty label and a null header,
                                    // unlike the employee call, which passes the pass label and
                                    // the header. azienda is the one loaded for this company
                                    // above.
                                    output.AggiungiPdf(AnagraficaCU(string.Empty, anno, azienda, null, percipente));
                                }

                                // StampaCULA2021 builds the pages for one row, with false as its
                                // third argument. Its StreamPdf is appended directly after the
                                // registry page, or after the previous row.
                                output.AggiungiPdf(StampaCULA2021(percipente, dettaglio, false).StreamPdf());

                            }

                        }
                }




            }




            // The merged document holds every page appended for all companies. Nothing was
            // appended if no company matched or no flag produced output.
            return output;
        }

        #endregion


    }
}
