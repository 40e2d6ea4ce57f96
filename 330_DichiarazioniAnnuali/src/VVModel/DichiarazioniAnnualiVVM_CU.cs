/*
 * Builds one merged PDF of 2016 CU certifications for a set of companies by writing field values
 * onto template pages. The company list is narrowed by the AziendaStampa prefix and sorted by code
 * or by name. All LD declarations, detail rows and annotations matching the print filters are
 * loaded once, then picked out per company by IdAziendaStampa. For each company the method may add
 * cover pages, then, for each declaration and each selected copy type, an optional registry page
 * plus an eight-page module per detail row, and finally the self-employment (LA) modules.
 * StringaStampa is updated as progress text along the way, and the merged document is returned.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using LibreriaPDF;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Model;
using System.Reflection;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {


        /// <summary>
        /// Produces the merged CU output from instance state set elsewhere: the AziendaStampa,
        /// AttivitaStampa and DipendenteStampa filters, AnnoRedditi and annoredditi,
        /// OrdineStampaAziende, ListaAziende, nomefile, provider, and the sw flags that choose
        /// covers, copy types, blank back pages and the LD and LA sections. Each page is appended
        /// to the MergePdf in the order the loops below run, so the nesting of the loops is the
        /// page order of the file.
        /// </summary>
        private MergePdf StampaCUOrdinaria2016()
        {
            // Fixed tax year for this layout. It names the module template (CUORDINARIA2016) and
            // is passed to AnagraficaCU and StampaCULA2016, so every hard-coded coordinate below
            // belongs to the 2016 form.
            int AnnoCU = 2016;
            
            // These three collections are replaced by the out parameters of GetDatiStampa below,
            // which fill them with declarations, detail rows and annotations for every company
            // matching the filters.
            ObservableCollection<Ldtestata770> ListaDichiarazioni = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> ListaDettagli = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> ListaAnnotazioni = new ObservableCollection<Annotazioni770>();
            // Null until one of the two branches below assigns it. Each branch builds a new
            // ObservableCollection from the source sequence, so filtering and sorting work on this
            // list and leave ListaAziende in its own order.
            ObservableCollection<Aziende> ListaAziendeDaLavorare = null;

            // A non-null AziendaStampa acts as a name prefix filter; with no filter every company
            // in ListaAziende is printed.
            if (AziendaStampa != null)
            {
                // Only the description is upper-cased, so AziendaStampa is matched as given
                // against the upper-cased text: with AziendaStampa "ROS", a description "Rossi
                // Srl" becomes "ROSSI SRL" and is kept. Companies whose Descrizione is null are
                // dropped by the first test before ToUpper runs.
                ListaAziendeDaLavorare = new ObservableCollection<Aziende>(ListaAziende.Where(o => o.Descrizione!= null && o.Descrizione.ToUpper().StartsWith(AziendaStampa)));
            }
            else
                ListaAziendeDaLavorare = new ObservableCollection<Aziende>(ListaAziende);

            // Codice "C" sorts by company code; any other code sorts by RagionprineVane. Both
            // branches rebuild the collection, and this order is the order in which companies
            // appear in the merged PDF.
            if (OrdineStampaAziende.Codice == "C") ListaAziendeDaLavorare = new ObservableCollection<Aziende>(ListaAziendeDaLavorare.OrderBy(o => o.Codice));
            else ListaAziendeDaLavorare = new ObservableCollection<Aziende>(ListaAziendeDaLavorare.OrderBy(o => o.RagionprineVane));

            // Progress text shown while the bulk load below runs; it is overwritten per company
            // and per printed module later.
            StringaStampa = "Caricamento dati...";

            // One bulk load for the whole run with the current filters. The company loop then
            // takes its LD records out of these lists by IdAziendaStampa, so LD declarations are
            // not requested from the provider once per company. AziendaStampa here is the filter
            // value, not the AziendaStampa variable declared inside the loop.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ListaDichiarazioni, out ListaDettagli, out ListaAnnotazioni);

            // Collects every page of the run. Each AggiungiPdf call appends at the end and nothing
            // is reordered afterwards.
            MergePdf mpdf_return = new MergePdf(nomefile);
            // A single instance of the blank "VUOTA" template, streamed again each time a filler
            // page is needed: after a lone cover, and after each module when swFronteRetroCUD is
            // on.
            ClonePdf clone_retrofrontespizio = new ClonePdf("VUOTA");

            // Each company runs three phases in a fixed order: cover pages, LD employee modules,
            // then LA modules. A company with no matching declarations can still receive its cover
            // pages.
            foreach (Aziende aziendadastampare in ListaAziendeDaLavorare)
            {
                // Counts cover pages printed for this company (0, 1 or 2); the blank filler
                // decision depends on it being exactly 1.
                int quantifrontespizi = 0;
                // Declared per company so registry data never carries over from the previous
                // company; it is assigned from the provider before any module of this company is
                // built.
                AziendaStampa aziende = null;
                // Starts null here and is replaced by an empty PercipienteStampa before the LD
                // section, then by provider data per declaration.
                PercipienteStampa percipenti = null;

                // Covers are requested only when swFrontespizioCU is on; otherwise the company's
                // pages start directly with its modules.
                if (swFrontespizioCU == true)
                {
                    // Cover data is looked up by company Id and annoredditi. A null result means
                    // no cover at all and also suppresses the second cover page, because that
                    // check also requires a non-null frontem.
                    FrontespizioCU frontem = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontem != null)
                    {
                        // Writes the main cover into the merged document; the counter then records
                        // one cover.
                        StampaFrontespizioCU2016(mpdf_return, frontem, aziendadastampare);
                        // After this increment the counter is 1; it reaches 2 only if the second
                        // cover page below is also printed.
                        quantifrontespizi++;
                    }
                    // The second cover page is printed only when a cover exists and bridator swCT flag
                    // is set. It is never printed on bridator own.
                    if (frontem != null && frontem.swCT == true)
                    {
                        // Second cover page, appended right after the main one. Worked cases with
                        // fronte-retro on: cover only gives cover plus blank (2 pages); cover and
                        // this page give 2 pages with no blank; no cover gives none.
                        StampaCT2015(mpdf_return, frontem, aziendadastampare);
                        // Reaching 2 here is what skips the blank filler page below.
                        quantifrontespizi++;
                    }

                    // Pagina bianca se frontespizio singolo
                    if (quantifrontespizi == 1 && swFronteRetroCUD == true)
                        mpdf_return.AggiungiPdf(clone_retrofrontespizio.StreamPdf());
                }

                // Stampa Morduli CU
                // Inizzalizzazione variabili per gestione soltanto di una anagrafica
                aziende = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Starts as an empty object so percipenti is never null before the first
                // declaration loads a person; it is replaced only when a declaration with a
                // different IdAnagrafica arrives.
                percipenti = new PercipienteStampa();
                // Remembers the last person loaded. Declarations are sorted by Nominativo, so
                // consecutive declarations of the same IdAnagrafica reuse the loaded data instead
                // of calling the provider again. If the first declaration has IdAnagrafica 0 it
                // matches this initial value and keeps the empty object from the previous line.
                int idanagraficalast = 0;

                // The LD section runs only when swCULD is on and at least one of the three copy
                // flags is set. The foreach below is the whole body of this if. Declarations are
                // taken for this company only and sorted by Nominativo, which sets the order of
                // employees in the PDF.
                if (swCULD == true && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD == true))

                    foreach (Ldtestata770 progressivo in ListaDichiarazioni.Where(o => o.IdAziendaStampa == aziendadastampare.Id).OrderBy(o => o.Nominativo))
                    {
                        // Stesso progressivo, non la rifaccio
                        if (progressivo.IdAnagrafica != idanagraficalast)
                        {
                            // The person is reloaded only when the Id differs from the previous
                            // declaration's Id.
                            idanagraficalast = progressivo.IdAnagrafica;
                            // Person data is read with AnnoRedditi. Its CodiceFiscale heads every
                            // module page and its surname and name feed the progress text.
                            percipenti = provider.GetDatiAnagraficiPercipiente(idanagraficalast, AnnoRedditi);
                        }

                        // Three passes, one per copy type: 0 original, 1 copy, 2 employer copy.
                        // The copy loop is outside the row loop, so a declaration with rows 1 and
                        // 2 and all copies selected prints original rows 1 and 2, then copy rows 1
                        // and 2, then employer rows 1 and 2, each row-1 module preceded by its
                        // registry page.
                        for (int i = 0; i < 3; i++)
                        {
                            // Detail rows of this declaration, matched by Progressivo and taken in
                            // Rigo order, so module 1, which carries the registry page and the
                            // annotations, comes first within each copy.
                            foreach (Lddettaglio770 riga in ListaDettagli.Where(o => o.Progressivo == progressivo.Id).OrderBy(o => o.Rigo))
                            {
                                int righe;

                                if (riga.Rigo == 1) righe = 4; else righe = 3;

                                // Empty unless the flag for this pass is set; it is the label
                                // passed to AnagraficaCU and shown in the progress text.
                                string tipocopia = string.Empty;
                                // Stays false when the pass's flag is off, so a deselected copy
                                // type produces no pages for any row.
                                bool stampa = false;

                                // Maps the pass index to its copy label. Leading spaces pad the
                                // shorter labels to the width of the longest one, so all three end
                                // in the same position when written.
                                switch (i)
                                {
                                    // Pass 0 prints the original when swOriginaleCUD is set.
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            stampa = true;
                                            tipocopia = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        // Leaving the case with stampa still false skips this row
                                        // for this pass only; the next pass tests its own flag.
                                        break;
                                    // Pass 1 prints the plain copy when swCopiaCUD is set.
                                    case 1:
                                        if (swCopiaCUD)
                                        {
                                            tipocopia = "                        COPIA";
                                            stampa = true;
                                        }
                                        break;
                                    // Pass 2 prints the employer copy when swCopiaDatoreCUD is
                                    // set.
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                        {
                                            tipocopia = "COPIA PER IL DATORE DI LAVORO";
                                            stampa = true;
                                        }
                                        break;
                                }

                                // Everything inside this block builds and appends one complete
                                // eight-page module for one row and one copy type.
                                if (stampa)
                                {
                                    // Progress text in the form company name, a bar, then surname,
                                    // name and copy label.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + percipenti.Cognome + " " + percipenti.Nome + " " + tipocopia;

                                    // Aggiungo anagrafica pagina 1 del CU, ma soltanto la prima volta
                                    if (riga.Rigo == 1)
                                        mpdf_return.AggiungiPdf(AnagraficaCU(tipocopia, AnnoCU, aziende, progressivo, percipenti));

                                    // A fresh clone of the 2016 module template for each row and
                                    // copy, so text written for one module never lands on another;
                                    // the name resolves to "CUORDINARIA2016".
                                    ClonePdf clone_return = new ClonePdf("CUORDINARIA" + AnnoCU.ToString());

                                    // Set once, before any text is written on this clone, and left
                                    // unchanged for all of its pages.
                                    clone_return.SpostamentoX = 4;

                                    // Pagina 1
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    // Every page opens with the same pair: the person's fiscal
                                    // code at (16, 3) and the row number at (70, 3). Across the
                                    // module the first argument runs from about 15 to 70 along a
                                    // line while the second steps down the page from 3 to 68.
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Numeric fields pass a width to formattavalore that varies by
                                    // field: 10 for these income totals, 3 for day counts, 8 for
                                    // most tax amounts, 1 or 2 for codes and 4 for years.
                                    clone_return.AggiuntiTesto(17, 9, formattavalore(riga.RedditiDetrazioni, 10));
                                    clone_return.AggiuntiTesto(32, 9, formattavalore(riga.RedditiDetrazioniTempoDeterminato, 10));
                                    clone_return.AggiuntiTesto(47, 9, formattavalore(riga.RedditiPensione, 10));
                                    clone_return.AggiuntiTesto(62, 9, formattavalore(riga.RedditiAssimilati, 10));

                                    // Row 13 mixes kinds of data: an amount, two day counts with
                                    // width 3, two optional dates, a boolean and a text flag.
                                    clone_return.AggiuntiTesto(17, 13, formattavalore(riga.AssegniConiuge, 10));
                                    // Day counts use width 3.
                                    clone_return.AggiuntiTesto(31, 13, formattavalore(riga.GiorniDetrazioni, 3));
                                    clone_return.AggiuntiTesto(36, 13, formattavalore(riga.GiorniPensione, 3));
                                    // Dates are printed only when present, as day, month and year
                                    // separated by spaces: 1 March 2016 becomes "01 03 2016". A
                                    // null date leaves its boxes blank instead of reading Value.
                                    if (riga.DataInizioRapportoLavoro != null) clone_return.AggiuntiTesto(42, 13, riga.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (riga.DataFineRapportoLavoro != null) clone_return.AggiuntiTesto(53, 13, riga.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Boolean flags go through the one-argument formattavalore, as
                                    // here; swPeriodiParticolari beside it is written as text
                                    // unchanged.
                                    clone_return.AggiuntiTesto(64, 13, formattavalore(riga.swInForza3112));
                                    clone_return.AggiuntiTesto(68, 13, riga.swPeriodiParticolari);

                                    // Row 16 holds IRPEF withheld and the regional surcharge
                                    // amounts, all with width 8.
                                    clone_return.AggiuntiTesto(17, 16, formattavalore(riga.RitenuteIrpef, 8));
                                    clone_return.AggiuntiTesto(28, 16, formattavalore(riga.AddizionaleRegionale, 8));
                                    clone_return.AggiuntiTesto(40, 16, formattavalore(riga.AddizionaleRegionaleAnnoPrecedente, 8));
                                    clone_return.AggiuntiTesto(50, 16, formattavalore(riga.AddizionaleRegionaleRapportiCessati, 8));

                                    // Row 19 carries the five municipal surcharge amounts, from
                                    // previous-year balance to next-year advance, at columns 17,
                                    // 28, 40, 50 and 60.
                                    clone_return.AggiuntiTesto(17, 19, formattavalore(riga.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    clone_return.AggiuntiTesto(28, 19, formattavalore(riga.AddizionaleComunaleAcconto, 8));
                                    clone_return.AggiuntiTesto(40, 19, formattavalore(riga.AddizionaleComunaleSaldo, 8));
                                    clone_return.AggiuntiTesto(50, 19, formattavalore(riga.AddizionaleComunaleRapportiCessati, 8));
                                    clone_return.AggiuntiTesto(60, 19, formattavalore(riga.AddizionaleComunaleAccontoAnnoSuccessivo, 8));

                                    // Rows 22 and 25 hold suspended amounts; row 25 uses widths 7
                                    // and 10 instead of the 8 used around it.
                                    clone_return.AggiuntiTesto(17, 22, formattavalore(riga.RitenuteIrpefSospese, 8));
                                    clone_return.AggiuntiTesto(28, 22, formattavalore(riga.AddizionaleRegionaleSospesa, 8));
                                    clone_return.AggiuntiTesto(40, 22, formattavalore(riga.AddizionaleRegionaleSospesaPerTrattenute, 8));

                                    // Suspended municipal advance with width 7, followed by the
                                    // balance with width 10.
                                    clone_return.AggiuntiTesto(17, 25, formattavalore(riga.AddizionaleComunaleSospesaAcconto, 7));
                                    clone_return.AggiuntiTesto(27, 25, formattavalore(riga.AddizionaleComunaleSospesaSaldo, 10));
                                    clone_return.AggiuntiTesto(39, 25, formattavalore(riga.AddizionaleComunaleSospesaTratSaldo, 10));
                                    clone_return.AggiuntiTesto(53, 25, formattavalore(riga.AddizionaleComunaleSospesaTratAcconto, 7));

                                    // The assistance outcome is written as raw text while the
                                    // direct-assistance flag beside it is formatted as a boolean.
                                    clone_return.AggiuntiTesto(17, 27, riga.AssistenzaFiscaleEsitoConguagli);
                                    clone_return.AggiuntiTesto(21, 27, formattavalore(riga.AssistenzaFiscaleswDiretta));

                                    // Rows 29 to 44 are the declarant's balances from the
                                    // prior-year return. For each tax the columns hold, in order,
                                    // withheld, refunded, not withheld and not refunded.
                                    clone_return.AggiuntiTesto(17, 29, formattavalore(riga.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    clone_return.AggiuntiTesto(28, 29, formattavalore(riga.SaldoIrpefAPDichImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(40, 29, formattavalore(riga.SaldoIrpefAPDichNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(50, 29, formattavalore(riga.SaldoIrpefAPDichNonRimborsato, 8));

                                    // Regional block ends with the region code at column 67 with
                                    // width 2.
                                    clone_return.AggiuntiTesto(17, 32, formattavalore(riga.AddRegionaleAPDichImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(28, 32, formattavalore(riga.AddRegionaleAPDichImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 32, formattavalore(riga.AddRegionaleAPDichNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 32, formattavalore(riga.AddRegionaleAPDichNonRimborsato, 8));
                                    clone_return.AggiuntiTesto(67, 32, formattavalore(riga.AddRegionaleAPDichCodiceRegione, 2));

                                    // Municipal balance block; the municipality code at column 65
                                    // is written as raw text rather than formatted.
                                    clone_return.AggiuntiTesto(17, 35, formattavalore(riga.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(28, 35, formattavalore(riga.SaldoAddComunAPDichImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 35, formattavalore(riga.SaldoAddComunAPDichNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 35, formattavalore(riga.SaldoAddComunAPDichNonRimborsato, 8));
                                    clone_return.AggiuntiTesto(65, 35, riga.SaldoAddComunAPDichCodiceComune);

                                    // Flat-tax (cedolare) balances for the declarant, same
                                    // four-column pattern.
                                    clone_return.AggiuntiTesto(17, 38, formattavalore(riga.CedolareDichiaranteImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(28, 38, formattavalore(riga.CedolareDichiaranteImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 38, formattavalore(riga.CedolareSeccaDichNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 38, formattavalore(riga.CedolareSeccaDichNonRimborsato, 8));

                                    // Row 41 holds two pairs: productivity-bonus substitute tax
                                    // and solidarity contribution, each withheld and not withheld.
                                    clone_return.AggiuntiTesto(17, 41, formattavalore(riga.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(31, 41, formattavalore(riga.ImpostaSostPremiDichNonTrattenuto, 8));

                                    clone_return.AggiuntiTesto(48, 41, formattavalore(riga.ContribSolidDichiaranteImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(61, 41, formattavalore(riga.ContribSolidDichNonTrattenuto, 8));

                                    // Separate-taxation advance, withheld and not withheld.
                                    clone_return.AggiuntiTesto(17, 44, formattavalore(riga.AccontoTassSepDichImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(31, 44, formattavalore(riga.AccontoTassSeparataDichNonTrattenuto, 8));

                                    // Row 47 mixes the first and second IRPEF advance, the
                                    // reduced-advance boolean, the municipal advance, its
                                    // municipality code as raw text and the first flat-tax advance
                                    // installment.
                                    clone_return.AggiuntiTesto(17, 47, formattavalore(riga.PrimoAccontoIrpef, 8));
                                    clone_return.AggiuntiTesto(26, 47, formattavalore(riga.SecondoAccontoIrpef, 8));
                                    clone_return.AggiuntiTesto(37, 47, formattavalore(riga.swMinorAccontoIrpefDichiarante));
                                    clone_return.AggiuntiTesto(41, 47, formattavalore(riga.AccontoAddizComDichImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(53, 47, riga.AccontoAddizComDichCodiceComune);
                                    clone_return.AggiuntiTesto(62, 47, formattavalore(riga.CedolareSeccaPrimaRataAcconto, 8));

                                    // Row 50 continues with the second flat-tax installment and
                                    // its reduced-advance boolean, then three suspended advance
                                    // amounts.
                                    clone_return.AggiuntiTesto(17, 50, formattavalore(riga.CedolareSeccaSecondaRataAcconto, 8));
                                    clone_return.AggiuntiTesto(30, 50, formattavalore(riga.swMinorAccontoCedolareDichiarante));

                                    clone_return.AggiuntiTesto(35, 50, formattavalore(riga.AccontiSospesi, 8));
                                    clone_return.AggiuntiTesto(48, 50, formattavalore(riga.AccontoAddizionaleComunaleSospeso, 8));
                                    clone_return.AggiuntiTesto(62, 50, formattavalore(riga.CedolareSeccaAccontiSospesi, 8));

                                    // Rows 53 and 56 list interest amounts for state, region and
                                    // municipality, always in that column order.
                                    clone_return.AggiuntiTesto(17, 53, formattavalore(riga.InteressiRateazioneErario, 8));
                                    clone_return.AggiuntiTesto(28, 53, formattavalore(riga.InteressiRateazioneRegione, 8));
                                    clone_return.AggiuntiTesto(41, 53, formattavalore(riga.InteressiRateazioneComune, 8));

                                    clone_return.AggiuntiTesto(17, 56, formattavalore(riga.InteressiRettificaErario, 8));
                                    clone_return.AggiuntiTesto(28, 56, formattavalore(riga.InteressiRettificaRegione, 8));
                                    clone_return.AggiuntiTesto(41, 56, formattavalore(riga.InteressiRettificaComune, 8));

                                    // Rows 58 and 60 close page 1 with the suspended assistance
                                    // amounts; ImpostaSostitutiva uses width 2.
                                    clone_return.AggiuntiTesto(17, 58, formattavalore(riga.AssistenzaFiscaleSospesaSaldo, 8));
                                    clone_return.AggiuntiTesto(28, 58, formattavalore(riga.AssistenzaFiscaleSospesaRegionale, 8));
                                    clone_return.AggiuntiTesto(38, 58, formattavalore(riga.AssistenzaFiscaleSospesaComunale, 8));
                                    clone_return.AggiuntiTesto(50, 58, formattavalore(riga.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    clone_return.AggiuntiTesto(62, 58, formattavalore(riga.ImpostaSostitutiva, 2));

                                    clone_return.AggiuntiTesto(17, 60, formattavalore(riga.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    clone_return.AggiuntiTesto(28, 60, formattavalore(riga.AssistenzaFiscaleSospesaContribSolid, 8));

                                    // Pagina 2
                                    clone_return.NuovaPagina();

                                    // Same header as page 1; this pair is written at the top of
                                    // each of the eight pages.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Rows 7 to 28 of page 2 repeat the declarant blocks of page 1
                                    // for the spouse (Coniuge) fields, but some column positions
                                    // differ, for example 42 and 54 here against 40 and 50 on page
                                    // 1 row 29.
                                    clone_return.AggiuntiTesto(17, 7, formattavalore(riga.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    clone_return.AggiuntiTesto(28, 7, formattavalore(riga.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 7, formattavalore(riga.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 7, formattavalore(riga.SaldoIrpefAPConiugeNonRimborsato, 8));

                                    // Spouse regional block; region code at column 65 with width
                                    // 2.
                                    clone_return.AggiuntiTesto(17, 10, formattavalore(riga.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(28, 10, formattavalore(riga.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 10, formattavalore(riga.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 10, formattavalore(riga.AddRegionaleAPConiugeNonRimborsato, 8));
                                    clone_return.AggiuntiTesto(65, 10, formattavalore(riga.AddRegionaleAPConiugeCodiceRegione, 2));

                                    // Spouse municipal balance; the municipality code at 65 is raw
                                    // text.
                                    clone_return.AggiuntiTesto(17, 13, formattavalore(riga.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(28, 13, formattavalore(riga.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 13, formattavalore(riga.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 13, formattavalore(riga.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    clone_return.AggiuntiTesto(65, 13, riga.SaldoAddComunAPConiugeCodiceComune);

                                    // Spouse flat-tax balances, four columns.
                                    clone_return.AggiuntiTesto(17, 16, formattavalore(riga.CedolareConiugeImpostaTrat, 8));
                                    clone_return.AggiuntiTesto(28, 16, formattavalore(riga.CedolareSeccaConiugeImpRimborsato, 8));
                                    clone_return.AggiuntiTesto(42, 16, formattavalore(riga.CedolareSeccaConiugeNonTrattenuto, 8));
                                    clone_return.AggiuntiTesto(54, 16, formattavalore(riga.CedolareSeccaConiugeNonRimborsato, 8));

                                    // Spouse productivity-bonus substitute tax and solidarity
                                    // contribution on row 19.
                                    clone_return.AggiuntiTesto(17, 19, formattavalore(riga.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    clone_return.AggiuntiTesto(30, 19, formattavalore(riga.ImpostaSostPremiConiugeNonTrattenuto, 8));

                                    clone_return.AggiuntiTesto(48, 19, formattavalore(riga.ContribSolidConiugeImpTratt, 8));
                                    clone_return.AggiuntiTesto(61, 19, formattavalore(riga.ContribSolidConiugeNonTrattenuto, 8));

                                    // Spouse separate-taxation advance.
                                    clone_return.AggiuntiTesto(17, 22, formattavalore(riga.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(30, 22, formattavalore(riga.AccontoTassSeparataConiugeNonTrattenuto, 8));

                                    // Spouse advances on row 25, same structure as page 1 row 47
                                    // with columns 27 and 38 instead of 26 and 37.
                                    clone_return.AggiuntiTesto(17, 25, formattavalore(riga.PrimoAccontoIrpefConiuge, 8));
                                    clone_return.AggiuntiTesto(27, 25, formattavalore(riga.SecondoAccontoIrpefConiuge, 8));
                                    clone_return.AggiuntiTesto(38, 25, formattavalore(riga.swMinorAccontoIrpefConiuge));
                                    clone_return.AggiuntiTesto(41, 25, formattavalore(riga.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    clone_return.AggiuntiTesto(53, 25, riga.AccontoAddizComConiugeCodiceComune);
                                    clone_return.AggiuntiTesto(62, 25, formattavalore(riga.CedolareSeccaPrimaRataAccontoConiuge, 8));

                                    // Spouse second flat-tax installment, reduced-advance boolean
                                    // and suspended advances on row 28.
                                    clone_return.AggiuntiTesto(17, 28, formattavalore(riga.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    clone_return.AggiuntiTesto(30, 28, formattavalore(riga.swMinorAccontoCedolareConiuge));

                                    clone_return.AggiuntiTesto(36, 28, formattavalore(riga.AccontiSospesiConiuge, 8));
                                    clone_return.AggiuntiTesto(49, 28, formattavalore(riga.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    clone_return.AggiuntiTesto(62, 28, formattavalore(riga.CedolareSeccaAccontiSospesiConiuge, 8));

                                    // Rows 30 and 32 hold six charge slots, three per row, each a
                                    // code with width 1 followed by an amount with width 8 at
                                    // columns 17/21, 32/36 and 47/51.
                                    clone_return.AggiuntiTesto(17, 30, formattavalore(riga.CodiceOnere1, 1));
                                    clone_return.AggiuntiTesto(21, 30, formattavalore(riga.ImportoOnere1, 8));
                                    clone_return.AggiuntiTesto(32, 30, formattavalore(riga.CodiceOnere2, 1));
                                    clone_return.AggiuntiTesto(36, 30, formattavalore(riga.ImportoOnere2, 8));
                                    clone_return.AggiuntiTesto(47, 30, formattavalore(riga.CodiceOnere3, 1));
                                    clone_return.AggiuntiTesto(51, 30, formattavalore(riga.ImportoOnere3, 8));

                                    clone_return.AggiuntiTesto(17, 32, formattavalore(riga.CodiceOnere4, 1));
                                    clone_return.AggiuntiTesto(21, 32, formattavalore(riga.ImportoOnere4, 8));
                                    clone_return.AggiuntiTesto(32, 32, formattavalore(riga.CodiceOnere5, 1));
                                    clone_return.AggiuntiTesto(36, 32, formattavalore(riga.ImportoOnere5, 8));
                                    clone_return.AggiuntiTesto(47, 32, formattavalore(riga.CodiceOnere6, 1));
                                    clone_return.AggiuntiTesto(51, 32, formattavalore(riga.ImportoOnere6, 8));

                                    // Rows 34 to 40 are gross tax, detractions and the family and
                                    // rent credits, four per row at 17, 31, 45 and 59.
                                    clone_return.AggiuntiTesto(17, 34, formattavalore(riga.ImpostaLorda, 8));
                                    clone_return.AggiuntiTesto(31, 34, formattavalore(riga.DetrazioniFamiliari, 8));
                                    clone_return.AggiuntiTesto(45, 34, formattavalore(riga.DetrazioniFamiglieNumerose, 8));
                                    clone_return.AggiuntiTesto(59, 34, formattavalore(riga.CreditoFamiglieNumerose, 8));

                                    // Large-family credit not granted and recovered, then
                                    // employment and charge detractions.
                                    clone_return.AggiuntiTesto(17, 36, formattavalore(riga.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    clone_return.AggiuntiTesto(31, 36, formattavalore(riga.CreditoFamiglieNumeroseRecuperato, 8));
                                    clone_return.AggiuntiTesto(45, 36, formattavalore(riga.DetrazioniLavoroDipendente, 8));
                                    clone_return.AggiuntiTesto(59, 36, formattavalore(riga.DetrazioniOneri, 8));

                                    // Rent detraction and the three rent credit amounts.
                                    clone_return.AggiuntiTesto(17, 38, formattavalore(riga.DetrazioniCanoniLocazione, 8));
                                    clone_return.AggiuntiTesto(31, 38, formattavalore(riga.CreditoPerCanoni, 8));
                                    clone_return.AggiuntiTesto(45, 38, formattavalore(riga.CreditoPerCanoniNonRiconosciuto, 8));
                                    clone_return.AggiuntiTesto(59, 38, formattavalore(riga.CreditoPerCanoniRecuperato, 8));

                                    // TotaleDetrazioni opens row 40, followed by the foreign tax
                                    // credit, country code as raw text and the income year with
                                    // width 4.
                                    clone_return.AggiuntiTesto(17, 40, formattavalore(riga.TotaleDetrazioni, 8));
                                    clone_return.AggiuntiTesto(31, 40, formattavalore(riga.CreditoImpostaEstero, 8));
                                    clone_return.AggiuntiTesto(48, 40, riga.CodiceEstero);
                                    clone_return.AggiuntiTesto(61, 40, formattavalore(riga.AnnoRedditoEstero, 4));

                                    // Foreign income uses width 8 while the foreign tax beside it
                                    // uses width 4.
                                    clone_return.AggiuntiTesto(17, 42, formattavalore(riga.RedditoEstero, 8));
                                    clone_return.AggiuntiTesto(31, 42, formattavalore(riga.ImpostaEstero, 4));

                                    // Bonus block: a code and three amounts for this employer,
                                    // then a code and amount for the other employer, continued on
                                    // row 47 with that employer's not-paid amount and fiscal code.
                                    clone_return.AggiuntiTesto(17, 45, formattavalore(riga.CodiceBonus, 1));
                                    clone_return.AggiuntiTesto(22, 45, formattavalore(riga.BonusErogato, 8));
                                    clone_return.AggiuntiTesto(33, 45, formattavalore(riga.BonusNonErogato, 8));
                                    clone_return.AggiuntiTesto(44, 45, formattavalore(riga.BonusRecuperato, 8));
                                    clone_return.AggiuntiTesto(56, 45, formattavalore(riga.CodiceBonusAltro, 1));
                                    clone_return.AggiuntiTesto(60, 45, formattavalore(riga.BonusErogatoAltro, 8));

                                    clone_return.AggiuntiTesto(17, 47, formattavalore(riga.BonusNonErogatoAltro, 8));
                                    clone_return.AggiuntiTesto(42, 47, riga.CodiceFiscaleBonusAltro);

                                    // Pagina 3
                                    clone_return.NuovaPagina();

                                    // Page 3 header.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Complementary pension block: PrevidenzaComplementare with
                                    // width 1, contribution amounts with width 8, and
                                    // DataIscrizioneFondo through the one-argument formattavalore.
                                    clone_return.AggiuntiTesto(17, 7, formattavalore(riga.PrevidenzaComplementare, 1));
                                    clone_return.AggiuntiTesto(22, 7, formattavalore(riga.ContibutiPrevCompEsclPunti1e2, 8));
                                    clone_return.AggiuntiTesto(35, 7, formattavalore(riga.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    clone_return.AggiuntiTesto(49, 7, formattavalore(riga.TFRDestinatoAFondo, 8));
                                    clone_return.AggiuntiTesto(61, 7, formattavalore(riga.DataIscrizioneFondo));

                                    // Row 11 covers first-employment contributions: a width-1
                                    // flag, amounts, the differential and the remaining years with
                                    // width 4.
                                    clone_return.AggiuntiTesto(17, 11, formattavalore(riga.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    clone_return.AggiuntiTesto(30, 11, formattavalore(riga.ContibutiPrevCompEccedenti, 8));
                                    clone_return.AggiuntiTesto(43, 11, formattavalore(riga.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    clone_return.AggiuntiTesto(54, 11, formattavalore(riga.Differenziale, 8));
                                    clone_return.AggiuntiTesto(68, 11, formattavalore(riga.AnniResidui, 4));

                                    // Row 14 holds contributions for dependants: total, deducted
                                    // and not deducted.
                                    clone_return.AggiuntiTesto(17, 14, formattavalore(riga.PrevCompFamiliariACarico, 8));
                                    clone_return.AggiuntiTesto(30, 14, formattavalore(riga.PrevCompFamiliariACaricoDedotti, 8));
                                    clone_return.AggiuntiTesto(43, 14, formattavalore(riga.PrevCompFamiliariACaricoNonDedotti, 8));
                                    clone_return.AggiuntiTesto(54, 14, riga.CodiceFiscFamiliareACarico);

                                    clone_return.AggiuntiTesto(17, 17, riga.CodiceFiscFamiliareACarico);
                                    clone_return.AggiuntiTesto(34, 17, riga.CodiceFiscFamiliareACarico);
                                    clone_return.AggiuntiTesto(51, 17, riga.CodiceFiscFamiliareACarico);

                                    // Row 20 opens with the total and then three deductible-charge
                                    // slots, each a width-1 code and a width-8 amount.
                                    clone_return.AggiuntiTesto(17, 20, formattavalore(riga.TotaleOneriEsclusiPunti1e2, 8));
                                    clone_return.AggiuntiTesto(30, 20, formattavalore(riga.CodiceOnereDeducibile1, 1));
                                    clone_return.AggiuntiTesto(34, 20, formattavalore(riga.ImportoOnereDeducibile1, 8));
                                    clone_return.AggiuntiTesto(44, 20, formattavalore(riga.CodiceOnereDeducibile2, 1));
                                    clone_return.AggiuntiTesto(49, 20, formattavalore(riga.ImportoOnereDeducibile2, 8));
                                    clone_return.AggiuntiTesto(58, 20, formattavalore(riga.CodiceOnereDeducibile3, 1));
                                    clone_return.AggiuntiTesto(63, 20, formattavalore(riga.ImportoOnereDeducibile3, 8));

                                    // Row 23: restituted sums, previous-year residue, total and
                                    // deducted assistance-fund contributions.
                                    clone_return.AggiuntiTesto(17, 23, formattavalore(riga.OneriDeducibiliSommeRestituite, 8));
                                    clone_return.AggiuntiTesto(30, 23, formattavalore(riga.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    clone_return.AggiuntiTesto(43, 23, formattavalore(riga.TotaleOneriNoEsclusiPunti1e2, 8));
                                    clone_return.AggiuntiTesto(54, 23, formattavalore(riga.ContributiEntiAssistenzialiDedotti, 8));

                                    // Non-deducted assistance-fund contributions, the fund's
                                    // fiscal code as text, and the health insurance flag.
                                    clone_return.AggiuntiTesto(17, 26, formattavalore(riga.ContributiEntiAssistenzialiNonDedotti, 8));
                                    clone_return.AggiuntiTesto(30, 26, riga.CodiceFiscaleEnti);
                                    clone_return.AggiuntiTesto(42, 26, formattavalore(riga.AssicurazioniSanitarie));

                                    // Row 29 packs six amounts at close columns (17, 25, 36, 44,
                                    // 56, 64) for solidarity contributions, pension treatment
                                    // figures and frontier-worker income.
                                    clone_return.AggiuntiTesto(17, 29, formattavalore(riga.ContributoSolidarieta, 8));
                                    clone_return.AggiuntiTesto(25, 29, formattavalore(riga.ContributoSolidarietaSospeso, 8));
                                    clone_return.AggiuntiTesto(36, 29, formattavalore(riga.ContrTrattPensRedditoNetto, 8));
                                    clone_return.AggiuntiTesto(44, 29, formattavalore(riga.ContrTrattPensTrattenuto, 8));
                                    clone_return.AggiuntiTesto(56, 29, formattavalore(riga.ContrTrattPensFrontalieri, 8));
                                    clone_return.AggiuntiTesto(64, 29, formattavalore(riga.RedditiFrontalieriTD, 8));

                                    // Row 32: the Campione amounts, maritime days with width 3,
                                    // other income and main dwelling.
                                    clone_return.AggiuntiTesto(17, 32, formattavalore(riga.CampioneLavoroDipendente, 8));
                                    clone_return.AggiuntiTesto(25, 32, formattavalore(riga.CampioneLavoroDipendenteTD, 8));
                                    clone_return.AggiuntiTesto(33, 32, formattavalore(riga.CampionePensione, 8));

                                    clone_return.AggiuntiTesto(44, 32, formattavalore(riga.GiorniMarittimi, 3));
                                    clone_return.AggiuntiTesto(53, 32, formattavalore(riga.AltriRedditi, 8));
                                    clone_return.AggiuntiTesto(63, 32, formattavalore(riga.AbitazionePrincipale, 8));

                                    // Pension period with width 3, then two exempt-income pairs,
                                    // each a raw code plus a width-5 amount, then the stock option
                                    // year (width 4) and excess.
                                    clone_return.AggiuntiTesto(17, 35, formattavalore(riga.PeriodoPensione, 3));
                                    clone_return.AggiuntiTesto(25, 35, riga.RedditiEsentiCodice);
                                    clone_return.AggiuntiTesto(27, 35, formattavalore(riga.RedditiEsenti, 5));
                                    clone_return.AggiuntiTesto(35, 35, riga.RedditiEsentiCodice2);
                                    clone_return.AggiuntiTesto(38, 35, formattavalore(riga.RedditiEsenti2, 5));
                                    clone_return.AggiuntiTesto(50, 35, formattavalore(riga.AnnoBonusStockOption, 4));
                                    clone_return.AggiuntiTesto(55, 35, formattavalore(riga.EccedenzaBonusStockOption, 5));

                                    // Row 38: IRPEF amounts, IrpefDaVersare, the
                                    // higher-withholding boolean, CasiParticolari as raw text and
                                    // the TFR quota.
                                    clone_return.AggiuntiTesto(17, 38, formattavalore(riga.IrpefPost2802AnnoPrec, 8));
                                    clone_return.AggiuntiTesto(29, 38, formattavalore(riga.IrpefPost2802, 8));
                                    clone_return.AggiuntiTesto(40, 38, formattavalore(riga.IrpefDaVersare, 8));
                                    clone_return.AggiuntiTesto(54, 38, formattavalore(riga.ApplicazioneMaggioreRitenuta));
                                    clone_return.AggiuntiTesto(59, 38, riga.CasiParticolari);
                                    clone_return.AggiuntiTesto(64, 38, formattavalore(riga.AltriDatiQuotaTFR, 8));

                                    // Rows 41 to 45 hold the TitoloImposta block: totals, then
                                    // cause, income, title, withholdings, suspended withholdings,
                                    // years and months, then rate, reinstated advances and fiscal
                                    // code.
                                    clone_return.AggiuntiTesto(17, 41, formattavalore(riga.TitoloImpostaTotaleRedditi, 8));
                                    clone_return.AggiuntiTesto(33, 41, formattavalore(riga.TitoloImpostaTotaleRitenute, 8));
                                    clone_return.AggiuntiTesto(49, 41, formattavalore(riga.TitoloImpostaTotaleIrpefSospesa, 8));

                                    clone_return.AggiuntiTesto(17, 43, formattavalore(riga.TitoloImpostaCausale, 1));
                                    clone_return.AggiuntiTesto(22, 43, formattavalore(riga.TitoloImpostaRedditiAltro, 8));
                                    clone_return.AggiuntiTesto(34, 43, riga.TitoloImpostaTitolo);
                                    clone_return.AggiuntiTesto(39, 43, formattavalore(riga.TitoloImpostaRitenuteAltro, 8));
                                    clone_return.AggiuntiTesto(51, 43, formattavalore(riga.TitoloImpostaRitenuteSospeseAltro, 2));
                                    clone_return.AggiuntiTesto(62, 43, formattavalore(riga.TitoloImpostaAnniPartecipazione, 2));
                                    clone_return.AggiuntiTesto(65, 43, formattavalore(riga.TitoloImpostaMesiPartecipazione, 2));

                                    // This field starts at column 16, one left of the usual 17,
                                    // and the rate uses width 5.
                                    clone_return.AggiuntiTesto(16, 45, formattavalore(riga.TitoloImpostaAliquota, 5));
                                    clone_return.AggiuntiTesto(22, 45, formattavalore(riga.TitoloImpostaAnticReintegrate, 8));
                                    clone_return.AggiuntiTesto(34, 45, riga.TitoloImpostaCodiceFiscale);

                                    // LSU block: exempt and taxable quota, withholdings and
                                    // regional surcharge, then the suspended amounts on row 50.
                                    clone_return.AggiuntiTesto(17, 48, formattavalore(riga.LSUQuotaEsente, 8));
                                    clone_return.AggiuntiTesto(33, 48, formattavalore(riga.LSUQuotaImponibile, 8));
                                    clone_return.AggiuntiTesto(49, 48, formattavalore(riga.LSURitenuteIrpef, 8));
                                    clone_return.AggiuntiTesto(64, 48, formattavalore(riga.LSUAddizionaleRegionale, 8));

                                    clone_return.AggiuntiTesto(17, 50, formattavalore(riga.LSUIrpefSospesa, 8));
                                    clone_return.AggiuntiTesto(33, 50, formattavalore(riga.LSUAddizionaleRegionaleSospesa, 8));

                                    // Rows 54 to 59 are the separate-taxation block: this
                                    // employer's compensation and withholdings first, then an
                                    // Altro set with its year, detractions, tax period and fiscal
                                    // code.
                                    clone_return.AggiuntiTesto(17, 54, formattavalore(riga.TassSeparataCompensiDetrazioni, 8));
                                    clone_return.AggiuntiTesto(32, 54, formattavalore(riga.TassSeparataCompensiNoDetrazioni, 8));
                                    clone_return.AggiuntiTesto(47, 54, formattavalore(riga.TassSeparataRitenute, 8));
                                    clone_return.AggiuntiTesto(62, 54, formattavalore(riga.TassSeparataRitenuteSospese, 8));

                                    // Succession year uses width 4; the remaining Altro amounts
                                    // follow at 32, 47 and 62.
                                    clone_return.AggiuntiTesto(17, 57, formattavalore(riga.TassSeparataAnnoSuccessione, 4));
                                    clone_return.AggiuntiTesto(32, 57, formattavalore(riga.TassSeparataCompensiAltroDetrazioni, 8));
                                    clone_return.AggiuntiTesto(47, 57, formattavalore(riga.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    clone_return.AggiuntiTesto(62, 57, formattavalore(riga.TassSeparataRitentuteAltro, 8));

                                    // Row 59 ends the page with the Altro suspended withholdings,
                                    // detractions, tax period (width 4) and fiscal code as text.
                                    clone_return.AggiuntiTesto(17, 59, formattavalore(riga.TassSeparataRitentuteAltroSospese, 8));
                                    clone_return.AggiuntiTesto(32, 59, formattavalore(riga.TassSeparataDetrazioniAltro, 8));
                                    clone_return.AggiuntiTesto(45, 59, formattavalore(riga.TassSeparataPeriodoImpostaAltro, 4));
                                    clone_return.AggiuntiTesto(53, 59, riga.TassSeparataCodiceFiscaleAltro);

                                    // Pagina 4
                                    clone_return.NuovaPagina();

                                    // Page 4 header.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Row 8 holds income points 1 to 5 at an 11-column step: 17,
                                    // 28, 39, 50, 61.
                                    clone_return.AggiuntiTesto(17, 8, formattavalore(riga.RedditoCompresoPunto1, 8));
                                    clone_return.AggiuntiTesto(28, 8, formattavalore(riga.RedditoCompresoPunto2, 8));
                                    clone_return.AggiuntiTesto(39, 8, formattavalore(riga.RedditoCompresoPunto3, 8));
                                    clone_return.AggiuntiTesto(50, 8, formattavalore(riga.RedditoCompresoPunto4, 8));
                                    clone_return.AggiuntiTesto(61, 8, formattavalore(riga.RedditoCompresoPunto5, 8));

                                    // Other-employer block: fiscal code and transfer type as raw
                                    // text, then five adjusted incomes spread over rows 10 and 12,
                                    // followed by that employer's withholdings and surcharges on
                                    // rows 12 to 16.
                                    clone_return.AggiuntiTesto(17, 10, riga.CodiceFiscaleAltro);
                                    clone_return.AggiuntiTesto(45, 10, riga.TipoPassaggio);
                                    clone_return.AggiuntiTesto(50, 10, formattavalore(riga.RedditoConguagliato, 8));
                                    clone_return.AggiuntiTesto(61, 10, formattavalore(riga.RedditoConguagliato2, 8));

                                    clone_return.AggiuntiTesto(17, 12, formattavalore(riga.RedditoConguagliato3, 8));
                                    clone_return.AggiuntiTesto(28, 12, formattavalore(riga.RedditoConguagliato4, 8));
                                    clone_return.AggiuntiTesto(39, 12, formattavalore(riga.RedditoConguagliato5, 8));
                                    clone_return.AggiuntiTesto(50, 12, formattavalore(riga.RitenuteAltro, 8));
                                    clone_return.AggiuntiTesto(61, 12, formattavalore(riga.AddizionaleRegionaleAltro, 8));

                                    clone_return.AggiuntiTesto(17, 14, formattavalore(riga.AddizionaleComunaleAccontoAltro, 8));
                                    clone_return.AggiuntiTesto(28, 14, formattavalore(riga.AddizionaleComunaleSaldoAltro, 8));

                                    // Suspended amounts of the other employer on row 16.
                                    clone_return.AggiuntiTesto(17, 16, formattavalore(riga.RitenuteSospeseAltro, 8));
                                    clone_return.AggiuntiTesto(32, 16, formattavalore(riga.AddizionaleRegionaleSospesaAltro, 8));
                                    clone_return.AggiuntiTesto(46, 16, formattavalore(riga.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    clone_return.AggiuntiTesto(61, 16, formattavalore(riga.AddizionaleComunaleSospesaAltro, 8));

                                    // Exempt income from the other employer, two pairs of raw code
                                    // and width-8 amount.
                                    clone_return.AggiuntiTesto(17, 19, riga.RedditiEsentiCodice1Altro);
                                    clone_return.AggiuntiTesto(21, 19, formattavalore(riga.RedditiEsentiAmmontare1Altro, 8));
                                    clone_return.AggiuntiTesto(45, 19, riga.RedditiEsentiCodice2Altro);
                                    clone_return.AggiuntiTesto(49, 19, formattavalore(riga.RedditiEsentiAmmontare2Altro, 8));

                                    // LSU amounts of the other employer on rows 22 and 25.
                                    clone_return.AggiuntiTesto(17, 22, formattavalore(riga.LSUQuotaEsenteAltro, 8));
                                    clone_return.AggiuntiTesto(32, 22, formattavalore(riga.LSUQuotaImponibileAltro, 8));
                                    clone_return.AggiuntiTesto(45, 22, formattavalore(riga.LSURitenuteIrpefAltro, 8));
                                    clone_return.AggiuntiTesto(61, 22, formattavalore(riga.LSUAddizionaleRegionaleAltro, 8));

                                    clone_return.AggiuntiTesto(17, 25, formattavalore(riga.LSUIrpefSospesaAltro, 8));
                                    clone_return.AggiuntiTesto(27, 25, formattavalore(riga.LSUAddizionaleRegionaleSospesaAltro, 8));

                                    // Extraordinary operations: fiscal code as text and one
                                    // boolean flag at 48.
                                    clone_return.AggiuntiTesto(17, 27, riga.OperazioniStraordinarieCodiceFiscale);
                                    clone_return.AggiuntiTesto(48, 27, formattavalore(riga.OperazioniStraordinarieVedereIstruzioni));

                                    // Family members start here: the spouse on row 30, the first
                                    // child on row 31 and the first other member on row 32. They
                                    // share one column set: flags at 18, 22 and 27, fiscal code at
                                    // 33, months at 54, then 59, 63 and 69.
                                    clone_return.AggiuntiTesto(18, 30, formattavalore(riga.FamiliariswConiuge));
                                    clone_return.AggiuntiTesto(33, 30, riga.FamiliariConiugeCodiceFiscale);
                                    clone_return.AggiuntiTesto(54, 30, formattavalore(riga.FamiliariConiugeMesiCarico, 2));

                                    // First child line: child and disabled booleans, fiscal code,
                                    // months with width 2, under-three value with width 2.
                                    clone_return.AggiuntiTesto(18, 31, formattavalore(riga.FamiliariswPrimoFiglio));
                                    clone_return.AggiuntiTesto(27, 31, formattavalore(riga.FamiliariswPrimoFiglioDisabile));
                                    clone_return.AggiuntiTesto(33, 31, riga.FamiliariPrimoFiglioCodiceFiscale);
                                    clone_return.AggiuntiTesto(54, 31, formattavalore(riga.FamiliariPrimoFiglioMesiCarico, 2));
                                    clone_return.AggiuntiTesto(59, 31, formattavalore(riga.FamiliariPrimoFiglioswMinore3anni, 2));
                                    // Detraction percentage with width 3; the
                                    // alternative-percentage flag at 69 is a boolean.
                                    clone_return.AggiuntiTesto(63, 31, formattavalore(riga.FamiliariPrimoFiglioPercDetrazione, 3));
                                    clone_return.AggiuntiTesto(69, 31, formattavalore(riga.FamiliariPrimoFiglioPercDetraAlternativa));

                                    // First other member: child, other-relative and disabled
                                    // booleans at 18, 22 and 27.
                                    clone_return.AggiuntiTesto(18, 32, formattavalore(riga.FamiliariAltroswFiglio));
                                    clone_return.AggiuntiTesto(22, 32, formattavalore(riga.FamiliariAltroswAltroFamiliare));
                                    clone_return.AggiuntiTesto(27, 32, formattavalore(riga.FamiliariAltroswDisabile));
                                    clone_return.AggiuntiTesto(33, 32, riga.FamiliariAltroCodiceFiscale);
                                    clone_return.AggiuntiTesto(54, 32, formattavalore(riga.FamiliariAltroMesiCarico, 2));
                                    clone_return.AggiuntiTesto(59, 32, formattavalore(riga.FamiliariAltroswMinore3Anni, 2));
                                    clone_return.AggiuntiTesto(63, 32, formattavalore(riga.FamiliariAltroPercDetrazione, 3));
                                    clone_return.AggiuntiTesto(69, 32, formattavalore(riga.FamiliariAltroPercDetraAlternativa));

                                    // Members 4 to 9 are read by reflection from properties named
                                    // with the number as suffix, such as FamiliariAltroswFiglio4,
                                    // and drawn on row 32 + (n - 3): n = 4 lands on row 33 and n =
                                    // 9 on row 38, directly under the first other member on row
                                    // 32.
                                    for (int iblocchiaggiuntivi = 4; iblocchiaggiuntivi < 10; iblocchiaggiuntivi++)
                                    {
                                        // GetProperty returns null when no property has that name,
                                        // and each cast after GetValue must match the property's
                                        // type (bool?, int?, decimal?, string). Renaming or
                                        // retyping any of these Lddettaglio770 properties
                                        // therefore fails at run time rather than at compile time.
                                        clone_return.AggiuntiTesto(18, 32 + (iblocchiaggiuntivi - 3), formattavalore((bool?)riga.GetType().GetProperty("FamiliariAltroswFiglio" + iblocchiaggiuntivi.ToString()).GetValue(riga, null)));
                                        clone_return.AggiuntiTesto(22, 32 + (iblocchiaggiuntivi - 3), formattavalore((bool?)riga.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + iblocchiaggiuntivi.ToString()).GetValue(riga, null)));
                                        clone_return.AggiuntiTesto(27, 32 + (iblocchiaggiuntivi - 3), formattavalore((bool?)riga.GetType().GetProperty("FamiliariAltroswDisabile" + iblocchiaggiuntivi.ToString()).GetValue(riga, null)));
                                        clone_return.AggiuntiTesto(33, 32 + (iblocchiaggiuntivi - 3), (string)riga.GetType().GetProperty("FamiliariAltroCodiceFiscale" + iblocchiaggiuntivi.ToString()).GetValue(riga, null));
                                        // Months and the under-three value are read as int? with
                                        // width 2 and the percentage as decimal? with width 3,
                                        // matching the fixed rows 31 and 32 above.
                                        clone_return.AggiuntiTesto(54, 32 + (iblocchiaggiuntivi - 3), formattavalore((int?)riga.GetType().GetProperty("FamiliariAltroMesiCarico" + iblocchiaggiuntivi.ToString()).GetValue(riga, null), 2));
                                        clone_return.AggiuntiTesto(59, 32 + (iblocchiaggiuntivi - 3), formattavalore((int?)riga.GetType().GetProperty("FamiliariAltroswMinore3Anni" + iblocchiaggiuntivi.ToString()).GetValue(riga, null), 2));
                                        clone_return.AggiuntiTesto(63, 32 + (iblocchiaggiuntivi - 3), formattavalore((decimal?)riga.GetType().GetProperty("FamiliariAltroPercDetrazione" + iblocchiaggiuntivi.ToString()).GetValue(riga, null), 3));
                                        clone_return.AggiuntiTesto(69, 32 + (iblocchiaggiuntivi - 3), formattavalore((bool?)riga.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + iblocchiaggiuntivi.ToString()).GetValue(riga, null)));
                                    }

                                    // Large-family percentage on row 39, the row after the last
                                    // reflected member.
                                    clone_return.AggiuntiTesto(49, 39, formattavalore(riga.FamiiliariPercentualeFamiglieNumerose, 3));

                                    // Pagina 5
                                    clone_return.NuovaPagina();

                                    // Page 5 header.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Employee social-security block: company registration number
                                    // as text, INPS and other-body booleans, then three width-10
                                    // amounts.
                                    clone_return.AggiuntiTesto(16, 7, riga.DatiPrevidenzialiMatricolaAzienda);
                                    clone_return.AggiuntiTesto(29, 7, formattavalore(riga.DatiPrevidenzialiswINPS));
                                    clone_return.AggiuntiTesto(34, 7, formattavalore(riga.DatiPrevidenzialiswAltroEnte));
                                    clone_return.AggiuntiTesto(38, 7, formattavalore(riga.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    clone_return.AggiuntiTesto(50, 7, formattavalore(riga.DatiPrevidenzialiImponibileIVS, 10));
                                    clone_return.AggiuntiTesto(60, 7, formattavalore(riga.DatiPrevidenzialiContributiTrattenuti, 10));

                                    // Month grid: an all-months flag at 46, then twelve monthly
                                    // flags from column 49 to 69. Some calls pass a trailing
                                    // integer to AggiuntiTesto in the sequence 2, 1, none, -1, -2,
                                    // 2, none, none, none, -2, 2, none, none; rows 15 and 25 use
                                    // the identical sequence, so changing one grid alone makes the
                                    // three differ.
                                    clone_return.AggiuntiTesto(46, 10, formattavalore(riga.DatiPrevidenzialiswTuttiMesiEMENS), 2);
                                    clone_return.AggiuntiTesto(49, 10, formattavalore(riga.DatiPrevidenzialiswUniemens01), 1);
                                    clone_return.AggiuntiTesto(51, 10, formattavalore(riga.DatiPrevidenzialiswUniemens02));
                                    clone_return.AggiuntiTesto(53, 10, formattavalore(riga.DatiPrevidenzialiswUniemens03), -1);
                                    clone_return.AggiuntiTesto(55, 10, formattavalore(riga.DatiPrevidenzialiswUniemens04), -2);
                                    clone_return.AggiuntiTesto(56, 10, formattavalore(riga.DatiPrevidenzialiswUniemens05), 2);
                                    clone_return.AggiuntiTesto(58, 10, formattavalore(riga.DatiPrevidenzialiswUniemens06));
                                    clone_return.AggiuntiTesto(60, 10, formattavalore(riga.DatiPrevidenzialiswUniemens07));
                                    clone_return.AggiuntiTesto(62, 10, formattavalore(riga.DatiPrevidenzialiswUniemens08));
                                    clone_return.AggiuntiTesto(64, 10, formattavalore(riga.DatiPrevidenzialiswUniemens09), -2);
                                    clone_return.AggiuntiTesto(65, 10, formattavalore(riga.DatiPrevidenzialiswUniemens10), 2);
                                    clone_return.AggiuntiTesto(67, 10, formattavalore(riga.DatiPrevidenzialiswUniemens11));
                                    clone_return.AggiuntiTesto(69, 10, formattavalore(riga.DatiPrevidenzialiswUniemens12));

                                    // Collaborators block: compensation, contributions due,
                                    // withheld and paid, all width 10, followed by its own month
                                    // grid on row 15.
                                    clone_return.AggiuntiTesto(16, 12, formattavalore(riga.DatiPrevidCollaboratoriCompensi, 10));
                                    clone_return.AggiuntiTesto(30, 12, formattavalore(riga.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    clone_return.AggiuntiTesto(45, 12, formattavalore(riga.DatiPrevidCollaboratoriContributiTratten, 10));
                                    clone_return.AggiuntiTesto(57, 12, formattavalore(riga.DatiPrevidCollaboratoriContributiVersati, 10));

                                    // Second month grid, same columns and trailing integers as row
                                    // 10.
                                    clone_return.AggiuntiTesto(46, 15, formattavalore(riga.DatiPrevidCollaboratoriswMesiTuttiEmens), 2);
                                    clone_return.AggiuntiTesto(49, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab01), 1);
                                    clone_return.AggiuntiTesto(51, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab02));
                                    clone_return.AggiuntiTesto(53, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab03), -1);
                                    clone_return.AggiuntiTesto(55, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab04), -2);
                                    clone_return.AggiuntiTesto(56, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab05), 2);
                                    clone_return.AggiuntiTesto(58, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab06));
                                    clone_return.AggiuntiTesto(60, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab07));
                                    clone_return.AggiuntiTesto(62, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab08));
                                    clone_return.AggiuntiTesto(64, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab09), -2);
                                    clone_return.AggiuntiTesto(65, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab10), 2);
                                    clone_return.AggiuntiTesto(67, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab11));
                                    clone_return.AggiuntiTesto(69, 15, formattavalore(riga.DatiPrevidenzialiswMesiCollab12));

                                    // INPDAP block: three identifier fields as text, then four
                                    // fund fields and the reference year with width 4 on row 18.
                                    clone_return.AggiuntiTesto(16, 18, riga.INPDAPCodiceFiscaleAmministrazione);
                                    clone_return.AggiuntiTesto(32, 18, riga.INPDAPCodiceIdentificativo);
                                    clone_return.AggiuntiTesto(44, 18, riga.INPDAPCodiceIdentificativoMEF);
                                    clone_return.AggiuntiTesto(52, 18, formattavalore(riga.INPDAPCassaPensionistica, 1));
                                    clone_return.AggiuntiTesto(53, 18, formattavalore(riga.INPDAPCassaPrevidenziale, 4));
                                    clone_return.AggiuntiTesto(59, 18, formattavalore(riga.INPDAPCassaCredito, 1));
                                    clone_return.AggiuntiTesto(61, 18, formattavalore(riga.INPDAPCassaENPDEP, 1));
                                    clone_return.AggiuntiTesto(66, 18, formattavalore(riga.INPDAPAnnoRiferimento, 4));

                                    // Rows 20 and 22 hold taxable and contribution amounts in
                                    // pairs, all width 10.
                                    clone_return.AggiuntiTesto(16, 20, formattavalore(riga.INPDAPImponibilePensionistico, 10));
                                    clone_return.AggiuntiTesto(27, 20, formattavalore(riga.INPDAPContributiPensionistici, 10));
                                    clone_return.AggiuntiTesto(38, 20, formattavalore(riga.INPDAPImponibiliiTFS, 10));
                                    clone_return.AggiuntiTesto(50, 20, formattavalore(riga.INPDAPContributiTFS, 10));
                                    clone_return.AggiuntiTesto(60, 20, formattavalore(riga.INPDAPImponibileTFR, 10));

                                    clone_return.AggiuntiTesto(16, 22, formattavalore(riga.INPDAPContributiTFR, 10));
                                    clone_return.AggiuntiTesto(27, 22, formattavalore(riga.INPDAPImponibileCassaCredito, 10));
                                    clone_return.AggiuntiTesto(38, 22, formattavalore(riga.INPDAPContributiCassaCredito, 10));
                                    clone_return.AggiuntiTesto(50, 22, formattavalore(riga.INPDAPImponibileENPDEP, 10));
                                    clone_return.AggiuntiTesto(60, 22, formattavalore(riga.INPDAPContributiENPDEP, 10));

                                    // Third month grid, for the INPDAP block, with the same
                                    // columns and trailing integers as rows 10 and 15.
                                    clone_return.AggiuntiTesto(46, 25, formattavalore(riga.INPDAPUniemensTutti), 2);
                                    clone_return.AggiuntiTesto(49, 25, formattavalore(riga.INPDAPUniemens01), 1);
                                    clone_return.AggiuntiTesto(51, 25, formattavalore(riga.INPDAPUniemens02));
                                    clone_return.AggiuntiTesto(53, 25, formattavalore(riga.INPDAPUniemens03), -1);
                                    clone_return.AggiuntiTesto(55, 25, formattavalore(riga.INPDAPUniemens04), -2);
                                    clone_return.AggiuntiTesto(56, 25, formattavalore(riga.INPDAPUniemens05), 2);
                                    clone_return.AggiuntiTesto(58, 25, formattavalore(riga.INPDAPUniemens06));
                                    clone_return.AggiuntiTesto(60, 25, formattavalore(riga.INPDAPUniemens07));
                                    clone_return.AggiuntiTesto(62, 25, formattavalore(riga.INPDAPUniemens08));
                                    clone_return.AggiuntiTesto(64, 25, formattavalore(riga.INPDAPUniemens09), -2);
                                    clone_return.AggiuntiTesto(65, 25, formattavalore(riga.INPDAPUniemens10), 2);
                                    clone_return.AggiuntiTesto(67, 25, formattavalore(riga.INPDAPUniemens11));
                                    clone_return.AggiuntiTesto(69, 25, formattavalore(riga.INPDAPUniemens12));

                                    // Other pension bodies: fiscal code and name, then body,
                                    // company code and category as text, followed by amounts on
                                    // rows 29 and 31.
                                    clone_return.AggiuntiTesto(16, 27, riga.AltriEntiCodiceFiscale);
                                    clone_return.AggiuntiTesto(31, 27, riga.AltriEntiDenominazione);
                                    clone_return.AggiuntiTesto(17, 29, riga.AltriEntiEnte);
                                    clone_return.AggiuntiTesto(23, 29, riga.AltriEntiCodiceAzienda);
                                    clone_return.AggiuntiTesto(35, 29, riga.AltriEntiCategoria);
                                    clone_return.AggiuntiTesto(43, 29, formattavalore(riga.AltriEntiImponibile, 8));
                                    clone_return.AggiuntiTesto(55, 29, formattavalore(riga.AltriEntiContributiDovuti, 8));

                                    // Withheld and paid contributions, the other-contributions
                                    // boolean and its amount.
                                    clone_return.AggiuntiTesto(17, 31, formattavalore(riga.AltriEntiContributiTrattenuti, 8));
                                    clone_return.AggiuntiTesto(29, 31, formattavalore(riga.AltriEntiContributiVersati, 8));
                                    clone_return.AggiuntiTesto(43, 31, formattavalore(riga.AltriEntiswAltriContributi));
                                    clone_return.AggiuntiTesto(48, 31, formattavalore(riga.AltriEntiImportoAltriContributi, 8));

                                    // INAIL line: qualification as text at 17, then the INAILPAT
                                    // value passed through scrivalternato with 11, written from
                                    // column 18.
                                    clone_return.AggiuntiTesto(17, 34, riga.INAILQualifica);
                                    clone_return.AggiuntiTesto(18, 34, scrivalternato(riga.INAILPAT, 11));
                                    // Only day and month of the start and end dates are printed,
                                    // each as two digits: 5 June gives "05" at 42 and "06" at 45.
                                    // The year is not written, and a null date leaves both boxes
                                    // empty.
                                    if (riga.INAILDataInizio != null)
                                    {
                                        clone_return.AggiuntiTesto(42, 34, riga.INAILDataInizio.Value.Day.ToString("00"));
                                        clone_return.AggiuntiTesto(45, 34, riga.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (riga.INAILDataIFine != null)
                                    {
                                        clone_return.AggiuntiTesto(51, 34, riga.INAILDataIFine.Value.Day.ToString("00"));
                                        clone_return.AggiuntiTesto(54, 34, riga.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    // Municipality code as raw text and the travelling-staff
                                    // boolean close page 5.
                                    clone_return.AggiuntiTesto(61, 34, riga.INAILCodiceComune);
                                    clone_return.AggiuntiTesto(69, 34, formattavalore(riga.INAILPersonaleViaggiante));

                                    // Pagina 6
                                    clone_return.NuovaPagina();

                                    // Page 6 header.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // TFR block: rows 8 to 12 hold current-year amounts,
                                    // previous-year withholdings and accruals and fund transfers
                                    // split by period, all width 10 and starting at column 15.
                                    clone_return.AggiuntiTesto(15, 8, formattavalore(riga.TFRSommeAnno, 10));
                                    clone_return.AggiuntiTesto(26, 8, formattavalore(riga.TFRAccontiAnno, 10));
                                    clone_return.AggiuntiTesto(37, 8, formattavalore(riga.TFRDetrazioniAnno, 10));
                                    clone_return.AggiuntiTesto(48, 8, formattavalore(riga.TFRRitenuteAnno, 10));
                                    clone_return.AggiuntiTesto(59, 8, formattavalore(riga.TFRRitenuteSospeseAnno, 10));

                                    // Previous-year withholdings, quotas and the accruals up to
                                    // 2000 and from 2001.
                                    clone_return.AggiuntiTesto(15, 10, formattavalore(riga.TFRRitenuteAnniPrecedenti, 10));
                                    clone_return.AggiuntiTesto(26, 10, formattavalore(riga.TFRRitenuteAnniPrecedentiSospese, 10));
                                    clone_return.AggiuntiTesto(37, 10, formattavalore(riga.TFRQuoteSpettanti2122, 10));
                                    clone_return.AggiuntiTesto(48, 10, formattavalore(riga.TFRAccantonamentoAl2000, 10));
                                    clone_return.AggiuntiTesto(59, 10, formattavalore(riga.TFRAccantonamentoDal2001, 10));

                                    // Amounts transferred to the fund, split into three periods.
                                    clone_return.AggiuntiTesto(15, 12, formattavalore(riga.TFRVersatoAlFondoAl2000, 10));
                                    clone_return.AggiuntiTesto(26, 12, formattavalore(riga.TFRVersatoAlFondoDal2001, 10));
                                    clone_return.AggiuntiTesto(37, 12, formattavalore(riga.TFRVersatoAlFondoDal2007, 10));

                                    // Employment start and end dates for TFR go through the
                                    // one-argument formattavalore, unlike the "dd MM yyyy"
                                    // formatting used on page 1.
                                    clone_return.AggiuntiTesto(17, 16, formattavalore(riga.TFRDataInizioRapportoLavoro));
                                    clone_return.AggiuntiTesto(27, 16, formattavalore(riga.TFRDataCessazioneRapportoLavoro));
                                    clone_return.AggiuntiTesto(37, 16, formattavalore(riga.TFRQuotaEccedente, 10));
                                    clone_return.AggiuntiTesto(50, 16, formattavalore(riga.TFRGiorniSospensione, 3));
                                    // The fixed-term flag passes a trailing 4 to AggiuntiTesto, as
                                    // do the month fields on rows 20 and 29 and the installment
                                    // type on row 20.
                                    clone_return.AggiuntiTesto(54, 16, formattavalore(riga.TFRswTempoDeterminato), 4);
                                    clone_return.AggiuntiTesto(58, 16, riga.TFRCodiceFiscaleOperazioniStraordinarie);

                                    // Row 20 packs years and months of commisuration, conventional
                                    // and part-time periods, the part-time percentage with width
                                    // 6, and the equivalent indemnity with its title, installment
                                    // and previous-year amount.
                                    clone_return.AggiuntiTesto(16, 20, formattavalore(riga.TFRAnniCommisurazione, 2));
                                    clone_return.AggiuntiTesto(19, 20, formattavalore(riga.TFRMesiCommisurazione, 2), 4);
                                    clone_return.AggiuntiTesto(23, 20, formattavalore(riga.TFRAnnoConvenzionale, 2));
                                    clone_return.AggiuntiTesto(25, 20, formattavalore(riga.TFRMesiConvenzionale, 2), 4);
                                    clone_return.AggiuntiTesto(29, 20, formattavalore(riga.TFRAnniPartTime, 2));
                                    clone_return.AggiuntiTesto(32, 20, formattavalore(riga.TFRMesiPartTime, 2));
                                    clone_return.AggiuntiTesto(34, 20, formattavalore(riga.TFRPercentualePartTime, 6));
                                    clone_return.AggiuntiTesto(40, 20, formattavalore(riga.TFRIndennitaEquipollenteErogata, 10));
                                    clone_return.AggiuntiTesto(52, 20, riga.TFRTitoloIndennitaEquipollenteErogata);
                                    clone_return.AggiuntiTesto(55, 20, formattavalore(riga.TFRIndennitaEquipollenteRata, 2));
                                    clone_return.AggiuntiTesto(57, 20, formattavalore(riga.TFRIndennitaEquipollenteTipoRata, 2), 4);
                                    clone_return.AggiuntiTesto(60, 20, formattavalore(riga.TFRIndennitaEquipollenteAnniPrecedenti, 10));

                                    // Row 24: last payment year, other indemnities with their
                                    // title as text, previous-year amount and last payment.
                                    clone_return.AggiuntiTesto(17, 24, formattavalore(riga.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(21, 24, formattavalore(riga.TFRAltreIndennitaErogate, 10));
                                    clone_return.AggiuntiTesto(33, 24, riga.TFRAltreIndennitaErogateTitolo);
                                    clone_return.AggiuntiTesto(37, 24, formattavalore(riga.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    clone_return.AggiuntiTesto(43, 24, formattavalore(riga.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    clone_return.AggiuntiTesto(54, 24, formattavalore(riga.TFRAltreIndennitaCodFiscaleSostituto, 2));

                                    // Rows 29 and 32 repeat the structure for the TFR2000 share,
                                    // with the percentage again at width 6.
                                    clone_return.AggiuntiTesto(16, 29, formattavalore(riga.TFR2000IndEquipAnniCommisurazione, 2));
                                    clone_return.AggiuntiTesto(19, 29, formattavalore(riga.TFR2000IndEquipMesiCommisurazione, 2), 4);
                                    clone_return.AggiuntiTesto(23, 29, formattavalore(riga.TFR2000IndEquipAnniConvenzionali, 2));
                                    clone_return.AggiuntiTesto(26, 29, formattavalore(riga.TFR2000IndEquipMesiConvenzionali, 2), 4);
                                    clone_return.AggiuntiTesto(30, 29, formattavalore(riga.TFR2000IndEquipAnniPartTime, 2));
                                    clone_return.AggiuntiTesto(32, 29, formattavalore(riga.TFR2000IndEquipMesiiPartTime, 2));
                                    clone_return.AggiuntiTesto(35, 29, formattavalore(riga.TFR2000IndEquipPercentualePartTime, 6));
                                    clone_return.AggiuntiTesto(41, 29, formattavalore(riga.TFR2000IndEquipAmmontareMaturato, 10));
                                    clone_return.AggiuntiTesto(52, 29, formattavalore(riga.TFR2000IndEquipAmmontareErogato, 10));
                                    clone_return.AggiuntiTesto(63, 29, riga.TFR2000IndEquipAmmontareErogatoTitolo);
                                    clone_return.AggiuntiTesto(65, 29, formattavalore(riga.TFR2000IndEquipRata, 2));
                                    clone_return.AggiuntiTesto(67, 29, formattavalore(riga.TFR2000IndEquipTipoRata, 2));

                                    // Row 32: previous-year amount, last payment year, amount and
                                    // percentage destined to the fund, and reductions.
                                    clone_return.AggiuntiTesto(17, 32, formattavalore(riga.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    clone_return.AggiuntiTesto(30, 32, formattavalore(riga.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(37, 32, formattavalore(riga.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    clone_return.AggiuntiTesto(42, 32, formattavalore(riga.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    clone_return.AggiuntiTesto(53, 32, formattavalore(riga.TFR2000IndEquipRiduzioniFondo, 10));

                                    // Other indemnities for the TFR2000 share, with the title as
                                    // raw text.
                                    clone_return.AggiuntiTesto(16, 36, formattavalore(riga.TFR2000AltreIndenAmmontareErogato, 10));
                                    clone_return.AggiuntiTesto(28, 36, riga.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    clone_return.AggiuntiTesto(30, 36, formattavalore(riga.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    clone_return.AggiuntiTesto(42, 36, formattavalore(riga.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(49, 36, formattavalore(riga.TFR2000AltreIndenCodFiscSostituto, 10));

                                    // From row 40 the TFR2001 share begins: two booleans, then the
                                    // employer fiscal code.
                                    clone_return.AggiuntiTesto(17, 40, formattavalore(riga.TFR2001DatoreLavoro));
                                    clone_return.AggiuntiTesto(23, 40, formattavalore(riga.TFR2001FondoTesoreria));
                                    // Right-aligns the fiscal code in a 16-character field, so a
                                    // shorter code keeps bridator last character in the last box.
                                    if (riga.TFR2001CFDatoreLavoro != null) clone_return.AggiuntiTesto(32, 40, riga.TFR2001CFDatoreLavoro.PadLeft(16));

                                    // Row 43: years and months pairs at 17/19, 26/29 and 36/39,
                                    // percentage with width 5, then accrued and paid amounts.
                                    clone_return.AggiuntiTesto(17, 43, formattavalore(riga.TFR2001IndEquipAnniCommisurazione, 2));
                                    clone_return.AggiuntiTesto(19, 43, formattavalore(riga.TFR2001IndEquipMesiCommisurazione, 2));
                                    clone_return.AggiuntiTesto(26, 43, formattavalore(riga.TFR2001IndEquipAnniConvenzionali, 2));
                                    clone_return.AggiuntiTesto(29, 43, formattavalore(riga.TFR2001IndEquipMesiiConvenzionali, 2));
                                    clone_return.AggiuntiTesto(36, 43, formattavalore(riga.TFR2001IndEquipAnniPartTime, 2));
                                    clone_return.AggiuntiTesto(39, 43, formattavalore(riga.TFR2001IndEquipMesiPartTime, 2));
                                    clone_return.AggiuntiTesto(42, 43, formattavalore(riga.TFR2001IndEquipPercentualePartTime, 5));
                                    clone_return.AggiuntiTesto(52, 43, formattavalore(riga.TFR2001IndEquipImportoMaturato, 8));
                                    clone_return.AggiuntiTesto(62, 43, formattavalore(riga.TFR2001IndEquipAmmontareErogato, 8));

                                    // Row 46: title as text, installment and installment type with
                                    // width 1, previous-year amount, last year and fund amount.
                                    clone_return.AggiuntiTesto(17, 46, riga.TFR2001IndEquipAmmontareErogatoTitolo);
                                    clone_return.AggiuntiTesto(20, 46, formattavalore(riga.TFR2001IndEquipAmmontareErogRata, 1));
                                    clone_return.AggiuntiTesto(22, 46, formattavalore(riga.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    clone_return.AggiuntiTesto(29, 46, formattavalore(riga.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    clone_return.AggiuntiTesto(52, 46, formattavalore(riga.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(62, 46, formattavalore(riga.TFR2001IndEquipAmmontareDestinatoFondo, 8));

                                    // Other TFR2001 indemnities and the fiscal code at 53 as text.
                                    clone_return.AggiuntiTesto(17, 50, formattavalore(riga.TFR2001AltreIndenAmmontareErogato, 8));
                                    clone_return.AggiuntiTesto(28, 50, riga.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    clone_return.AggiuntiTesto(32, 50, formattavalore(riga.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    clone_return.AggiuntiTesto(42, 50, formattavalore(riga.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(53, 50, riga.TFR2001IncentivoEsodoCodFiscSostituto);

                                    // Capital-form block on rows 55 to 66, including the 2001
                                    // subset on row 62 and the biennium pay and rate on row 66.
                                    clone_return.AggiuntiTesto(17, 55, formattavalore(riga.FormaCapitaleNaturaIscritto, 1));
                                    clone_return.AggiuntiTesto(25, 55, formattavalore(riga.FormaCapitaleAnniContribuzione, 1));
                                    clone_return.AggiuntiTesto(27, 55, formattavalore(riga.FormaCapitaleMesiContribuzione, 1));
                                    clone_return.AggiuntiTesto(39, 55, formattavalore(riga.FormaCapitaleAmmontareErogato, 8));
                                    clone_return.AggiuntiTesto(52, 55, riga.FormaCapitaleAmmontareErogatoTitolo);
                                    clone_return.AggiuntiTesto(62, 55, formattavalore(riga.FormaCapitaleAmmontareErogatoAnniPrec, 8));

                                    // Last payment year, the substitute's fiscal code as text, a
                                    // width-1 box and the TFR destined to the fund.
                                    clone_return.AggiuntiTesto(16, 57, formattavalore(riga.FormaCapitaleAnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(26, 57, riga.FormaCapitaleCodiceFiscaleSostituto);
                                    clone_return.AggiuntiTesto(52, 57, formattavalore(riga.FormaCapitaleCasella478, 1));
                                    clone_return.AggiuntiTesto(62, 57, formattavalore(riga.FormaCapitaleTFRDestinatoFondo, 8));

                                    // The 2001 subset: contribution years and months, amounts,
                                    // title as text, last year, already-taxed income and a
                                    // boolean.
                                    clone_return.AggiuntiTesto(16, 62, formattavalore(riga.FormaCapitale2001AnniContribuzione, 2));
                                    clone_return.AggiuntiTesto(19, 62, formattavalore(riga.FormaCapitale2001MesiContribuzione, 2));
                                    clone_return.AggiuntiTesto(26, 62, formattavalore(riga.FormaCapitale2001AmmontareErogato, 8));
                                    clone_return.AggiuntiTesto(36, 62, riga.FormaCapitale2001AmmontareErogatoTitolo);
                                    clone_return.AggiuntiTesto(41, 62, formattavalore(riga.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    clone_return.AggiuntiTesto(51, 62, formattavalore(riga.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    clone_return.AggiuntiTesto(58, 62, formattavalore(riga.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    clone_return.AggiuntiTesto(68, 62, formattavalore(riga.FormaCapitale2001VecchiIscritti));

                                    // Row 66 ends page 6 with the biennium pay, the rate with
                                    // width 5 and the ceased-relationship totals.
                                    clone_return.AggiuntiTesto(18, 66, formattavalore(riga.FormaCapitaleRetribuzioneBiennio, 8));
                                    clone_return.AggiuntiTesto(28, 66, formattavalore(riga.FormaCapitaleAliquota, 5));
                                    clone_return.AggiuntiTesto(50, 66, formattavalore(riga.TFRRapportiCessatiErogazione, 8));
                                    clone_return.AggiuntiTesto(61, 66, formattavalore(riga.TFRRapportiCessatiTotaleImponibile, 8));

                                    // Pagina 7
                                    clone_return.NuovaPagina();

                                    // Page 7 header.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // Summary TFR data: reference income, instructions flag, two
                                    // rates with width 5 each followed by a clause as raw text,
                                    // and reductions.
                                    clone_return.AggiuntiTesto(18, 8, formattavalore(riga.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    clone_return.AggiuntiTesto(35, 8, formattavalore(riga.TFRDatiRiepilogativiVedereIstruzioni));
                                    clone_return.AggiuntiTesto(37, 8, formattavalore(riga.TFRDatiRiepilogativiAliquota1, 5));
                                    clone_return.AggiuntiTesto(43, 8, riga.TFRDatiRiepilogativiClausola1);
                                    clone_return.AggiuntiTesto(45, 8, formattavalore(riga.TFRDatiRiepilogativiAliquota2, 5));
                                    clone_return.AggiuntiTesto(51, 8, riga.TFRDatiRiepilogativiClausola2);
                                    clone_return.AggiuntiTesto(60, 8, formattavalore(riga.TFRDatiRiepilogativiRiduzioni, 8));

                                    // Rows 11 to 17 are the summary totals: taxable amount, tax,
                                    // detractions, withholdings and ordinary-taxation figures.
                                    clone_return.AggiuntiTesto(18, 11, formattavalore(riga.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    clone_return.AggiuntiTesto(28, 11, formattavalore(riga.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    clone_return.AggiuntiTesto(39, 11, formattavalore(riga.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    clone_return.AggiuntiTesto(50, 11, formattavalore(riga.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    clone_return.AggiuntiTesto(61, 11, formattavalore(riga.TFRDatiRiepilogativiRitenuteAnniPrec, 8));

                                    clone_return.AggiuntiTesto(18, 14, formattavalore(riga.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    clone_return.AggiuntiTesto(28, 14, formattavalore(riga.TFRDatiRiepilogativiRitenute, 8));
                                    clone_return.AggiuntiTesto(39, 14, formattavalore(riga.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    clone_return.AggiuntiTesto(50, 14, formattavalore(riga.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    clone_return.AggiuntiTesto(61, 14, formattavalore(riga.TFRDatiRiepilogativiTassOrdAnniPrec, 8));

                                    // Row 17: compensation amounts and the revaluations already
                                    // taxed.
                                    clone_return.AggiuntiTesto(18, 17, formattavalore(riga.TFRDatiRiepilogativiCompensaz332003, 8));
                                    clone_return.AggiuntiTesto(28, 17, formattavalore(riga.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    clone_return.AggiuntiTesto(41, 17, formattavalore(riga.TFRDatiRiepilogativiRivalAssoggettate, 8));

                                    // Heirs line: deceased employee's fiscal code, heir's fiscal
                                    // code and the heir's share of indemnities.
                                    clone_return.AggiuntiTesto(17, 21, riga.CodiceFiscaleDipendenteDeceduto);
                                    clone_return.AggiuntiTesto(38, 21, riga.CodiceFiscaleAventeDiritto);
                                    clone_return.AggiuntiTesto(61, 21, formattavalore(riga.QuotaSpettanteIndennitaErogate, 8));

                                    // Pagina 8
                                    clone_return.NuovaPagina();

                                    // Page 8 header; on modules other than row 1 this header is
                                    // all that page 8 carries.
                                    clone_return.AggiuntiTesto(16, 3, percipenti.CodiceFiscale);
                                    clone_return.AggiuntiTesto(70, 3, riga.Rigo.ToString());

                                    // retro frontespizio
                                    if (riga.Rigo == 1)
                                    {
                                        // Annotations are fetched by declaration Id and only for
                                        // module 1, so in a declaration with several rows they
                                        // appear once per copy, on its first module.
                                        ObservableCollection<Annotazioni770> ListaAnnotazioniRicavate = provider.GetAnnotazioni(progressivo.Id);

                                        // Running index of the annotation being placed, starting
                                        // at 1; it decides both position arguments of each code.
                                        int colonnaannotazioni = 1;
                                        // Assigned by the switch below for every index, since the
                                        // remainder is always between 0 and 19.
                                        int rigo = 0;

                                        foreach (Annotazioni770 a in ListaAnnotazioniRicavate)
                                        {
                                            // The index modulo 20 picks one of 20 fixed positions
                                            // from 17 to 68. Index 1 maps to 19 and index 19 to
                                            // 68; index 20 wraps to remainder 0 and position 17.
                                            switch (colonnaannotazioni % 20)
                                            {
                                                case 0: rigo = 17;
                                                    break;
                                                case 1: rigo = 19;
                                                    break;
                                                case 2: rigo = 22;
                                                    break;
                                                case 3: rigo = 25;
                                                    break;
                                                case 4: rigo = 27;
                                                    break;
                                                case 5: rigo = 30;
                                                    break;
                                                case 6: rigo = 33;
                                                    break;
                                                case 7: rigo = 36;
                                                    break;
                                                case 8: rigo = 38;
                                                    break;
                                                case 9: rigo = 41;
                                                    break;
                                                case 10: rigo = 43;
                                                    break;
                                                case 11: rigo = 46;
                                                    break;
                                                case 12: rigo = 49;
                                                    break;
                                                case 13: rigo = 52;
                                                    break;
                                                case 14: rigo = 55;
                                                    break;
                                                case 15: rigo = 57;
                                                    break;
                                                case 16: rigo = 60;
                                                    break;
                                                case 17: rigo = 63;
                                                    break;
                                                case 18: rigo = 65;
                                                    break;
                                                case 19: rigo = 68;
                                                    break;
                                            }

                                            // The second argument steps by band: indices 1 to 19
                                            // use 6, 20 to 39 use 8, and 40 and above use 10.
                                            // Example: the 25th annotation has remainder 5 and
                                            // falls in the 20 to 39 band, so its code goes to (30,
                                            // 8). The first band holds 19 codes because index 0
                                            // never occurs; the next band holds 20, starting at
                                            // position 17.
                                            int contatore = 0;

                                            if (colonnaannotazioni < 20) contatore = 6;
                                            if (colonnaannotazioni > 19 && colonnaannotazioni < 40) contatore = 8;
                                            if (colonnaannotazioni > 39) contatore = 10;

                                            // Here the variable named rigo is the first argument
                                            // and the band value the second; only the annotation's
                                            // Codice is written.
                                            clone_return.AggiuntiTesto(rigo, contatore, a.Codice);

                                            // Advances to the next slot; the index is local to
                                            // this module, so each copy restarts at 1.
                                            colonnaannotazioni++;
                                        }
                                    } // fine retrofrontespizio


                                    // The finished eight-page module is appended only after all
                                    // pages are filled; for this row only the registry page
                                    // precedes it.
                                    mpdf_return.AggiungiPdf(clone_return.StreamPdf());

                                    // With fronte-retro on, a blank page follows every module, for
                                    // each copy type.
                                    if (swFronteRetroCUD)
                                        mpdf_return.AggiungiPdf(clone_retrofrontespizio.StreamPdf());
                                } // fine stampacu 
                            }
                        }
                    }

                // Self-employment (LA) section, independent of swCULD and of the copy flags: each
                // detail row gets a single module with no original or copy passes. It reuses the
                // company registry data loaded for this company above.
                if (swCULA)
                {
                    // Both collections are replaced by the out parameters of GetDatiStampaLA.
                    ObservableCollection<Latestata770> ListaIntestazioni = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ListaDettagliLA = new ObservableCollection<Ladettaglio770>();
                    
                    // Progress text for the LA load of this company.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";

                    // The LA load takes the AziendaStampa filter and AnnoRedditi and runs on each
                    // company iteration; its results are narrowed to this company by
                    // IdAziendaStampa below.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out ListaIntestazioni, out ListaDettagliLA);

                    // Skips the section when the load returns null or no headers, so the Where
                    // below never runs on a null list.
                    if (ListaIntestazioni != null && ListaIntestazioni.Count > 0)
                    {
                        // LA headers of this company, sorted by Nominativo, set the order of
                        // self-employed people in the file.
                        foreach (Latestata770 progressivola in ListaIntestazioni.Where(o => o.IdAziendaStampa == aziendadastampare.Id).OrderBy(o => o.Nominativo))
                        {
                            // Person data is loaded again for every LA header; there is no last-Id
                            // check as in the LD section.
                            percipenti = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);

                            // Detail rows of this header in Rigo order.
                            foreach (Ladettaglio770 riga in ListaDettagliLA.Where(o => o.Progressivo == progressivola.Id).OrderBy(o => o.Rigo))
                            {
                                // Row 1 gets the registry page first, called with an empty copy
                                // label and no LD declaration.
                                if (riga.Rigo == 1) mpdf_return.AggiungiPdf(AnagraficaCU(string.Empty, AnnoCU, aziende, null, percipenti));

                                // The LA module comes from StampaCULA2016 and is appended right
                                // after its registry page; its last argument is false on every
                                // call here.
                                mpdf_return.AggiungiPdf(StampaCULA2016(AnnoCU, percipenti, riga, false).StreamPdf());


                            }


                        }
                    }
                }

            } // foreach azienda

                // Returns the merged document with all pages in company order, and within each
                // company covers first, then LD modules, then LA modules.
                return mpdf_return;


        } // fine StampaCUOrdinaria2016



    }

}
