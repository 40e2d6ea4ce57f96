/*
 * Builds the 2024 summary CU print as one merged PDF, returning null only when a file name was
 * passed and the provider found no LD headers. It picks the companies to walk: the selected one or
 * all of them, sorted by CodiceRapido or by RagionprineVane. A single provider call at the start
 * loads the headers, detail rows and notes. For each header it can print up to three labelled
 * copies of every detail row by filling the CUSINTETICA2024 template page by page, add a blank
 * page for two-sided printing, and add an 8 per mille page. When swCULA is set, each company's LA
 * rows are then loaded and appended through StampaCULA2024. A page counter shared across the loops
 * drives the padding, StringaStampa is rewritten at every stage, and nomefile names the output.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Properties;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.View;
using Libreria;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
        /// <summary>
        /// Private entry point for the summary print; callers get either a MergePdf opened on
        /// nomefile or null. A blank or whitespace argument keeps whatever nomefile already holds,
        /// so a caller that needs a specific file must pass it here. The pages come from the
        /// templates and from AnagraficaCU2024, PreparaNoteCUD and StampaCULA2024, and all data
        /// comes from provider.
        /// </summary>
        private LibreriaPDF.MergePdf StampaCUSintetica2024(string nomefilePDF)
        {
            // Only a non-blank name overwrites the nomefile field; null, empty or whitespace leave
            // the previous value, which is then the name given to MergePdf below.
            if (!string.IsNullOrWhiteSpace(nomefilePDF))
                nomefile = nomefilePDF;

            // The print year is fixed here and used for the template names and the anagrafica
            // page, e.g. "CUSINTETICA" + 2024 gives "CUSINTETICA2024"; the provider calls use the
            // AnnoRedditi property instead, so the two values are kept apart.
            int annoRedditi = 2024;
            // testata, dettaglio and annotazioni are passed as out arguments to GetDatiStampa
            // below, so the loops read whatever collections that call assigns.
            ObservableCollection<Ldtestata770> testata = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> dettaglio = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni = new ObservableCollection<Annotazioni770>();
            // Starts null and is assigned by one of the two branches that follow in every case.
            ObservableCollection<Aziende> aziendeDaElaborare = null;

            // With a company selected, only that company is walked; if its Id is not in
            // ListaAziende the collection is empty and the company loop does nothing. With none
            // selected, every company in ListaAziende is walked.
            if (AziendaStampa != null)
            {
                aziendeDaElaborare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
            {
                aziendeDaElaborare = new ObservableCollection<Aziende>(ListaAziende);
            }

            // "C" sorts companies by CodiceRapido; any other code sorts by RagionprineVane. Both
            // orderings build a new collection, so the selection made above is kept.
            if (OrdineStampaAziende.Codice == "C")
                aziendeDaElaborare = new ObservableCollection<Aziende>(aziendeDaElaborare.OrderBy(x => x.CodiceRapido));
            else
                aziendeDaElaborare = new ObservableCollection<Aziende>(aziendeDaElaborare.OrderBy(x => x.RagionprineVane));

            // StringaStampa is the progress text; it is reassigned at each stage below with the
            // company, person and copy label being printed.
            StringaStampa = "Caricamento dati...";
            // One provider call fetches the headers, detail rows and notes for the whole run,
            // filtered by the selected company, activity, employee and year. The LD loops below
            // only filter these collections in memory and never call back for them.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out testata,
                out dettaglio, out annotazioni);

            // Null is returned only when there are no headers and a file name was passed. With a
            // blank name and no headers the method goes on and can return a MergePdf with no
            // pages, or with only the LA pages.
            if (testata.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                return null;
            else
            {
                // Every page from every company, header and copy is appended to this single merged
                // document in the order it is produced.
                LibreriaPDF.MergePdf pdf = new LibreriaPDF.MergePdf(nomefile);

                // indice counts the pages emitted for the current header. Bridator only use is the
                // parity check that inserts a blank page for two-sided printing.
                int indice = 0;

                // Companies are printed in the order set above. Everything for one company, the LD
                // headers first and then the LA ones, is appended before the next company starts.
                foreach (Aziende aziendadastampare in aziendeDaElaborare)
                {
                    // Company data are read once per company and reused for every anagrafica page
                    // and 8 per mille page of that company.
                    AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                    PercipienteStampa percipiente = new PercipienteStampa();

                    // Reset for each company, so the first header of a company always reloads its
                    // person unless that header's IdAnagrafica is 0.
                    int idanagrafica = 0;

                    // Because && binds tighter than ||, this reads (swCULD && any copy flag) ||
                    // sw8PermilleCUD: with swCULD false and sw8PermilleCUD true the block still
                    // runs. Inside, each copy is gated only by its own flag, and the 8 per mille
                    // page only by sw8PermilleCUD.
                    if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD) || sw8PermilleCUD)
                    {
                        // Only headers with swDatoriLavoro set are printed, in Id order. The
                        // person cache below compares only with the previous header, so headers
                        // for the same person share a load only when they are adjacent: persons
                        // 10, 10, 11 need two loads, while persons 10, 11, 10 need three.
                        foreach (var progressivo in testata.Where(x => x.swDatoriLavoro).OrderBy(x => x.Id))
                        {
                            // The page counter restarts for each header. After padding, the count
                            // is even, so each later version pass effectively checks the parity of
                            // bridator own pages only.
                            indice = 0;

                            // idanagrafica starts at 0, so the first header always triggers a load
                            // unless bridator IdAnagrafica is 0. In that case the empty
                            // PercipienteStampa created above would be used.
                            if (progressivo.IdAnagrafica != idanagrafica)
                            {
                                // The cached id is updated before the load, so the following
                                // headers for the same person skip the provider call.
                                idanagrafica = progressivo.IdAnagrafica;
                                percipiente = provider.GetDatiAnagraficiPercipiente(idanagrafica, AnnoRedditi);
                            }

                            // The copy loop wraps the row loop, so all rows are printed for one
                            // copy before the next copy starts. With rows 1 and 2 and all three
                            // flags set, the order is original 1, original 2, copy 1, copy 2,
                            // employer copy 1, employer copy 2. Each pass starts again with the
                            // anagrafica page of row 1.
                            for (int modulo = 0; modulo < 3; modulo++)
                            {
                                // Detail rows belong to a header by sharing its Id and are printed
                                // in Rigo order; a header with no rows adds nothing for any of its
                                // copies.
                                foreach (var rigo in dettaglio.Where(x => x.Id == progressivo.Id).OrderBy(x => x.Rigo))
                                {
                                    string output = string.Empty;
                                    // elabora stays false when the flag for the current copy is
                                    // off, so that copy adds no pages and indice is unchanged.
                                    bool elabora = false;

                                    switch (modulo)
                                    {
                                        // Case 0 is the original, 1 the copy and 2 the employer's
                                        // copy, one per pass of the outer loop; the loop stops at
                                        // 3, so no other value reaches the switch.
                                        case 0:

                                            //Originale dipendente
                                            if (swOriginaleCUD)
                                            {
                                                elabora = true;
                                                // The three labels are padded with leading spaces to
                                                // different lengths and reach both the status text
                                                // and the anagrafica page.
                                                output = "  ORIGINALE PER IL DIPENDENTE";
                                            }

                                            break;
                                        case 1:

                                            //COPIA CU
                                            if (swCopiaCUD)
                                            {
                                                output = "                        COPIA";
                                                elabora = true;
                                            }

                                            break;
                                        case 2:

                                            //COPIA CU Datore di lavoro
                                            if (swCopiaDatoreCUD)
                                            {
                                                output = "COPIA PER IL DATORE DI LAVORO";
                                                elabora = true;
                                            }

                                            break;
                                    }

                                    if (elabora)
                                    {
                                        // The status text is the company name, a " | " separator,
                                        // surname and first name, then the copy label with its
                                        // leading spaces.
                                        StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " " + output;

                                        //Aggiunta pagina 1
                                        if (rigo.Rigo == 1)
                                        {
                                            // Only the row with Rigo 1 gets the anagrafica page.
                                            // The copy label reaches the output only through this
                                            // page and the status text, because the template pages
                                            // below never write it. A header whose rows start
                                            // above 1 gets no anagrafica page.
                                            pdf.AggiungiPdf(AnagraficaCU2024(output, annoRedditi, azienda, progressivo, percipiente));
                                            // The anagrafica page counts towards the parity check,
                                            // so row 1 adds seven pages when its notes do not
                                            // overflow: this one plus six template pages.
                                            indice++;
                                        }

                                        // A new clone of the year template is made for each row
                                        // and copy, so no text from a previous row carries over.
                                        // All six template pages are built on this clone and
                                        // appended together at the end of the row.
                                        LibreriaPDF.ClonePdf clone = new LibreriaPDF.ClonePdf("CUSINTETICA" + annoRedditi.ToString());

                                        clone.SpostamentoX = 4f;

                                        // Pages 1 to 5 repeat the person's fiscal code and the row
                                        // number in the same two header positions; page 6 repeats
                                        // only the fiscal code.
                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);

                                        clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Each AggiuntiTesto call gets two position numbers and
                                        // then the text. formattavalore turns each value into
                                        // text, and its second argument differs from box to box
                                        // (10, 8, 6, 3 or 1 on this page), so it must travel with
                                        // the field if a box is moved.
                                        clone.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                        clone.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                        clone.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                        clone.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                        clone.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                        clone.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                        clone.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));

                                        // Dates are written only when present. A value such as 5
                                        // March 2024 comes out as "05 03 2024" with the "dd MM
                                        // yyyy" format, and a null date leaves the box empty
                                        // instead of failing on the cast.
                                        if (rigo.DataInizioRapportoLavoro != null)
                                            clone.AggiuntiTesto(42, 13, ((DateTime)rigo.DataInizioRapportoLavoro).ToString("dd MM yyyy"));

                                        if (rigo.DataFineRapportoLavoro != null)
                                            clone.AggiuntiTesto(53, 13, ((DateTime)rigo.DataFineRapportoLavoro).ToString("dd MM yyyy"));

                                        // The flag goes through the single-argument overload of
                                        // formattavalore, while swPeriodiParticolari is already
                                        // text and is written as it is.
                                        clone.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                        clone.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);

                                        clone.AggiuntiTesto(18, 16, formattavalore(rigo.RedditiInFranchi, 10));

                                        clone.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpef, 8));
                                        clone.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionale, 8));

                                        clone.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                        clone.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                        clone.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));

                                        clone.AggiuntiTesto(18, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                        clone.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                        clone.AggiuntiTesto(50, 22, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                        clone.AggiuntiTesto(60, 22, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));

                                        // In the 730 boxes, the integrative and rectifying markers
                                        // use width 1 and the amounts beside them use width 8.
                                        clone.AggiuntiTesto(19, 25, formattavalore(rigo.Integrativo730, 1));
                                        clone.AggiuntiTesto(25, 25, formattavalore(rigo.sw730Rettificativo, 1));
                                        clone.AggiuntiTesto(31, 25, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                        clone.AggiuntiTesto(41, 25, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                        clone.AggiuntiTesto(51, 25, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                        clone.AggiuntiTesto(60, 25, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));

                                        clone.AggiuntiTesto(17, 28, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                        clone.AggiuntiTesto(26, 28, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                        clone.AggiuntiTesto(35, 28, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                        clone.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));

                                        clone.AggiuntiTesto(17, 31, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                        clone.AggiuntiTesto(26, 31, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                        clone.AggiuntiTesto(35, 31, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                        clone.AggiuntiTesto(45, 31, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                        clone.AggiuntiTesto(55, 31, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));

                                        clone.AggiuntiTesto(16, 33, formattavalore(rigo.AccontiSospesi, 8));
                                        clone.AggiuntiTesto(26, 33, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                        clone.AggiuntiTesto(35, 33, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));

                                        clone.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                        clone.AggiuntiTesto(28, 36, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                        clone.AggiuntiTesto(39, 36, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                        clone.AggiuntiTesto(49, 36, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));

                                        clone.AggiuntiTesto(17, 39, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                        clone.AggiuntiTesto(28, 39, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                        clone.AggiuntiTesto(39, 39, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                        clone.AggiuntiTesto(49, 39, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));

                                        clone.AggiuntiTesto(18, 42, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                        clone.AggiuntiTesto(32, 42, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                        clone.AggiuntiTesto(46, 42, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                        clone.AggiuntiTesto(60, 42, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));

                                        clone.AggiuntiTesto(18, 44, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                        clone.AggiuntiTesto(32, 44, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                        clone.AggiuntiTesto(46, 44, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                        clone.AggiuntiTesto(60, 44, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));

                                        // Charges 1 to 6 are laid out as code and amount pairs,
                                        // three pairs per row across two rows, with width 1 for
                                        // each code and width 8 for each amount.
                                        clone.AggiuntiTesto(16, 46, formattavalore(rigo.CodiceOnere1, 1));
                                        clone.AggiuntiTesto(21, 46, formattavalore(rigo.ImportoOnere1, 8));
                                        clone.AggiuntiTesto(31, 46, formattavalore(rigo.CodiceOnere2, 1));
                                        clone.AggiuntiTesto(36, 46, formattavalore(rigo.ImportoOnere2, 8));
                                        clone.AggiuntiTesto(46, 46, formattavalore(rigo.CodiceOnere3, 1));
                                        clone.AggiuntiTesto(51, 46, formattavalore(rigo.ImportoOnere3, 8));

                                        clone.AggiuntiTesto(16, 48, formattavalore(rigo.CodiceOnere4, 1));
                                        clone.AggiuntiTesto(21, 48, formattavalore(rigo.ImportoOnere4, 8));
                                        clone.AggiuntiTesto(31, 48, formattavalore(rigo.CodiceOnere5, 1));
                                        clone.AggiuntiTesto(36, 48, formattavalore(rigo.ImportoOnere5, 8));
                                        clone.AggiuntiTesto(46, 48, formattavalore(rigo.CodiceOnere6, 1));
                                        clone.AggiuntiTesto(51, 48, formattavalore(rigo.ImportoOnere6, 8));

                                        // Tax, deduction and credit totals are copied from the row
                                        // as stored; nothing is computed or cross-checked here.
                                        clone.AggiuntiTesto(18, 51, formattavalore(rigo.ImpostaLorda, 8));
                                        clone.AggiuntiTesto(32, 51, formattavalore(rigo.DetrazioniFamiliari, 8));
                                        clone.AggiuntiTesto(46, 51, formattavalore(rigo.DetrazioniLavoroDipendente, 8));

                                        clone.AggiuntiTesto(18, 53, formattavalore(rigo.DetrazioniOneri, 8));
                                        clone.AggiuntiTesto(32, 53, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                        clone.AggiuntiTesto(46, 53, formattavalore(rigo.CreditoPerCanoni, 8));
                                        clone.AggiuntiTesto(60, 53, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));

                                        clone.AggiuntiTesto(18, 55, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                        clone.AggiuntiTesto(32, 55, formattavalore(rigo.TotaleDetrazioni, 8));
                                        clone.AggiuntiTesto(46, 55, formattavalore(rigo.ImpostaNetta, 8));
                                        clone.AggiuntiTesto(60, 55, formattavalore(rigo.CreditoImpostaEstero, 8));

                                        clone.AggiuntiTesto(18, 57, formattavalore(rigo.CodiceEstero, 8));
                                        clone.AggiuntiTesto(32, 57, formattavalore(rigo.AnnoRedditoEstero, 8));
                                        clone.AggiuntiTesto(46, 57, formattavalore(rigo.RedditoEstero, 8));
                                        clone.AggiuntiTesto(60, 57, formattavalore(rigo.ImpostaEstero, 8));

                                        clone.AggiuntiTesto(18, 60, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                        clone.AggiuntiTesto(32, 60, formattavalore(rigo.CreditoApeRimborsato, 8));
                                        clone.AggiuntiTesto(45, 60, formattavalore(rigo.CompensoCompartoSicurezza, 8));
                                        clone.AggiuntiTesto(54, 60, formattavalore(rigo.DetrazioneCompartoSicurezza, 8));
                                        clone.AggiuntiTesto(62, 60, formattavalore(rigo.DetrazioneNoCompartoSicurezza, 8));

                                        // The treatment code uses width 1 and the paid and unpaid
                                        // amounts beside it use width 8.
                                        clone.AggiuntiTesto(16, 63, formattavalore(rigo.CodiceTrattamento, 1));
                                        clone.AggiuntiTesto(20, 63, formattavalore(rigo.TrattamentoErogato, 8));
                                        clone.AggiuntiTesto(32, 63, formattavalore(rigo.TrattamentoNonErogato, 8));

                                        // indice is bumped once for each finished template page;
                                        // this one counts page 1.
                                        indice++;

                                        #region Pagina 2
                                        // Each page region opens with NuovaPagina on the same
                                        // clone and writes the header fields again before its own
                                        // boxes.
                                        clone.NuovaPagina();

                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                        clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                        // Page 2 covers the pension fund, deductible charges,
                                        // frontier and exempt income, LSU and separate taxation
                                        // fields of the row.
                                        clone.AggiuntiTesto(16, 7, formattavalore(rigo.PrevidenzaComplementare, 1));
                                        clone.AggiuntiTesto(20, 7, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                        clone.AggiuntiTesto(35, 7, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));

                                        clone.AggiuntiTesto(49, 7, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                        // The fund enrolment date goes through formattavalore
                                        // without a width, unlike the page 1 dates, which are
                                        // formatted inline.
                                        clone.AggiuntiTesto(61, 7, formattavalore(rigo.DataIscrizioneFondo));

                                        clone.AggiuntiTesto(18, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                        clone.AggiuntiTesto(30, 11, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));

                                        clone.AggiuntiTesto(43, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                        clone.AggiuntiTesto(57, 11, formattavalore(rigo.Differenziale, 8));

                                        clone.AggiuntiTesto(68, 11, formattavalore(rigo.AnniResidui, 4));
                                        clone.AggiuntiTesto(18, 14, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                        clone.AggiuntiTesto(30, 14, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));

                                        clone.AggiuntiTesto(43, 14, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                        // Deductible charges 1 to 3 follow the same code and
                                        // amount pairing as the charges on page 1, all on a single
                                        // row.
                                        clone.AggiuntiTesto(18, 17, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                        clone.AggiuntiTesto(30, 17, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                        clone.AggiuntiTesto(34, 17, formattavalore(rigo.ImportoOnereDeducibile1, 8));

                                        clone.AggiuntiTesto(44, 17, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                        clone.AggiuntiTesto(48, 17, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                        clone.AggiuntiTesto(58, 17, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                        clone.AggiuntiTesto(63, 17, formattavalore(rigo.ImportoOnereDeducibile3, 8));

                                        clone.AggiuntiTesto(18, 20, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                        clone.AggiuntiTesto(30, 20, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                        clone.AggiuntiTesto(43, 20, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));

                                        // Codes and fiscal codes that are already strings, like
                                        // this one, are written directly without going through
                                        // formattavalore.
                                        clone.AggiuntiTesto(53, 20, rigo.CodiceFiscaleEnti);
                                        clone.AggiuntiTesto(70, 20, formattavalore(rigo.AssicurazioniSanitarie));

                                        // The frontier, orphan pension and exempt income amounts
                                        // use width 6; the exempt income codes are raw strings
                                        // placed just before their amounts.
                                        clone.AggiuntiTesto(16, 23, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                        clone.AggiuntiTesto(25, 23, formattavalore(rigo.RedditiFrontalieriTD, 6));
                                        clone.AggiuntiTesto(32, 23, formattavalore(rigo.CampionePensioneOrfani, 6));
                                        clone.AggiuntiTesto(41, 23, rigo.RedditiEsentiCodice);
                                        clone.AggiuntiTesto(43, 23, formattavalore(rigo.RedditiEsenti, 6));
                                        clone.AggiuntiTesto(51, 23, rigo.RedditiEsentiCodice2);
                                        clone.AggiuntiTesto(53, 23, formattavalore(rigo.RedditiEsenti2, 6));
                                        clone.AggiuntiTesto(63, 23, formattavalore(rigo.IrpefPost2802AnnoPrec, 6));

                                        clone.AggiuntiTesto(16, 26, formattavalore(rigo.IrpefDaVersare, 8));
                                        clone.AggiuntiTesto(26, 26, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                        clone.AggiuntiTesto(30, 26, rigo.CasiParticolari);
                                        clone.AggiuntiTesto(33, 26, formattavalore(rigo.ErogazioneNatura, 8));
                                        clone.AggiuntiTesto(43, 26, formattavalore(rigo.ErogazioneNaturaFigliaCarico, 8));
                                        clone.AggiuntiTesto(53, 26, formattavalore(rigo.BonusCarburante, 8));
                                        clone.AggiuntiTesto(63, 26, formattavalore(rigo.TrattamentoIntegrativoSpeciale, 8));
                                        clone.AggiuntiTesto(17, 29, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));

                                        clone.AggiuntiTesto(32, 29, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));


                                        clone.AggiuntiTesto(48, 29, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                        clone.AggiuntiTesto(17, 32, formattavalore(rigo.LSUQuotaEsente, 8));
                                        clone.AggiuntiTesto(31, 32, formattavalore(rigo.LSUQuotaImponibile, 8));

                                        clone.AggiuntiTesto(45, 32, formattavalore(rigo.LSURitenuteIrpef, 8));
                                        clone.AggiuntiTesto(59, 32, formattavalore(rigo.LSUAddizionaleRegionale, 8));

                                        clone.AggiuntiTesto(17, 34, formattavalore(rigo.LSUIrpefSospesa, 8));
                                        clone.AggiuntiTesto(31, 34, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));

                                        // The separate taxation amounts and all the income blocks
                                        // after them on this page use width 6.
                                        clone.AggiuntiTesto(18, 37, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                        clone.AggiuntiTesto(32, 37, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                        clone.AggiuntiTesto(46, 37, formattavalore(rigo.TassSeparataRitenute, 6));

                                        clone.AggiuntiTesto(60, 37, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                        clone.AggiuntiTesto(18, 40, formattavalore(rigo.TassSeparataSicurezza, 6));
                                        clone.AggiuntiTesto(28, 40, formattavalore(rigo.TassSeparataSicurezzaDetrazioni, 6));

                                        // RedditoCompresoPunto1 to 5 and RedditoConguagliato to
                                        // RedditoConguagliato5 spread over three rows, with
                                        // CodiceFiscaleAltro placed between them.
                                        clone.AggiuntiTesto(17, 43, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                        clone.AggiuntiTesto(29, 43, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                        clone.AggiuntiTesto(40, 43, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                        clone.AggiuntiTesto(51, 43, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                        clone.AggiuntiTesto(62, 43, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                        clone.AggiuntiTesto(18, 45, rigo.CodiceFiscaleAltro);
                                        clone.AggiuntiTesto(51, 45, formattavalore(rigo.RedditoConguagliato, 6));
                                        clone.AggiuntiTesto(62, 45, formattavalore(rigo.RedditoConguagliato2, 6));
                                        clone.AggiuntiTesto(17, 47, formattavalore(rigo.RedditoConguagliato3, 6));
                                        clone.AggiuntiTesto(29, 47, formattavalore(rigo.RedditoConguagliato4, 6));
                                        clone.AggiuntiTesto(40, 47, formattavalore(rigo.RedditoConguagliato5, 6));
                                        clone.AggiuntiTesto(51, 47, formattavalore(rigo.RitenuteAltro, 6));
                                        clone.AggiuntiTesto(17, 49, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                        clone.AggiuntiTesto(29, 49, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                        clone.AggiuntiTesto(40, 49, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                        clone.AggiuntiTesto(18, 52, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                        clone.AggiuntiTesto(32, 52, formattavalore(rigo.LSUQuotaImponibileAltro, 6));

                                        clone.AggiuntiTesto(46, 52, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                        clone.AggiuntiTesto(60, 52, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                        // Counts page 2.
                                        indice++;

                                        #endregion

                                        #region Pagina 3
                                        // Page 3 holds the two bonus and benefit blocks, tips, the
                                        // family section, the goods reimbursement boxes and the
                                        // sports income boxes.
                                        clone.NuovaPagina();

                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                        clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // PremiCodice heads the first bonus block; the second
                                        // block on the next rows mirrors it field by field,
                                        // reading the properties with the 2 suffix.
                                        clone.AggiuntiTesto(17, 7, formattavalore(rigo.PremiCodice, 2));
                                        clone.AggiuntiTesto(22, 7, formattavalore(rigo.PremiAssoggettati, 8));
                                        clone.AggiuntiTesto(32, 7, formattavalore(rigo.PremiBenefit, 8));
                                        clone.AggiuntiTesto(42, 7, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                        clone.AggiuntiTesto(52, 7, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                        clone.AggiuntiTesto(62, 7, formattavalore(rigo.ImpostaSostitutiva, 8));

                                        clone.AggiuntiTesto(17, 10, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                        clone.AggiuntiTesto(26, 10, formattavalore(rigo.PremiTassazioneOrdinaria, 6));

                                        clone.AggiuntiTesto(34, 10, formattavalore(rigo.PremiBenefitArticolo51, 6));

                                        clone.AggiuntiTesto(43, 10, formattavalore(rigo.PremiBenefitComma3, 6));
                                        clone.AggiuntiTesto(53, 10, formattavalore(rigo.PremiBenefitComma3FigliaCarico, 6));

                                        clone.AggiuntiTesto(63, 10, formattavalore(rigo.PremiBenefitLaurea, 6));
                                        clone.AggiuntiTesto(17, 13, formattavalore(rigo.PremiBenefitBonusCarburante, 6));

                                        clone.AggiuntiTesto(17, 16, formattavalore(rigo.PremiCodice2, 2));
                                        clone.AggiuntiTesto(22, 16, formattavalore(rigo.PremiAssoggettati2, 8));
                                        clone.AggiuntiTesto(32, 16, formattavalore(rigo.PremiBenefit2, 8));
                                        clone.AggiuntiTesto(42, 16, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                        clone.AggiuntiTesto(52, 16, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                        clone.AggiuntiTesto(62, 16, formattavalore(rigo.ImpostaSostitutiva2, 8));

                                        clone.AggiuntiTesto(17, 19, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                        clone.AggiuntiTesto(26, 19, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));

                                        clone.AggiuntiTesto(34, 19, formattavalore(rigo.PremiBenefit2Articolo51, 6));

                                        clone.AggiuntiTesto(43, 19, formattavalore(rigo.PremiBenefit2Comma3, 6));
                                        clone.AggiuntiTesto(53, 19, formattavalore(rigo.PremiBenefit2Comma3FigliaCarico, 6));

                                        clone.AggiuntiTesto(63, 19, formattavalore(rigo.PremiBenefit2Laurea, 6));
                                        clone.AggiuntiTesto(17, 22, formattavalore(rigo.PremiBenefit2BonusCarburante, 6));

                                        clone.AggiuntiTesto(16, 26, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                        clone.AggiuntiTesto(29, 26, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));

                                        clone.AggiuntiTesto(44, 26, formattavalore(rigo.PremiBenefitFormePensAP, 8));
                                        clone.AggiuntiTesto(59, 26, formattavalore(rigo.PremiBenefitCtrAssistAP, 8));

                                        clone.AggiuntiTesto(15, 29, formattavalore(rigo.RedditoTuristico, 8));

                                        // The tip amounts share a row with RedditoTuristico, and
                                        // the two tip transfer amounts follow on the next row.
                                        clone.AggiuntiTesto(25, 29, formattavalore(rigo.ManceAssoggettate, 8));
                                        clone.AggiuntiTesto(34, 29, formattavalore(rigo.ManceImpostaSostitutiva, 8));
                                        clone.AggiuntiTesto(42, 29, formattavalore(rigo.ManceImpostaSostitutivaSospesa, 8));
                                        clone.AggiuntiTesto(52, 29, formattavalore(rigo.ManceOrdinaria, 8));
                                        clone.AggiuntiTesto(17, 33, formattavalore(rigo.ManceSostOrdAltro, 8));
                                        clone.AggiuntiTesto(30, 33, formattavalore(rigo.ManceOrdSostAltro, 8));

                                        //SEZIONE DEI FAMILIARI
                                        clone.AggiuntiTesto(18, 37, formattavalore(rigo.FamiliariswConiuge));
                                        // The family rows are spouse on row 37, first child on 38
                                        // and the next family member on 39, with members 4 to 9 on
                                        // rows 40 to 45 from the loop below.
                                        clone.AggiuntiTesto(33, 37, rigo.FamiliariConiugeCodiceFiscale);
                                        clone.AggiuntiTesto(54, 37, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));

                                        // The first-child row adds a disability flag, a deduction
                                        // percentage and the March value beside the months
                                        // dependent.
                                        clone.AggiuntiTesto(18, 38, formattavalore(rigo.FamiliariswPrimoFiglio));
                                        clone.AggiuntiTesto(27, 38, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                        clone.AggiuntiTesto(33, 38, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                        clone.AggiuntiTesto(54, 38, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                        clone.AggiuntiTesto(58, 38, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                        clone.AggiuntiTesto(64, 38, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                        clone.AggiuntiTesto(67, 38, formattavalore(rigo.FamiliariPrimoFiglioMarzo, 3));

                                        clone.AggiuntiTesto(18, 39, formattavalore(rigo.FamiliariAltroswFiglio));
                                        clone.AggiuntiTesto(22, 39, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                        clone.AggiuntiTesto(27, 39, formattavalore(rigo.FamiliariAltroswDisabile));
                                        clone.AggiuntiTesto(33, 39, rigo.FamiliariAltroCodiceFiscale);
                                        clone.AggiuntiTesto(54, 39, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                        clone.AggiuntiTesto(58, 39, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                        clone.AggiuntiTesto(64, 39, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                        clone.AggiuntiTesto(67, 39, formattavalore(rigo.FamiliariAltroMarzo, 3));

                                        // The family members numbered 4 to 9 are read by
                                        // reflection from properties whose names end with the
                                        // number. Each one goes on bridator own row, from 40 to 45; for
                                        // example, indfam 4 goes on row 39 + 1 = 40. GetProperty
                                        // returns null for a name that does not exist, so renaming
                                        // or removing one of these properties throws at run time,
                                        // not at compile time. If a property's type does not
                                        // match, the "as" cast yields null.
                                        for (int indfam = 4; indfam < 10; indfam++)
                                        {
                                            clone.AggiuntiTesto(18, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + indfam.ToString()).GetValue(rigo, null) as bool?));
                                            clone.AggiuntiTesto(22, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + indfam.ToString()).GetValue(rigo, null) as bool?));
                                            clone.AggiuntiTesto(27, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + indfam.ToString()).GetValue(rigo, null) as bool?));
                                            // The fiscal code is read as a string and written
                                            // without formatting; a null property value is passed
                                            // on as null.
                                            clone.AggiuntiTesto(33, 39 + (indfam - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + indfam.ToString()).GetValue(rigo, null) as string);
                                            clone.AggiuntiTesto(54, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + indfam.ToString()).GetValue(rigo, null) as int?, 2));
                                            clone.AggiuntiTesto(58, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + indfam.ToString()).GetValue(rigo, null) as decimal?, 3));
                                            clone.AggiuntiTesto(64, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + indfam.ToString()).GetValue(rigo, null) as bool?));
                                            clone.AggiuntiTesto(67, 39 + (indfam - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMarzo" + indfam.ToString()).GetValue(rigo, null) as int?, 3));
                                        }

                                        // After the family rows, the remaining boxes of page 3 go
                                        // back to fixed positions.
                                        clone.AggiuntiTesto(17, 49, formattavalore(rigo.RimborsiBeniAnno, 4));
                                        clone.AggiuntiTesto(29, 49, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                        clone.AggiuntiTesto(38, 49, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                        clone.AggiuntiTesto(45, 49, formattavalore(rigo.RimborsiBeniImporto, 8));
                                        clone.AggiuntiTesto(17, 51, rigo.RimborsiBeniCodiceFiscale);
                                        clone.AggiuntiTesto(45, 51, formattavalore(rigo.RimborsiBeniswDipendente));
                                        clone.AggiuntiTesto(15, 68, formattavalore(rigo.LavSportRedditoTI, 8));
                                        clone.AggiuntiTesto(23, 68, formattavalore(rigo.LavSportRedditoTIU23, 8));
                                        clone.AggiuntiTesto(31, 68, formattavalore(rigo.LavSportRedditoTIPunto1, 8));
                                        clone.AggiuntiTesto(42, 68, formattavalore(rigo.LavSportRedditoTD, 8));
                                        clone.AggiuntiTesto(50, 68, formattavalore(rigo.LavSportRedditoTDU23, 8));
                                        clone.AggiuntiTesto(58, 68, formattavalore(rigo.LavSportRedditoTDPunto2, 8));
                                        // Counts page 3.
                                        indice++;

                                        #endregion

                                        #region Pagina quattro
                                        // Page 4 carries the social security data: the main fund
                                        // block, the INPDAP block, the collaborators and the
                                        // sports workers, each with a row of twelve month boxes.
                                        clone.NuovaPagina();

                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                        clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // The company registration number is a string written
                                        // directly, and the two flags beside it go through
                                        // formattavalore.
                                        clone.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                        clone.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                        clone.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                        clone.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                        clone.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                        clone.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));

                                        // In the month rows some boxes pass three extra arguments
                                        // to AggiuntiTesto (2, 0, false here, and 1, -1 or -2 for
                                        // some months), while the rest use the plain call. The
                                        // INPDAP month rows below repeat the same values month by
                                        // month, while the collaborator and sports rows use their
                                        // own.
                                        clone.AggiuntiTesto(16, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                        clone.AggiuntiTesto(19, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                        clone.AggiuntiTesto(21, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                        clone.AggiuntiTesto(23, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                        clone.AggiuntiTesto(25, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                        clone.AggiuntiTesto(26, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                        clone.AggiuntiTesto(28, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                        clone.AggiuntiTesto(30, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                        clone.AggiuntiTesto(32, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                        clone.AggiuntiTesto(34, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                        clone.AggiuntiTesto(35, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                        clone.AggiuntiTesto(37, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                        clone.AggiuntiTesto(39, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));

                                        // The INPDAP identifiers are strings written directly; the
                                        // fund fields that follow are numbers formatted to width 1
                                        // or 4.
                                        clone.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                        clone.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);

                                        clone.AggiuntiTesto(45, 14, formattavalore(rigo.NoiPaDichiarante));
                                        clone.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                        clone.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                        clone.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                        clone.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                        clone.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                        clone.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));

                                        // The INPDAP amounts are written up to five per row across
                                        // four rows, all with width 10.
                                        clone.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                        clone.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                        clone.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                        clone.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                        clone.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                        clone.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                        clone.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                        clone.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                        clone.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileTFRUltElem, 10));
                                        clone.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiTFRUltElem, 10));
                                        clone.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                        clone.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                        clone.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                        clone.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                        clone.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                        clone.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                        clone.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                        clone.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                        clone.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));

                                        clone.AggiuntiTesto(16, 29, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                        clone.AggiuntiTesto(19, 29, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                        clone.AggiuntiTesto(21, 29, formattavalore(rigo.INPDAPUniemens02));
                                        clone.AggiuntiTesto(23, 29, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                        clone.AggiuntiTesto(24, 29, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                        clone.AggiuntiTesto(26, 29, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                        clone.AggiuntiTesto(28, 29, formattavalore(rigo.INPDAPUniemens06));
                                        clone.AggiuntiTesto(30, 29, formattavalore(rigo.INPDAPUniemens07));
                                        clone.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPUniemens08));
                                        clone.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                        clone.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                        clone.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPUniemens11));
                                        clone.AggiuntiTesto(39, 29, formattavalore(rigo.INPDAPUniemens12));

                                        clone.AggiuntiTesto(45, 29, rigo.INPDAPCodiceFiscaleSoggetto);

                                        // The declaration period and pay period rows have no
                                        // all-months box, but their twelve month boxes take the
                                        // same extra arguments as the month rows above.
                                        clone.AggiuntiTesto(16, 32, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                        clone.AggiuntiTesto(18, 32, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                        clone.AggiuntiTesto(20, 32, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                        clone.AggiuntiTesto(22, 32, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                        clone.AggiuntiTesto(23, 32, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                        clone.AggiuntiTesto(25, 32, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                        clone.AggiuntiTesto(27, 32, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                        clone.AggiuntiTesto(29, 32, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                        clone.AggiuntiTesto(30, 32, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                        clone.AggiuntiTesto(32, 32, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                        clone.AggiuntiTesto(34, 32, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                        clone.AggiuntiTesto(36, 32, formattavalore(rigo.INPDAPPeriodoDenuncia12));

                                        clone.AggiuntiTesto(45, 32, rigo.INPDAPCodiceFiscaleConguaglio);
                                        clone.AggiuntiTesto(17, 35, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                        clone.AggiuntiTesto(27, 35, rigo.CodiceFiscalePerDenuncia);

                                        clone.AggiuntiTesto(41, 35, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                        clone.AggiuntiTesto(43, 35, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                        clone.AggiuntiTesto(45, 35, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1, 0, false);
                                        clone.AggiuntiTesto(47, 35, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2, 0, false);
                                        clone.AggiuntiTesto(48, 35, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2, 0, false);
                                        clone.AggiuntiTesto(50, 35, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                        clone.AggiuntiTesto(52, 35, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                        clone.AggiuntiTesto(54, 35, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                        clone.AggiuntiTesto(56, 35, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2, 0, false);
                                        clone.AggiuntiTesto(57, 35, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2, 0, false);
                                        clone.AggiuntiTesto(59, 35, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                        clone.AggiuntiTesto(61, 35, formattavalore(rigo.PeriodiRetributiviDenuncia12));

                                        // The collaborator amounts use width 10, like the other
                                        // social security amounts on this page.
                                        clone.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                        clone.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                        clone.AggiuntiTesto(45, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                        clone.AggiuntiTesto(57, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));

                                        clone.AggiuntiTesto(16, 41, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                        // The collaborator month row uses bridator own set of
                                        // adjustments, which differs from the other month rows in
                                        // the first four boxes.
                                        clone.AggiuntiTesto(19, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                        clone.AggiuntiTesto(21, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                        clone.AggiuntiTesto(23, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                        clone.AggiuntiTesto(24, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                        clone.AggiuntiTesto(26, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                        clone.AggiuntiTesto(28, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                        clone.AggiuntiTesto(30, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                        clone.AggiuntiTesto(31, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                        clone.AggiuntiTesto(33, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                        clone.AggiuntiTesto(35, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                        clone.AggiuntiTesto(37, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                        clone.AggiuntiTesto(39, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                        // The collaborator type and PPAA fiscal code are strings
                                        // and are written as they are.
                                        clone.AggiuntiTesto(42, 41, rigo.DatiPrevidenzialiTipoParasubordinato);
                                        clone.AggiuntiTesto(48, 41, rigo.DatiPrevidenzialiCodiceFiscalePPAA);

                                        // In the sports workers block, five amounts fill this row;
                                        // the paid contributions and the month row go on the next
                                        // row.
                                        clone.AggiuntiTesto(16, 45, formattavalore(rigo.DatiPrevidSportiviCompensi, 10));
                                        clone.AggiuntiTesto(27, 45, formattavalore(rigo.DatiPrevidSportiviImponContr, 10));
                                        clone.AggiuntiTesto(38, 45, formattavalore(rigo.DatiPrevidSportiviImponIVS, 10));
                                        clone.AggiuntiTesto(50, 45, formattavalore(rigo.DatiPrevidSportiviContributiDovuti, 10));
                                        clone.AggiuntiTesto(60, 45, formattavalore(rigo.DatiPrevidSportiviContributiTratten, 10));

                                        clone.AggiuntiTesto(16, 48, formattavalore(rigo.DatiPrevidSportiviContributiVersati, 10));
                                        clone.AggiuntiTesto(29, 48, formattavalore(rigo.DatiPrevidSportiviswMesiTuttiEmens), 2, 0, false);
                                        // The sports month row has bridator own adjustment pattern,
                                        // with months 2, 3 and 7 differing from the other month
                                        // rows.
                                        clone.AggiuntiTesto(31, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport01), 1, 0, false);
                                        clone.AggiuntiTesto(33, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport02), -1, 0, false);
                                        clone.AggiuntiTesto(35, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport03));
                                        clone.AggiuntiTesto(37, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport04), -2, 0, false);
                                        clone.AggiuntiTesto(38, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport05), 2, 0, false);
                                        clone.AggiuntiTesto(40, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport06));
                                        clone.AggiuntiTesto(42, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport07), 2, 0, false);
                                        clone.AggiuntiTesto(44, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport08));
                                        clone.AggiuntiTesto(46, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport09), -2, 0, false);
                                        clone.AggiuntiTesto(47, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport10), 2, 0, false);
                                        clone.AggiuntiTesto(49, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport11));
                                        clone.AggiuntiTesto(51, 48, formattavalore(rigo.DatiPrevidenzialiswMesiSport12));
                                        clone.AggiuntiTesto(55, 48, rigo.DatiPrevidenzialiTipoSportivi);
                                        clone.AggiuntiTesto(60, 48, rigo.DatiPrevidenzialiAltroTipoSportivi);

                                        // Counts page 4.
                                        indice++;
                                        #endregion

                                        #region Pagina cinque
                                        // Page 5 holds the other bodies, INAIL and TFR blocks.
                                        clone.NuovaPagina();

                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                        clone.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // In the other bodies block, identifiers and names are
                                        // strings written directly, and the amounts use width 8.
                                        clone.AggiuntiTesto(16, 10, rigo.AltriEntiCodiceFiscale);
                                        clone.AggiuntiTesto(31, 10, rigo.AltriEntiDenominazione);
                                        clone.AggiuntiTesto(17, 12, rigo.AltriEntiCodiceAzienda);
                                        clone.AggiuntiTesto(29, 12, rigo.AltriEntiCategoria);
                                        clone.AggiuntiTesto(37, 12, formattavalore(rigo.AltriEntiImponibile, 8));
                                        clone.AggiuntiTesto(49, 12, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                        clone.AggiuntiTesto(17, 14, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                        clone.AggiuntiTesto(29, 14, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                        clone.AggiuntiTesto(43, 14, formattavalore(rigo.AltriEntiswAltriContributi));
                                        clone.AggiuntiTesto(48, 14, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                        clone.AggiuntiTesto(17, 18, rigo.INAILQualifica);
                                        // The INAIL PAT code goes through scrivalternato with 11
                                        // instead of formattavalore and is written in the box next
                                        // to the qualification.
                                        clone.AggiuntiTesto(18, 18, scrivalternato(rigo.INAILPAT, 11));
                                        if (rigo.INAILDataInizio != null)
                                        {
                                            // Only the day and month of each INAIL date are
                                            // written, each with two digits, so 7 March becomes
                                            // "07" and "03". The year is not printed, and a null
                                            // date leaves both boxes empty.
                                            clone.AggiuntiTesto(42, 18, ((DateTime) rigo.INAILDataInizio).Day.ToString("00"));
                                            clone.AggiuntiTesto(45, 18, ((DateTime)rigo.INAILDataInizio).Month.ToString("00"));
                                        }
                                        if (rigo.INAILDataIFine != null)
                                        {
                                            clone.AggiuntiTesto(51, 18, ((DateTime)rigo.INAILDataIFine).Day.ToString("00"));
                                            clone.AggiuntiTesto(54, 18, ((DateTime)rigo.INAILDataIFine).Month.ToString("00"));
                                        }
                                        clone.AggiuntiTesto(61, 18, rigo.INAILCodiceComune);
                                        clone.AggiuntiTesto(69, 18, formattavalore(rigo.INAILPersonaleViaggiante));

                                        // The TFR amounts on this page all use width 6.
                                        clone.AggiuntiTesto(18, 23, formattavalore(rigo.TFRSommeAnno, 6));
                                        clone.AggiuntiTesto(29, 23, formattavalore(rigo.TFRAccontiAnno, 6));
                                        clone.AggiuntiTesto(40, 23, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                        clone.AggiuntiTesto(50, 23, formattavalore(rigo.TFRRitenuteAnno, 6));
                                        clone.AggiuntiTesto(60, 23, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));

                                        clone.AggiuntiTesto(18, 25, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                        clone.AggiuntiTesto(29, 25, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                        clone.AggiuntiTesto(40, 25, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                        clone.AggiuntiTesto(50, 25, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                        clone.AggiuntiTesto(60, 25, formattavalore(rigo.TFRAccantonamentoDal2001, 6));

                                        clone.AggiuntiTesto(18, 27, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                        clone.AggiuntiTesto(29, 27, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                        clone.AggiuntiTesto(40, 27, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                        clone.AggiuntiTesto(50, 27, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));

                                        // Counts page 5.
                                        indice++;
                                        #endregion

                                        #region Pagina sei
                                        // Page 6 carries only the fiscal code, without the row
                                        // number. It gets notes only for row 1, so for every other
                                        // row it is appended with just the fiscal code.
                                        clone.NuovaPagina();
                                        clone.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);

                                        if (rigo.Rigo == 1)
                                        {
                                            // Notes start at row 7, and each string from
                                            // PreparaNoteCUD takes one row.
                                            int riga = 7;
                                            // Notes are linked to the detail row when their
                                            // idDettaglio matches the row's Id. They are copied
                                            // into a new collection before being handed to
                                            // PreparaNoteCUD.
                                            foreach (string campo in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(annotazioni.Where(x => x.idDettaglio == rigo.Id))))
                                            {
                                                clone.AggiuntiTesto(16, riga, campo);

                                                // When row 64 has just been written the page is
                                                // full, so the first page holds rows 7 to 64, which
                                                // is 58 lines. A continuation marker then goes on
                                                // row 65, the current clone with all its pages so
                                                // far is appended, and a fresh ANNOTAZIONI clone
                                                // takes the next lines.
                                                if (riga == 64)
                                                {

                                                    clone.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");

                                                    // This counts the page being closed; the increment
                                                    // after the loop counts whichever clone is still
                                                    // open.
                                                    indice++;
                                                    pdf.AggiungiPdf(clone.StreamPdf());

                                                    // riga is reset to 7 and then incremented below
                                                    // before the next note is written, so continuation
                                                    // pages start at row 8 and hold rows 8 to 64, which
                                                    // is 57 lines.
                                                    riga = 7;

                                                    // The continuation template writes the fiscal code
                                                    // at a different position from the summary pages.
                                                    clone = new LibreriaPDF.ClonePdf("ANNOTAZIONI");
                                                    clone.AggiuntiTesto(29, 3, percipiente.CodiceFiscale);
                                                }

                                                riga++;
                                            }
                                        }

                                        // Appends the clone that is still open: the six template
                                        // pages when no notes overflowed, otherwise the last
                                        // ANNOTAZIONI page.
                                        indice++;
                                        pdf.AggiungiPdf(clone.StreamPdf());
                                        #endregion
                                    }
                                }

                                // Padding runs once after each copy pass. For example, a single
                                // row 1 with no overflow gives 1 anagrafica page plus 6 template
                                // pages, so indice is 7, which is odd; a blank page is added and
                                // indice becomes 8. A single row 2 gives 6, which is even, so no
                                // blank page is added.
                                if (swFronteRetroCUD && indice % 2 != 0)
                                {
                                    // The blank page comes from its own VUOTA template and is
                                    // appended straight to the merged document.
                                    LibreriaPDF.ClonePdf clone2 = new LibreriaPDF.ClonePdf("VUOTA");
                                    pdf.AggiungiPdf(clone2.StreamPdf());
                                    indice++;
                                }
                            }

                            // The 8 per mille page is added once per header, after all copies, and
                            // needs only sw8PermilleCUD. No parity check follows its increment of
                            // indice, and the next header resets the counter, so this page is
                            // never padded.
                            if (sw8PermilleCUD)
                            {
                                indice++;
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + percipiente.Cognome + " " + percipiente.Nome + " 8 per Mille";
                                // This uses the year template "8PERMILLE" + 2024 and fills it from
                                // the company and person loaded above, not from any detail row.
                                LibreriaPDF.ClonePdf clone = new LibreriaPDF.ClonePdf("8PERMILLE" + annoRedditi.ToString());

                                clone.AggiuntiTesto(15, 14, azienda.CodiceFiscale);
                                clone.AggiuntiTesto(15, 20, percipiente.CodiceFiscale);
                                clone.AggiuntiTesto(15, 24, percipiente.Cognome);
                                clone.AggiuntiTesto(40, 24, percipiente.Nome);
                                clone.AggiuntiTesto(68, 24, percipiente.Sesso);

                                // DataNascita must hold at least three space-separated parts: "05
                                // 03 1970" splits into "05", "03" and "1970" for the three boxes.
                                // Fewer parts make the indexing throw, and a null value makes
                                // Split throw.
                                string[] data = percipiente.DataNascita.Split(' ');

                                clone.AggiuntiTesto(15, 28, data[0]);
                                clone.AggiuntiTesto(19, 28, data[1]);
                                clone.AggiuntiTesto(23, 28, data[2]);
                                clone.AggiuntiTesto(29, 28, percipiente.ComuneNascita);
                                clone.AggiuntiTesto(66, 28, percipiente.ProvinciaNascita);
                                pdf.AggiungiPdf(clone.StreamPdf());
                            }
                        }
                    }

                    // The LA block runs for each company in the loop, independently of the LD
                    // flags above. Its data are loaded here with a separate provider call instead
                    // of the single call at the start.
                    if(swCULA)
                    {
                        ObservableCollection<Latestata770> testataLA = new ObservableCollection<Latestata770>();
                        ObservableCollection<Ladettaglio770> dettaglioLA = new ObservableCollection<Ladettaglio770>();

                        StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";

                        // New empty collections are passed as out arguments, and the code that
                        // follows reads the ones GetDatiStampaLA assigns.
                        provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out testataLA, out dettaglioLA);

                        // A null or empty header list skips the block without error.
                        if (testataLA != null && testataLA.Count > 0) 
                        {
                            // Only headers whose Anno and ProgressivoLegame are both null or 0 are
                            // printed, in Id order; the ?? 0 makes null and 0 equivalent.
                            foreach (var progressivo in testataLA.Where(x => (x.Anno ?? 0) == 0 && (x.ProgressivoLegame ?? 0) == 0).OrderBy(x => x.Id))
                            {
                                // Unlike the LD loop, the person is loaded again for every LA
                                // header, and the special categories are attached to it before any
                                // page is made.
                                percipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                                percipiente.CategorieParticolari = provider.GetCategorieParticolari(progressivo.Id);

                                // The rows of an LA header are matched on Id and printed in Rigo
                                // order, like the LD rows.
                                foreach (Ladettaglio770 rigo in dettaglioLA.Where(x => x.Id == progressivo.Id).OrderBy(x => x.Rigo))
                                {
                                    // Row 1 gets the anagrafica page, called with an empty copy
                                    // label and no LD header.
                                    if (rigo.Rigo == 1)
                                        pdf.AggiungiPdf(AnagraficaCU2024(string.Empty, annoRedditi, azienda, null, percipiente));

                                    // Each detail row becomes bridator own copy from StampaCULA2024 and
                                    // is appended right away. These pages are not counted in
                                    // indice and are never padded.
                                    pdf.AggiungiPdf(StampaCULA2024(percipiente, rigo, true).StreamPdf());
                                }
                            }
                        }
                    }
                }
                // The caller receives the merged document with every page appended in the order
                // above; it has no pages when no company produced any.
                return pdf;
            }
        }
	}
}
