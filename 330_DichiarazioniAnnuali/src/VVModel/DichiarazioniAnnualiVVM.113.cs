/*
 * Builds one merged PDF for income year 2025 by walking the selected companies and appending page
 * streams to a single MergePdf. For each company it may add front pages first. Then, for employee
 * income, it adds an anagraphic page plus a multi-page form for each detail row and each requested
 * copy. Last come the self-employed pages. Employee data is loaded once through
 * provider.GetDatiStampa and filtered per company by IdAzienda, while company, person and
 * annotation data come from further provider calls inside the loops. The order of the AggiungiPdf
 * calls is the page order of the output, and StringaStampa is updated along the way as progress
 * text.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns the MergePdf filled by the company loop. There is no early return, so a run with
        /// no selected company or no matching data still yields the MergePdf created on nomefile,
        /// holding only what was appended to it.
        /// </summary>
        private MergePdf StampaCUOrdinaria2025()
        {
            // Fixed year used for the frontispiece lookup, the company data, the anagraphic pages
            // and the template name: "CUORDINARIA" plus 2025 gives "CUORDINARIA2025". The provider
            // calls for employee rows, self-employed rows and person details take the AnnoRedditi
            // property instead, so the two years are separate inputs.
            int annoredditi = 2025;

            // These collections receive the header rows, detail rows and annotations through the
            // out parameters of GetDatiStampa. Headers link to companies by IdAzienda, and detail
            // rows link to headers by IdTestata.
            ObservableCollection<Ldtestata770> listaFiscalita = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> listaFiscalitaDett = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> listaAnnotazioni = new ObservableCollection<Annotazioni770>();

            // recupero la lista delle aziende da stampare
            ObservableCollection<Aziende> listaAziendeDaStampare = null;
            // With a company selected, only entries of ListaAziende equal to it under the ==
            // operator of Aziende are kept. If AziendaStampa is not in the list, the company loop
            // has nothing to do and no company pages are added. With no selection, every company
            // in ListaAziende is printed.
            if (AziendaStampa != null)
            {
                // ho selezionato un'azienda specifica
                listaAziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende.Where(d => d == AziendaStampa));
            }

            else listaAziendeDaStampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(ListaAziende);

            // Code "C" orders companies by Id, and any other code orders them by RagionprineVane.
            // OrdineStampaAziende is read without a null check, so it must be set before this
            // method runs. The chosen order is the order in which companies appear in the merged
            // PDF.
            if (OrdineStampaAziende.Codice == "C") listaAziendeDaStampare = new ObservableCollection<Aziende>(listaAziendeDaStampare.OrderBy(d => d.Id));
            else listaAziendeDaStampare = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(listaAziendeDaStampare.OrderBy(d => d.RagionprineVane));

            // StringaStampa is the progress text. It is overwritten below with the company, the
            // person and the copy as each form is built, so its final value describes the last
            // item handled.
            StringaStampa = "Caricamento dati...";
            // Loads employee headers, details and annotations once, passing the selected company,
            // activity, employee and AnnoRedditi. The loop below filters the same lists by
            // IdAzienda for each company, so they must contain the rows of every company that is
            // being printed.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi,
                out listaFiscalita, out listaFiscalitaDett, out listaAnnotazioni);

            // Every page stream is appended to this one MergePdf, so the sequence of AggiungiPdf
            // calls below is the page sequence of the result.
            MergePdf stampaCU2025 = new MergePdf(nomefile);
            // One clone of the "VUOTA" template serves every double-sided filler. Its StreamPdf is
            // appended after an odd front section and after each employee form copy whenever
            // swFronteRetroCUD is true.
            ClonePdf EspertoCUClone = new ClonePdf("VUOTA");

            // Companies are handled one at a time. Each contributes, in order, its front pages,
            // its employee forms and its self-employed forms. swStampato, rec10, percipiente and
            // lastidanagrafica are declared inside the loop, so only the MergePdf and
            // StringaStampa carry over from one company to the next.
            foreach (Aziende aziendadastampare in listaAziendeDaStampare)
            {
                // Counts the front streams added for this company. It ends at 0 when there is no
                // frontispiece record, at 1 with the frontispiece only, and at 2 when swCT is also
                // true. The CT pages are never added without the frontispiece, because both need a
                // non-null record.
                int swStampato = 0;

                // The front pages are optional and controlled by swFrontespizioCU. The record is
                // read per company with the local annoredditi, and a null result skips both the
                // frontispiece and the CT pages.
                if (swFrontespizioCU)
                {
                    // stampo il frontespizio
                    Model.FrontespizioCU rec = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (rec != null)
                    {
                        // StampaFrontespizioCU2025 receives the MergePdf itself rather than a
                        // stream, together with the record and the company.
                        StampaFrontespizioCU2025(stampaCU2025, rec, aziendadastampare);
                        swStampato++;
                    }

                    // The null check is repeated so that rec.swCT is read only when a record
                    // exists; && stops at the first false operand. The CT part goes through
                    // StampaCT2015 on the same MergePdf, right after the frontispiece.
                    if (rec != null && rec.swCT == true)
                    {
                        StampaCT2015(stampaCU2025, rec, aziendadastampare);
                        swStampato++;
                    }

                    // When exactly one front stream was added and double-sided output is on, one
                    // filler stream is appended. The front section is then two streams long, as it
                    // already is when the CT part is present. With 0 or 2 front streams nothing is
                    // added.
                    if (swStampato == 1 && swFronteRetroCUD == true) stampaCU2025.AggiungiPdf(EspertoCUClone.StreamPdf());
                }

                // prendo la lista delle anagrafiche con le intestazioni varie
                AziendaStampa rec10 = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Starts as an empty PercipienteStampa so that an instance exists before any
                // person is loaded. In the employee loop it is replaced at the first header whose
                // IdAnagrafica differs from the one remembered. In the self-employed loop it is
                // replaced at every header.
                PercipienteStampa percipiente = new PercipienteStampa();
                // IdAnagrafica of the last person loaded, starting at 0. While the first headers
                // of a company carry IdAnagrafica 0, no load happens and the empty instance above
                // is used.
                int lastidanagrafica = 0;

                // The employee section runs only when swCULD is set and at least one of the three
                // copies is requested. With swCULD on but no copy flag set, no row could ever set
                // continuastampa, so the whole section is skipped up front.
                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD))  // lavoro dipendente
                {

                    // The headers of this company are taken in CodiceFiscaleLavoratore order,
                    // which fixes the order of people in the output. Only the previous
                    // IdAnagrafica is remembered, so headers sharing an id share one load only
                    // when they are next to each other in this order.
                    foreach (var progressivo in listaFiscalita.Where(d => d.IdAzienda == aziendadastampare.Id).OrderBy(d => d.CodiceFiscaleLavoratore))
                    {
                        // GetDatiAnagraficiPercipiente is called with AnnoRedditi, not the local
                        // annoredditi. Its result is reused for all three copies and for every row
                        // of the header.
                        if (progressivo.IdAnagrafica != lastidanagrafica)
                        {
                            lastidanagrafica = progressivo.IdAnagrafica;
                            percipiente = provider.GetDatiAnagraficiPercipiente(lastidanagrafica, AnnoRedditi);
                        }

                        // i selects the copy: 0 is the original, 1 the copy, 2 the employer copy.
                        // This loop is outside the row loop, so all rows of one copy are printed
                        // before the next copy starts. For a header with rows 1 and 2 and all
                        // copies on, the order is: anagraphic page, row 1, row 2 for the original,
                        // then the same three for the copy, then the same three for the employer
                        // copy.
                        for (int i = 0; i < 3; i++)
                        {
                            // Detail rows of the current header, matched by IdTestata and taken in
                            // ascending Rigo. The Rigo value is printed at the top of every
                            // numbered page of its form. It also decides whether the anagraphic
                            // page and the annotations are added.
                            foreach (var stampaCUD in listaFiscalitaDett.Where(d => d.IdTestata == progressivo.Id).OrderBy(d => d.Rigo))
                            {
                                // copia2 and continuastampa are reset for every row. A copy whose
                                // flag is off leaves continuastampa false, so that row is skipped
                                // for that copy without affecting the other copies.
                                string copia2= string.Empty;
                                bool continuastampa = false;
                                // Maps the copy index to bridator option flag and label.
                                switch (i)
                                {
                                    case 0:
                                        if (swOriginaleCUD == true)
                                        {
                                            continuastampa = true;
                                            // The original and employer labels are both 29
                                            // characters long, and the COPIA label is
                                            // right-aligned with leading spaces. copia2 appears in
                                            // StringaStampa and is passed to AnagraficaCU2025, so
                                            // changing a label's spacing changes both.
                                            copia2 = $"  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD == true)
                                        {
                                            copia2 = $"                        COPIA";
                                            continuastampa = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD == true)
                                        {
                                            copia2 = $"COPIA PER IL DATORE DI LAVORO";
                                            continuastampa = true;
                                        }
                                        break;
                                }

                                // The code inside builds and appends one complete form for this
                                // row and copy. When continuastampa is false, nothing is appended
                                // for this pass, not even the double-sided filler.
                                if (continuastampa)
                                {

                                    // Progress text made of the company name, surname, name and
                                    // copy label, for example "name | surname name COPIA PER IL
                                    // DATORE DI LAVORO".
                                    StringaStampa = $"{aziendadastampare.RagionprineVane} | {percipiente.Cognome} {percipiente.Nome} {copia2}";

                                    // Only row 1 gets the anagraphic page. It is placed before
                                    // that row's form pages and repeated for each requested copy
                                    // with that copy's label. A header with no row numbered 1 gets
                                    // no anagraphic page.
                                    if (stampaCUD.Rigo == 1) stampaCU2025.AggiungiPdf(AnagraficaCU2025(copia2, annoredditi, rec10, progressivo, percipiente));
                                    // A fresh clone of the template is made for each row and copy,
                                    // so text written for one form never lands on another. The
                                    // clone is appended to the merge only after all its pages are
                                    // filled.
                                    ClonePdf EspertoCUClone31 = new ClonePdf("CUORDINARIA" + annoredditi.ToString());
                                    // SpostamentoX is set before any text is placed on this clone.
                                    EspertoCUClone31.SpostamentoX = 4;

                                    // Every numbered page opens with the same header pair: the
                                    // person's fiscal code at (16, 3) and the row number at (70,
                                    // 3). The first argument is the column and the second the row,
                                    // as the annotation code below names them colsinistra and
                                    // riga.
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");

                                    // From here the first page is filled field by field at fixed
                                    // template positions. Most values go through formattavalore,
                                    // whose second argument differs from field to field. Some
                                    // string fields, such as swPeriodiParticolari, are passed
                                    // straight through.
                                    EspertoCUClone31.AggiuntiTesto(17, 9, formattavalore(stampaCUD.RedditiDetrazioni, 10));
                                    EspertoCUClone31.AggiuntiTesto(31, 9, formattavalore(stampaCUD.RedditiDetrazioniTempoDeterminato, 10));
                                    EspertoCUClone31.AggiuntiTesto(45, 9, formattavalore(stampaCUD.RedditiPensione, 10));
                                    EspertoCUClone31.AggiuntiTesto(59, 9, formattavalore(stampaCUD.RedditiAssimilati, 10));
                                    // Row 13 holds several kinds of values: AssegniConiuge at 17,
                                    // the two day counts at 31 and 36, the two optional dates at
                                    // 42 and 53, and two flags at 64 and 68.
                                    EspertoCUClone31.AggiuntiTesto(17, 13, formattavalore(stampaCUD.AssegniConiuge, 10));
                                    EspertoCUClone31.AggiuntiTesto(31, 13, formattavalore(stampaCUD.GiorniDetrazioni, 3));
                                    EspertoCUClone31.AggiuntiTesto(36, 13, formattavalore(stampaCUD.GiorniPensione, 3));
                                    // A date is printed only when present, in "dd MM yyyy" with
                                    // spaces between the parts, so 5 March 2025 becomes "05 03
                                    // 2025". A null date leaves its boxes empty, because no call
                                    // is made.
                                    if (stampaCUD.DataInizioRapportoLavoro != null) EspertoCUClone31.AggiuntiTesto(42, 13, stampaCUD.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (stampaCUD.DataFineRapportoLavoro != null) EspertoCUClone31.AggiuntiTesto(53, 13, stampaCUD.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    EspertoCUClone31.AggiuntiTesto(64, 13, formattavalore(stampaCUD.swInForza3112));
                                    EspertoCUClone31.AggiuntiTesto(68, 13, stampaCUD.swPeriodiParticolari);
                                    EspertoCUClone31.AggiuntiTesto(17, 16, formattavalore(stampaCUD.RedditiInFranchi, 10));
                                    // The withheld amounts on rows 19 and 22 use columns 17, 28,
                                    // 40 and 50, and row 22 adds 60. The positions are taken field
                                    // by field from the template and do not follow a single
                                    // regular grid.
                                    EspertoCUClone31.AggiuntiTesto(17, 19, formattavalore(stampaCUD.RitenuteIrpef, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 19, formattavalore(stampaCUD.AddizionaleRegionale, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 19, formattavalore(stampaCUD.AddizionaleRegionaleAnnoPrecedente, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 19, formattavalore(stampaCUD.AddizionaleRegionaleRapportiCessati, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 22, formattavalore(stampaCUD.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 22, formattavalore(stampaCUD.AddizionaleComunaleAcconto, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 22, formattavalore(stampaCUD.AddizionaleComunaleSaldo, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 22, formattavalore(stampaCUD.AddizionaleComunaleRapportiCessati, 8));
                                    EspertoCUClone31.AggiuntiTesto(60, 22, formattavalore(stampaCUD.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    // Suspended amounts take rows 25 and 28. On row 28 the Acconto
                                    // values use second argument 7 and the Saldo values use 10,
                                    // unlike the 8 used on the rows above.
                                    EspertoCUClone31.AggiuntiTesto(17, 25, formattavalore(stampaCUD.RitenuteIrpefSospese, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 25, formattavalore(stampaCUD.AddizionaleRegionaleSospesa, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 25, formattavalore(stampaCUD.AddizionaleRegionaleSospesaPerTrattenute, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 28, formattavalore(stampaCUD.AddizionaleComunaleSospesaAcconto, 7));
                                    EspertoCUClone31.AggiuntiTesto(27, 28, formattavalore(stampaCUD.AddizionaleComunaleSospesaSaldo, 10));
                                    EspertoCUClone31.AggiuntiTesto(39, 28, formattavalore(stampaCUD.AddizionaleComunaleSospesaTratSaldo, 10));
                                    EspertoCUClone31.AggiuntiTesto(53, 28, formattavalore(stampaCUD.AddizionaleComunaleSospesaTratAcconto, 7));
                                    // AssistenzaFiscaleEsitoConguagli is written as it is, while
                                    // the flag and counter values on the same row 30 go through
                                    // formattavalore.
                                    EspertoCUClone31.AggiuntiTesto(17, 30, stampaCUD.AssistenzaFiscaleEsitoConguagli);
                                    EspertoCUClone31.AggiuntiTesto(24, 30, formattavalore(stampaCUD.AssistenzaFiscaleswDiretta));
                                    EspertoCUClone31.AggiuntiTesto(32, 30, formattavalore(stampaCUD.Integrativo730, 1));
                                    EspertoCUClone31.AggiuntiTesto(39, 30, formattavalore(stampaCUD.sw730Rettificativo, 1));
                                    // Rows 33 to 42 repeat one pattern: four amounts at columns
                                    // 17, 28, 40 or 42, and 54. On rows 36 and 39 a region or
                                    // municipality code follows at 67 or 65.
                                    EspertoCUClone31.AggiuntiTesto(17, 33, formattavalore(stampaCUD.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 33, formattavalore(stampaCUD.SaldoIrpefAPDichImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 33, formattavalore(stampaCUD.SaldoIrpefAPDichNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 33, formattavalore(stampaCUD.SaldoIrpefAPDichNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 36, formattavalore(stampaCUD.AddRegionaleAPDichImportoTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 36, formattavalore(stampaCUD.AddRegionaleAPDichImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 36, formattavalore(stampaCUD.AddRegionaleAPDichNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 36, formattavalore(stampaCUD.AddRegionaleAPDichNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(67, 36, formattavalore(stampaCUD.AddRegionaleAPDichCodiceRegione, 2));
                                    EspertoCUClone31.AggiuntiTesto(17, 39, formattavalore(stampaCUD.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 39, formattavalore(stampaCUD.SaldoAddComunAPDichImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 39, formattavalore(stampaCUD.SaldoAddComunAPDichNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 39, formattavalore(stampaCUD.SaldoAddComunAPDichNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(65, 39, stampaCUD.SaldoAddComunAPDichCodiceComune);
                                    EspertoCUClone31.AggiuntiTesto(17, 42, formattavalore(stampaCUD.CedolareDichiaranteImportoTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 42, formattavalore(stampaCUD.CedolareDichiaranteImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 42, formattavalore(stampaCUD.CedolareSeccaDichNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 42, formattavalore(stampaCUD.CedolareSeccaDichNonRimborsato, 8));
                                    // Row 45 uses different columns, 17, 31, 48 and 61, for the
                                    // ImpSost and AccontoTassSep values.
                                    EspertoCUClone31.AggiuntiTesto(17, 45, formattavalore(stampaCUD.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 45, formattavalore(stampaCUD.ImpostaSostPremiDichNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(48, 45, formattavalore(stampaCUD.AccontoTassSepDichImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 45, formattavalore(stampaCUD.AccontoTassSeparataDichNonTrattenuto, 8));
                                    // The declarant's advances take rows 48 and 51. The swMinor
                                    // flags at 37 and 30 use the one-argument formattavalore, and
                                    // AccontoAddizComDichCodiceComune at 53 is written raw.
                                    EspertoCUClone31.AggiuntiTesto(17, 48, formattavalore(stampaCUD.PrimoAccontoIrpef, 8));
                                    EspertoCUClone31.AggiuntiTesto(26, 48, formattavalore(stampaCUD.SecondoAccontoIrpef, 8));
                                    EspertoCUClone31.AggiuntiTesto(37, 48, formattavalore(stampaCUD.swMinorAccontoIrpefDichiarante));
                                    EspertoCUClone31.AggiuntiTesto(41, 48, formattavalore(stampaCUD.AccontoAddizComDichImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(53, 48, stampaCUD.AccontoAddizComDichCodiceComune);
                                    EspertoCUClone31.AggiuntiTesto(62, 48, formattavalore(stampaCUD.CedolareSeccaPrimaRataAcconto, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 51, formattavalore(stampaCUD.CedolareSeccaSecondaRataAcconto, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 51, formattavalore(stampaCUD.swMinorAccontoCedolareDichiarante));
                                    EspertoCUClone31.AggiuntiTesto(35, 51, formattavalore(stampaCUD.AccontiSospesi, 8));
                                    EspertoCUClone31.AggiuntiTesto(48, 51, formattavalore(stampaCUD.AccontoAddizionaleComunaleSospeso, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 51, formattavalore(stampaCUD.CedolareSeccaAccontiSospesi, 8));
                                    // Interest on instalments and on corrections takes rows 54 and
                                    // 57, at the same three columns 17, 28 and 41.
                                    EspertoCUClone31.AggiuntiTesto(17, 54, formattavalore(stampaCUD.InteressiRateazioneErario, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 54, formattavalore(stampaCUD.InteressiRateazioneRegione, 8));
                                    EspertoCUClone31.AggiuntiTesto(41, 54, formattavalore(stampaCUD.InteressiRateazioneComune, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 57, formattavalore(stampaCUD.InteressiRettificaErario, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 57, formattavalore(stampaCUD.InteressiRettificaRegione, 8));
                                    EspertoCUClone31.AggiuntiTesto(41, 57, formattavalore(stampaCUD.InteressiRettificaComune, 8));
                                    // The AssistenzaFiscaleSospesa amounts end the first page on
                                    // rows 59 and 61. AssistenzaFiscaleSospesaImpSost gets 2 as
                                    // its second argument, where its neighbours get 8.
                                    EspertoCUClone31.AggiuntiTesto(17, 59, formattavalore(stampaCUD.AssistenzaFiscaleSospesaSaldo, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 59, formattavalore(stampaCUD.AssistenzaFiscaleSospesaRegionale, 8));
                                    EspertoCUClone31.AggiuntiTesto(38, 59, formattavalore(stampaCUD.AssistenzaFiscaleSospesaComunale, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 59, formattavalore(stampaCUD.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 59, formattavalore(stampaCUD.AssistenzaFiscaleSospesaImpSost, 2));
                                    EspertoCUClone31.AggiuntiTesto(17, 61, formattavalore(stampaCUD.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 61, formattavalore(stampaCUD.AssistenzaFiscaleSospesaContribSolid, 8));

                                    // foglio 2
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The second page repeats, for the Coniuge fields, the groups
                                    // found on rows 33 to 42 of the first page, at similar
                                    // columns. For example, the third SaldoIrpefAPConiuge amount
                                    // sits at 42, where the declarant's sits at 40.
                                    EspertoCUClone31.AggiuntiTesto(17, 7, formattavalore(stampaCUD.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 7, formattavalore(stampaCUD.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 7, formattavalore(stampaCUD.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 7, formattavalore(stampaCUD.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 10, formattavalore(stampaCUD.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 10, formattavalore(stampaCUD.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 10, formattavalore(stampaCUD.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 10, formattavalore(stampaCUD.AddRegionaleAPConiugeNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(65, 10, formattavalore(stampaCUD.AddRegionaleAPConiugeCodiceRegione, 2));
                                    EspertoCUClone31.AggiuntiTesto(17, 13, formattavalore(stampaCUD.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 13, formattavalore(stampaCUD.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 13, formattavalore(stampaCUD.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 13, formattavalore(stampaCUD.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(65, 13, stampaCUD.SaldoAddComunAPConiugeCodiceComune);
                                    EspertoCUClone31.AggiuntiTesto(17, 16, formattavalore(stampaCUD.CedolareConiugeImpostaTrat, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 16, formattavalore(stampaCUD.CedolareSeccaConiugeImpRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 16, formattavalore(stampaCUD.CedolareSeccaConiugeNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 16, formattavalore(stampaCUD.CedolareSeccaConiugeNonRimborsato, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 19, formattavalore(stampaCUD.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 19, formattavalore(stampaCUD.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(48, 19, formattavalore(stampaCUD.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 19, formattavalore(stampaCUD.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                    // The Coniuge advances on rows 22 and 25 follow the layout of
                                    // rows 48 and 51 of the first page, one column to the right in
                                    // several places: 27 vs 26, 38 vs 37, 36 vs 35 and 49 vs 48.
                                    EspertoCUClone31.AggiuntiTesto(17, 22, formattavalore(stampaCUD.PrimoAccontoIrpefConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(27, 22, formattavalore(stampaCUD.SecondoAccontoIrpefConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(38, 22, formattavalore(stampaCUD.swMinorAccontoIrpefConiuge));
                                    EspertoCUClone31.AggiuntiTesto(41, 22, formattavalore(stampaCUD.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    EspertoCUClone31.AggiuntiTesto(53, 22, stampaCUD.AccontoAddizComConiugeCodiceComune);
                                    EspertoCUClone31.AggiuntiTesto(62, 22, formattavalore(stampaCUD.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 25, formattavalore(stampaCUD.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 25, formattavalore(stampaCUD.swMinorAccontoCedolareConiuge));
                                    EspertoCUClone31.AggiuntiTesto(36, 25, formattavalore(stampaCUD.AccontiSospesiConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(49, 25, formattavalore(stampaCUD.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 25, formattavalore(stampaCUD.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six CodiceOnere and ImportoOnere pairs fill two rows of
                                    // three, at columns 17/21, 32/36 and 47/51, on rows 27 and 29.
                                    EspertoCUClone31.AggiuntiTesto(17, 27, formattavalore(stampaCUD.CodiceOnere1, 1));
                                    EspertoCUClone31.AggiuntiTesto(21, 27, formattavalore(stampaCUD.ImportoOnere1, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 27, formattavalore(stampaCUD.CodiceOnere2, 1));
                                    EspertoCUClone31.AggiuntiTesto(36, 27, formattavalore(stampaCUD.ImportoOnere2, 8));
                                    EspertoCUClone31.AggiuntiTesto(47, 27, formattavalore(stampaCUD.CodiceOnere3, 1));
                                    EspertoCUClone31.AggiuntiTesto(51, 27, formattavalore(stampaCUD.ImportoOnere3, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 29, formattavalore(stampaCUD.CodiceOnere4, 1));
                                    EspertoCUClone31.AggiuntiTesto(21, 29, formattavalore(stampaCUD.ImportoOnere4, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 29, formattavalore(stampaCUD.CodiceOnere5, 1));
                                    EspertoCUClone31.AggiuntiTesto(36, 29, formattavalore(stampaCUD.ImportoOnere5, 8));
                                    EspertoCUClone31.AggiuntiTesto(47, 29, formattavalore(stampaCUD.CodiceOnere6, 1));
                                    EspertoCUClone31.AggiuntiTesto(51, 29, formattavalore(stampaCUD.ImportoOnere6, 8));
                                    // ImpostaLorda and the detraction and credit values fill rows
                                    // 32 to 44 on a grid of columns 17, 31, 45 and 59.
                                    EspertoCUClone31.AggiuntiTesto(17, 32, formattavalore(stampaCUD.ImpostaLorda, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 32, formattavalore(stampaCUD.DetrazioniFamiliari, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 32, formattavalore(stampaCUD.DetrazioniLavoroDipendente, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 35, formattavalore(stampaCUD.DetrazioniOneri, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 35, formattavalore(stampaCUD.DetrazioniCanoniLocazione, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 35, formattavalore(stampaCUD.CreditoPerCanoni, 8));
                                    EspertoCUClone31.AggiuntiTesto(59, 35, formattavalore(stampaCUD.CreditoPerCanoniNonRiconosciuto, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 38, formattavalore(stampaCUD.CreditoPerCanoniRecuperato, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 38, formattavalore(stampaCUD.TotaleDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 38, formattavalore(stampaCUD.ImpostaNetta, 8));
                                    EspertoCUClone31.AggiuntiTesto(59, 38, formattavalore(stampaCUD.CreditoImpostaEstero, 8));
                                    // CodiceEstero is written raw at (17, 41). The year, income
                                    // and tax next to it go through formattavalore with 4, 8 and
                                    // 4.
                                    EspertoCUClone31.AggiuntiTesto(17, 41, stampaCUD.CodiceEstero);
                                    EspertoCUClone31.AggiuntiTesto(31, 41, formattavalore(stampaCUD.AnnoRedditoEstero, 4));
                                    EspertoCUClone31.AggiuntiTesto(45, 41, formattavalore(stampaCUD.RedditoEstero, 8));
                                    EspertoCUClone31.AggiuntiTesto(59, 41, formattavalore(stampaCUD.ImpostaEstero, 4));
                                    EspertoCUClone31.AggiuntiTesto(17, 44, formattavalore(stampaCUD.CreditoApeUtilizzato, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 44, formattavalore(stampaCUD.CreditoApeRimborsato, 8));
                                    // The CompartoSicurezza values occupy row 47 at columns 17, 31
                                    // and 45.
                                    EspertoCUClone31.AggiuntiTesto(17, 47, formattavalore(stampaCUD.CompensoCompartoSicurezza, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 47, formattavalore(stampaCUD.DetrazioneCompartoSicurezza, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 47, formattavalore(stampaCUD.DetrazioneNoCompartoSicurezza, 8));
                                    // Two Trattamento lines, on rows 52 and 55, share columns 16,
                                    // 20, 30, 40 and 51. The first line ends with
                                    // TrattamentoAPRecuperato at 62. The second ends with
                                    // TrattamentoCodiceFiscale, written raw at 52.
                                    EspertoCUClone31.AggiuntiTesto(16, 52, formattavalore(stampaCUD.CodiceTrattamento, 1));
                                    EspertoCUClone31.AggiuntiTesto(20, 52, formattavalore(stampaCUD.TrattamentoErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 52, formattavalore(stampaCUD.TrattamentoNonErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 52, formattavalore(stampaCUD.TrattamentoRecuperatoNoRate, 8));
                                    EspertoCUClone31.AggiuntiTesto(51, 52, formattavalore(stampaCUD.TrattamentoRecuperatoRateizzato, 1));
                                    EspertoCUClone31.AggiuntiTesto(62, 52, formattavalore(stampaCUD.TrattamentoAPRecuperato, 1));
                                    EspertoCUClone31.AggiuntiTesto(16, 55, formattavalore(stampaCUD.CodiceTrattamentoAltro, 1));
                                    EspertoCUClone31.AggiuntiTesto(20, 55, formattavalore(stampaCUD.TrattamentoErogatoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 55, formattavalore(stampaCUD.TrattamentoNonErogatoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(40, 55, formattavalore(stampaCUD.TrattamentoRecuperatoNoRateAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(51, 55, formattavalore(stampaCUD.TrattamentoRecuperatoRateizzatoAltro, 1));
                                    EspertoCUClone31.AggiuntiTesto(52, 55, stampaCUD.TrattamentoCodiceFiscale);

                                    // foglio 3
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The PrevidenzaComplementare fields start on row 8, with
                                    // DataIscrizioneFondo at 61 through the one-argument
                                    // formattavalore. Rows 12 and 15 then use columns 13 apart:
                                    // 17, 30 and 43.
                                    EspertoCUClone31.AggiuntiTesto(17, 8, formattavalore(stampaCUD.PrevidenzaComplementare, 1));
                                    EspertoCUClone31.AggiuntiTesto(22, 8, formattavalore(stampaCUD.ContibutiPrevCompEsclPunti1e2, 8));
                                    EspertoCUClone31.AggiuntiTesto(35, 8, formattavalore(stampaCUD.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 8, formattavalore(stampaCUD.DataIscrizioneFondo));
                                    EspertoCUClone31.AggiuntiTesto(17, 12, formattavalore(stampaCUD.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    EspertoCUClone31.AggiuntiTesto(30, 12, formattavalore(stampaCUD.ContibutiPrevCompEccedenti, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 12, formattavalore(stampaCUD.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    EspertoCUClone31.AggiuntiTesto(56, 12, formattavalore(stampaCUD.Differenziale, 8));
                                    EspertoCUClone31.AggiuntiTesto(68, 12, formattavalore(stampaCUD.AnniResidui, 4));
                                    EspertoCUClone31.AggiuntiTesto(17, 15, formattavalore(stampaCUD.PrevCompFamiliariACarico, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 15, formattavalore(stampaCUD.PrevCompFamiliariACaricoDedotti, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 15, formattavalore(stampaCUD.PrevCompFamiliariACaricoNonDedotti, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 15, stampaCUD.CodiceFiscFamiliareACarico);
                                    // The three PrevidenzaCompCodiceFiscale values are written raw
                                    // on row 18, at 17, 34 and 51, which are 17 columns apart.
                                    EspertoCUClone31.AggiuntiTesto(17, 18, stampaCUD.PrevidenzaCompCodiceFiscale1);
                                    EspertoCUClone31.AggiuntiTesto(34, 18, stampaCUD.PrevidenzaCompCodiceFiscale2);
                                    EspertoCUClone31.AggiuntiTesto(51, 18, stampaCUD.PrevidenzaCompCodiceFiscale3);
                                    EspertoCUClone31.AggiuntiTesto(17, 21, formattavalore(stampaCUD.TotaleOneriEsclusiPunti1e2, 8));
                                    // After the total at 17, three deductible charge code and
                                    // amount pairs share row 21 at 30/34, 44/49 and 58/63.
                                    EspertoCUClone31.AggiuntiTesto(30, 21, formattavalore(stampaCUD.CodiceOnereDeducibile1, 1));
                                    EspertoCUClone31.AggiuntiTesto(34, 21, formattavalore(stampaCUD.ImportoOnereDeducibile1, 8));
                                    EspertoCUClone31.AggiuntiTesto(44, 21, formattavalore(stampaCUD.CodiceOnereDeducibile2, 1));
                                    EspertoCUClone31.AggiuntiTesto(49, 21, formattavalore(stampaCUD.ImportoOnereDeducibile2, 8));
                                    EspertoCUClone31.AggiuntiTesto(58, 21, formattavalore(stampaCUD.CodiceOnereDeducibile3, 1));
                                    EspertoCUClone31.AggiuntiTesto(63, 21, formattavalore(stampaCUD.ImportoOnereDeducibile3, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 24, formattavalore(stampaCUD.OneriDeducibiliSommeRestituite, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 24, formattavalore(stampaCUD.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 24, formattavalore(stampaCUD.TotaleOneriNoEsclusiPunti1e2, 8));
                                    EspertoCUClone31.AggiuntiTesto(54, 24, formattavalore(stampaCUD.ContributiEntiAssistenzialiDedotti, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 27, formattavalore(stampaCUD.ContributiEntiAssistenzialiNonDedotti, 8));
                                    EspertoCUClone31.AggiuntiTesto(29, 27, stampaCUD.CodiceFiscaleEnti);
                                    EspertoCUClone31.AggiuntiTesto(42, 27, formattavalore(stampaCUD.AssicurazioniSanitarie));
                                    // Row 34 starts at column 15, two to the left of the usual 17,
                                    // and places six values up to column 61.
                                    EspertoCUClone31.AggiuntiTesto(15, 34, formattavalore(stampaCUD.ContrTrattPensFrontalieri, 8));
                                    EspertoCUClone31.AggiuntiTesto(23, 34, formattavalore(stampaCUD.RedditiFrontalieriTD, 8));
                                    EspertoCUClone31.AggiuntiTesto(33, 34, formattavalore(stampaCUD.CampionePensioneOrfani, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 34, formattavalore(stampaCUD.GiorniMarittimi, 3));
                                    EspertoCUClone31.AggiuntiTesto(51, 34, formattavalore(stampaCUD.AltriRedditi, 3));
                                    EspertoCUClone31.AggiuntiTesto(61, 34, formattavalore(stampaCUD.PeriodoPensione, 3));
                                    // The exempt income code and amount pairs sit at 17/20 and
                                    // 28/32 on row 37, with the codes written raw. The three
                                    // StockOption values at 42, 48 and 57 follow.
                                    EspertoCUClone31.AggiuntiTesto(17, 37, stampaCUD.RedditiEsentiCodice);
                                    EspertoCUClone31.AggiuntiTesto(20, 37, formattavalore(stampaCUD.RedditiEsenti, 5));
                                    EspertoCUClone31.AggiuntiTesto(28, 37, stampaCUD.RedditiEsentiCodice2);
                                    EspertoCUClone31.AggiuntiTesto(32, 37, formattavalore(stampaCUD.RedditiEsenti2, 5));
                                    EspertoCUClone31.AggiuntiTesto(42, 37, formattavalore(stampaCUD.AnnoBonusStockOption, 4));
                                    EspertoCUClone31.AggiuntiTesto(48, 37, formattavalore(stampaCUD.EccedenzaBonusStockOption, 5));
                                    EspertoCUClone31.AggiuntiTesto(57, 37, formattavalore(stampaCUD.RitenuteBonusStockOption, 5));
                                    // The IrpefPost2802 values, ApplicazioneMaggioreRitenuta and
                                    // CasiParticolari take row 40. ErogazioneNatura and the
                                    // related amounts take row 43. Both rows start at column 16.
                                    EspertoCUClone31.AggiuntiTesto(16, 40, formattavalore(stampaCUD.IrpefPost2802AnnoPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 40, formattavalore(stampaCUD.IrpefPost2802, 8));
                                    EspertoCUClone31.AggiuntiTesto(37, 40, formattavalore(stampaCUD.IrpefDaVersare, 8));
                                    EspertoCUClone31.AggiuntiTesto(48, 40, formattavalore(stampaCUD.ApplicazioneMaggioreRitenuta));
                                    EspertoCUClone31.AggiuntiTesto(53, 40, stampaCUD.CasiParticolari);
                                    EspertoCUClone31.AggiuntiTesto(16, 43, formattavalore(stampaCUD.ErogazioneNatura, 8));
                                    EspertoCUClone31.AggiuntiTesto(26, 43, formattavalore(stampaCUD.ErogazioneNaturaFigliaCarico, 8));
                                    EspertoCUClone31.AggiuntiTesto(36, 43, formattavalore(stampaCUD.AltriDatiSommeRestituite, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 43, formattavalore(stampaCUD.AltriDatiNASPI, 8));
                                    EspertoCUClone31.AggiuntiTesto(53, 43, formattavalore(stampaCUD.TrattamentoIntegrativoSpeciale, 8));
                                    // The TitoloImposta fields run over rows 47, 49 and 52.
                                    // TitoloImpostaTitolo and TitoloImpostaCodiceFiscale are
                                    // written raw, and the start and end values at 34 and 44 on
                                    // row 52 use the one-argument formattavalore.
                                    EspertoCUClone31.AggiuntiTesto(17, 47, formattavalore(stampaCUD.TitoloImpostaTotaleRedditi, 8));
                                    EspertoCUClone31.AggiuntiTesto(33, 47, formattavalore(stampaCUD.TitoloImpostaTotaleRitenute, 8));
                                    EspertoCUClone31.AggiuntiTesto(49, 47, formattavalore(stampaCUD.TitoloImpostaTotaleIrpefSospesa, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 49, formattavalore(stampaCUD.TitoloImpostaCausale, 1));
                                    EspertoCUClone31.AggiuntiTesto(22, 49, formattavalore(stampaCUD.TitoloImpostaRedditiAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(34, 49, stampaCUD.TitoloImpostaTitolo);
                                    EspertoCUClone31.AggiuntiTesto(39, 49, formattavalore(stampaCUD.TitoloImpostaRitenuteAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(51, 49, formattavalore(stampaCUD.TitoloImpostaRitenuteSospeseAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(62, 49, formattavalore(stampaCUD.TitoloImpostaAnniPartecipazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(65, 49, formattavalore(stampaCUD.TitoloImpostaMesiPartecipazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(16, 52, formattavalore(stampaCUD.TitoloImpostaAliquota, 5));
                                    EspertoCUClone31.AggiuntiTesto(20, 52, formattavalore(stampaCUD.TitoloImpostaAnticReintegrate, 8));
                                    EspertoCUClone31.AggiuntiTesto(29, 52, formattavalore(stampaCUD.TitoloImpostaGiorni, 2));
                                    EspertoCUClone31.AggiuntiTesto(34, 52, formattavalore(stampaCUD.TitoloImpostaInizio));
                                    EspertoCUClone31.AggiuntiTesto(44, 52, formattavalore(stampaCUD.TitoloImpostaFine));
                                    EspertoCUClone31.AggiuntiTesto(56, 52, stampaCUD.TitoloImpostaCodiceFiscale);
                                    // The LSU amounts fill rows 55 and 57, at 17, 33, 47 and 60.
                                    EspertoCUClone31.AggiuntiTesto(17, 55, formattavalore(stampaCUD.LSUQuotaEsente, 8));
                                    EspertoCUClone31.AggiuntiTesto(33, 55, formattavalore(stampaCUD.LSUQuotaImponibile, 8));
                                    EspertoCUClone31.AggiuntiTesto(47, 55, formattavalore(stampaCUD.LSURitenuteIrpef, 8));
                                    EspertoCUClone31.AggiuntiTesto(60, 55, formattavalore(stampaCUD.LSUAddizionaleRegionale, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 57, formattavalore(stampaCUD.LSUIrpefSospesa, 8));
                                    EspertoCUClone31.AggiuntiTesto(33, 57, formattavalore(stampaCUD.LSUAddizionaleRegionaleSospesa, 8));
                                    // The TassSeparata fields occupy rows 61 to 68. Row 61 uses
                                    // 17, 32, 47 and 62, and rows 64 and 66 use 17, 31, 45 and 62.
                                    EspertoCUClone31.AggiuntiTesto(17, 61, formattavalore(stampaCUD.TassSeparataCompensiDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 61, formattavalore(stampaCUD.TassSeparataCompensiNoDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(47, 61, formattavalore(stampaCUD.TassSeparataRitenute, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 61, formattavalore(stampaCUD.TassSeparataRitenuteSospese, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 64, formattavalore(stampaCUD.TassSeparataSicurezza, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 64, formattavalore(stampaCUD.TassSeparataSicurezzaDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 64, formattavalore(stampaCUD.TassSeparataAnnoSuccessione, 4));
                                    EspertoCUClone31.AggiuntiTesto(62, 64, formattavalore(stampaCUD.TassSeparataCompensiAltroDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 66, formattavalore(stampaCUD.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 66, formattavalore(stampaCUD.TassSeparataRitentuteAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 66, formattavalore(stampaCUD.TassSeparataRitentuteAltroSospese, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 66, formattavalore(stampaCUD.TassSeparataDetrazioniAltro, 8));
                                    // TassSeparataPeriodoImpostaAltro and the raw
                                    // TassSeparataCodiceFiscaleAltro close the third page on row
                                    // 68.
                                    EspertoCUClone31.AggiuntiTesto(17, 68, formattavalore(stampaCUD.TassSeparataPeriodoImpostaAltro, 4));
                                    EspertoCUClone31.AggiuntiTesto(35, 68, stampaCUD.TassSeparataCodiceFiscaleAltro);

                                    // foglio 4
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The fourth page starts with the five RedditoCompreso values
                                    // on row 8, at 17, 28, 39, 50 and 61, eleven columns apart.
                                    // The Altro and Conguagliato fields follow on rows 10 to 24.
                                    EspertoCUClone31.AggiuntiTesto(17, 8, formattavalore(stampaCUD.RedditoCompresoPunto1, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 8, formattavalore(stampaCUD.RedditoCompresoPunto2, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 8, formattavalore(stampaCUD.RedditoCompresoPunto3, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 8, formattavalore(stampaCUD.RedditoCompresoPunto4, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 8, formattavalore(stampaCUD.RedditoCompresoPunto5, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 10, stampaCUD.CodiceFiscaleAltro);
                                    EspertoCUClone31.AggiuntiTesto(45, 10, stampaCUD.TipoPassaggio);
                                    EspertoCUClone31.AggiuntiTesto(50, 10, formattavalore(stampaCUD.RedditoConguagliato, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 10, formattavalore(stampaCUD.RedditoConguagliato2, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 12, formattavalore(stampaCUD.RedditoConguagliato3, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 12, formattavalore(stampaCUD.RedditoConguagliato4, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 12, formattavalore(stampaCUD.RedditoConguagliato5, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 12, formattavalore(stampaCUD.RitenuteAltro, 8));
                                    // Rows 14 and 16 hold the Addizionale and Ritenute Altro
                                    // values at 17, 28 and 39, and row 16 adds 50. This keeps the
                                    // eleven-column spacing of row 8.
                                    EspertoCUClone31.AggiuntiTesto(17, 14, formattavalore(stampaCUD.AddizionaleRegionaleAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 14, formattavalore(stampaCUD.AddizionaleComunaleAccontoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 14, formattavalore(stampaCUD.AddizionaleComunaleSaldoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 16, formattavalore(stampaCUD.RitenuteSospeseAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 16, formattavalore(stampaCUD.AddizionaleRegionaleSospesaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 16, formattavalore(stampaCUD.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 16, formattavalore(stampaCUD.AddizionaleComunaleSospesaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 19, stampaCUD.RedditiEsentiCodice1Altro);
                                    EspertoCUClone31.AggiuntiTesto(21, 19, formattavalore(stampaCUD.RedditiEsentiAmmontare1Altro, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 19, stampaCUD.RedditiEsentiCodice2Altro);
                                    EspertoCUClone31.AggiuntiTesto(35, 19, formattavalore(stampaCUD.RedditiEsentiAmmontare2Altro, 8));
                                    // The LSU Altro values use rows 22 and 24, at columns 32, 45
                                    // and 61 where the third page's LSU row used 33, 47 and 60.
                                    EspertoCUClone31.AggiuntiTesto(17, 22, formattavalore(stampaCUD.LSUQuotaEsenteAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 22, formattavalore(stampaCUD.LSUQuotaImponibileAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 22, formattavalore(stampaCUD.LSURitenuteIrpefAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 22, formattavalore(stampaCUD.LSUAddizionaleRegionaleAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 24, formattavalore(stampaCUD.LSUIrpefSospesaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(27, 24, formattavalore(stampaCUD.LSUAddizionaleRegionaleSospesaAltro, 8));
                                    // Two premium lines, on rows 27 and 33, share the columns 17,
                                    // 22, 32, 43, 52 and 62. Their follow-up rows 30 and 36 differ
                                    // from each other by a column in places: 33/34, 43/42 and
                                    // 51/52.
                                    EspertoCUClone31.AggiuntiTesto(17, 27, formattavalore(stampaCUD.PremiCodice, 2));
                                    EspertoCUClone31.AggiuntiTesto(22, 27, formattavalore(stampaCUD.PremiAssoggettati, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 27, formattavalore(stampaCUD.PremiBenefit, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 27, formattavalore(stampaCUD.PremiBenefitPensioneComp, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 27, formattavalore(stampaCUD.PremiBenefitAssistenzaSanitaria, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 27, formattavalore(stampaCUD.ImpostaSostitutiva, 8));
                                    EspertoCUClone31.AggiuntiTesto(15, 30, formattavalore(stampaCUD.ImpostaSostitutivaSospesa, 8));
                                    EspertoCUClone31.AggiuntiTesto(25, 30, formattavalore(stampaCUD.PremiTassazioneOrdinaria, 8));
                                    EspertoCUClone31.AggiuntiTesto(33, 30, formattavalore(stampaCUD.PremiBenefitArticolo51, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 30, formattavalore(stampaCUD.PremiBenefitComma3, 8));
                                    EspertoCUClone31.AggiuntiTesto(51, 30, formattavalore(stampaCUD.PremiBenefitComma3FigliaCarico, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 30, formattavalore(stampaCUD.PremiBenefitLaurea, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 33, formattavalore(stampaCUD.PremiCodice2, 2));
                                    EspertoCUClone31.AggiuntiTesto(22, 33, formattavalore(stampaCUD.PremiAssoggettati2, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 33, formattavalore(stampaCUD.PremiBenefit2, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 33, formattavalore(stampaCUD.PremiBenefitPensioneComp2, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 33, formattavalore(stampaCUD.PremiBenefitAssistenzaSanitaria2, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 33, formattavalore(stampaCUD.ImpostaSostitutiva2, 8));
                                    EspertoCUClone31.AggiuntiTesto(15, 36, formattavalore(stampaCUD.ImpostaSostitutivaSospesa2, 8));
                                    EspertoCUClone31.AggiuntiTesto(25, 36, formattavalore(stampaCUD.PremiTassazioneOrdinaria2, 8));
                                    EspertoCUClone31.AggiuntiTesto(34, 36, formattavalore(stampaCUD.PremiBenefit2Articolo51, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 36, formattavalore(stampaCUD.PremiBenefit2Comma3, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 36, formattavalore(stampaCUD.PremiBenefit2Comma3FigliaCarico, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 36, formattavalore(stampaCUD.PremiBenefit2Laurea, 8));
                                    // Row 40 holds the two transfer amounts, PremiCodiceFiscale at
                                    // 43 and PremiCodiceAltro at 67. Rows 43 to 49 then hold the
                                    // premium Altro values, mostly with second argument 2.
                                    EspertoCUClone31.AggiuntiTesto(16, 40, formattavalore(stampaCUD.DaSostitutivaAOrdinariaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 40, formattavalore(stampaCUD.DaOrdinariaASostitutivaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 40, stampaCUD.PremiCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(67, 40, formattavalore(stampaCUD.PremiCodiceAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(16, 43, formattavalore(stampaCUD.PremiAssoggettatiAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(34, 43, formattavalore(stampaCUD.PremiBenefitAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(46, 43, formattavalore(stampaCUD.ImpostaSostitutivaAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(61, 43, formattavalore(stampaCUD.ImpostaSostitutivaSospesaAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(16, 46, formattavalore(stampaCUD.PremiTassazioneOrdinariaAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(34, 46, formattavalore(stampaCUD.PremiBenefitArticolo51Altro, 2));
                                    EspertoCUClone31.AggiuntiTesto(46, 46, formattavalore(stampaCUD.PremiBenefitNaturaAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(16, 49, formattavalore(stampaCUD.PremiBenefitFormePensAP, 2));
                                    EspertoCUClone31.AggiuntiTesto(36, 49, formattavalore(stampaCUD.PremiBenefitCtrAssistAP, 2));
                                    // RedditoTuristico and the Mance values appear twice, on rows
                                    // 52 and 59, at the same columns 15, 25, 34, 42 and 52. The
                                    // second row carries the Altro fields.
                                    EspertoCUClone31.AggiuntiTesto(15, 52, formattavalore(stampaCUD.RedditoTuristico, 8));
                                    EspertoCUClone31.AggiuntiTesto(25, 52, formattavalore(stampaCUD.ManceAssoggettate, 8));
                                    EspertoCUClone31.AggiuntiTesto(34, 52, formattavalore(stampaCUD.ManceImpostaSostitutiva, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 52, formattavalore(stampaCUD.ManceImpostaSostitutivaSospesa, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 52, formattavalore(stampaCUD.ManceOrdinaria, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 56, formattavalore(stampaCUD.ManceSostOrdAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(30, 56, formattavalore(stampaCUD.ManceOrdSostAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(45, 56, stampaCUD.ManceCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(15, 59, formattavalore(stampaCUD.RedditoTuristicoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(25, 59, formattavalore(stampaCUD.ManceAssoggettateAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(34, 59, formattavalore(stampaCUD.ManceImpostaSostitutivaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 59, formattavalore(stampaCUD.ManceImpostaSostitutivaSospesaAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 59, formattavalore(stampaCUD.ManceOrdinariaAltro, 8));
                                    // The OperazioniStraordinarie fiscal code and its two flags,
                                    // at 48 and 58, close the fourth page on row 64.
                                    EspertoCUClone31.AggiuntiTesto(16, 64, stampaCUD.OperazioniStraordinarieCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(48, 64, formattavalore(stampaCUD.OperazioniStraordinarieVedereIstruzioni));
                                    EspertoCUClone31.AggiuntiTesto(58, 64, formattavalore(stampaCUD.OperazioniStraordinarieNonContinuativo));

                                    // foglio 5
                                    EspertoCUClone31.NuovaPagina();
                                    // Fields go onto the new page without the header pair first.
                                    // That pair is written after the family rows, in the block
                                    // marked foglio 6: no NuovaPagina comes between the two
                                    // blocks, so both fill this same page. Row 7 holds the Coniuge
                                    // fields, row 8 the PrimoFiglio fields and row 9 the first
                                    // FamiliariAltro fields. The fiscal code always sits at 33,
                                    // the months at 54 and the Marzo value at 67.
                                    EspertoCUClone31.AggiuntiTesto(18, 7, formattavalore(stampaCUD.FamiliariswConiuge));
                                    EspertoCUClone31.AggiuntiTesto(33, 7, stampaCUD.FamiliariConiugeCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(54, 7, formattavalore(stampaCUD.FamiliariConiugeMesiCarico, 2));
                                    EspertoCUClone31.AggiuntiTesto(18, 8, formattavalore(stampaCUD.FamiliariswPrimoFiglio));
                                    EspertoCUClone31.AggiuntiTesto(27, 8, formattavalore(stampaCUD.FamiliariswPrimoFiglioDisabile));
                                    EspertoCUClone31.AggiuntiTesto(33, 8, stampaCUD.FamiliariPrimoFiglioCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(54, 8, formattavalore(stampaCUD.FamiliariPrimoFiglioMesiCarico, 2));
                                    EspertoCUClone31.AggiuntiTesto(58, 8, formattavalore(stampaCUD.FamiliariPrimoFiglioPercDetrazione, 3));
                                    EspertoCUClone31.AggiuntiTesto(64, 8, formattavalore(stampaCUD.FamiliariAltroPercDetraAlternativa));
                                    EspertoCUClone31.AggiuntiTesto(67, 8, formattavalore(stampaCUD.FamiliariPrimoFiglioMarzo, 3));
                                    EspertoCUClone31.AggiuntiTesto(18, 9, formattavalore(stampaCUD.FamiliariAltroswFiglio));
                                    EspertoCUClone31.AggiuntiTesto(22, 9, formattavalore(stampaCUD.FamiliariAltroswAltroFamiliare));
                                    EspertoCUClone31.AggiuntiTesto(27, 9, formattavalore(stampaCUD.FamiliariAltroswDisabile));
                                    EspertoCUClone31.AggiuntiTesto(33, 9, stampaCUD.FamiliariAltroCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(54, 9, formattavalore(stampaCUD.FamiliariAltroMesiCarico, 2));
                                    EspertoCUClone31.AggiuntiTesto(58, 9, formattavalore(stampaCUD.FamiliariAltroPercDetrazione, 3));
                                    EspertoCUClone31.AggiuntiTesto(64, 9, formattavalore(stampaCUD.FamiliariAltroPercDetraAlternativa));
                                    EspertoCUClone31.AggiuntiTesto(67, 9, formattavalore(stampaCUD.FamiliariAltroMarzo, 3));
                                    // Family members 4 to 9 go on rows 10 to 15, because the row
                                    // is 9 + (ifamiliare - 3): ifamiliare 4 gives row 10 and 9
                                    // gives row 15. They use the same columns as row 9. Their
                                    // values are read by property name, for example
                                    // FamiliariAltroMesiCarico4, so the record type must declare
                                    // every name with the suffixes 4 to 9.
                                    for (int ifamiliare = 4; ifamiliare < 10; ifamiliare++)
                                    {
                                        // GetProperty returns null for a name the type does not
                                        // declare, and calling GetValue on that null throws, so a
                                        // renamed property fails only at run time. The as casts
                                        // yield null when the boxed value has another type, and
                                        // that null is what formattavalore receives.
                                        EspertoCUClone31.AggiuntiTesto(18, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroswFiglio{ifamiliare.ToString()}").GetValue(stampaCUD) as bool?));
                                        EspertoCUClone31.AggiuntiTesto(22, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroswAltroFamiliare{ifamiliare.ToString()}").GetValue(stampaCUD) as bool?));
                                        EspertoCUClone31.AggiuntiTesto(27, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroswDisabile{ifamiliare.ToString()}").GetValue(stampaCUD) as bool?));
                                        // The fiscal code is cast with as String and passed
                                        // without formattavalore, like the fiscal code on row 9.
                                        EspertoCUClone31.AggiuntiTesto(33, 9 + (ifamiliare - 3), stampaCUD.GetType().GetProperty($"FamiliariAltroCodiceFiscale{ifamiliare.ToString()}").GetValue(stampaCUD) as String);
                                        EspertoCUClone31.AggiuntiTesto(54, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroMesiCarico{ifamiliare.ToString()}").GetValue(stampaCUD) as int?, 2));
                                        EspertoCUClone31.AggiuntiTesto(58, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroPercDetrazione{ifamiliare.ToString()}").GetValue(stampaCUD) as Decimal?, 3));
                                        EspertoCUClone31.AggiuntiTesto(64, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroPercDetraAlternativa{ifamiliare.ToString()}").GetValue(stampaCUD) as bool?));
                                        EspertoCUClone31.AggiuntiTesto(67, 9 + (ifamiliare - 3), formattavalore(stampaCUD.GetType().GetProperty($"FamiliariAltroMarzo{ifamiliare.ToString()}").GetValue(stampaCUD) as int?, 3));
                                    }

                                    // foglio 6
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The RimborsiBeni values appear twice. The first set is on
                                    // rows 19 and 21, the second, with the Altro fields, on rows
                                    // 25 and 27, and row 23 holds RimborsiBeniCodiceFiscaleAltro.
                                    // In both sets the year is at 17, the Detraibile code at 29,
                                    // the Deducibile code at 38 or 37, the amount at 44 and the
                                    // employee flag at 45.
                                    EspertoCUClone31.AggiuntiTesto(17, 19, formattavalore(stampaCUD.RimborsiBeniAnno, 4));
                                    EspertoCUClone31.AggiuntiTesto(29, 19, formattavalore(stampaCUD.RimborsiBeniCodiceDetraibile, 2));
                                    EspertoCUClone31.AggiuntiTesto(38, 19, formattavalore(stampaCUD.RimborsiBeniCodiceDeducibile, 2));
                                    EspertoCUClone31.AggiuntiTesto(44, 19, formattavalore(stampaCUD.RimborsiBeniImporto, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 21, stampaCUD.RimborsiBeniCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(45, 21, formattavalore(stampaCUD.RimborsiBeniswDipendente));
                                    EspertoCUClone31.AggiuntiTesto(17, 23, stampaCUD.RimborsiBeniCodiceFiscaleAltro);
                                    EspertoCUClone31.AggiuntiTesto(17, 25, formattavalore(stampaCUD.RimborsiBeniAnnoAltro, 4));
                                    EspertoCUClone31.AggiuntiTesto(29, 25, formattavalore(stampaCUD.RimborsiBeniCodiceDetraibileAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(37, 25, formattavalore(stampaCUD.RimborsiBeniCodiceDeducibileAltro, 2));
                                    EspertoCUClone31.AggiuntiTesto(44, 25, formattavalore(stampaCUD.RimborsiBeniImportoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 27, stampaCUD.RimborsiBeniCodiceFiscaleSpesaAltro);
                                    EspertoCUClone31.AggiuntiTesto(45, 27, formattavalore(stampaCUD.RimborsiBeniswDipendenteAltro));
                                    // The IndTredicesima values take rows 30 and 33, at columns
                                    // 17, 28, 39 and 50. Row 30 adds the days at 56, and row 33
                                    // ends with the raw fiscal code at 60.
                                    EspertoCUClone31.AggiuntiTesto(17, 30, formattavalore(stampaCUD.IndTredicesimaReddito, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 30, formattavalore(stampaCUD.IndTredicesimaErogata, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 30, formattavalore(stampaCUD.IndTredicesimaNonErogata, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 30, formattavalore(stampaCUD.IndTredicesimaRecuperata, 8));
                                    EspertoCUClone31.AggiuntiTesto(56, 30, formattavalore(stampaCUD.IndTredicesimaGiorni, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 33, formattavalore(stampaCUD.IndTredicesimaRedditoAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 33, formattavalore(stampaCUD.IndTredicesimaErogataAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 33, formattavalore(stampaCUD.IndTredicesimaNonErogataAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 33, formattavalore(stampaCUD.IndTredicesimaRecuperataAltro, 8));
                                    EspertoCUClone31.AggiuntiTesto(60, 33, stampaCUD.IndTredicesimaCodiceFiscaleAltro);
                                    // Three ParticolariTipologie code and amount pairs share row
                                    // 36. The LavSport values then fill row 53 at 15, 23, 31, 42,
                                    // 50 and 58.
                                    EspertoCUClone31.AggiuntiTesto(16, 36, formattavalore(stampaCUD.ParticolariTipologieCodice, 2));
                                    EspertoCUClone31.AggiuntiTesto(23, 36, formattavalore(stampaCUD.ParticolariTipologieImporto, 8));
                                    EspertoCUClone31.AggiuntiTesto(32, 36, formattavalore(stampaCUD.ParticolariTipologieCodice2, 2));
                                    EspertoCUClone31.AggiuntiTesto(38, 36, formattavalore(stampaCUD.ParticolariTipologieImporto2, 8));
                                    EspertoCUClone31.AggiuntiTesto(49, 36, formattavalore(stampaCUD.ParticolariTipologieCodice3, 2));
                                    EspertoCUClone31.AggiuntiTesto(53, 36, formattavalore(stampaCUD.ParticolariTipologieImporto3, 8));
                                    EspertoCUClone31.AggiuntiTesto(15, 53, formattavalore(stampaCUD.LavSportRedditoTI, 8));
                                    EspertoCUClone31.AggiuntiTesto(23, 53, formattavalore(stampaCUD.LavSportRedditoTIU23, 8));
                                    EspertoCUClone31.AggiuntiTesto(31, 53, formattavalore(stampaCUD.LavSportRedditoTIPunto1, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 53, formattavalore(stampaCUD.LavSportRedditoTD, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 53, formattavalore(stampaCUD.LavSportRedditoTDU23, 8));
                                    EspertoCUClone31.AggiuntiTesto(58, 53, formattavalore(stampaCUD.LavSportRedditoTDPunto2, 8));

                                    // foglio 7
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The first row of this page holds the raw
                                    // DatiPrevidenzialiMatricolaAzienda, the swINPS and
                                    // swAltroEnte flags, and three amounts at 38, 50 and 60 with
                                    // second argument 10.
                                    EspertoCUClone31.AggiuntiTesto(16, 7, stampaCUD.DatiPrevidenzialiMatricolaAzienda);
                                    EspertoCUClone31.AggiuntiTesto(29, 7, formattavalore(stampaCUD.DatiPrevidenzialiswINPS));
                                    EspertoCUClone31.AggiuntiTesto(34, 7, formattavalore(stampaCUD.DatiPrevidenzialiswAltroEnte));
                                    EspertoCUClone31.AggiuntiTesto(38, 7, formattavalore(stampaCUD.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 7, formattavalore(stampaCUD.DatiPrevidenzialiImponibileIVS, 10));
                                    EspertoCUClone31.AggiuntiTesto(60, 7, formattavalore(stampaCUD.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // The month flags are placed one box per month. The extra
                                    // arguments on some calls change the placement of single boxes
                                    // and differ from month to month, so each call has to keep bridator
                                    // own values.
                                    EspertoCUClone31.AggiuntiTesto(16, 10, formattavalore(stampaCUD.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(18, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(20, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens02));
                                    EspertoCUClone31.AggiuntiTesto(22, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(24, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(25, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(27, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens06));
                                    EspertoCUClone31.AggiuntiTesto(29, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens07));
                                    EspertoCUClone31.AggiuntiTesto(31, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens08));
                                    EspertoCUClone31.AggiuntiTesto(33, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(35, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(37, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens11));
                                    EspertoCUClone31.AggiuntiTesto(39, 10, formattavalore(stampaCUD.DatiPrevidenzialiswUniemens12));
                                    // Row 14 holds the INPDAP identifiers, NoiPaDichiarante, the
                                    // cash values with second argument 1 or 4, and the reference
                                    // year at 66.
                                    EspertoCUClone31.AggiuntiTesto(16, 14, stampaCUD.INPDAPCodiceFiscaleAmministrazione);
                                    EspertoCUClone31.AggiuntiTesto(34, 14, stampaCUD.INPDAPCodiceIdentificativo);
                                    EspertoCUClone31.AggiuntiTesto(45, 14, formattavalore(stampaCUD.NoiPaDichiarante));
                                    EspertoCUClone31.AggiuntiTesto(44, 14, stampaCUD.INPDAPCodiceIdentificativoMEF);
                                    EspertoCUClone31.AggiuntiTesto(50, 14, formattavalore(stampaCUD.INPDAPCassaPensionistica, 1));
                                    EspertoCUClone31.AggiuntiTesto(51, 14, formattavalore(stampaCUD.INPDAPCassaPrevidenziale, 4));
                                    EspertoCUClone31.AggiuntiTesto(57, 14, formattavalore(stampaCUD.INPDAPCassaCredito, 1));
                                    EspertoCUClone31.AggiuntiTesto(59, 14, formattavalore(stampaCUD.INPDAPCassaENPDEP, 1));
                                    EspertoCUClone31.AggiuntiTesto(61, 14, formattavalore(stampaCUD.INPDAPCassaENAM, 1));
                                    EspertoCUClone31.AggiuntiTesto(66, 14, formattavalore(stampaCUD.INPDAPAnnoRiferimento, 4));
                                    // The INPDAP amounts fill rows 17 to 26 in a five-column grid
                                    // of 16, 27, 38, 50 and 60, taken left to right and then top
                                    // to bottom in field order.
                                    EspertoCUClone31.AggiuntiTesto(16, 17, formattavalore(stampaCUD.INPDAPImponibilePensionistico, 10));
                                    EspertoCUClone31.AggiuntiTesto(27, 17, formattavalore(stampaCUD.INPDAPContributiPensionistici, 10));
                                    EspertoCUClone31.AggiuntiTesto(38, 17, formattavalore(stampaCUD.INPDAPContributiPensionisticiTrattenuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 17, formattavalore(stampaCUD.INPDAPImponibiliiTFS, 10));
                                    EspertoCUClone31.AggiuntiTesto(60, 17, formattavalore(stampaCUD.INPDAPContributiTFS, 10));
                                    EspertoCUClone31.AggiuntiTesto(16, 20, formattavalore(stampaCUD.INPDAPContributiTFSTrattenuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(27, 20, formattavalore(stampaCUD.INPDAPImponibileTFR, 10));
                                    EspertoCUClone31.AggiuntiTesto(38, 20, formattavalore(stampaCUD.INPDAPContributiTFR, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 20, formattavalore(stampaCUD.INPDAPImponibileTFRUltElem, 10));
                                    EspertoCUClone31.AggiuntiTesto(60, 20, formattavalore(stampaCUD.INPDAPContributiTFRUltElem, 10));
                                    EspertoCUClone31.AggiuntiTesto(16, 23, formattavalore(stampaCUD.INPDAPImponibileCassaCredito, 10));
                                    EspertoCUClone31.AggiuntiTesto(27, 23, formattavalore(stampaCUD.INPDAPContributiCassaCredito, 10));
                                    EspertoCUClone31.AggiuntiTesto(38, 23, formattavalore(stampaCUD.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 23, formattavalore(stampaCUD.INPDAPImponibileENPDEP, 10));
                                    EspertoCUClone31.AggiuntiTesto(60, 23, formattavalore(stampaCUD.INPDAPContributiENPDEP, 10));
                                    EspertoCUClone31.AggiuntiTesto(16, 26, formattavalore(stampaCUD.INPDAPContributiENPDEPTrattenuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(27, 26, formattavalore(stampaCUD.INPDAPImponibileENAM, 10));
                                    EspertoCUClone31.AggiuntiTesto(38, 26, formattavalore(stampaCUD.INPDAPContributiENAM, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 26, formattavalore(stampaCUD.INPDAPContributiENAMTrattenuti, 10));
                                    // The INPDAPUniemens flags on row 29 use the same extra
                                    // arguments month by month as row 10: 2 for the all-months
                                    // box, then 1, none, -1, -2, 2, and so on. Some columns differ
                                    // from row 10, for example month 3 at 21 instead of 22 and
                                    // month 5 at 26 instead of 25.
                                    EspertoCUClone31.AggiuntiTesto(16, 29, formattavalore(stampaCUD.INPDAPUniemensTutti), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(18, 29, formattavalore(stampaCUD.INPDAPUniemens01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(20, 29, formattavalore(stampaCUD.INPDAPUniemens02));
                                    EspertoCUClone31.AggiuntiTesto(21, 29, formattavalore(stampaCUD.INPDAPUniemens03), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(24, 29, formattavalore(stampaCUD.INPDAPUniemens04), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(26, 29, formattavalore(stampaCUD.INPDAPUniemens05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(28, 29, formattavalore(stampaCUD.INPDAPUniemens06));
                                    EspertoCUClone31.AggiuntiTesto(30, 29, formattavalore(stampaCUD.INPDAPUniemens07));
                                    EspertoCUClone31.AggiuntiTesto(31, 29, formattavalore(stampaCUD.INPDAPUniemens08));
                                    EspertoCUClone31.AggiuntiTesto(33, 29, formattavalore(stampaCUD.INPDAPUniemens09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(35, 29, formattavalore(stampaCUD.INPDAPUniemens10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(37, 29, formattavalore(stampaCUD.INPDAPUniemens11));
                                    EspertoCUClone31.AggiuntiTesto(39, 29, formattavalore(stampaCUD.INPDAPUniemens12));
                                    EspertoCUClone31.AggiuntiTesto(44, 29, stampaCUD.INPDAPCodiceFiscaleSoggetto);
                                    // The INPDAPPeriodoDenuncia flags on row 32 have no all-months
                                    // box, so month 1 starts at 16 with extra argument 1. The
                                    // twelve columns run from 16 to 36.
                                    EspertoCUClone31.AggiuntiTesto(16, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(18, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia02));
                                    EspertoCUClone31.AggiuntiTesto(20, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(22, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(23, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(25, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia06));
                                    EspertoCUClone31.AggiuntiTesto(27, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia07));
                                    EspertoCUClone31.AggiuntiTesto(29, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia08));
                                    EspertoCUClone31.AggiuntiTesto(31, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(32, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(34, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia11));
                                    EspertoCUClone31.AggiuntiTesto(36, 32, formattavalore(stampaCUD.INPDAPPeriodoDenuncia12));
                                    EspertoCUClone31.AggiuntiTesto(44, 32, stampaCUD.INPDAPCodiceFiscaleConguaglio);
                                    EspertoCUClone31.AggiuntiTesto(17, 35, formattavalore(stampaCUD.INPDAPImponibileConguaglio, 8));
                                    EspertoCUClone31.AggiuntiTesto(27, 35, stampaCUD.CodiceFiscalePerDenuncia);
                                    // The PeriodiRetributiviDenuncia flags on row 35 start at 41,
                                    // after the raw fiscal code at 27. Month 4 here has no extra
                                    // arguments, unlike on rows 10, 29 and 32.
                                    EspertoCUClone31.AggiuntiTesto(41, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(43, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia02));
                                    EspertoCUClone31.AggiuntiTesto(45, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(46, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia04));
                                    EspertoCUClone31.AggiuntiTesto(48, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(50, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia06));
                                    EspertoCUClone31.AggiuntiTesto(52, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia07));
                                    EspertoCUClone31.AggiuntiTesto(54, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia08));
                                    EspertoCUClone31.AggiuntiTesto(56, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(57, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(59, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia11));
                                    EspertoCUClone31.AggiuntiTesto(61, 35, formattavalore(stampaCUD.PeriodiRetributiviDenuncia12));
                                    // The DatiPrevidCollaboratori amounts on row 38 sit at 16, 30,
                                    // 45 and 57.
                                    EspertoCUClone31.AggiuntiTesto(16, 38, formattavalore(stampaCUD.DatiPrevidCollaboratoriCompensi, 10));
                                    EspertoCUClone31.AggiuntiTesto(30, 38, formattavalore(stampaCUD.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(45, 38, formattavalore(stampaCUD.DatiPrevidCollaboratoriContributiTratten, 10));
                                    EspertoCUClone31.AggiuntiTesto(57, 38, formattavalore(stampaCUD.DatiPrevidCollaboratoriContributiVersati, 10));
                                    // The collaborator month flags on row 41 use extra argument -1
                                    // for month 2 and 2 for month 7. The sport month flags on row
                                    // 48 share this pattern, which differs from rows 10 to 35.
                                    EspertoCUClone31.AggiuntiTesto(16, 41, formattavalore(stampaCUD.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(19, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(21, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(22, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab03));
                                    EspertoCUClone31.AggiuntiTesto(24, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(26, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(28, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab06));
                                    EspertoCUClone31.AggiuntiTesto(29, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab07), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(31, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab08));
                                    EspertoCUClone31.AggiuntiTesto(33, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(35, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(37, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab11));
                                    EspertoCUClone31.AggiuntiTesto(39, 41, formattavalore(stampaCUD.DatiPrevidenzialiswMesiCollab12));
                                    EspertoCUClone31.AggiuntiTesto(42, 41, stampaCUD.DatiPrevidenzialiTipoParasubordinato);
                                    EspertoCUClone31.AggiuntiTesto(48, 41, stampaCUD.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // The DatiPrevidSportivi amounts take row 45 and the start of
                                    // row 48. The month boxes on row 48 begin at 29 with the
                                    // all-months flag, and two raw type codes follow at 55 and 60.
                                    EspertoCUClone31.AggiuntiTesto(16, 45, formattavalore(stampaCUD.DatiPrevidSportiviCompensi, 10));
                                    EspertoCUClone31.AggiuntiTesto(27, 45, formattavalore(stampaCUD.DatiPrevidSportiviImponContr, 10));
                                    EspertoCUClone31.AggiuntiTesto(38, 45, formattavalore(stampaCUD.DatiPrevidSportiviImponIVS, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 45, formattavalore(stampaCUD.DatiPrevidSportiviContributiDovuti, 10));
                                    EspertoCUClone31.AggiuntiTesto(60, 45, formattavalore(stampaCUD.DatiPrevidSportiviContributiTratten, 10));
                                    EspertoCUClone31.AggiuntiTesto(16, 48, formattavalore(stampaCUD.DatiPrevidSportiviContributiVersati, 10));
                                    EspertoCUClone31.AggiuntiTesto(29, 48, formattavalore(stampaCUD.DatiPrevidSportiviswMesiTuttiEmens), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(31, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport01), 1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(33, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport02), -1, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(35, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport03));
                                    EspertoCUClone31.AggiuntiTesto(37, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport04), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(38, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport05), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(40, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport06));
                                    EspertoCUClone31.AggiuntiTesto(42, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport07), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(43, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport08));
                                    EspertoCUClone31.AggiuntiTesto(46, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport09), -2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(48, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport10), 2, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(50, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport11));
                                    EspertoCUClone31.AggiuntiTesto(51, 48, formattavalore(stampaCUD.DatiPrevidenzialiswMesiSport12));
                                    EspertoCUClone31.AggiuntiTesto(55, 48, stampaCUD.DatiPrevidenzialiTipoSportivi);
                                    EspertoCUClone31.AggiuntiTesto(60, 48, stampaCUD.DatiPrevidenzialiAltroTipoSportivi);

                                    // foglio 8
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The AltriEnti fields fill rows 10 to 14, with the fiscal
                                    // code, name, company code and category written raw. The INAIL
                                    // data follows on row 18.
                                    EspertoCUClone31.AggiuntiTesto(16, 10, stampaCUD.AltriEntiCodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(31, 10, stampaCUD.AltriEntiDenominazione);
                                    EspertoCUClone31.AggiuntiTesto(17, 12, stampaCUD.AltriEntiCodiceAzienda);
                                    EspertoCUClone31.AggiuntiTesto(29, 12, stampaCUD.AltriEntiCategoria);
                                    EspertoCUClone31.AggiuntiTesto(37, 12, formattavalore(stampaCUD.AltriEntiImponibile, 8));
                                    EspertoCUClone31.AggiuntiTesto(49, 12, formattavalore(stampaCUD.AltriEntiContributiDovuti, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 14, formattavalore(stampaCUD.AltriEntiContributiTrattenuti, 8));
                                    EspertoCUClone31.AggiuntiTesto(29, 14, formattavalore(stampaCUD.AltriEntiContributiVersati, 8));
                                    EspertoCUClone31.AggiuntiTesto(43, 14, formattavalore(stampaCUD.AltriEntiswAltriContributi));
                                    EspertoCUClone31.AggiuntiTesto(48, 14, formattavalore(stampaCUD.AltriEntiImportoAltriContributi, 8));
                                    // INAILQualifica at 17 and the PAT code from 18 share row 18
                                    // with the dates, the raw municipality code at 61 and the flag
                                    // at 69.
                                    EspertoCUClone31.AggiuntiTesto(17, 18, stampaCUD.INAILQualifica);
                                    // scrivalternato writes the PAT code spread over the boxes.
                                    // The 11 matches bridator box count.
                                    EspertoCUClone31.AggiuntiTesto(18, 18, scrivalternato(stampaCUD.INAILPAT, 11));
                                    // Only the day and month of the INAIL dates are printed, each
                                    // as two digits, so 7 January gives "07" at 42 and "01" at 45.
                                    // The year is not written, and a null date leaves its boxes
                                    // empty.
                                    if (stampaCUD.INAILDataInizio != null)
                                    {
                                        EspertoCUClone31.AggiuntiTesto(42, 18, stampaCUD.INAILDataInizio.Value.Day.ToString("00"));
                                        EspertoCUClone31.AggiuntiTesto(45, 18, stampaCUD.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (stampaCUD.INAILDataIFine != null)
                                    {
                                        EspertoCUClone31.AggiuntiTesto(51, 18, stampaCUD.INAILDataIFine.Value.Day.ToString("00"));
                                        EspertoCUClone31.AggiuntiTesto(54, 18, stampaCUD.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    EspertoCUClone31.AggiuntiTesto(61, 18, stampaCUD.INAILCodiceComune);
                                    EspertoCUClone31.AggiuntiTesto(69, 18, formattavalore(stampaCUD.INAILPersonaleViaggiante));

                                    // foglio 9
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    // The TFR sums fill rows 9 to 13 on a grid of columns 15, 26,
                                    // 37, 48 and 59, eleven apart.
                                    EspertoCUClone31.AggiuntiTesto(15, 9, formattavalore(stampaCUD.TFRSommeAnno, 10));
                                    EspertoCUClone31.AggiuntiTesto(26, 9, formattavalore(stampaCUD.TFRAccontiAnno, 10));
                                    EspertoCUClone31.AggiuntiTesto(37, 9, formattavalore(stampaCUD.TFRDetrazioniAnno, 10));
                                    EspertoCUClone31.AggiuntiTesto(48, 9, formattavalore(stampaCUD.TFRRitenuteAnno, 10));
                                    EspertoCUClone31.AggiuntiTesto(59, 9, formattavalore(stampaCUD.TFRRitenuteSospeseAnno, 10));
                                    EspertoCUClone31.AggiuntiTesto(15, 11, formattavalore(stampaCUD.TFRRitenuteAnniPrecedenti, 10));
                                    EspertoCUClone31.AggiuntiTesto(26, 11, formattavalore(stampaCUD.TFRRitenuteAnniPrecedentiSospese, 10));
                                    EspertoCUClone31.AggiuntiTesto(37, 11, formattavalore(stampaCUD.TFRQuoteSpettanti2122, 10));
                                    EspertoCUClone31.AggiuntiTesto(48, 11, formattavalore(stampaCUD.TFRAccantonamentoAl2000, 10));
                                    EspertoCUClone31.AggiuntiTesto(59, 11, formattavalore(stampaCUD.TFRAccantonamentoDal2001, 10));
                                    EspertoCUClone31.AggiuntiTesto(15, 13, formattavalore(stampaCUD.TFRVersatoAlFondoAl2000, 10));
                                    EspertoCUClone31.AggiuntiTesto(26, 13, formattavalore(stampaCUD.TFRVersatoAlFondoDal2001, 10));
                                    EspertoCUClone31.AggiuntiTesto(37, 13, formattavalore(stampaCUD.TFRVersatoAlFondoDal2007, 10));
                                    // Row 17 holds the two dates through the one-argument
                                    // formattavalore, the quota, the suspension days and
                                    // TFRswTempoDeterminato, which carries the extra arguments 4,
                                    // 0, false.
                                    EspertoCUClone31.AggiuntiTesto(17, 17, formattavalore(stampaCUD.TFRDataInizioRapportoLavoro));
                                    EspertoCUClone31.AggiuntiTesto(27, 17, formattavalore(stampaCUD.TFRDataCessazioneRapportoLavoro));
                                    EspertoCUClone31.AggiuntiTesto(37, 17, formattavalore(stampaCUD.TFRQuotaEccedente, 10));
                                    EspertoCUClone31.AggiuntiTesto(50, 17, formattavalore(stampaCUD.TFRGiorniSospensione, 3));
                                    EspertoCUClone31.AggiuntiTesto(54, 17, formattavalore(stampaCUD.TFRswTempoDeterminato), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(58, 17, stampaCUD.TFRCodiceFiscaleOperazioniStraordinarie);
                                    // On rows 21 and 30 the years and months of each pair are
                                    // separate calls. The Commisurazione and Convenzionale months
                                    // carry the extra arguments 4, 0, false, the PartTime months
                                    // do not, and none of the row 45 values do.
                                    EspertoCUClone31.AggiuntiTesto(16, 21, formattavalore(stampaCUD.TFRAnniCommisurazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(19, 21, formattavalore(stampaCUD.TFRMesiCommisurazione, 2), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(23, 21, formattavalore(stampaCUD.TFRAnnoConvenzionale, 2));
                                    EspertoCUClone31.AggiuntiTesto(25, 21, formattavalore(stampaCUD.TFRMesiConvenzionale, 2), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(29, 21, formattavalore(stampaCUD.TFRAnniPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(32, 21, formattavalore(stampaCUD.TFRMesiPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(34, 21, formattavalore(stampaCUD.TFRPercentualePartTime, 6));
                                    // The IndennitaEquipollente values continue from row 21 onto
                                    // row 25, with TFRTitoloIndennitaEquipollenteErogata and
                                    // TFRAltreIndennitaErogateTitolo written raw.
                                    EspertoCUClone31.AggiuntiTesto(40, 21, formattavalore(stampaCUD.TFRIndennitaEquipollenteErogata, 10));
                                    EspertoCUClone31.AggiuntiTesto(52, 21, stampaCUD.TFRTitoloIndennitaEquipollenteErogata);
                                    EspertoCUClone31.AggiuntiTesto(55, 21, formattavalore(stampaCUD.TFRIndennitaEquipollenteRata, 2));
                                    EspertoCUClone31.AggiuntiTesto(57, 21, formattavalore(stampaCUD.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(60, 21, formattavalore(stampaCUD.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                    EspertoCUClone31.AggiuntiTesto(17, 25, formattavalore(stampaCUD.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(21, 25, formattavalore(stampaCUD.TFRAltreIndennitaErogate, 10));
                                    EspertoCUClone31.AggiuntiTesto(33, 25, stampaCUD.TFRAltreIndennitaErogateTitolo);
                                    EspertoCUClone31.AggiuntiTesto(37, 25, formattavalore(stampaCUD.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    EspertoCUClone31.AggiuntiTesto(43, 25, formattavalore(stampaCUD.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    EspertoCUClone31.AggiuntiTesto(54, 25, formattavalore(stampaCUD.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                    // Row 30 repeats the years, months and part-time layout of row
                                    // 21 for the TFR2000 values, one column to the right in
                                    // several places: 26 vs 25, 30 vs 29, 35 vs 34 and 41 vs 40.
                                    EspertoCUClone31.AggiuntiTesto(16, 30, formattavalore(stampaCUD.TFR2000IndEquipAnniCommisurazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(19, 30, formattavalore(stampaCUD.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(23, 30, formattavalore(stampaCUD.TFR2000IndEquipAnniConvenzionali, 2));
                                    EspertoCUClone31.AggiuntiTesto(26, 30, formattavalore(stampaCUD.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    EspertoCUClone31.AggiuntiTesto(30, 30, formattavalore(stampaCUD.TFR2000IndEquipAnniPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(32, 30, formattavalore(stampaCUD.TFR2000IndEquipMesiiPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(35, 30, formattavalore(stampaCUD.TFR2000IndEquipPercentualePartTime, 6));
                                    EspertoCUClone31.AggiuntiTesto(41, 30, formattavalore(stampaCUD.TFR2000IndEquipAmmontareMaturato, 10));
                                    EspertoCUClone31.AggiuntiTesto(52, 30, formattavalore(stampaCUD.TFR2000IndEquipAmmontareErogato, 10));
                                    EspertoCUClone31.AggiuntiTesto(63, 30, stampaCUD.TFR2000IndEquipAmmontareErogatoTitolo);
                                    EspertoCUClone31.AggiuntiTesto(65, 30, formattavalore(stampaCUD.TFR2000IndEquipRata, 2));
                                    EspertoCUClone31.AggiuntiTesto(67, 30, formattavalore(stampaCUD.TFR2000IndEquipTipoRata, 2));
                                    EspertoCUClone31.AggiuntiTesto(17, 33, formattavalore(stampaCUD.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    EspertoCUClone31.AggiuntiTesto(30, 33, formattavalore(stampaCUD.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(37, 33, formattavalore(stampaCUD.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    EspertoCUClone31.AggiuntiTesto(42, 33, formattavalore(stampaCUD.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    EspertoCUClone31.AggiuntiTesto(53, 33, formattavalore(stampaCUD.TFR2000IndEquipRiduzioniFondo, 10));
                                    // Row 37 holds the TFR2000AltreInden values, with the title at
                                    // 28 written raw.
                                    EspertoCUClone31.AggiuntiTesto(16, 37, formattavalore(stampaCUD.TFR2000AltreIndenAmmontareErogato, 10));
                                    EspertoCUClone31.AggiuntiTesto(28, 37, stampaCUD.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    EspertoCUClone31.AggiuntiTesto(30, 37, formattavalore(stampaCUD.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    EspertoCUClone31.AggiuntiTesto(42, 37, formattavalore(stampaCUD.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(49, 37, formattavalore(stampaCUD.TFR2000AltreIndenCodFiscSostituto, 10));
                                    // TFR2001DatoreLavoro and TFR2001FondoTesoreria are two flags,
                                    // at 17 and 23 on row 42, placed before the padded fiscal
                                    // code.
                                    EspertoCUClone31.AggiuntiTesto(17, 42, formattavalore(stampaCUD.TFR2001DatoreLavoro));
                                    EspertoCUClone31.AggiuntiTesto(23, 42, formattavalore(stampaCUD.TFR2001FondoTesoreria));
                                    // PadLeft(16) right-aligns the fiscal code in 16 characters,
                                    // so an 11-character code is printed after 5 spaces and a
                                    // 16-character one is printed unchanged. The call is skipped
                                    // when the value is null.
                                    if (stampaCUD.TFR2001CFDatoreLavoro != null) EspertoCUClone31.AggiuntiTesto(32, 42, stampaCUD.TFR2001CFDatoreLavoro.PadLeft(16));
                                    // The TFR2001 block on rows 45 to 52 keeps its own columns,
                                    // for example the years at 17 and the conventional years at
                                    // 26, where row 30 uses 16 and 23.
                                    EspertoCUClone31.AggiuntiTesto(17, 45, formattavalore(stampaCUD.TFR2001IndEquipAnniCommisurazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(19, 45, formattavalore(stampaCUD.TFR2001IndEquipMesiCommisurazione, 2));
                                    EspertoCUClone31.AggiuntiTesto(26, 45, formattavalore(stampaCUD.TFR2001IndEquipAnniConvenzionali, 2));
                                    EspertoCUClone31.AggiuntiTesto(29, 45, formattavalore(stampaCUD.TFR2001IndEquipMesiiConvenzionali, 2));
                                    EspertoCUClone31.AggiuntiTesto(36, 45, formattavalore(stampaCUD.TFR2001IndEquipAnniPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(39, 45, formattavalore(stampaCUD.TFR2001IndEquipMesiPartTime, 2));
                                    EspertoCUClone31.AggiuntiTesto(42, 45, formattavalore(stampaCUD.TFR2001IndEquipPercentualePartTime, 5));
                                    EspertoCUClone31.AggiuntiTesto(52, 45, formattavalore(stampaCUD.TFR2001IndEquipImportoMaturato, 8));
                                    EspertoCUClone31.AggiuntiTesto(62, 45, formattavalore(stampaCUD.TFR2001IndEquipAmmontareErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 48, stampaCUD.TFR2001IndEquipAmmontareErogatoTitolo);
                                    EspertoCUClone31.AggiuntiTesto(20, 48, formattavalore(stampaCUD.TFR2001IndEquipAmmontareErogRata, 1));
                                    EspertoCUClone31.AggiuntiTesto(22, 48, formattavalore(stampaCUD.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    EspertoCUClone31.AggiuntiTesto(29, 48, formattavalore(stampaCUD.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 48, formattavalore(stampaCUD.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(62, 48, formattavalore(stampaCUD.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 52, formattavalore(stampaCUD.TFR2001AltreIndenAmmontareErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 52, stampaCUD.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    EspertoCUClone31.AggiuntiTesto(32, 52, formattavalore(stampaCUD.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(42, 52, formattavalore(stampaCUD.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(53, 52, stampaCUD.TFR2001IncentivoEsodoCodFiscSostituto);

                                    // foglio 10
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");
                                    EspertoCUClone31.AggiuntiTesto(17, 8, formattavalore(stampaCUD.FormaCapitaleNaturaIscritto, 1));
                                    EspertoCUClone31.AggiuntiTesto(25, 8, formattavalore(stampaCUD.FormaCapitaleAnniContribuzione, 1));
                                    EspertoCUClone31.AggiuntiTesto(27, 8, formattavalore(stampaCUD.FormaCapitaleMesiContribuzione, 1));
                                    // The FormaCapitale values take rows 8 and 10. The title at 52
                                    // and the sostituto fiscal code at 26 are written raw.
                                    EspertoCUClone31.AggiuntiTesto(39, 8, formattavalore(stampaCUD.FormaCapitaleAmmontareErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(52, 8, stampaCUD.FormaCapitaleAmmontareErogatoTitolo);
                                    EspertoCUClone31.AggiuntiTesto(62, 8, formattavalore(stampaCUD.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(16, 10, formattavalore(stampaCUD.FormaCapitaleAnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(26, 10, stampaCUD.FormaCapitaleCodiceFiscaleSostituto);
                                    EspertoCUClone31.AggiuntiTesto(52, 10, formattavalore(stampaCUD.FormaCapitaleCasella478, 1));
                                    EspertoCUClone31.AggiuntiTesto(62, 10, formattavalore(stampaCUD.FormaCapitaleTFRDestinatoFondo, 8));
                                    // The FormaCapitale2001 values fill row 15 from column 16 to
                                    // 68, ending with the VecchiIscritti flag.
                                    EspertoCUClone31.AggiuntiTesto(16, 15, formattavalore(stampaCUD.FormaCapitale2001AnniContribuzione, 2));
                                    EspertoCUClone31.AggiuntiTesto(19, 15, formattavalore(stampaCUD.FormaCapitale2001MesiContribuzione, 2));
                                    EspertoCUClone31.AggiuntiTesto(26, 15, formattavalore(stampaCUD.FormaCapitale2001AmmontareErogato, 8));
                                    EspertoCUClone31.AggiuntiTesto(36, 15, stampaCUD.FormaCapitale2001AmmontareErogatoTitolo);
                                    EspertoCUClone31.AggiuntiTesto(41, 15, formattavalore(stampaCUD.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(51, 15, formattavalore(stampaCUD.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    EspertoCUClone31.AggiuntiTesto(58, 15, formattavalore(stampaCUD.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    EspertoCUClone31.AggiuntiTesto(68, 15, formattavalore(stampaCUD.FormaCapitale2001VecchiIscritti));
                                    // Row 19 places FormaCapitale values at 18 and 28 and the
                                    // TFRRapportiCessati amounts at 50 and 61.
                                    EspertoCUClone31.AggiuntiTesto(18, 19, formattavalore(stampaCUD.FormaCapitaleRetribuzioneBiennio, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 19, formattavalore(stampaCUD.FormaCapitaleAliquota, 5));
                                    EspertoCUClone31.AggiuntiTesto(50, 19, formattavalore(stampaCUD.TFRRapportiCessatiErogazione, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 19, formattavalore(stampaCUD.TFRRapportiCessatiTotaleImponibile, 8));
                                    // The TFRDatiRiepilogativi fields run from row 23 to row 32,
                                    // mostly at 18, 28, 39, 50 and 61. The two clause codes at 43
                                    // and 51 are written raw between the rates.
                                    EspertoCUClone31.AggiuntiTesto(18, 23, formattavalore(stampaCUD.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    EspertoCUClone31.AggiuntiTesto(35, 23, formattavalore(stampaCUD.TFRDatiRiepilogativiVedereIstruzioni));
                                    EspertoCUClone31.AggiuntiTesto(37, 23, formattavalore(stampaCUD.TFRDatiRiepilogativiAliquota1, 5));
                                    EspertoCUClone31.AggiuntiTesto(43, 23, stampaCUD.TFRDatiRiepilogativiClausola1);
                                    EspertoCUClone31.AggiuntiTesto(45, 23, formattavalore(stampaCUD.TFRDatiRiepilogativiAliquota2, 5));
                                    EspertoCUClone31.AggiuntiTesto(51, 23, stampaCUD.TFRDatiRiepilogativiClausola2);
                                    EspertoCUClone31.AggiuntiTesto(60, 23, formattavalore(stampaCUD.TFRDatiRiepilogativiRiduzioni, 8));
                                    EspertoCUClone31.AggiuntiTesto(18, 26, formattavalore(stampaCUD.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 26, formattavalore(stampaCUD.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 26, formattavalore(stampaCUD.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 26, formattavalore(stampaCUD.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 26, formattavalore(stampaCUD.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(18, 29, formattavalore(stampaCUD.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 29, formattavalore(stampaCUD.TFRDatiRiepilogativiRitenute, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 29, formattavalore(stampaCUD.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    EspertoCUClone31.AggiuntiTesto(50, 29, formattavalore(stampaCUD.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 29, formattavalore(stampaCUD.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                    EspertoCUClone31.AggiuntiTesto(18, 32, formattavalore(stampaCUD.TFRDatiRiepilogativiCompensaz332003, 8));
                                    EspertoCUClone31.AggiuntiTesto(28, 32, formattavalore(stampaCUD.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    EspertoCUClone31.AggiuntiTesto(39, 32, formattavalore(stampaCUD.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    EspertoCUClone31.AggiuntiTesto(49, 32, formattavalore(stampaCUD.DetassazioneTFSCodDetr, 1));
                                    EspertoCUClone31.AggiuntiTesto(50, 32, formattavalore(stampaCUD.DetassazioneTFSAnno, 8));
                                    EspertoCUClone31.AggiuntiTesto(61, 32, formattavalore(stampaCUD.DetassazioneTFSTotale, 8));
                                    // Row 36 carries CodiceFiscaleDipendenteDeceduto,
                                    // CodiceFiscaleAventeDiritto and the quota at 61.
                                    // ImpostaSostitutivaSaldo is the last field of this page, on
                                    // row 39.
                                    EspertoCUClone31.AggiuntiTesto(17, 36, stampaCUD.CodiceFiscaleDipendenteDeceduto);
                                    EspertoCUClone31.AggiuntiTesto(38, 36, stampaCUD.CodiceFiscaleAventeDiritto);
                                    EspertoCUClone31.AggiuntiTesto(61, 36, formattavalore(stampaCUD.QuotaSpettanteIndennitaErogate, 8));
                                    EspertoCUClone31.AggiuntiTesto(17, 39, formattavalore(stampaCUD.ImpostaSostitutivaSaldo, 8));

                                    // foglio 11
                                    EspertoCUClone31.NuovaPagina();
                                    EspertoCUClone31.AggiuntiTesto(16, 3, percipiente.CodiceFiscale);
                                    EspertoCUClone31.AggiuntiTesto(70, 3, $"{stampaCUD.Rigo}");

                                    // Annotations are written only on the form of row 1, so forms
                                    // of other rows show page 11 with just the header pair. They
                                    // are fetched with GetAnnotazioni(progressivo.Id) each time a
                                    // row-1 form is built, which means once per requested copy.
                                    if (stampaCUD.Rigo == 1)
                                    {
                                        // scrivo le annotazioni nel primo foglio
                                        ObservableCollection<Annotazioni770> listaAnnotazioni1 = provider.GetAnnotazioni(progressivo.Id);
                                        // counterAnnotazioni starts at 1, and the column is picked
                                        // from counterAnnotazioni % 20. The first annotation
                                        // therefore lands at column 19, and case 0, column 17, is
                                        // reached first by the 20th.
                                        int counterAnnotazioni = 1;
                                        int colsinistra = 0;
                                        // Annotations are placed in the order GetAnnotazioni
                                        // returns them.
                                        foreach (var ann in listaAnnotazioni1)
                                        {
                                            // The column table has 20 entries from 17 to 68, in
                                            // steps of 2 or 3. For example, the 3rd annotation
                                            // gives 3 % 20 = 3, so column 25, and the 21st gives
                                            // 1, so column 19.
                                            switch (counterAnnotazioni % 20)
                                            {
                                                case 0:
                                                    colsinistra = 17;
                                                    break;
                                                case 1:
                                                    colsinistra = 19;
                                                    break;
                                                case 2:
                                                    colsinistra = 22;
                                                    break;
                                                case 3:
                                                    colsinistra = 25;
                                                    break;
                                                case 4:
                                                    colsinistra = 27;
                                                    break;
                                                case 5:
                                                    colsinistra = 30;
                                                    break;
                                                case 6:
                                                    colsinistra = 33;
                                                    break;
                                                case 7:
                                                    colsinistra = 36;
                                                    break;
                                                case 8:
                                                    colsinistra = 38;
                                                    break;
                                                case 9:
                                                    colsinistra = 41;
                                                    break;
                                                case 10:
                                                    colsinistra = 43;
                                                    break;
                                                case 11:
                                                    colsinistra = 46;
                                                    break;
                                                case 12:
                                                    colsinistra = 49;
                                                    break;
                                                case 13:
                                                    colsinistra = 52;
                                                    break;
                                                case 14:
                                                    colsinistra = 55;
                                                    break;
                                                case 15:
                                                    colsinistra = 57;
                                                    break;
                                                case 16:
                                                    colsinistra = 60;
                                                    break;
                                                case 17:
                                                    colsinistra = 63;
                                                    break;
                                                case 18:
                                                    colsinistra = 65;
                                                    break;
                                                case 19:
                                                    colsinistra = 68;
                                                    break;

                                            }

                                            // The row follows the running count: annotations 1 to
                                            // 19 go on row 6, 20 to 39 on row 8, and 40 and above
                                            // on row 10. With the column table, the 20th
                                            // annotation opens row 8 at column 17 and the 40th
                                            // opens row 10 at column 17. The 60th again maps to
                                            // column 17, still on row 10.
                                            int riga = 0;
                                            if (counterAnnotazioni < 20) riga = 6;
                                            if (counterAnnotazioni > 19 && counterAnnotazioni < 40) riga = 8;
                                            if (counterAnnotazioni > 39) riga = 10;

                                            // Only the note code is printed in bridator box.
                                            EspertoCUClone31.AggiuntiTesto(colsinistra, riga, ann.Codice);
                                            // Incremented after each placement, so during an
                                            // iteration it holds the 1-based position of the
                                            // annotation in listaAnnotazioni1.
                                            counterAnnotazioni++;
                                        }
                                    }

                                    // trasferisco il temporaneo sul file del frontespizio per fronte retro

                                    stampaCU2025.AggiungiPdf(EspertoCUClone31.StreamPdf());
                                    // With swFronteRetroCUD on, every form copy is followed by one
                                    // filler stream, whatever the number of pages the form has.
                                    if (swFronteRetroCUD == true) stampaCU2025.AggiungiPdf(EspertoCUClone.StreamPdf());
                                }
                            }
                        }
                    }
                }

                // The self-employed section is controlled only by swCULA, independent of the
                // employee flags. It runs after this company's employee forms, so each company's
                // pages stay together.
                if (swCULA) // lavoro autonomo
                {
                    // prendo la lista delle anagrafiche con le intestazioni varie
                    ObservableCollection<Latestata770> listaFiscalitaLA = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> listaFiscalitaDettLA = new ObservableCollection<Ladettaglio770>();
                    // The progress text names the company while the self-employed data loads.
                    StringaStampa = $"{aziendadastampare.RagionprineVane} - Caricamento dati lavoro autonomo...";
                    // Self-employed data is loaded inside the company loop with the same
                    // AziendaStampa and AnnoRedditi every time. The loop below then narrows it to
                    // the current company by IdAzienda.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi,
                        out listaFiscalitaLA, out listaFiscalitaDettLA);

                    // A null or empty header list skips the section for this company. Headers with
                    // no matching detail rows still load their person, but add no pages.
                    if (listaFiscalitaLA != null && listaFiscalitaLA.Count > 0)
                    {
                        // Headers are taken in ProgressivoLavoratore order. The person is loaded
                        // for every header, without the id check used for employees, and this
                        // replaces whatever percipiente the employee section left.
                        foreach (var progressivola in listaFiscalitaLA.Where(d => d.IdAzienda == aziendadastampare.Id).OrderBy(d => d.ProgressivoLavoratore))
                        {
                            percipiente = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            foreach (var stampaCUD in listaFiscalitaDettLA.Where(d => d.IdTestata == progressivola.Id).OrderBy(d => d.Rigo))
                            {

                                // Row 1 first gets CategorieParticolari, read for this header and
                                // stored on percipiente, and then the anagraphic page. That page
                                // is built with AnagraficaCU2024, an empty label and null in place
                                // of the header, unlike the employee path.
                                if (stampaCUD.Rigo == 1)
                                {
                                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    stampaCU2025.AggiungiPdf(AnagraficaCU2024(string.Empty, annoredditi, rec10, null, percipiente));
                                }
                                // Each row adds bridator own self-employed pages. No double-sided
                                // filler is added in this section.
                                stampaCU2025.AggiungiPdf(StampaCULA2025(percipiente, stampaCUD, false).StreamPdf());
                            }
                        }

                        // passo alla prossima azienda da elaborare
                    }
                }
            }
            return stampaCU2025;
        }

    }
}
