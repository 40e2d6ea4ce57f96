/*
 * Fills year-specific PDF form templates for the SX and SS sections of an annual declaration and
 * appends the filled pages to a shared MergePdf that the caller owns. Each method loads a template
 * through ClonePdf, using a section prefix plus AnnoModello as the name. It then writes text at
 * (column, row) positions with AggiuntiTesto and hands the result to the merge with StreamPdf and
 * AggiungiPdf. All text must be written before a clone is streamed, and pages land in the merge in
 * call order. stampaSX spreads its detail rows over as many pages as needed, while the two SS
 * methods produce one two-page clone per entry. Besides their arguments, they read AnnoModello,
 * AnnoRedditi, AnnoAttuale and provider from the view model.
 */
namespace DichiarazioniAnnuali.VVModel
{
    using System.Collections.ObjectModel;
    using System.Linq;
    using LibreriaPDF;
    using GestioneAnagrafica.Model;
    using Libreria;
    using DichiarazioniAnnuali.DataAccess;
    using DichiarazioniAnnuali.Model;

    public partial class DichiarazioniAnnualiVVM
    {
        /// <summary>
        /// Writes the header totals from testatasx and the detail rows from righisx. The totals go
        /// only on the first page. The detail rows are paged 24 per page, and every page is stamped
        /// with the company tax code and its own page number. A page is flushed to pdf when it
        /// fills up, and once more at the end.
        /// </summary>
        private void stampaSX(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
        {         
            // The template is chosen by model year, so every year needs bridator own "QUADROSX"
            // template with this field layout.
            ClonePdf clone = new LibreriaPDF.ClonePdf("QUADROSX"+this.AnnoModello.ToString());
            // Page number printed on each SX page. It starts at 1 and is incremented only when a
            // continuation page is created.
            int progrsx = 1;
            // The tax code and page number are written again on every continuation page at the top
            // of the refill block, so any change to these two calls must also be made there.
            clone.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            clone.AggiuntiTesto(58, 10, scrivalternato(progrsx.ToString(), 2));
            // The header totals are written only to the first clone. Continuation pages carry only
            // the tax code, the page number and detail rows.
            clone.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
            clone.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
            clone.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
            clone.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
            clone.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
            // Rows 20, 22 and 23 use the same columns 23 to 64 as the detail rows, each column
            // with its own three trailing AggiuntiTesto arguments. The detail loop repeats the
            // positions and arguments of rows 22 and 23, so moving a column here means changing
            // the loop as well.
            clone.AggiuntiTesto(23, 20, formattavalore(testatasx.SX004002, 8), 2, 0, false);
            clone.AggiuntiTesto(31, 20, formattavalore(testatasx.SX004003, 8), 2, 0, false);
            clone.AggiuntiTesto(39, 20, formattavalore(testatasx.SX004004, 8), 3, 0, false);
            clone.AggiuntiTesto(48, 20, formattavalore(testatasx.SX004005, 8), -2, 0, false);
            clone.AggiuntiTesto(56, 20, formattavalore(testatasx.SX004006, 8), -3, 0, false);
            clone.AggiuntiTesto(64, 20, formattavalore(testatasx.SX004007, 8), -2, 0, false);
            clone.AggiuntiTesto(23, 22, formattavalore(testatasx.SX005002, 8), 2, 0, false);
            clone.AggiuntiTesto(31, 22, formattavalore(testatasx.SX005003, 8), 2, 0, false);
            clone.AggiuntiTesto(39, 22, formattavalore(testatasx.SX005004, 8), 3, 0, false);
            clone.AggiuntiTesto(48, 22, formattavalore(testatasx.SX005005, 8), -3, 0, false);
            clone.AggiuntiTesto(56, 22, formattavalore(testatasx.SX005006, 8), -3, 0, false);
            clone.AggiuntiTesto(64, 22, formattavalore(testatasx.SX005007, 8), -2, 0, false);
            clone.AggiuntiTesto(23, 23, formattavalore(testatasx.SX006002, 8), 2, 0, false);
            clone.AggiuntiTesto(31, 23, formattavalore(testatasx.SX006003, 8), 2, 0, false);
            clone.AggiuntiTesto(39, 23, formattavalore(testatasx.SX006004, 8), 3, 0, false);
            clone.AggiuntiTesto(48, 23, formattavalore(testatasx.SX006005, 8), -3, 0, false);
            clone.AggiuntiTesto(56, 23, formattavalore(testatasx.SX006006, 8), -3, 0, false);
            clone.AggiuntiTesto(64, 23, formattavalore(testatasx.SX006007, 8), -2, 0, false);
            // Row 49 calls formattavalore without a width argument, unlike every other amount in
            // this method.
            clone.AggiuntiTesto(25, 49, formattavalore(testatasx.SX031001));
            clone.AggiuntiTesto(34, 49, formattavalore(testatasx.SX031002));
            clone.AggiuntiTesto(43, 49, formattavalore(testatasx.SX031003));
            // Rows 51 and 53 hold only two amounts each, at columns 54 and 64, with the same
            // trailing arguments in both rows.
            clone.AggiuntiTesto(54, 51, formattavalore(testatasx.SX032001, 8), 2, 0, false);
            clone.AggiuntiTesto(64, 51, formattavalore(testatasx.SX032002, 8), -3, 0, false);
            clone.AggiuntiTesto(54, 53, formattavalore(testatasx.SX033001, 8), 2, 0, false);
            clone.AggiuntiTesto(64, 53, formattavalore(testatasx.SX033002, 8), -3, 0, false);
            clone.AggiuntiTesto(31, 55, formattavalore(testatasx.SX035001, 8));
            clone.AggiuntiTesto(42, 55, formattavalore(testatasx.SX035002, 8));
            clone.AggiuntiTesto(63, 55, formattavalore(testatasx.SX035003, 8));
            clone.AggiuntiTesto(31, 57, formattavalore(testatasx.SX037001, 8));
            clone.AggiuntiTesto(42, 57, formattavalore(testatasx.SX037002, 8));
            clone.AggiuntiTesto(52, 57, formattavalore(testatasx.SX037003, 8));
            clone.AggiuntiTesto(63, 57, formattavalore(testatasx.SX037004, 8));
            clone.AggiuntiTesto(31, 59, formattavalore(testatasx.SX037005, 8));
            clone.AggiuntiTesto(42, 59, formattavalore(testatasx.SX037006, 8));
            clone.AggiuntiTesto(31, 61, formattavalore(testatasx.SX038001, 8));
            clone.AggiuntiTesto(42, 61, formattavalore(testatasx.SX038002, 8));
            clone.AggiuntiTesto(31, 63, formattavalore(testatasx.SX039001, 8));
            clone.AggiuntiTesto(42, 63, formattavalore(testatasx.SX039002, 8));
            clone.AggiuntiTesto(31, 65, formattavalore(testatasx.SX040001, 8));
            clone.AggiuntiTesto(42, 65, formattavalore(testatasx.SX040002, 8));
            clone.AggiuntiTesto(52, 65, formattavalore(testatasx.SX040003, 8));
            // The SX047 amounts on row 67 are written only when AnnoRedditi is at least
            // AnnoAttuale. Otherwise row 67 stays as the template has it.
            if (this.AnnoRedditi >= AnnoAttuale)
            { 
                clone.AggiuntiTesto(31, 67, formattavalore(testatasx.SX047001, 8));
                clone.AggiuntiTesto(42, 67, formattavalore(testatasx.SX047002, 8));
                clone.AggiuntiTesto(52, 67, formattavalore(testatasx.SX047003, 8));
                clone.AggiuntiTesto(63, 67, formattavalore(testatasx.SX047004, 8));
            }
            // 1-based slot of the next detail row on the current page. Detail rows go to form row
            // 23 + riga, so slot 1 is row 24 and slot 24 is row 47.
            int riga = 1;
            // righisx must not be null, because foreach over null throws NullReferenceException.
            // An empty collection gives a single page with the header only.
            foreach (Dettagliosx dettaglio in righisx)
            {
                // Colonna1 is written as it is, without formattavalore. Only columns 2 to 7 are
                // formatted as amounts.
                clone.AggiuntiTesto(18, 23 + riga, dettaglio.Colonna1);
                clone.AggiuntiTesto(23, 23 + riga, formattavalore(dettaglio.Colonna2, 8), 2, 0, false);
                clone.AggiuntiTesto(31, 23 + riga, formattavalore(dettaglio.Colonna3, 8), 2, 0, false);
                clone.AggiuntiTesto(39, 23 + riga, formattavalore(dettaglio.Colonna4, 8), 3, 0, false);
                clone.AggiuntiTesto(48, 23 + riga, formattavalore(dettaglio.Colonna5, 8), -3, 0, false);
                clone.AggiuntiTesto(56, 23 + riga, formattavalore(dettaglio.Colonna6, 8), -3, 0, false);
                clone.AggiuntiTesto(64, 23 + riga, formattavalore(dettaglio.Colonna7, 8), -2, 0, false);
                // The counter is increased before the check, so it reaches 25 right after the 24th
                // row is written. Example: with 30 details, page 1 takes 24 rows, progrsx becomes
                // 2, and the last 6 go to rows 24 to 29 of page 2.
                riga++;
                if (riga == 25)
                {
                    // The page must be streamed into the merged document before the clone variable
                    // is replaced, or bridator contents are lost.
                    pdf.AggiungiPdf(clone.StreamPdf());
                    // A continuation page is a fresh clone of the same template. None of the
                    // header totals written above are copied onto it.
                    clone = new LibreriaPDF.ClonePdf("QUADROSX" + this.AnnoModello.ToString());
                    progrsx++;
                    clone.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                    clone.AggiuntiTesto(58, 10, scrivalternato(progrsx.ToString(), 2));
                    // The slot is reset so that the next detail row goes back to form row 24 on
                    // the new page.
                    riga = 1;
                }
            }
            // Flushes the last page. This is the partly filled final page, or the first and only
            // page when there are no details.
            pdf.AggiungiPdf(clone.StreamPdf());
        }

        /// <summary>
        /// Prints one two-page SS form per entry in datiss. Each clone is filled page one then page
        /// two and streamed as a unit. A null or empty collection returns before any template is
        /// loaded, so no SS pages are added.
        /// </summary>
        private void stampaSS2013(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadross> datiss)
        {
            if (datiss == null || datiss.Count == 0) return;
            // The order of entries here is the order of their forms in the merged PDF. With the
            // default comparer, entries whose IdEstinto is null sort before the rest. The printed
            // progressive comes from ss.Progressivo, not from the position in this loop.
            foreach (Quadross ss in datiss.OrderBy(x => x.IdEstinto))
            {
                // Each entry gets bridator own clone of the template, and the template's two pages are
                // filled separately.
                ClonePdf clone = new LibreriaPDF.ClonePdf("QUADROSS" + this.AnnoModello.ToString());
                clone.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // On this template the progressive sits at column 57, not at column 58 as on the
                // SX form.
                clone.AggiuntiTesto(57, 10, scrivalternato(ss.Progressivo.ToString(), 2));
                // The second tax code is looked up through provider only for entries with an
                // IdEstinto, so there is one lookup per such entry. For the others the field is
                // left blank.
                if (ss.IdEstinto != null)
                    clone.AggiuntiTesto(53, 12, provider.GetCodiceFiscaleEstinto(ss.IdEstinto));
                // Page one is a grid of amounts at columns 17, 28, 39, 50 and 61 on rows 16 to 35,
                // all formatted with width 8.
                clone.AggiuntiTesto(17, 16, formattavalore(ss.RitenuteIrpef, 8));
                clone.AggiuntiTesto(28, 16, formattavalore(ss.RitenuteIrpefSospese, 8));
                clone.AggiuntiTesto(39, 16, formattavalore(ss.CreditiRecuperati, 8));
                clone.AggiuntiTesto(50, 16, formattavalore(ss.AddizionaleRegionaleAnnoPrec, 8));
                clone.AggiuntiTesto(61, 16, formattavalore(ss.AddizionaleRegionaleRapportiCessati, 8));
                clone.AggiuntiTesto(17, 19, formattavalore(ss.AddizionaleRegionaleSospesa, 8));
                clone.AggiuntiTesto(28, 19, formattavalore(ss.IrpefPost2802, 8));
                clone.AggiuntiTesto(39, 19, formattavalore(ss.AddizionaleComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(50, 19, formattavalore(ss.AddizionaleComunaleAcconto, 8));
                clone.AggiuntiTesto(61, 19, formattavalore(ss.AddizionaleComunaleRapportiCessati, 8));
                clone.AggiuntiTesto(17, 22, formattavalore(ss.AddizionaleComunaleSaldoSospesa, 8));
                clone.AggiuntiTesto(28, 22, formattavalore(ss.AddizionaleComunaleAccontoSospesa, 8));
                clone.AggiuntiTesto(39, 22, formattavalore(ss.ContributoSolidarieta, 8));
                clone.AggiuntiTesto(50, 22, formattavalore(ss.ContributoSolidarietaSospesa, 8));
                clone.AggiuntiTesto(17, 25, formattavalore(ss.RitenuteOperate, 8));
                clone.AggiuntiTesto(28, 25, formattavalore(ss.RitenuteSospese, 8));
                clone.AggiuntiTesto(17, 29, formattavalore(ss.RitenuteIrpefImposta, 8));
                clone.AggiuntiTesto(28, 29, formattavalore(ss.AddizionaleRegionaleImposta, 8));
                clone.AggiuntiTesto(39, 29, formattavalore(ss.RitenuteIrpefImpostaSospese, 8));
                clone.AggiuntiTesto(50, 29, formattavalore(ss.AddizionaleRegionaleImpostaSospese, 8));
                clone.AggiuntiTesto(17, 32, formattavalore(ss.RitenuteOperateTassazioneSeparata, 8));
                clone.AggiuntiTesto(28, 32, formattavalore(ss.RitenuteSospeseTassazioneSeparata, 8));
                clone.AggiuntiTesto(17, 35, formattavalore(ss.RitenuteOperateTFR, 8));
                clone.AggiuntiTesto(28, 35, formattavalore(ss.RitenuteSospeseTFR, 8));
                // The AF rows use columns 17/28/39/50 in pairs, with each amount followed by bridator
                // related Interessi amount.
                clone.AggiuntiTesto(17, 38, formattavalore(ss.AFSaldoIRPEFAnnoPrecedente, 8));
                clone.AggiuntiTesto(28, 38, formattavalore(ss.AFSaldoIRPEFAnnoPrecedenteInteressi, 8));
                clone.AggiuntiTesto(39, 38, formattavalore(ss.AFPrimoAccontoIRPEF, 8));
                clone.AggiuntiTesto(50, 38, formattavalore(ss.AFPrimoAccontoIRPEFInteressi, 8));
                clone.AggiuntiTesto(17, 41, formattavalore(ss.AFAddizionaleRegionaleAnnoPrecedente, 8));
                clone.AggiuntiTesto(28, 41, formattavalore(ss.AFAddizionaleRegionaleAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(17, 44, formattavalore(ss.AFSaldoAddComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(28, 44, formattavalore(ss.AFSaldoAddComunaleAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(39, 44, formattavalore(ss.AFAddizionaleComunale, 8));
                clone.AggiuntiTesto(50, 44, formattavalore(ss.AFAddizionaleComunaleInteressi, 8));
                clone.AggiuntiTesto(17, 47, formattavalore(ss.AFSecondoAccontoIRPEF, 8));
                clone.AggiuntiTesto(28, 47, formattavalore(ss.AFSecondoAccontoIRPEFInteressi, 8));
                clone.AggiuntiTesto(39, 47, formattavalore(ss.AFAccontoTassSeparata, 8));
                clone.AggiuntiTesto(50, 47, formattavalore(ss.AFAccontoTassSeparataInteressi, 8));
                clone.AggiuntiTesto(17, 50, formattavalore(ss.AFImpostaPremi, 8));
                clone.AggiuntiTesto(28, 50, formattavalore(ss.AFImpostaPremiInteressi, 8));
                clone.AggiuntiTesto(39, 50, formattavalore(ss.AFCedolareSeccaAnnoPrec, 8));
                clone.AggiuntiTesto(50, 50, formattavalore(ss.AFCedolareSeccaAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(17, 53, formattavalore(ss.AFCedolareSeccaPrimaRata, 8));
                clone.AggiuntiTesto(28, 53, formattavalore(ss.AFCedolareSeccaPrimaRataInteressi, 8));
                clone.AggiuntiTesto(39, 53, formattavalore(ss.AFContributoSolidarieta, 8));
                clone.AggiuntiTesto(50, 53, formattavalore(ss.AFContributoSolidarietaInteressi, 8));
                clone.AggiuntiTesto(17, 56, formattavalore(ss.AFSecondaRataCedolareSecca, 8));
                clone.AggiuntiTesto(28, 56, formattavalore(ss.AFSecondaRataCedolareSeccaInteressi, 8));
                // Every write after this call lands on the template's second page. Moving any
                // page-one field below it would print that field on the wrong page.
                clone.NuovaPagina();
                // On page two the tax code is written as a plain string without scrivalternato, at
                // (16,3). The progressive goes at (68,3).
                clone.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                clone.AggiuntiTesto(68, 3, scrivalternato(ss.Progressivo.ToString(), 2));
                // Page two: the LA rows 7 and 10 come first, then the OS rows 13, 17, 20 and 24.
                clone.AggiuntiTesto(17, 7, formattavalore(ss.LARitenuteAcconto, 8));
                clone.AggiuntiTesto(28, 7, formattavalore(ss.LARitenuteImposta, 8));
                clone.AggiuntiTesto(39, 7, formattavalore(ss.LARitenuteSospese, 8));
                clone.AggiuntiTesto(17, 10, formattavalore(ss.LAAddizionaleRegionaleAcconto, 8));
                clone.AggiuntiTesto(28, 10, formattavalore(ss.LAAddizionaleRegionaleImposta, 8));
                clone.AggiuntiTesto(39, 10, formattavalore(ss.LAAddizionaleRegionaleSospesa, 8));
                clone.AggiuntiTesto(17, 13, formattavalore(ss.OSAddizRegionaleAnnoPrecNonTratt, 8));
                clone.AggiuntiTesto(28, 13, formattavalore(ss.OSAddizComSaldoAnnoPrecNonTratt, 8));
                clone.AggiuntiTesto(39, 13, formattavalore(ss.OSAddizionaleComunaleAcconto, 8));
                clone.AggiuntiTesto(17, 17, formattavalore(ss.OSSaldoIRPEFAnnoPrec, 8));
                clone.AggiuntiTesto(28, 17, formattavalore(ss.OSPrimoAccontoIRPEF, 8));
                clone.AggiuntiTesto(39, 17, formattavalore(ss.OSAddizionaleRegionaleAnnoPrec, 8));
                clone.AggiuntiTesto(50, 17, formattavalore(ss.OSSaldoAddizComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(17, 20, formattavalore(ss.OSAccontoAddizComunale, 8));
                clone.AggiuntiTesto(28, 20, formattavalore(ss.OSSecondoAccontoIRPEF, 8));
                clone.AggiuntiTesto(39, 20, formattavalore(ss.OSAccontoTassazioneSeparata, 8));
                clone.AggiuntiTesto(50, 20, formattavalore(ss.OSImpostaSostitutivaPremi, 8));
                clone.AggiuntiTesto(17, 24, formattavalore(ss.OSCedolareSeccaAnnoPrec, 8));
                clone.AggiuntiTesto(28, 24, formattavalore(ss.OSPrimaRataCedolareSecca, 8));
                clone.AggiuntiTesto(39, 24, formattavalore(ss.OSSecondaRataCedolareSecca, 8));
                clone.AggiuntiTesto(50, 24, formattavalore(ss.OSContributoSolidarieta, 8));
                // The clone is streamed only after both pages are filled, so each entry adds its
                // own two pages to pdf in sorted order.
                pdf.AggiungiPdf(clone.StreamPdf());
            }
        }

        /// <summary>
        /// Matches stampaSS2013 in its header fields and all of page one. Page two differs: it adds
        /// an LA row on row 13 and moves the OS rows down by three. The template name is built the
        /// same way, so the layout of the template loaded for AnnoModello must match whichever of
        /// the two methods is called.
        /// </summary>
        private void stampaSS2014(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadross> datiss)
        {
            // A null or empty collection adds nothing to pdf, as in stampaSS2013.
            if (datiss == null || datiss.Count == 0) return;
            // Entries are sorted by IdEstinto, with null ones first, and their forms follow in
            // that order.
            foreach (Quadross ss in datiss.OrderBy(x => x.IdEstinto))
            {
                ClonePdf clone = new LibreriaPDF.ClonePdf("QUADROSS" + this.AnnoModello.ToString());
                clone.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                clone.AggiuntiTesto(57, 10, scrivalternato(ss.Progressivo.ToString(), 2));
                // The second tax code is written only for entries that have an IdEstinto, through
                // one provider lookup each.
                if (ss.IdEstinto != null)
                    clone.AggiuntiTesto(53, 12, provider.GetCodiceFiscaleEstinto(ss.IdEstinto));
                clone.AggiuntiTesto(17, 16, formattavalore(ss.RitenuteIrpef, 8));
                clone.AggiuntiTesto(28, 16, formattavalore(ss.RitenuteIrpefSospese, 8));
                clone.AggiuntiTesto(39, 16, formattavalore(ss.CreditiRecuperati, 8));
                clone.AggiuntiTesto(50, 16, formattavalore(ss.AddizionaleRegionaleAnnoPrec, 8));
                clone.AggiuntiTesto(61, 16, formattavalore(ss.AddizionaleRegionaleRapportiCessati, 8));
                clone.AggiuntiTesto(17, 19, formattavalore(ss.AddizionaleRegionaleSospesa, 8));
                clone.AggiuntiTesto(28, 19, formattavalore(ss.IrpefPost2802, 8));
                clone.AggiuntiTesto(39, 19, formattavalore(ss.AddizionaleComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(50, 19, formattavalore(ss.AddizionaleComunaleAcconto, 8));
                clone.AggiuntiTesto(61, 19, formattavalore(ss.AddizionaleComunaleRapportiCessati, 8));
                clone.AggiuntiTesto(17, 22, formattavalore(ss.AddizionaleComunaleSaldoSospesa, 8));
                clone.AggiuntiTesto(28, 22, formattavalore(ss.AddizionaleComunaleAccontoSospesa, 8));
                clone.AggiuntiTesto(39, 22, formattavalore(ss.ContributoSolidarieta, 8));
                clone.AggiuntiTesto(50, 22, formattavalore(ss.ContributoSolidarietaSospesa, 8));
                clone.AggiuntiTesto(17, 25, formattavalore(ss.RitenuteOperate, 8));
                clone.AggiuntiTesto(28, 25, formattavalore(ss.RitenuteSospese, 8));
                clone.AggiuntiTesto(17, 29, formattavalore(ss.RitenuteIrpefImposta, 8));
                clone.AggiuntiTesto(28, 29, formattavalore(ss.AddizionaleRegionaleImposta, 8));
                clone.AggiuntiTesto(39, 29, formattavalore(ss.RitenuteIrpefImpostaSospese, 8));
                clone.AggiuntiTesto(50, 29, formattavalore(ss.AddizionaleRegionaleImpostaSospese, 8));
                clone.AggiuntiTesto(17, 32, formattavalore(ss.RitenuteOperateTassazioneSeparata, 8));
                clone.AggiuntiTesto(28, 32, formattavalore(ss.RitenuteSospeseTassazioneSeparata, 8));
                clone.AggiuntiTesto(17, 35, formattavalore(ss.RitenuteOperateTFR, 8));
                clone.AggiuntiTesto(28, 35, formattavalore(ss.RitenuteSospeseTFR, 8));
                clone.AggiuntiTesto(17, 38, formattavalore(ss.AFSaldoIRPEFAnnoPrecedente, 8));
                clone.AggiuntiTesto(28, 38, formattavalore(ss.AFSaldoIRPEFAnnoPrecedenteInteressi, 8));
                clone.AggiuntiTesto(39, 38, formattavalore(ss.AFPrimoAccontoIRPEF, 8));
                clone.AggiuntiTesto(50, 38, formattavalore(ss.AFPrimoAccontoIRPEFInteressi, 8));
                clone.AggiuntiTesto(17, 41, formattavalore(ss.AFAddizionaleRegionaleAnnoPrecedente, 8));
                clone.AggiuntiTesto(28, 41, formattavalore(ss.AFAddizionaleRegionaleAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(17, 44, formattavalore(ss.AFSaldoAddComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(28, 44, formattavalore(ss.AFSaldoAddComunaleAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(39, 44, formattavalore(ss.AFAddizionaleComunale, 8));
                clone.AggiuntiTesto(50, 44, formattavalore(ss.AFAddizionaleComunaleInteressi, 8));
                clone.AggiuntiTesto(17, 47, formattavalore(ss.AFSecondoAccontoIRPEF, 8));
                clone.AggiuntiTesto(28, 47, formattavalore(ss.AFSecondoAccontoIRPEFInteressi, 8));
                clone.AggiuntiTesto(39, 47, formattavalore(ss.AFAccontoTassSeparata, 8));
                clone.AggiuntiTesto(50, 47, formattavalore(ss.AFAccontoTassSeparataInteressi, 8));
                clone.AggiuntiTesto(17, 50, formattavalore(ss.AFImpostaPremi, 8));
                clone.AggiuntiTesto(28, 50, formattavalore(ss.AFImpostaPremiInteressi, 8));
                clone.AggiuntiTesto(39, 50, formattavalore(ss.AFCedolareSeccaAnnoPrec, 8));
                clone.AggiuntiTesto(50, 50, formattavalore(ss.AFCedolareSeccaAnnoPrecInteressi, 8));
                clone.AggiuntiTesto(17, 53, formattavalore(ss.AFCedolareSeccaPrimaRata, 8));
                clone.AggiuntiTesto(28, 53, formattavalore(ss.AFCedolareSeccaPrimaRataInteressi, 8));
                clone.AggiuntiTesto(39, 53, formattavalore(ss.AFContributoSolidarieta, 8));
                clone.AggiuntiTesto(50, 53, formattavalore(ss.AFContributoSolidarietaInteressi, 8));
                clone.AggiuntiTesto(17, 56, formattavalore(ss.AFSecondaRataCedolareSecca, 8));
                clone.AggiuntiTesto(28, 56, formattavalore(ss.AFSecondaRataCedolareSeccaInteressi, 8));
                // Every write after this call lands on page two of the clone.
                clone.NuovaPagina();
                // As in stampaSS2013, page two takes the raw tax code and the progressive in the
                // same positions as there.
                clone.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                clone.AggiuntiTesto(68, 3, scrivalternato(ss.Progressivo.ToString(), 2));
                clone.AggiuntiTesto(17, 7, formattavalore(ss.LARitenuteAcconto, 8));
                clone.AggiuntiTesto(28, 7, formattavalore(ss.LARitenuteImposta, 8));
                clone.AggiuntiTesto(39, 7, formattavalore(ss.LARitenuteSospese, 8));
                clone.AggiuntiTesto(17, 10, formattavalore(ss.LAAddizionaleRegionaleAcconto, 8));
                clone.AggiuntiTesto(28, 10, formattavalore(ss.LAAddizionaleRegionaleImposta, 8));
                clone.AggiuntiTesto(39, 10, formattavalore(ss.LAAddizionaleRegionaleSospesa, 8));
                // This LA row on row 13 is the line that page two of stampaSS2013 does not have.
                clone.AggiuntiTesto(17, 13, formattavalore(ss.LAAddizionaleComunaleAcconto, 8));
                clone.AggiuntiTesto(28, 13, formattavalore(ss.LAAddizionaleComunaleImposta, 8));
                clone.AggiuntiTesto(39, 13, formattavalore(ss.LAAddizionaleComunaleSospesa, 8));
                // The OS rows sit three lines lower than in stampaSS2013 (16, 20, 23 and 27
                // instead of 13, 17, 20 and 24) to make room for the extra row.
                clone.AggiuntiTesto(17, 16, formattavalore(ss.OSAddizRegionaleAnnoPrecNonTratt, 8));
                clone.AggiuntiTesto(28, 16, formattavalore(ss.OSAddizComSaldoAnnoPrecNonTratt, 8));
                clone.AggiuntiTesto(39, 16, formattavalore(ss.OSAddizionaleComunaleAcconto, 8));
                clone.AggiuntiTesto(17, 20, formattavalore(ss.OSSaldoIRPEFAnnoPrec, 8));
                clone.AggiuntiTesto(28, 20, formattavalore(ss.OSPrimoAccontoIRPEF, 8));
                clone.AggiuntiTesto(39, 20, formattavalore(ss.OSAddizionaleRegionaleAnnoPrec, 8));
                clone.AggiuntiTesto(50, 20, formattavalore(ss.OSSaldoAddizComunaleAnnoPrec, 8));
                clone.AggiuntiTesto(17, 23, formattavalore(ss.OSAccontoAddizComunale, 8));
                clone.AggiuntiTesto(28, 23, formattavalore(ss.OSSecondoAccontoIRPEF, 8));
                clone.AggiuntiTesto(39, 23, formattavalore(ss.OSAccontoTassazioneSeparata, 8));
                clone.AggiuntiTesto(50, 23, formattavalore(ss.OSImpostaSostitutivaPremi, 8));
                clone.AggiuntiTesto(17, 27, formattavalore(ss.OSCedolareSeccaAnnoPrec, 8));
                clone.AggiuntiTesto(28, 27, formattavalore(ss.OSPrimaRataCedolareSecca, 8));
                clone.AggiuntiTesto(39, 27, formattavalore(ss.OSSecondaRataCedolareSecca, 8));
                clone.AggiuntiTesto(50, 27, formattavalore(ss.OSContributoSolidarieta, 8));
                // One merged section per entry, appended once both pages are written.
                pdf.AggiungiPdf(clone.StreamPdf());
            }
        }
    }
}
