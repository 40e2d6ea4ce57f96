/*
 * Builds one merged PDF of the 2023 summary certificates for the chosen companies. The output can
 * hold three kinds of document: employee certificates in up to three copies, the 8 per mille form,
 * and self-employed certificates. All header, row and annotation data is loaded with a single
 * provider call. The loops then filter that data in memory by company and by header Id. Each
 * company is handled in turn, people in surname order, copy types in a fixed order, and rows by
 * Rigo. Every page is appended to one MergePdf, so the append order is the page order of the
 * result. StringaStampa is overwritten at each stage as progress text, and the nomefile field can
 * be replaced by the argument.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns null only when a file name is passed and GetDatiStampa finds no headers.
        /// Otherwise it returns a MergePdf, which may have no pages at all, for example when every
        /// copy switch, sw8PermilleCUD and swCULA are off. A blank argument keeps whatever nomefile
        /// already holds, so the MergePdf is then built on the name left by an earlier call.
        /// </summary>
        private MergePdf StampaCUSintetica2023(string nomefilePDF)// metodo per unificare le stampe sintetiche
        {
            if (!string.IsNullOrWhiteSpace(nomefilePDF)) nomefile = nomefilePDF;

            // annoredditi is fixed at 2023. It builds the template names CUSINTETICA2023 and
            // 8PERMILLE2023 and is passed to the company lookup and to the cover pages. The data
            // queries and the person lookups use the AnnoRedditi property instead. The two values
            // are separate, and nothing here compares them.
            int annoredditi = 2023;

            // These three starting collections are replaced by the out arguments of GetDatiStampa
            // further down, so the empty instances made here never reach the loops.
            ObservableCollection<Ldtestata770> testatadeiCU = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> righedeiCU = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> AnnotazioniCU = new ObservableCollection<Annotazioni770>();
            // Both branches below build a new collection, and the sorts after them build yet
            // another. ListaAziende itself is therefore never filtered or reordered by this
            // method.
            ObservableCollection<Aziende> ListaAziendaDaStampare = null;
            // If AziendaStampa is set but no entry of ListaAziende has the same Id, the list ends
            // up empty. The data query still runs, but no company pages are produced.
            if (AziendaStampa != null)
            {
                // When a single company was chosen, the list keeps only that company, and only bridator
                // certificates are printed.
                ListaAziendaDaStampare = new ObservableCollection<Aziende>(ListaAziende.Where(b => b.Id == AziendaStampa.Id));
            }
            else ListaAziendaDaStampare = new ObservableCollection<Aziende>(ListaAziende);

            // Code "C" sorts the companies by AziendaCodice. Any other code sorts them by
            // RagionprineVane. Companies are printed in this order, while the loops inside each
            // company keep their own ordering.
            if (OrdineStampaAziende.Codice == "C")
                ListaAziendaDaStampare = new ObservableCollection<Aziende>(ListaAziendaDaStampare.OrderBy(a => a.AziendaCodice));
            else ListaAziendaDaStampare = new ObservableCollection<Aziende>(ListaAziendaDaStampare.OrderBy(a => a.RagionprineVane));
            // StringaStampa is overwritten at every stage below with the company, person and copy
            // being printed. The value left at the end therefore describes the last item handled.
            StringaStampa = "Caricamento dati...";
            // One call fills all three collections for the chosen company, activity, employee and
            // year. Everything afterwards only filters them with Where on IdAzienda and IdTestata.
            // The only per-person lookups are for personal and company details.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out testatadeiCU, out righedeiCU, out AnnotazioniCU);
            // The early exit applies only when a file name was passed: with no headers the caller
            // gets null instead of an empty document. With a blank name the method carries on, and
            // swCULA can still add self-employed pages because that data comes from a separate
            // query.
            if (testatadeiCU.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF)) return null;
            // Every company's pages go into this one object in the order AggiungiPdf is called.
            // Nothing later reorders them, so moving an append call moves those pages in the final
            // document.
            MergePdf merge = new MergePdf(nomefile);
            int numeropagine;
            foreach (Aziende aziendadastampare in ListaAziendaDaStampare)
            {
                // Company details are read once per company, using the fixed 2023 year. They are
                // shared by every cover page of that company, employee and self-employed alike.
                AziendaStampa anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                PercipienteStampa anagraficapercipiente = new PercipienteStampa();
                // Idpercipiente remembers the last person loaded. Resetting it to 0 for each
                // company forces a fresh lookup on the company's first header, unless that
                // header's IdAnagrafica is itself 0. In that case the empty PercipienteStampa
                // created above is used.
                int Idpercipiente = 0;

                // The header loop runs when CU printing is on with at least one copy type, or when
                // the 8 per mille form is wanted. Inside the loop each copy type is gated only by
                // its own switch, and the 8 per mille form only by sw8PermilleCUD.
                if ((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                {
                    // Headers come in surname-and-name order. Headers of one person therefore
                    // normally sit next to each other, which lets the check below skip reloading
                    // the same person.
                    foreach (var progressivo in testatadeiCU.Where(a => a.IdAzienda == aziendadastampare.Id).OrderBy(b => b.CognomeNomePercipiente))
                    {

                        numeropagine = 0;
                        // Personal details are reloaded only when IdAnagrafica changes from the
                        // previous header. Example: headers for persons 7, 7 and 9 load person 7
                        // once and person 9 once. A sequence 7, 9, 7 would load person 7 twice.
                        if (progressivo.IdAnagrafica != Idpercipiente)
                        {
                            Idpercipiente = progressivo.IdAnagrafica;
                            anagraficapercipiente = provider.GetDatiAnagraficiPercipiente(Idpercipiente, AnnoRedditi);
                        }
                        // Copy type is the outer loop and the row the inner one. This keeps each
                        // copy complete, with all bridator rows in order, before the next copy starts:
                        // 0 = employee original, 1 = copy, 2 = employer copy.
                        for (int tipostampa = 0; tipostampa < 3; tipostampa++)
                        {
                            // The rows of the current header are taken in Rigo order. Because this
                            // loop sits inside the copy loop, a header with rows 1 and 2 and all
                            // switches on prints original 1, original 2, copy 1, copy 2, employer
                            // copy 1, employer copy 2.
                            foreach (Lddettaglio770 rigo in righedeiCU.Where(a => a.IdTestata == progressivo.Id).OrderBy(a => a.Rigo))
                            {
                                // The three labels set below are each 29 characters long. The
                                // spaces in front of ORIGINALE and COPIA pad them to the length of
                                // COPIA PER IL DATORE DI LAVORO. The label appears both in the
                                // status text and on the cover page.
                                string stampa = String.Empty;
                                bool stampare = false;
                                switch (tipostampa)
                                {
                                    // Each case sets stampare only when bridator own switch is on. A
                                    // disabled copy type skips every row.
                                    case 0: if (swOriginaleCUD)
                                        {
                                            // Case 0 breaks inside both branches of its if. The
                                            // effect is the same as the single-line pattern of
                                            // cases 1 and 2: stampare stays false when the switch
                                            // is off.
                                            stampare = true; stampa = "  ORIGINALE PER IL DIPENDENTE"; break;
                                        }
                                        else break;
                                    case 1: if (swCopiaCUD) { stampa = "                        COPIA"; stampare = true; } break;
                                    case 2: if (swCopiaDatoreCUD) { stampa = "COPIA PER IL DATORE DI LAVORO"; stampare = true; } break;
                                }
                                if (stampare)
                                {
                                    // Progress text for the current item: company name, a bar,
                                    // then surname, name and the copy label, in that order.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + anagraficapercipiente.Cognome + " " + anagraficapercipiente.Nome + " " + stampa;

                                    // The cover page is added once per copy, just before that
                                    // copy's first row, so every copy begins with bridator own cover.
                                    if (rigo.Rigo == 1)
                                    { merge.AggiungiPdf(AnagraficaCU2023(stampa, annoredditi, anagraficaazienda, progressivo, anagraficapercipiente)); numeropagine++; }
                                    // A new template instance is created for every row of every
                                    // copy, so each row gets its own complete set of pages.
                                    // SpostamentoX = 4 is set only on this instance. The 8 per
                                    // mille form and the annotation continuation pages are created
                                    // without it.
                                    ClonePdf modellocu = new ClonePdf("CUSINTETICA" + annoredditi.ToString());
                                    modellocu.SpostamentoX = 4;
                                    // The fiscal code and row number are written at the top of
                                    // every page, so each loose page can be traced back to bridator
                                    // person and row.
                                    modellocu.AggiuntiTesto(16, 3, anagraficapercipiente.CodiceFiscale);
                                    // The row number is printed next to the fiscal code, so pages
                                    // from several rows of one person can be told apart.
                                    modellocu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // First page of the template. In each AggiuntiTesto call the
                                    // first value grows from left to right along a row of boxes
                                    // (18, 32, 46, 59 here), and the second value is shared by
                                    // every box on that row (9 here). The second argument of
                                    // formattavalore differs from box to box and must stay with
                                    // the box it fills.
                                    modellocu.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    modellocu.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    modellocu.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                    modellocu.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    // Row 13 mixes amounts with a width value of 10, day counts
                                    // with 3, dates and a flag. Moving one of these calls to
                                    // another row changes which box receives it.
                                    modellocu.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    modellocu.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    modellocu.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // Dates are written only when present. The pattern "dd MM
                                    // yyyy" turns 1 March 2023 into "01 03 2023", with a space
                                    // between day, month and year. A missing date leaves the box
                                    // blank.
                                    if (rigo.DataInizioRapportoLavoro != null) modellocu.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro != null) modellocu.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // The flag swInForza3112 uses the one-argument form of
                                    // formattavalore. swPeriodiParticolari is written as its own
                                    // string, with no formatting.
                                    modellocu.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    modellocu.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    modellocu.AggiuntiTesto(18, 16, formattavalore(rigo.RedditiInFranchi, 10));
                                    // Tax withholdings and the regional and municipal surcharges
                                    // use a width value of 8. The suspended amounts on the next
                                    // row reuse the same columns, except that position 40 has no
                                    // suspended counterpart.
                                    modellocu.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpef, 8));
                                    modellocu.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionale, 8));
                                    modellocu.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    modellocu.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    modellocu.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    modellocu.AggiuntiTesto(18, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    modellocu.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    modellocu.AggiuntiTesto(50, 22, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    modellocu.AggiuntiTesto(60, 22, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));
                                    // The two 730 items use a width value of 1 and share row 25
                                    // with the four unpaid balance amounts that follow.
                                    modellocu.AggiuntiTesto(19, 25, formattavalore(rigo.Integrativo730, 1));
                                    modellocu.AggiuntiTesto(25, 25, formattavalore(rigo.sw730Rettificativo, 1));
                                    modellocu.AggiuntiTesto(31, 25, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(41, 25, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(51, 25, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(60, 25, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(17, 28, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(26, 28, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(35, 28, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(17, 31, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    modellocu.AggiuntiTesto(26, 31, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    modellocu.AggiuntiTesto(35, 31, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    modellocu.AggiuntiTesto(45, 31, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    modellocu.AggiuntiTesto(55, 31, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    modellocu.AggiuntiTesto(16, 33, formattavalore(rigo.AccontiSospesi, 8));
                                    modellocu.AggiuntiTesto(26, 33, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    modellocu.AggiuntiTesto(35, 33, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                    // The spouse blocks repeat the taxpayer's own balance and
                                    // advance fields at rows 36, 39, 42 and 44, with their own
                                    // column positions.
                                    modellocu.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(28, 36, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(39, 36, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(49, 36, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));
                                    modellocu.AggiuntiTesto(17, 39, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(28, 39, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(39, 39, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(49, 39, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    modellocu.AggiuntiTesto(18, 42, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    modellocu.AggiuntiTesto(32, 42, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    modellocu.AggiuntiTesto(46, 42, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    modellocu.AggiuntiTesto(60, 42, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    modellocu.AggiuntiTesto(18, 44, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    modellocu.AggiuntiTesto(32, 44, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    modellocu.AggiuntiTesto(46, 44, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    modellocu.AggiuntiTesto(60, 44, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // The six deductible charges are laid out as two rows of
                                    // three. Codes 1 to 3 are on row 46 and codes 4 to 6 on row
                                    // 48. Each code sits just left of its amount, at column pairs
                                    // 16/21, 31/36 and 46/51.
                                    modellocu.AggiuntiTesto(16, 46, formattavalore(rigo.CodiceOnere1, 1));
                                    modellocu.AggiuntiTesto(21, 46, formattavalore(rigo.ImportoOnere1, 8));
                                    modellocu.AggiuntiTesto(31, 46, formattavalore(rigo.CodiceOnere2, 1));
                                    modellocu.AggiuntiTesto(36, 46, formattavalore(rigo.ImportoOnere2, 8));
                                    modellocu.AggiuntiTesto(46, 46, formattavalore(rigo.CodiceOnere3, 1));
                                    modellocu.AggiuntiTesto(51, 46, formattavalore(rigo.ImportoOnere3, 8));
                                    modellocu.AggiuntiTesto(16, 48, formattavalore(rigo.CodiceOnere4, 1));
                                    modellocu.AggiuntiTesto(21, 48, formattavalore(rigo.ImportoOnere4, 8));
                                    modellocu.AggiuntiTesto(31, 48, formattavalore(rigo.CodiceOnere5, 1));
                                    modellocu.AggiuntiTesto(36, 48, formattavalore(rigo.ImportoOnere5, 8));
                                    modellocu.AggiuntiTesto(46, 48, formattavalore(rigo.CodiceOnere6, 1));
                                    modellocu.AggiuntiTesto(51, 48, formattavalore(rigo.ImportoOnere6, 8));
                                    // Gross tax, the individual deductions and the credits fill
                                    // rows 50 to 56 in four columns: 18, 32, 46 and 60.
                                    modellocu.AggiuntiTesto(18, 50, formattavalore(rigo.ImpostaLorda, 8));
                                    modellocu.AggiuntiTesto(32, 50, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    modellocu.AggiuntiTesto(46, 50, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    modellocu.AggiuntiTesto(60, 50, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    modellocu.AggiuntiTesto(18, 52, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    modellocu.AggiuntiTesto(32, 52, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    modellocu.AggiuntiTesto(46, 52, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    modellocu.AggiuntiTesto(60, 52, formattavalore(rigo.UlterioreDetrazioneDL32020, 8));
                                    modellocu.AggiuntiTesto(18, 54, formattavalore(rigo.DetrazioniOneri, 8));
                                    modellocu.AggiuntiTesto(32, 54, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    modellocu.AggiuntiTesto(46, 54, formattavalore(rigo.CreditoPerCanoni, 8));
                                    modellocu.AggiuntiTesto(60, 54, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    modellocu.AggiuntiTesto(18, 56, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    modellocu.AggiuntiTesto(32, 56, formattavalore(rigo.TotaleDetrazioni, 8));
                                    modellocu.AggiuntiTesto(46, 56, formattavalore(rigo.ImpostaNetta, 8));
                                    modellocu.AggiuntiTesto(60, 56, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    // The foreign-income fields on row 58 also use a width value
                                    // of 8, including the code and the year.
                                    modellocu.AggiuntiTesto(18, 58, formattavalore(rigo.CodiceEstero, 8));
                                    modellocu.AggiuntiTesto(32, 58, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    modellocu.AggiuntiTesto(46, 58, formattavalore(rigo.RedditoEstero, 8));
                                    modellocu.AggiuntiTesto(60, 58, formattavalore(rigo.ImpostaEstero, 8));
                                    modellocu.AggiuntiTesto(18, 61, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                    modellocu.AggiuntiTesto(32, 61, formattavalore(rigo.CreditoApeRimborsato, 8));
                                    modellocu.AggiuntiTesto(45, 61, formattavalore(rigo.CompensoCompartoSicurezza, 8));
                                    modellocu.AggiuntiTesto(54, 61, formattavalore(rigo.DetrazioneCompartoSicurezza, 8));
                                    modellocu.AggiuntiTesto(62, 61, formattavalore(rigo.DetrazioneNoCompartoSicurezza, 8));
                                    // The last fields of the first page are the treatment code and
                                    // the paid and unpaid amounts on row 64.
                                    modellocu.AggiuntiTesto(16, 64, formattavalore(rigo.CodiceTrattamento, 1));
                                    modellocu.AggiuntiTesto(20, 64, formattavalore(rigo.TrattamentoErogato, 8));
                                    modellocu.AggiuntiTesto(32, 64, formattavalore(rigo.TrattamentoNonErogato, 8));
                                    numeropagine++;
                                    // NuovaPagina moves writing to the next page of the same
                                    // template instance. Fields written after it land on the
                                    // second page, so each block of calls must stay between its
                                    // own NuovaPagina calls.
                                    modellocu.NuovaPagina();
                                    // The fiscal code and row number are repeated at the same two
                                    // positions at the top of the new page.
                                    modellocu.AggiuntiTesto(16, 3, anagraficapercipiente.CodiceFiscale);
                                    modellocu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Second page: supplementary pension contributions. The fund
                                    // subscription date goes through the one-argument
                                    // formattavalore.
                                    modellocu.AggiuntiTesto(16, 7, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    modellocu.AggiuntiTesto(20, 7, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    modellocu.AggiuntiTesto(35, 7, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    modellocu.AggiuntiTesto(49, 7, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    modellocu.AggiuntiTesto(61, 7, formattavalore(rigo.DataIscrizioneFondo));
                                    modellocu.AggiuntiTesto(18, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    modellocu.AggiuntiTesto(30, 11, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    modellocu.AggiuntiTesto(43, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    modellocu.AggiuntiTesto(57, 11, formattavalore(rigo.Differenziale, 8));
                                    modellocu.AggiuntiTesto(68, 11, formattavalore(rigo.AnniResidui, 4));
                                    modellocu.AggiuntiTesto(18, 14, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    modellocu.AggiuntiTesto(30, 14, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    modellocu.AggiuntiTesto(43, 14, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    modellocu.AggiuntiTesto(18, 17, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    // Three deductible-charge code and amount pairs share row 17
                                    // with the total, at column pairs 30/34, 44/48 and 58/63.
                                    modellocu.AggiuntiTesto(30, 17, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    modellocu.AggiuntiTesto(34, 17, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    modellocu.AggiuntiTesto(44, 17, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    modellocu.AggiuntiTesto(48, 17, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    modellocu.AggiuntiTesto(58, 17, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    modellocu.AggiuntiTesto(63, 17, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    modellocu.AggiuntiTesto(18, 20, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    modellocu.AggiuntiTesto(30, 20, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    modellocu.AggiuntiTesto(43, 20, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    modellocu.AggiuntiTesto(56, 20, formattavalore(rigo.AssicurazioniSanitarie));
                                    modellocu.AggiuntiTesto(16, 23, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    modellocu.AggiuntiTesto(25, 23, formattavalore(rigo.RedditiFrontalieriTD, 6));
                                    modellocu.AggiuntiTesto(32, 23, formattavalore(rigo.CampionePensioneOrfani, 6));
                                    // Exempt-income codes are written as plain strings next to
                                    // their amounts, at column pairs 41/43 and 51/53.
                                    modellocu.AggiuntiTesto(41, 23, rigo.RedditiEsentiCodice);
                                    modellocu.AggiuntiTesto(43, 23, formattavalore(rigo.RedditiEsenti, 6));
                                    modellocu.AggiuntiTesto(51, 23, rigo.RedditiEsentiCodice2);
                                    modellocu.AggiuntiTesto(53, 23, formattavalore(rigo.RedditiEsenti2, 6));
                                    modellocu.AggiuntiTesto(63, 23, formattavalore(rigo.IrpefPost2802AnnoPrec, 6));
                                    modellocu.AggiuntiTesto(16, 26, formattavalore(rigo.IrpefDaVersare, 8));
                                    // CasiParticolari is a plain string placed between two
                                    // formatted values on row 26.
                                    modellocu.AggiuntiTesto(28, 26, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    modellocu.AggiuntiTesto(32, 26, rigo.CasiParticolari);
                                    modellocu.AggiuntiTesto(35, 26, formattavalore(rigo.ErogazioneNatura, 8));
                                    modellocu.AggiuntiTesto(43, 26, formattavalore(rigo.BonusCarburante, 8));
                                    modellocu.AggiuntiTesto(46, 26, formattavalore(rigo.ClausolaSalvaguardiaSostReddito));
                                    modellocu.AggiuntiTesto(53, 26, formattavalore(rigo.ClausolaSalvaguardiaRedditoPercepito, 6));
                                    modellocu.AggiuntiTesto(63, 26, formattavalore(rigo.ClausolaSalvaguardiaRedditoContrattuale, 6));
                                    modellocu.AggiuntiTesto(17, 29, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    modellocu.AggiuntiTesto(32, 29, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    modellocu.AggiuntiTesto(48, 29, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    modellocu.AggiuntiTesto(17, 32, formattavalore(rigo.LSUQuotaEsente, 8));
                                    modellocu.AggiuntiTesto(31, 32, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    modellocu.AggiuntiTesto(45, 32, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    modellocu.AggiuntiTesto(59, 32, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    modellocu.AggiuntiTesto(17, 34, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    modellocu.AggiuntiTesto(31, 34, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                    modellocu.AggiuntiTesto(18, 37, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    modellocu.AggiuntiTesto(32, 37, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    modellocu.AggiuntiTesto(46, 37, formattavalore(rigo.TassSeparataRitenute, 6));
                                    modellocu.AggiuntiTesto(60, 37, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    modellocu.AggiuntiTesto(18, 40, formattavalore(rigo.TassSeparataSicurezza, 6));
                                    modellocu.AggiuntiTesto(28, 40, formattavalore(rigo.TassSeparataSicurezzaDetrazioni, 6));
                                    // The five RedditoCompresoPunto values fill row 43 from left
                                    // to right, using the same column scheme as the other-employer
                                    // withholdings on rows 47 and 49.
                                    modellocu.AggiuntiTesto(17, 43, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    modellocu.AggiuntiTesto(29, 43, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    modellocu.AggiuntiTesto(40, 43, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    modellocu.AggiuntiTesto(51, 43, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    modellocu.AggiuntiTesto(62, 43, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                    // The other employer's fiscal code is printed as stored. The
                                    // conguaglio amounts that follow wrap from row 45 onto row 47.
                                    modellocu.AggiuntiTesto(18, 45, rigo.CodiceFiscaleAltro);
                                    modellocu.AggiuntiTesto(51, 45, formattavalore(rigo.RedditoConguagliato, 6));
                                    modellocu.AggiuntiTesto(62, 45, formattavalore(rigo.RedditoConguagliato2, 6));
                                    modellocu.AggiuntiTesto(17, 47, formattavalore(rigo.RedditoConguagliato3, 6));
                                    modellocu.AggiuntiTesto(29, 47, formattavalore(rigo.RedditoConguagliato4, 6));
                                    modellocu.AggiuntiTesto(40, 47, formattavalore(rigo.RedditoConguagliato5, 6));
                                    modellocu.AggiuntiTesto(51, 47, formattavalore(rigo.RitenuteAltro, 6));
                                    modellocu.AggiuntiTesto(17, 49, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    modellocu.AggiuntiTesto(29, 49, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    modellocu.AggiuntiTesto(40, 49, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                    modellocu.AggiuntiTesto(18, 52, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    modellocu.AggiuntiTesto(32, 52, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    modellocu.AggiuntiTesto(46, 52, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    modellocu.AggiuntiTesto(60, 52, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                    // The bonus section has two identical blocks. The first fills
                                    // rows 55 and 58, and the second, whose properties end in 2,
                                    // fills rows 61 and 64 at the same columns.
                                    modellocu.AggiuntiTesto(17, 55, formattavalore(rigo.PremiCodice, 2));
                                    modellocu.AggiuntiTesto(22, 55, formattavalore(rigo.PremiAssoggettati, 8));
                                    modellocu.AggiuntiTesto(32, 55, formattavalore(rigo.PremiBenefit, 8));
                                    modellocu.AggiuntiTesto(42, 55, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    modellocu.AggiuntiTesto(52, 55, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    modellocu.AggiuntiTesto(62, 55, formattavalore(rigo.ImpostaSostitutiva, 8));
                                    modellocu.AggiuntiTesto(17, 58, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                    modellocu.AggiuntiTesto(26, 58, formattavalore(rigo.PremiTassazioneOrdinaria, 6));
                                    modellocu.AggiuntiTesto(34, 58, formattavalore(rigo.PremiBenefitArticolo51, 6));
                                    modellocu.AggiuntiTesto(43, 58, formattavalore(rigo.PremiBenefitNatura, 6));
                                    modellocu.AggiuntiTesto(53, 58, formattavalore(rigo.PremiBenefitLaurea, 6));
                                    modellocu.AggiuntiTesto(63, 58, formattavalore(rigo.PremiBenefitBonusCarburante, 6));
                                    modellocu.AggiuntiTesto(17, 61, formattavalore(rigo.PremiCodice2, 2));
                                    modellocu.AggiuntiTesto(22, 61, formattavalore(rigo.PremiAssoggettati2, 8));
                                    modellocu.AggiuntiTesto(32, 61, formattavalore(rigo.PremiBenefit2, 8));
                                    modellocu.AggiuntiTesto(42, 61, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    modellocu.AggiuntiTesto(52, 61, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    modellocu.AggiuntiTesto(62, 61, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    modellocu.AggiuntiTesto(17, 64, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                    modellocu.AggiuntiTesto(26, 64, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));
                                    modellocu.AggiuntiTesto(34, 64, formattavalore(rigo.PremiBenefit2Articolo51, 6));
                                    modellocu.AggiuntiTesto(43, 64, formattavalore(rigo.PremiBenefit2Natura, 6));
                                    modellocu.AggiuntiTesto(53, 64, formattavalore(rigo.PremiBenefit2Laurea, 6));
                                    modellocu.AggiuntiTesto(63, 64, formattavalore(rigo.PremiBenefit2BonusCarburante, 6));
                                    // The last row of the second page holds the transfers between
                                    // substitute and ordinary taxation and the prior-year benefit
                                    // amounts.
                                    modellocu.AggiuntiTesto(16, 68, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    modellocu.AggiuntiTesto(29, 68, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    modellocu.AggiuntiTesto(44, 68, formattavalore(rigo.PremiBenefitFormePensAP, 8));
                                    modellocu.AggiuntiTesto(59, 68, formattavalore(rigo.PremiBenefitCtrAssistAP, 8));
                                    numeropagine++;
                                    // Third page: dependent family members, the large-family
                                    // percentage and refunds of goods.
                                    modellocu.NuovaPagina();
                                    modellocu.AggiuntiTesto(16, 3, anagraficapercipiente.CodiceFiscale);
                                    modellocu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The spouse is on row 7, the first child on row 8 and the
                                    // first other family member on row 9. The first child has no
                                    // alternative-percentage box, while the other member has one
                                    // at column 59.
                                    modellocu.AggiuntiTesto(18, 7, formattavalore(rigo.FamiliariswConiuge));
                                    modellocu.AggiuntiTesto(29, 7, rigo.FamiliariConiugeCodiceFiscale);
                                    modellocu.AggiuntiTesto(46, 7, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    modellocu.AggiuntiTesto(18, 8, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    modellocu.AggiuntiTesto(27, 8, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    modellocu.AggiuntiTesto(29, 8, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    modellocu.AggiuntiTesto(46, 8, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    modellocu.AggiuntiTesto(50, 8, formattavalore(rigo.FamiliariPrimoFiglioMin3anniGenFeb, 2));
                                    modellocu.AggiuntiTesto(54, 8, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    modellocu.AggiuntiTesto(62, 8, formattavalore(rigo.FamiliariPrimoFiglioGennaioFebbraio, 3));
                                    modellocu.AggiuntiTesto(67, 8, formattavalore(rigo.FamiliariPrimoFiglioMarzo, 3));
                                    modellocu.AggiuntiTesto(18, 9, formattavalore(rigo.FamiliariAltroswFiglio));
                                    modellocu.AggiuntiTesto(22, 9, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    modellocu.AggiuntiTesto(27, 9, formattavalore(rigo.FamiliariAltroswDisabile));
                                    modellocu.AggiuntiTesto(29, 9, rigo.FamiliariAltroCodiceFiscale);
                                    modellocu.AggiuntiTesto(46, 9, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    modellocu.AggiuntiTesto(50, 9, formattavalore(rigo.FamiliariAltroMinore3AnniGenFeb, 2));
                                    modellocu.AggiuntiTesto(54, 9, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    modellocu.AggiuntiTesto(59, 9, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    modellocu.AggiuntiTesto(62, 9, formattavalore(rigo.FamiliariAltroGennaioFebbraio, 3));
                                    modellocu.AggiuntiTesto(67, 9, formattavalore(rigo.FamiliariAltroMarzo, 3));
                                    // Family members 4 to 9 use the same columns as the member on
                                    // row 9, one per row. The row is 9 + riga - 3, so riga 4
                                    // prints on row 10 and riga 9 on row 15, just above the
                                    // percentage on row 16.
                                    for (int riga = 4; riga < 10; riga++)
                                    {
                                        // Each value is read by building the property name, for
                                        // example "FamiliariAltroswFiglio" + 4 gives
                                        // FamiliariAltroswFiglio4. Type.GetProperty returns null
                                        // when no property has that name, and the GetValue call
                                        // then throws. A renamed property therefore compiles but
                                        // fails while printing. The as cast yields null when the
                                        // stored value has a different type.
                                        modellocu.AggiuntiTesto(18, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + riga).GetValue(rigo) as bool?));
                                        modellocu.AggiuntiTesto(22, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + riga).GetValue(rigo) as bool?));
                                        modellocu.AggiuntiTesto(27, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + riga).GetValue(rigo) as bool?));
                                        modellocu.AggiuntiTesto(29, 9 + riga - 3, rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + riga).GetValue(rigo) as string);
                                        modellocu.AggiuntiTesto(46, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + riga).GetValue(rigo) as int?, 2));
                                        modellocu.AggiuntiTesto(50, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroMinore3AnniGenFeb" + riga).GetValue(rigo) as int?, 2));
                                        modellocu.AggiuntiTesto(54, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + riga).GetValue(rigo) as decimal?, 3));
                                        modellocu.AggiuntiTesto(59, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + riga).GetValue(rigo) as bool?));
                                        modellocu.AggiuntiTesto(62, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroGennaioFebbraio" + riga).GetValue(rigo) as int?, 3));
                                        modellocu.AggiuntiTesto(67, 9 + riga - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroMarzo" + riga).GetValue(rigo) as int?, 3));
                                    }

                                    // This percentage sits on row 16, the first row free after the
                                    // family loop ends at row 15.
                                    modellocu.AggiuntiTesto(37, 16, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    // Refund of goods: year, deductible and detractable codes and
                                    // amount on row 19, with the beneficiary's fiscal code and the
                                    // employee flag on row 21.
                                    modellocu.AggiuntiTesto(17, 19, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    modellocu.AggiuntiTesto(29, 19, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    modellocu.AggiuntiTesto(38, 19, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    modellocu.AggiuntiTesto(45, 19, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    modellocu.AggiuntiTesto(17, 21, rigo.RimborsiBeniCodiceFiscale);
                                    modellocu.AggiuntiTesto(45, 21, formattavalore(rigo.RimborsiBeniswDipendente));
                                    numeropagine++;
                                    // Fourth page: social security data for INPS, INPDAP,
                                    // collaborators, other bodies, INAIL, and then severance pay.
                                    modellocu.NuovaPagina();
                                    modellocu.AggiuntiTesto(16, 3, anagraficapercipiente.CodiceFiscale);
                                    modellocu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The company registration number is written as a plain
                                    // string. The two flags that follow mark which body the
                                    // contributions go to.
                                    modellocu.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    modellocu.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    modellocu.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    modellocu.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    modellocu.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    modellocu.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // The extra arguments give a per-box adjustment for single
                                    // month marks. The small positive and negative values differ
                                    // box by box, so each must stay with bridator own month when
                                    // editing.
                                    modellocu.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    // Months 02, 06, 07, 08, 11 and 12 use the plain overload.
                                    // Months 01, 03, 04, 05, 09 and 10 carry first extra values 1,
                                    // -1, -2, 2, -2 and 2. The same set repeats on the INPDAP,
                                    // PeriodoDenuncia and PeriodiRetributiviDenuncia rows.
                                    modellocu.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    modellocu.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    modellocu.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    modellocu.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    modellocu.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    modellocu.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    modellocu.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    modellocu.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    modellocu.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09),-2,0,false);
                                    modellocu.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    modellocu.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    modellocu.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                    // INPDAP section: the administration's fiscal code and
                                    // identifier are plain strings, and the fund flags use a width
                                    // value of 1, except the pension fund, which uses 4.
                                    modellocu.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    modellocu.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    modellocu.AggiuntiTesto(45, 14, formattavalore(rigo.NoiPaDichiarante));
                                    modellocu.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    modellocu.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    modellocu.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    modellocu.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    modellocu.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    modellocu.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    // The INPDAP taxable amounts and contributions run across rows
                                    // 17 to 26, five per row, with a width value of 10.
                                    modellocu.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    modellocu.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    modellocu.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    modellocu.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    modellocu.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    modellocu.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    modellocu.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    modellocu.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    modellocu.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileTFRUltElem, 10));
                                    modellocu.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiTFRUltElem, 10));
                                    modellocu.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    modellocu.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    modellocu.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    modellocu.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    modellocu.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                    modellocu.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    modellocu.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    modellocu.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    modellocu.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                    // The INPDAP month marks fill row 29 from column 16 to 39,
                                    // with the same per-month extra values as the INPS row.
                                    modellocu.AggiuntiTesto(16, 29, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                    modellocu.AggiuntiTesto(19, 29, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                    modellocu.AggiuntiTesto(21, 29, formattavalore(rigo.INPDAPUniemens02));
                                    modellocu.AggiuntiTesto(23, 29, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                    modellocu.AggiuntiTesto(24, 29, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                    modellocu.AggiuntiTesto(26, 29, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                    modellocu.AggiuntiTesto(28, 29, formattavalore(rigo.INPDAPUniemens06));
                                    modellocu.AggiuntiTesto(30, 29, formattavalore(rigo.INPDAPUniemens07));
                                    modellocu.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPUniemens08));
                                    modellocu.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                    modellocu.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                    modellocu.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPUniemens11));
                                    modellocu.AggiuntiTesto(39, 29, formattavalore(rigo.INPDAPUniemens12));
                                    // The subject's fiscal code is written on the same row as the
                                    // INPDAP month marks.
                                    modellocu.AggiuntiTesto(38, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                    // The reporting-period month marks fill row 32 from column 16
                                    // to 36. The conguaglio fiscal code follows at column 38.
                                    modellocu.AggiuntiTesto(16, 32, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    modellocu.AggiuntiTesto(18, 32, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    modellocu.AggiuntiTesto(20, 32, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    modellocu.AggiuntiTesto(22, 32, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    modellocu.AggiuntiTesto(23, 32, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    modellocu.AggiuntiTesto(25, 32, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    modellocu.AggiuntiTesto(27, 32, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    modellocu.AggiuntiTesto(29, 32, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    modellocu.AggiuntiTesto(30, 32, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    modellocu.AggiuntiTesto(32, 32, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    modellocu.AggiuntiTesto(34, 32, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    modellocu.AggiuntiTesto(36, 32, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                    modellocu.AggiuntiTesto(38, 32, rigo.INPDAPCodiceFiscaleConguaglio);
                                    modellocu.AggiuntiTesto(17, 35, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    modellocu.AggiuntiTesto(27, 35, rigo.CodiceFiscalePerDenuncia);
                                    // The pay-period month marks fill row 35 from column 41 to 61,
                                    // after the conguaglio amount and the fiscal code for the
                                    // report.
                                    modellocu.AggiuntiTesto(41, 35, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    modellocu.AggiuntiTesto(43, 35, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                    modellocu.AggiuntiTesto(45, 35, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    modellocu.AggiuntiTesto(47, 35, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2, 0, false);
                                    modellocu.AggiuntiTesto(48, 35, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    modellocu.AggiuntiTesto(50, 35, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                    modellocu.AggiuntiTesto(52, 35, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                    modellocu.AggiuntiTesto(54, 35, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                    modellocu.AggiuntiTesto(56, 35, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    modellocu.AggiuntiTesto(57, 35, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    modellocu.AggiuntiTesto(59, 35, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                    modellocu.AggiuntiTesto(61, 35, formattavalore(rigo.PeriodiRetributiviDenuncia12));
                                    modellocu.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    modellocu.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    modellocu.AggiuntiTesto(45, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    modellocu.AggiuntiTesto(57, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    // The collaborator month marks use extra values -4, -2 and -4
                                    // for months 01 to 03, unlike the other month rows. Months 04
                                    // to 12 follow the usual pattern.
                                    modellocu.AggiuntiTesto(16, 41, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    modellocu.AggiuntiTesto(19, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                    modellocu.AggiuntiTesto(21, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                    modellocu.AggiuntiTesto(23, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                    modellocu.AggiuntiTesto(24, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    modellocu.AggiuntiTesto(26, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    modellocu.AggiuntiTesto(28, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    modellocu.AggiuntiTesto(30, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    modellocu.AggiuntiTesto(31, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    modellocu.AggiuntiTesto(33, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    modellocu.AggiuntiTesto(35, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    modellocu.AggiuntiTesto(37, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    modellocu.AggiuntiTesto(39, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    // The collaborator type and the public administration fiscal
                                    // code are plain strings on row 41.
                                    modellocu.AggiuntiTesto(42, 41, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    modellocu.AggiuntiTesto(48, 41, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // Other social security bodies: fiscal code, name, company
                                    // code and category are plain strings, and the amounts use a
                                    // width value of 8.
                                    modellocu.AggiuntiTesto(16, 48, rigo.AltriEntiCodiceFiscale);
                                    modellocu.AggiuntiTesto(31, 48, rigo.AltriEntiDenominazione);
                                    modellocu.AggiuntiTesto(17, 50, rigo.AltriEntiCodiceAzienda);
                                    modellocu.AggiuntiTesto(29, 50, rigo.AltriEntiCategoria);
                                    modellocu.AggiuntiTesto(37, 50, formattavalore(rigo.AltriEntiImponibile, 8));
                                    modellocu.AggiuntiTesto(49, 50, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    modellocu.AggiuntiTesto(17, 52, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    modellocu.AggiuntiTesto(29, 52, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    modellocu.AggiuntiTesto(43, 52, formattavalore(rigo.AltriEntiswAltriContributi));
                                    modellocu.AggiuntiTesto(48, 52, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                    // The INAIL qualification is written at column 17 and the
                                    // position code right after it at column 18.
                                    modellocu.AggiuntiTesto(17, 56, rigo.INAILQualifica);
                                    // The INAIL position goes through scrivalternato with 11 as
                                    // bridator second argument, not through formattavalore.
                                    modellocu.AggiuntiTesto(18, 56, scrivalternato(rigo.INAILPAT, 11));
                                    // Only the day and month of the INAIL dates are printed, each
                                    // as two digits: 5 January gives "05" and "01". The year is
                                    // not written, and a missing date leaves both of its boxes
                                    // empty.
                                    if (rigo.INAILDataInizio != null)
                                    {
                                        modellocu.AggiuntiTesto(42, 56, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        modellocu.AggiuntiTesto(45, 56, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine != null)
                                    {
                                        modellocu.AggiuntiTesto(51, 56, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        modellocu.AggiuntiTesto(54, 56, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    modellocu.AggiuntiTesto(61, 56, rigo.INAILCodiceComune);
                                    modellocu.AggiuntiTesto(69, 56, formattavalore(rigo.INAILPersonaleViaggiante));
                                    // Severance pay section: rows 61, 63 and 65 hold the amounts
                                    // for the year, for earlier years and for the fund, all with a
                                    // width value of 6.
                                    modellocu.AggiuntiTesto(18, 61, formattavalore(rigo.TFRSommeAnno, 6));
                                    modellocu.AggiuntiTesto(29, 61, formattavalore(rigo.TFRAccontiAnno, 6));
                                    modellocu.AggiuntiTesto(40, 61, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    modellocu.AggiuntiTesto(50, 61, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    modellocu.AggiuntiTesto(60, 61, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    modellocu.AggiuntiTesto(18, 63, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    modellocu.AggiuntiTesto(29, 63, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    modellocu.AggiuntiTesto(40, 63, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    modellocu.AggiuntiTesto(50, 63, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    modellocu.AggiuntiTesto(60, 63, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    modellocu.AggiuntiTesto(18, 65, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    modellocu.AggiuntiTesto(29, 65, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    modellocu.AggiuntiTesto(40, 65, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                    modellocu.AggiuntiTesto(50, 65, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));
                                    numeropagine++;
                                    // Fifth page: annotations. The header is written for every
                                    // row, but the notes themselves are written only for one row.
                                    modellocu.NuovaPagina();//pagina Annotazioni
                                    modellocu.AggiuntiTesto(16, 3, anagraficapercipiente.CodiceFiscale);
                                    modellocu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Notes are printed only for the row whose Rigo is 1. For
                                    // every other row this page carries just the fiscal code and
                                    // the row number.
                                    if (rigo.Rigo == 1)
                                    {
                                        // riga is the vertical position for the next note. It
                                        // starts at 7, just under the header.
                                        int riga = 7;
                                        // PreparaNoteCUD receives only the annotations whose
                                        // IdTestata matches this row's header. Each string it
                                        // returns takes one position.
                                        foreach (string testo in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(AnnotazioniCU.Where(a=>a.IdTestata==rigo.IdTestata))))
                                        {
                                            modellocu.AggiuntiTesto(16, riga, testo);
                                            // Position 64 is the last one used for notes, so one
                                            // page holds positions 7 to 64, which is 58 notes.
                                            // After the 58th note the SEGUE marker goes at 65, the
                                            // full page is appended, and a new ANNOTAZIONI
                                            // template continues.
                                            if (riga == 64)
                                            {
                                                // The marker is 47 spaces followed by SEGUE..., so
                                                // the word starts 47 characters to the right of
                                                // column 16.
                                                modellocu.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                numeropagine++;
                                                // Appending here keeps the page order: the four CU
                                                // pages and the first notes page go in before any
                                                // continuation page.
                                                merge.AggiungiPdf(modellocu.StreamPdf());
                                                // riga is reset to 7, but the riga++ below runs
                                                // before the next note is written. Notes on
                                                // continuation pages therefore start at 8. Trace:
                                                // the 58th note is written at 64, riga is reset to
                                                // 7, then incremented to 8.
                                                riga = 7;
                                                // Continuation pages use the separate ANNOTAZIONI
                                                // template. Only the fiscal code is repeated, at
                                                // column 29, and the row number is not printed.
                                                modellocu = new ClonePdf("ANNOTAZIONI");//pagina Annotazioni
                                                modellocu.AggiuntiTesto(29, 3, anagraficapercipiente.CodiceFiscale);
                                            }
                                            riga++;
                                        }
                                    }
                                    numeropagine++;
                                    // This appends whichever template instance is current: the
                                    // whole CU set when the notes fit on one page, otherwise the
                                    // last ANNOTAZIONI page. When the notes end exactly at
                                    // position 64, that last page holds only the fiscal code.
                                    merge.AggiungiPdf(modellocu.StreamPdf());
                                }
                            }
                        }

                        // The 8 per mille form is printed once per header, after all copies of
                        // that header, and it does not depend on any copy switch. A person with
                        // two headers therefore gets two forms.
                        if (sw8PermilleCUD)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane +" | "+              anagraficapercipiente.Cognome + " " + anagraficapercipiente.Nome + " 8 per Mille";
                            // This template instance is filled on one page and appended directly,
                            // with no cover and no SpostamentoX set.
                            ClonePdf modellocu0 = new ClonePdf("8PERMILLE" + annoredditi.ToString());
                            // The company fiscal code comes from the details loaded once per
                            // company. Everything else on the form comes from the current person.
                            modellocu0.AggiuntiTesto(15, 14, anagraficaazienda.CodiceFiscale);
                            modellocu0.AggiuntiTesto(15, 20, anagraficapercipiente.CodiceFiscale);
                            modellocu0.AggiuntiTesto(15, 24, anagraficapercipiente.Cognome);
                            modellocu0.AggiuntiTesto(40, 24, anagraficapercipiente.Nome);
                            modellocu0.AggiuntiTesto(68, 24, anagraficapercipiente.Sesso);
                            // DataNascita is split on single spaces, and the first three parts are
                            // printed in three separate places. A value such as "15 04 1980" gives
                            // "15", "04" and "1980". With fewer than three parts, indexing the
                            // array throws IndexOutOfRangeException, and a double space produces
                            // an empty part that shifts the rest.
                            string[] daticomletinascita = anagraficapercipiente.DataNascita.Split(new char[] { ' ' });
                            modellocu0.AggiuntiTesto(15, 28, daticomletinascita[0]);
                            modellocu0.AggiuntiTesto(19, 28, daticomletinascita[1]);
                            modellocu0.AggiuntiTesto(23, 28, daticomletinascita[2]);
                            modellocu0.AggiuntiTesto(29, 28, anagraficapercipiente.ComuneNascita);
                            modellocu0.AggiuntiTesto(66, 28, anagraficapercipiente.ProvinciaNascita);
                            // The form goes straight into the merge after the header's certificate
                            // pages, so it follows that person's copies in the final document.
                            merge.AggiungiPdf(modellocu0.StreamPdf());
                        }

                    }
                }
                // Self-employed certificates come after the employee pages of the same company, so
                // each company's pages are grouped together.
                if (swCULA)
                {
                    ObservableCollection<Latestata770> LatestataLA = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> LaDettaglioLA = new ObservableCollection<Ladettaglio770>();

                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // This call uses AziendaStampa and AnnoRedditi, not the current company. The
                    // same query therefore runs once per company in the loop, and its result is
                    // filtered by IdAzienda afterwards.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out LatestataLA, out LaDettaglioLA);
                    // When the call leaves the headers null or empty, this company gets no
                    // self-employed pages and the loop moves on to the next company.
                    if (LatestataLA != null && LatestataLA.Count > 0)//se trovato qualcosa lavoro autonomo
                    {
                        // Self-employed headers follow Progressivo order, not the surname order
                        // used for employees.
                        foreach (Latestata770 progressivola in LatestataLA.Where(a => a.IdAzienda == aziendadastampare.Id).OrderBy(a => a.Progressivo))
                        {
                            // Personal details are loaded for every header, with no check for a
                            // repeated person. CategorieParticolari, read by header Id, is set on
                            // the same object before the rows use it.
                            anagraficapercipiente = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            anagraficapercipiente.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                            foreach (Ladettaglio770 rigola in LaDettaglioLA.Where(a => a.IdTestata == progressivola.Id).OrderBy(a => a.Rigo))
                            {//prima stampa la copertina poi i singoli cu
                                // The self-employed cover gets an empty label and no employee
                                // header. As with employees, it is added only for the row whose
                                // Rigo is 1.
                                if (rigola.Rigo == 1) merge.AggiungiPdf(AnagraficaCU2023(String.Empty, annoredditi, anagraficaazienda, null, anagraficapercipiente));
                                // Each row is appended as bridator own certificate, right after the
                                // cover page.
                                merge.AggiungiPdf(StampaCULA2023(anagraficapercipiente, rigola, true).StreamPdf());
                            }
                        }
                    }
                }
            }
            // The merge object is returned with all appended pages. Its name is the nomefile value
            // current when it was created.
            return merge;
        }
    }
}
