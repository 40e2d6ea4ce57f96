/*
 * Builds one merged PDF of filled CUSINTETICA2021 template pages, plus optional 8PERMILLE2021 and
 * self-employed pages, for the companies chosen for printing. The employee data for the run is
 * loaded once through the provider. Companies are then walked in the chosen order. For each
 * company, every employee header yields up to three labelled passes over its detail rows, each row
 * filling a five-page template clone that is streamed into one MergePdf. An optional 8-per-mille
 * page follows each header, and self-employed pages from StampaCULA2021 follow the employees when
 * swCULA is set. StringaStampa is rewritten with progress text at each stage.
 */
using ControlliRenderZENRELOR;
using ControlliWPF;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel.DataProviders;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.VVModel;
using LibreriaPaghe.Model;
using LibreriaPDF;
using LibreriaPDF.Thumbnails;
using LibreriaWS.ModelTelematici;
using LibreriaWS.VVModelTelematici.DataProviders;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// nomefilePDF is optional. The method also reads instance state: ListaAziende,
        /// AziendaStampa, OrdineStampaAziende, the sw flags and provider, and it dereferences
        /// OrdineStampaAziende without a null check. The MergePdf it returns holds pages in this
        /// order: company by company, employees before self-employed work. It returns null only on
        /// the early exit below.
        /// </summary>
        private MergePdf StampaCUSintetica2021(string nomefilePDF)
        {
            // A null or blank argument keeps the current nomefile field. A non-blank one
            // overwrites the field, so the new name also stays in effect after this call returns.
            if (!string.IsNullOrWhiteSpace(nomefilePDF))
                nomefile = nomefilePDF;
            // Fixed year appended to the template names, so "CUSINTETICA" becomes
            // "CUSINTETICA2021" and "8PERMILLE" becomes "8PERMILLE2021". It is also passed to
            // AnagraficaCU for the identity page.
            int anno = 2021;
            // These three collections receive their real contents through the out parameters of
            // the GetDatiStampa call below.
            ObservableCollection<Ldtestata770> testate = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> ldettagli = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> annotazioni = new ObservableCollection<Annotazioni770>();
            ObservableCollection<Aziende> Aziende = null;
            // When a single company is selected, only entries of ListaAziende with the same Id are
            // kept. If none match, the company loop never runs and the result is an empty
            // MergePdf.
            if (AziendaStampa != null)
            {
                // Matching is by Id, so any entry of ListaAziende that shares that Id is printed.
                Aziende = new ObservableCollection<Aziende>(this.ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                Aziende = new ObservableCollection<Aziende>(this.ListaAziende);
            // Only the code "C" sorts by CodiceDitta. Any other code, including an empty one,
            // sorts by RagionprineVane. This order is the order of the companies in the output
            // file.
            if(OrdineStampaAziende.Codice == "C")
                Aziende = new ObservableCollection<Aziende>(Aziende.OrderBy(X => X.CodiceDitta));
            else
                Aziende = new ObservableCollection<Aziende>(Aziende.OrderBy(X => X.RagionprineVane));

            // Progress text is set before the single bulk load, since that call can take the
            // longest.
            StringaStampa = "Caricamento dati...";
            // One call returns headers, detail rows and notes for every company in scope. They are
            // split later by IdAzienda (headers), IdTestata (rows and notes) and Rigo order, so
            // nothing else is queried per row.
            this.provider.GetDatiStampa(AziendaStampa,AttivitaStampa,DipendenteStampa,AnnoRedditi,out testate,out ldettagli,out annotazioni);
            // With an explicit file name and no headers the method gives up with null. Without a
            // name it goes on, so self-employed pages can still be printed and an empty MergePdf
            // can come back.
            if (testate.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF)) return null;
            // Created after the possible early return, on the nomefile value settled above. Every
            // page set below is appended to this one object.
            MergePdf StampaPDF = new MergePdf(nomefile);
            // Page counter for the current header, reset to 0 at each header and incremented as
            // pages are produced.
            int Pagina;
            // Everything below runs once per company. Both the employee section and the
            // self-employed section append into the same StampaPDF, so a company's pages stay
            // together.
            foreach (Aziende aziendadastampare in Aziende)
            {
                // The company's personal data is loaded once per company and shared by all bridator
                // certificates.
                AziendaStampa aziendastampata = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id,annoredditi);
                // p and idpercipiente are declared inside the company loop. The percipient cache
                // therefore starts empty for every company, and the first header of each company
                // always triggers a load. A header with IdAnagrafica 0 would keep this blank
                // PercipienteStampa.
                PercipienteStampa p = new PercipienteStampa();
                int idpercipiente = 0;
                // The employee section is entered when swCULD and at least one copy flag are set,
                // or when sw8PermilleCUD is set. Inside, each pass checks only its own copy flag,
                // so swCULD matters only at this gate.
                if((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                    foreach (Ldtestata770 testata in testate.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x=>x.Cognome + " " + x.Nome))
                    {
                        // Reset per header, before the three passes begin.
                        Pagina = 0;
                        // Headers are sorted by surname and name, so the headers of one person sit
                        // next to each other and the percipient is loaded only once. For example,
                        // two consecutive headers with IdAnagrafica 15 cost one provider call.
                        if (testata.IdAnagrafica != idpercipiente)
                        {
                            idpercipiente = testata.IdAnagrafica;
                            // p stays in use through the 8-per-mille page of this header and is
                            // later reassigned by the self-employed section.
                            p = this.provider.GetDatiAnagraficiPercipiente(idpercipiente, AnnoRedditi);
                        }
                        // There are three passes per header: 0 is the employee original, 1 the
                        // copy and 2 the employer copy. A pass prints nothing unless bridator flag is
                        // set. Each pass prints all detail rows, so the output holds all original
                        // rows first, then all copy rows, then all employer rows.
                        for (int giro = 0; giro < 3; giro++)
                        {

                            // The rows of the header are selected again on each pass and sorted by
                            // Rigo. This ordering is what puts the identity page, written only for
                            // Rigo 1, ahead of the rest of each copy.
                            foreach (Lddettaglio770 dettaglio in ldettagli.Where(x => x.IdTestata == testata.Id).OrderBy(x=>x.Rigo))
                            {
                                // Defaults mean no label and no printing. A pass whose flag is off
                                // leaves swstampaPDF false, and the whole row is skipped.
                                string ori = string.Empty;
                                bool swstampaPDF = false;
                                // giro is the pass index set up above. Each case sets both the
                                // label and the print switch, and only when its own flag is on.
                                switch (giro)
                                {
                                    case 0:
                                        if (swOriginaleCUD)
                                        {
                                            // The shorter labels carry leading spaces so that they
                                            // line up with the employer label on the identity
                                            // page.
                                            ori = "  ORIGINALE PER IL DIPENDENTE";
                                            swstampaPDF = true;
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD)
                                        {
                                            // Same label box as the other passes, and
                                            // right-aligned in the same way.
                                            ori = "                        COPIA";
                                            swstampaPDF = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD)
                                        {
                                            // The longest of the three labels, with no padding.
                                            ori = "COPIA PER IL DATORE DI LAVORO";
                                            swstampaPDF = true;
                                        }
                                        break;
                                }


                                // All page output for this row in this pass sits inside this
                                // block. Nothing is appended when the pass is switched off.
                                if (swstampaPDF)
                                {
                                    // Progress text names the company, the percipient and the copy
                                    // label while the row is being filled.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + p.Cognome + " " + p.Nome + " " + ori;
                                    // The identity page is added only before row 1 of each pass. A
                                    // header with no Rigo 1 row gets five-page sets but no
                                    // identity page. The label and the header are passed through
                                    // so the page shows which copy it belongs to.
                                    if (dettaglio.Rigo == 1)
                                    {
                                        StampaPDF.AggiungiPdf(AnagraficaCU(ori, anno, aziendastampata, testata, p));
                                        Pagina++;
                                    }
                                    // A new template clone is created for every detail row and
                                    // every copy. Bridator four data pages and final notes page are
                                    // appended as one stream at the end.
                                    ClonePdf GeneraPDFCU = new ClonePdf("CUSINTETICA" + anno.ToString());
                                    // The horizontal shift of 4 is set only on this clone. The
                                    // ANNOTAZIONI clones created for note overflow further down do
                                    // not get it.
                                    GeneraPDFCU.SpostamentoX = 4;
                                    // The fiscal code at (16,3) and the row number at (70,3) are
                                    // written again at the top of each of the five template pages.
                                    GeneraPDFCU.AggiuntiTesto(16, 3, p.CodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page one, row 9, holds four income boxes that take 10 as the
                                    // formattavalore argument. Most later amounts take 8 or 6.
                                    // Each box keeps its own argument, so move the argument
                                    // together with the coordinates.
                                    GeneraPDFCU.AggiuntiTesto(18, 9, formattavalore(dettaglio.RedditiDetrazioni,10));
                                    GeneraPDFCU.AggiuntiTesto(32, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato,10));
                                    GeneraPDFCU.AggiuntiTesto(46, 9, formattavalore(dettaglio.RedditiPensione,10));
                                    GeneraPDFCU.AggiuntiTesto(59, 9, formattavalore(dettaglio.RedditiAssimilati,10));
                                    // Row 13 mixes an amount (argument 10), two day counts
                                    // (argument 3), two dates, a flag and a raw string, all at
                                    // fixed columns.
                                    GeneraPDFCU.AggiuntiTesto(18, 13, formattavalore(dettaglio.AssegniConiuge,10));
                                    // Day counts use 3 as the formattavalore argument, both here
                                    // and on row 16.
                                    GeneraPDFCU.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni,3));
                                    GeneraPDFCU.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione,3));
                                    // The dates are optional; when one is null, bridator box is left
                                    // blank.
                                    if (dettaglio.DataInizioRapportoLavoro != null)
                                        GeneraPDFCU.AggiuntiTesto(42, 13, dettaglio.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Both dates are written as "dd MM yyyy" with spaces between
                                    // the parts. For example, 5 March 2021 prints "05 03 2021"
                                    // from column 42 or 53.
                                    if (dettaglio.DataFineRapportoLavoro != null)
                                        GeneraPDFCU.AggiuntiTesto(53, 13, dettaglio.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Flags use the formattavalore overload that takes no second
                                    // argument. swPeriodiParticolari is written as a raw string.
                                    GeneraPDFCU.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                                    GeneraPDFCU.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);
                                    GeneraPDFCU.AggiuntiTesto(18, 16, formattavalore(dettaglio.RedditiInFranchi,10));
                                    GeneraPDFCU.AggiuntiTesto(31, 16, formattavalore(dettaglio.GiorniPrimoSemestre,3));
                                    GeneraPDFCU.AggiuntiTesto(36, 16, formattavalore(dettaglio.GiorniSecondoSemestre,3));
                                    // Rows 19 and 22 share columns 18, 28, 50 and 60. Row 19 also
                                    // fills column 40, while row 22 leaves it empty.
                                    GeneraPDFCU.AggiuntiTesto(18, 19, formattavalore(dettaglio.RitenuteIrpef, 8));
                                    GeneraPDFCU.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleRegionale, 8));
                                    GeneraPDFCU.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                                    GeneraPDFCU.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 19, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 22, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                                    GeneraPDFCU.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                                    GeneraPDFCU.AggiuntiTesto(50, 22, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 22, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 8));
                                    // Row 25 starts with two one-position items at columns 19 and
                                    // 25, followed by four amounts at columns 31 to 60.
                                    GeneraPDFCU.AggiuntiTesto(19, 25, formattavalore(dettaglio.Integrativo730, 1));
                                    GeneraPDFCU.AggiuntiTesto(25, 25, formattavalore(dettaglio.sw730Rettificativo, 1));
                                    GeneraPDFCU.AggiuntiTesto(31, 25, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(41, 25, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(51, 25, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 25, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                                    // Rows 28, 31 and 33 use columns 16 or 17, 26, 35, 45 and 55,
                                    // and each row stops after its last filled field.
                                    GeneraPDFCU.AggiuntiTesto(17, 28, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(26, 28, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(35, 28, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(45, 28, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 31, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                                    GeneraPDFCU.AggiuntiTesto(26, 31, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                                    GeneraPDFCU.AggiuntiTesto(35, 31, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                                    GeneraPDFCU.AggiuntiTesto(45, 31, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));
                                    GeneraPDFCU.AggiuntiTesto(55, 31, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                                    GeneraPDFCU.AggiuntiTesto(16, 33, formattavalore(dettaglio.AccontiSospesi, 8));
                                    GeneraPDFCU.AggiuntiTesto(26, 33, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                                    GeneraPDFCU.AggiuntiTesto(35, 33, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));
                                    // Rows 36 to 44 repeat the earlier groups for the Coniuge
                                    // fields. Their column sets differ from rows 28 to 33, so they
                                    // cannot be copied across.
                                    GeneraPDFCU.AggiuntiTesto(17, 36, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(28, 36, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(39, 36, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(49, 36, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 39, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(28, 39, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(39, 39, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(49, 39, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 42, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 42, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 42, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 42, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 44, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 44, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 44, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 44, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six code and amount pairs are arranged in two rows of three.
                                    // Codes take argument 1 at columns 16, 31 and 46, and amounts
                                    // take 8 at columns 21, 36 and 51.
                                    GeneraPDFCU.AggiuntiTesto(16, 46, formattavalore(dettaglio.CodiceOnere1, 1));
                                    GeneraPDFCU.AggiuntiTesto(21, 46, formattavalore(dettaglio.ImportoOnere1, 8));
                                    GeneraPDFCU.AggiuntiTesto(31, 46, formattavalore(dettaglio.CodiceOnere2, 1));
                                    GeneraPDFCU.AggiuntiTesto(36, 46, formattavalore(dettaglio.ImportoOnere2, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 46, formattavalore(dettaglio.CodiceOnere3, 1));
                                    GeneraPDFCU.AggiuntiTesto(51, 46, formattavalore(dettaglio.ImportoOnere3, 8));
                                    GeneraPDFCU.AggiuntiTesto(16, 48, formattavalore(dettaglio.CodiceOnere4, 1));
                                    GeneraPDFCU.AggiuntiTesto(21, 48, formattavalore(dettaglio.ImportoOnere4, 8));
                                    GeneraPDFCU.AggiuntiTesto(31, 48, formattavalore(dettaglio.CodiceOnere5, 1));
                                    GeneraPDFCU.AggiuntiTesto(36, 48, formattavalore(dettaglio.ImportoOnere5, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 48, formattavalore(dettaglio.CodiceOnere6, 1));
                                    GeneraPDFCU.AggiuntiTesto(51, 48, formattavalore(dettaglio.ImportoOnere6, 8));
                                    // Rows 50 to 58 use the regular four-column grid at 18, 32, 46
                                    // and 60.
                                    GeneraPDFCU.AggiuntiTesto(18, 50, formattavalore(dettaglio.ImpostaLorda, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 50, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 50, formattavalore(dettaglio.DetrazioniFamiglieNumerose, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 50, formattavalore(dettaglio.CreditoFamiglieNumerose, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 52, formattavalore(dettaglio.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 52, formattavalore(dettaglio.CreditoFamiglieNumeroseRecuperato, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 52, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 52, formattavalore(dettaglio.UlterioreDetrazioneDL32020, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 54, formattavalore(dettaglio.DetrazioniOneri, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 54, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 54, formattavalore(dettaglio.CreditoPerCanoni, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 54, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 56, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 56, formattavalore(dettaglio.TotaleDetrazioni, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 56, formattavalore(dettaglio.ImpostaNetta, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 56, formattavalore(dettaglio.CreditoImpostaEstero, 8));
                                    // CodiceEstero and AnnoRedditoEstero also go through
                                    // formattavalore with argument 8, like the amounts next to
                                    // them.
                                    GeneraPDFCU.AggiuntiTesto(18, 58, formattavalore(dettaglio.CodiceEstero, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 58, formattavalore(dettaglio.AnnoRedditoEstero, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 58, formattavalore(dettaglio.RedditoEstero, 8));
                                    GeneraPDFCU.AggiuntiTesto(60, 58, formattavalore(dettaglio.ImpostaEstero, 8));
                                    // Row 61 breaks the grid: the last three boxes sit at columns
                                    // 45, 54 and 62.
                                    GeneraPDFCU.AggiuntiTesto(18, 61, formattavalore(dettaglio.CreditoApeUtilizzato, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 61, formattavalore(dettaglio.CreditoApeRimborsato, 8));
                                    GeneraPDFCU.AggiuntiTesto(45, 61, formattavalore(dettaglio.CompensoCompartoSicurezza, 8));
                                    GeneraPDFCU.AggiuntiTesto(54, 61, formattavalore(dettaglio.DetrazioneCompartoSicurezza, 8));
                                    GeneraPDFCU.AggiuntiTesto(62, 61, formattavalore(dettaglio.DetrazioneNoCompartoSicurezza, 8));
                                    // Two code and amount groups share row 64, on page one's last
                                    // row. Codes take argument 1 and amounts take 8.
                                    GeneraPDFCU.AggiuntiTesto(16, 64, formattavalore(dettaglio.CodiceBonus, 1));
                                    GeneraPDFCU.AggiuntiTesto(20, 64, formattavalore(dettaglio.BonusErogato, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 64, formattavalore(dettaglio.BonusNonErogato, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 64, formattavalore(dettaglio.CodiceTrattamento, 1));
                                    GeneraPDFCU.AggiuntiTesto(50, 64, formattavalore(dettaglio.TrattamentoErogato, 8));
                                    GeneraPDFCU.AggiuntiTesto(62, 64, formattavalore(dettaglio.TrattamentoNonErogato, 8));
                                    // NuovaPagina moves the same clone on to the next template
                                    // page. Every AggiuntiTesto call after it writes on page two,
                                    // and the clone holds all pages until StreamPdf is called.
                                    Pagina++;
                                    GeneraPDFCU.NuovaPagina();
                                    GeneraPDFCU.AggiuntiTesto(16, 3, p.CodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page two starts on row 7. The header at (16,3) and (70,3)
                                    // was rewritten just above.
                                    GeneraPDFCU.AggiuntiTesto(16, 7, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                                    GeneraPDFCU.AggiuntiTesto(20, 7, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                                    GeneraPDFCU.AggiuntiTesto(35, 7, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    GeneraPDFCU.AggiuntiTesto(49, 7, formattavalore(dettaglio.TFRDestinatoAFondo, 8));
                                    // The date has no second argument and goes through a different
                                    // formattavalore overload from the amounts.
                                    GeneraPDFCU.AggiuntiTesto(61, 7, formattavalore(dettaglio.DataIscrizioneFondo));
                                    GeneraPDFCU.AggiuntiTesto(18, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    GeneraPDFCU.AggiuntiTesto(30, 11, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                                    GeneraPDFCU.AggiuntiTesto(43, 11, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    GeneraPDFCU.AggiuntiTesto(57, 11, formattavalore(dettaglio.Differenziale, 8));
                                    // AnniResidui takes argument 4.
                                    GeneraPDFCU.AggiuntiTesto(68, 11, formattavalore(dettaglio.AnniResidui, 4));
                                    GeneraPDFCU.AggiuntiTesto(18, 14, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                                    GeneraPDFCU.AggiuntiTesto(30, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                                    GeneraPDFCU.AggiuntiTesto(43, 14, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 17, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                                    // Three deductible code and amount pairs sit on row 17, with
                                    // codes at columns 30, 44 and 58 and amounts 4 or 5 columns to
                                    // their right.
                                    GeneraPDFCU.AggiuntiTesto(30, 17, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                                    GeneraPDFCU.AggiuntiTesto(34, 17, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                                    GeneraPDFCU.AggiuntiTesto(44, 17, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                                    GeneraPDFCU.AggiuntiTesto(48, 17, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                                    GeneraPDFCU.AggiuntiTesto(58, 17, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                                    GeneraPDFCU.AggiuntiTesto(63, 17, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));
                                    GeneraPDFCU.AggiuntiTesto(18, 20, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                                    GeneraPDFCU.AggiuntiTesto(30, 20, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                                    GeneraPDFCU.AggiuntiTesto(43, 20, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                                    GeneraPDFCU.AggiuntiTesto(56, 20, formattavalore(dettaglio.AssicurazioniSanitarie));
                                    // Row 24 uses the narrower argument 6. RedditiEsentiCodice and
                                    // RedditiEsentiCodice2 are written as raw strings in front of
                                    // their amounts.
                                    GeneraPDFCU.AggiuntiTesto(16, 24, formattavalore(dettaglio.ContrTrattPensFrontalieri, 6));
                                    GeneraPDFCU.AggiuntiTesto(25, 24, formattavalore(dettaglio.RedditiFrontalieriTD, 6));
                                    GeneraPDFCU.AggiuntiTesto(32, 24, formattavalore(dettaglio.CampionePensioneOrfani, 6));
                                    GeneraPDFCU.AggiuntiTesto(41, 24, dettaglio.RedditiEsentiCodice);
                                    GeneraPDFCU.AggiuntiTesto(45, 24, formattavalore(dettaglio.RedditiEsenti, 6));
                                    GeneraPDFCU.AggiuntiTesto(51, 24, dettaglio.RedditiEsentiCodice2);
                                    GeneraPDFCU.AggiuntiTesto(55, 24, formattavalore(dettaglio.RedditiEsenti2, 6));
                                    GeneraPDFCU.AggiuntiTesto(63, 24, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 6));
                                    GeneraPDFCU.AggiuntiTesto(16, 27, formattavalore(dettaglio.IrpefDaVersare, 8));
                                    GeneraPDFCU.AggiuntiTesto(28, 27, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                                    // CasiParticolari is written raw at column 32, one column
                                    // before the ErogazioneNatura amount.
                                    GeneraPDFCU.AggiuntiTesto(32, 27, dettaglio.CasiParticolari);
                                    GeneraPDFCU.AggiuntiTesto(33, 27, formattavalore(dettaglio.ErogazioneNatura, 8));
                                    GeneraPDFCU.AggiuntiTesto(46, 27, formattavalore(dettaglio.ClausolaSalvaguardiaSostReddito));
                                    GeneraPDFCU.AggiuntiTesto(53, 27, formattavalore(dettaglio.ClausolaSalvaguardiaRedditoPercepito, 6));
                                    GeneraPDFCU.AggiuntiTesto(63, 27, formattavalore(dettaglio.ClausolaSalvaguardiaRedditoContrattuale, 6));
                                    // Row 30 holds three totals, at columns 17, 32 and 48.
                                    GeneraPDFCU.AggiuntiTesto(17, 30, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 30, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                                    GeneraPDFCU.AggiuntiTesto(48, 30, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));
                                    // Rows 33 and 35 cover the LSU fields: four boxes on row 33
                                    // and two on row 35.
                                    GeneraPDFCU.AggiuntiTesto(17, 33, formattavalore(dettaglio.LSUQuotaEsente, 8));
                                    GeneraPDFCU.AggiuntiTesto(31, 33, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                                    GeneraPDFCU.AggiuntiTesto(45, 33, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                                    GeneraPDFCU.AggiuntiTesto(59, 33, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 35, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                                    GeneraPDFCU.AggiuntiTesto(31, 35, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));
                                    // Rows 38 and 41 hold the TassSeparata fields with argument 6.
                                    // Row 41 ends at column 56 instead of 60.
                                    GeneraPDFCU.AggiuntiTesto(18, 38, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 6));
                                    GeneraPDFCU.AggiuntiTesto(32, 38, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 6));
                                    GeneraPDFCU.AggiuntiTesto(46, 38, formattavalore(dettaglio.TassSeparataRitenute, 6));
                                    GeneraPDFCU.AggiuntiTesto(60, 38, formattavalore(dettaglio.TassSeparataRitenuteSospese, 6));
                                    GeneraPDFCU.AggiuntiTesto(18, 41, formattavalore(dettaglio.TassSeparataSicurezza, 6));
                                    GeneraPDFCU.AggiuntiTesto(32, 41, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioni, 6));
                                    GeneraPDFCU.AggiuntiTesto(46, 41, formattavalore(dettaglio.TassSeparataSicurezzaAP, 6));
                                    GeneraPDFCU.AggiuntiTesto(56, 41, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioniAP, 6));
                                    // Row 45 holds points 1 to 5. The conguagliato amounts start
                                    // at the end of row 47 and wrap onto row 49, after
                                    // CodiceFiscaleAltro at (18,47).
                                    GeneraPDFCU.AggiuntiTesto(17, 45, formattavalore(dettaglio.RedditoCompresoPunto1, 6));
                                    GeneraPDFCU.AggiuntiTesto(29, 45, formattavalore(dettaglio.RedditoCompresoPunto2, 6));
                                    GeneraPDFCU.AggiuntiTesto(40, 45, formattavalore(dettaglio.RedditoCompresoPunto3, 6));
                                    GeneraPDFCU.AggiuntiTesto(51, 45, formattavalore(dettaglio.RedditoCompresoPunto4, 6));
                                    GeneraPDFCU.AggiuntiTesto(62, 45, formattavalore(dettaglio.RedditoCompresoPunto5, 6));
                                    GeneraPDFCU.AggiuntiTesto(18, 47, dettaglio.CodiceFiscaleAltro);
                                    GeneraPDFCU.AggiuntiTesto(51, 47, formattavalore(dettaglio.RedditoConguagliato, 6));
                                    GeneraPDFCU.AggiuntiTesto(62, 47, formattavalore(dettaglio.RedditoConguagliato2, 6));
                                    GeneraPDFCU.AggiuntiTesto(17, 49, formattavalore(dettaglio.RedditoConguagliato3, 6));
                                    GeneraPDFCU.AggiuntiTesto(29, 49, formattavalore(dettaglio.RedditoConguagliato4, 6));
                                    GeneraPDFCU.AggiuntiTesto(40, 49, formattavalore(dettaglio.RedditoConguagliato5, 6));
                                    GeneraPDFCU.AggiuntiTesto(51, 49, formattavalore(dettaglio.RitenuteAltro, 6));
                                    // Rows 51 and 54 list the Altro counterparts of the regional,
                                    // municipal and LSU fields.
                                    GeneraPDFCU.AggiuntiTesto(17, 51, formattavalore(dettaglio.AddizionaleRegionaleAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(29, 51, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(40, 51, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(18, 54, formattavalore(dettaglio.LSUQuotaEsenteAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(32, 54, formattavalore(dettaglio.LSUQuotaImponibileAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(46, 54, formattavalore(dettaglio.LSURitenuteIrpefAltro, 6));
                                    GeneraPDFCU.AggiuntiTesto(60, 54, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 6));
                                    // Two Premi blocks use the same column layout: rows 57 and 59
                                    // for the first, rows 62 and 64 for the properties ending in
                                    // 2. A change to one block's columns should be made in the
                                    // other as well.
                                    GeneraPDFCU.AggiuntiTesto(17, 57, formattavalore(dettaglio.PremiCodice, 2));
                                    GeneraPDFCU.AggiuntiTesto(22, 57, formattavalore(dettaglio.PremiAssoggettati, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 57, formattavalore(dettaglio.PremiBenefit, 8));
                                    GeneraPDFCU.AggiuntiTesto(42, 57, formattavalore(dettaglio.PremiBenefitPensioneComp, 8));
                                    GeneraPDFCU.AggiuntiTesto(52, 57, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria, 8));
                                    GeneraPDFCU.AggiuntiTesto(62, 57, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 59, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 6));
                                    GeneraPDFCU.AggiuntiTesto(27, 59, formattavalore(dettaglio.PremiTassazioneOrdinaria, 6));
                                    GeneraPDFCU.AggiuntiTesto(37, 59, formattavalore(dettaglio.PremiBenefitArticolo51, 6));
                                    GeneraPDFCU.AggiuntiTesto(47, 59, formattavalore(dettaglio.PremiBenefitNatura, 6));
                                    GeneraPDFCU.AggiuntiTesto(61, 59, formattavalore(dettaglio.PremiBenefitLaurea, 6));
                                    GeneraPDFCU.AggiuntiTesto(17, 62, formattavalore(dettaglio.PremiCodice2, 2));
                                    GeneraPDFCU.AggiuntiTesto(22, 62, formattavalore(dettaglio.PremiAssoggettati2, 8));
                                    GeneraPDFCU.AggiuntiTesto(32, 62, formattavalore(dettaglio.PremiBenefit2, 8));
                                    GeneraPDFCU.AggiuntiTesto(42, 62, formattavalore(dettaglio.PremiBenefitPensioneComp2, 8));
                                    GeneraPDFCU.AggiuntiTesto(52, 62, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria2, 8));
                                    GeneraPDFCU.AggiuntiTesto(62, 62, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 64, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 6));
                                    GeneraPDFCU.AggiuntiTesto(27, 64, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 6));
                                    GeneraPDFCU.AggiuntiTesto(37, 64, formattavalore(dettaglio.PremiBenefit2Articolo51, 6));
                                    GeneraPDFCU.AggiuntiTesto(47, 64, formattavalore(dettaglio.PremiBenefit2Natura, 6));
                                    GeneraPDFCU.AggiuntiTesto(61, 64, formattavalore(dettaglio.PremiBenefit2Laurea, 6));
                                    // Row 68 is the lowest row written on page two.
                                    GeneraPDFCU.AggiuntiTesto(16, 68, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                                    GeneraPDFCU.AggiuntiTesto(29, 68, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                                    GeneraPDFCU.AggiuntiTesto(44, 68, formattavalore(dettaglio.PremiBenefitFormePensAP, 8));
                                    GeneraPDFCU.AggiuntiTesto(59, 68, formattavalore(dettaglio.PremiBenefitCtrAssistAP, 8));
                                    // Page three follows, with the same two header boxes written
                                    // again at its top.
                                    Pagina++;
                                    GeneraPDFCU.NuovaPagina();
                                    GeneraPDFCU.AggiuntiTesto(16, 3, p.CodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Spouse on row 7, first child on row 8 and one further
                                    // relative on row 9 use columns 17 to 69 with the same
                                    // meaning. Flags take no argument, months take 2 and
                                    // percentages take 3.
                                    GeneraPDFCU.AggiuntiTesto(17, 7, formattavalore(dettaglio.FamiliariswConiuge));
                                    GeneraPDFCU.AggiuntiTesto(33, 7, dettaglio.FamiliariConiugeCodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(54, 7, formattavalore(dettaglio.FamiliariConiugeMesiCarico, 2));
                                    GeneraPDFCU.AggiuntiTesto(17, 8, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                                    GeneraPDFCU.AggiuntiTesto(27, 8, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                                    GeneraPDFCU.AggiuntiTesto(33, 8, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(54, 8, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico, 2));
                                    GeneraPDFCU.AggiuntiTesto(59, 8, formattavalore(dettaglio.FamiliariPrimoFiglioswMinore3anni, 2));
                                    GeneraPDFCU.AggiuntiTesto(63, 8, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione, 3));
                                    GeneraPDFCU.AggiuntiTesto(69, 8, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetraAlternativa));
                                    GeneraPDFCU.AggiuntiTesto(17, 9, formattavalore(dettaglio.FamiliariAltroswFiglio));
                                    GeneraPDFCU.AggiuntiTesto(22, 9, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                                    GeneraPDFCU.AggiuntiTesto(27, 9, formattavalore(dettaglio.FamiliariAltroswDisabile));
                                    GeneraPDFCU.AggiuntiTesto(33, 9, dettaglio.FamiliariAltroCodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(54, 9, formattavalore(dettaglio.FamiliariAltroMesiCarico, 2));
                                    GeneraPDFCU.AggiuntiTesto(59, 9, formattavalore(dettaglio.FamiliariAltroswMinore3Anni, 2));
                                    GeneraPDFCU.AggiuntiTesto(63, 9, formattavalore(dettaglio.FamiliariAltroPercDetrazione, 3));
                                    GeneraPDFCU.AggiuntiTesto(69, 9, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));
                                    // Relatives 4 to 9 are read by property name and placed on
                                    // rows 9 + (n - 3). For example, n = 4 goes to row 10 and n =
                                    // 9 to row 15.
                                    for (int giroaltrifamiliari = 4; giroaltrifamiliari < 10; giroaltrifamiliari++)
                                    {
                                        // If a property named, for example,
                                        // "FamiliariAltroswFiglio7" does not exist, GetProperty
                                        // returns null and GetValue throws, which aborts the whole
                                        // print. A value of another type becomes null through the
                                        // as cast.
                                        GeneraPDFCU.AggiuntiTesto(17, 9 + (giroaltrifamiliari - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as bool?));
                                        GeneraPDFCU.AggiuntiTesto(22, 9 + (giroaltrifamiliari - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare"+ giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as bool?));
                                        GeneraPDFCU.AggiuntiTesto(27, 9 + (giroaltrifamiliari - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as bool?));
                                        // The fiscal code is read as a string and written raw,
                                        // like the fixed rows above.
                                        GeneraPDFCU.AggiuntiTesto(33, 9 + (giroaltrifamiliari - 3), dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as string);
                                        // The cast to object makes the compiler pick the
                                        // formattavalore overload that takes an object plus the
                                        // numeric argument, for the nullable int or decimal value.
                                        GeneraPDFCU.AggiuntiTesto(54, 9 + (giroaltrifamiliari - 3), formattavalore((object)(dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as int?), 2));
                                        GeneraPDFCU.AggiuntiTesto(59, 9 + (giroaltrifamiliari - 3), formattavalore((object)(dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as int?), 2));
                                        GeneraPDFCU.AggiuntiTesto(63, 9 + (giroaltrifamiliari - 3), formattavalore((object)(dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as decimal?), 3));
                                        GeneraPDFCU.AggiuntiTesto(69, 9 + (giroaltrifamiliari - 3), formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + giroaltrifamiliari.ToString()).GetValue(dettaglio,null) as bool?));
                                    }
                                    // The percentage sits on row 16, just below the last relative
                                    // row (15) filled by the loop.
                                    GeneraPDFCU.AggiuntiTesto(49, 16, formattavalore(dettaglio.FamiiliariPercentualeFamiglieNumerose, 3));
                                    // Rows 19 and 21 hold the RimborsiBeni fields. The year takes
                                    // argument 4 and the codes take 2.
                                    GeneraPDFCU.AggiuntiTesto(17, 19, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                                    GeneraPDFCU.AggiuntiTesto(29, 19, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                                    GeneraPDFCU.AggiuntiTesto(38, 19, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                                    GeneraPDFCU.AggiuntiTesto(45, 19, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                                    GeneraPDFCU.AggiuntiTesto(17, 21, dettaglio.RimborsiBeniCodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(45, 21, formattavalore(dettaglio.RimborsiBeniswDipendente));
                                    // Page four follows, again starting with the fiscal code and
                                    // row number.
                                    Pagina++;
                                    GeneraPDFCU.NuovaPagina();
                                    GeneraPDFCU.AggiuntiTesto(16, 3, p.CodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // The company registration number is written raw. Two flags
                                    // follow, then three amounts with argument 10.
                                    GeneraPDFCU.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                    GeneraPDFCU.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                                    GeneraPDFCU.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                                    GeneraPDFCU.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale,10));
                                    GeneraPDFCU.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS,10));
                                    GeneraPDFCU.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti,10));
                                    // The extra arguments tweak the position of individual month
                                    // boxes, which are not evenly spaced on the form. Each offset
                                    // belongs to bridator column and must move with it.
                                    GeneraPDFCU.AggiuntiTesto(46, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    // The month grids on rows 10, 29, 32 and 35 share one offset
                                    // pattern: +1 for month 01, -1 for 03, -2 for 04 and 09, +2
                                    // for 05 and 10, and none for the rest. The "all months" box
                                    // takes +2.
                                    GeneraPDFCU.AggiuntiTesto(49, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(51, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                                    GeneraPDFCU.AggiuntiTesto(53, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(55, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(56, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(58, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                                    GeneraPDFCU.AggiuntiTesto(60, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                                    GeneraPDFCU.AggiuntiTesto(62, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                                    GeneraPDFCU.AggiuntiTesto(64, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(65, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(67, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                                    GeneraPDFCU.AggiuntiTesto(69, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));
                                    // Row 14 mixes two raw identifiers, a flag and cassa codes
                                    // with arguments 1 or 4, and ends with the reference year at
                                    // column 66.
                                    GeneraPDFCU.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                    GeneraPDFCU.AggiuntiTesto(32, 14, dettaglio.INPDAPCodiceIdentificativo);
                                    GeneraPDFCU.AggiuntiTesto(45, 14, formattavalore(dettaglio.NoiPaDichiarante));
                                    GeneraPDFCU.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPensionistica, 1));
                                    GeneraPDFCU.AggiuntiTesto(53, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale, 4));
                                    GeneraPDFCU.AggiuntiTesto(58, 14, formattavalore(dettaglio.INPDAPCassaCredito, 1));
                                    GeneraPDFCU.AggiuntiTesto(60, 14, formattavalore(dettaglio.INPDAPCassaENPDEP, 1));
                                    GeneraPDFCU.AggiuntiTesto(62, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                                    GeneraPDFCU.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento, 4));
                                    // Rows 17 to 26 form a grid at columns 16, 27, 38, 50 and 60,
                                    // with argument 10 throughout.
                                    GeneraPDFCU.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico, 10));
                                    GeneraPDFCU.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                                    GeneraPDFCU.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                                    GeneraPDFCU.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                                    GeneraPDFCU.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));
                                    GeneraPDFCU.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                                    GeneraPDFCU.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                                    GeneraPDFCU.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                                    GeneraPDFCU.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileTFRUltElem, 10));
                                    GeneraPDFCU.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiTFRUltElem, 10));
                                    GeneraPDFCU.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                                    GeneraPDFCU.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                                    GeneraPDFCU.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    GeneraPDFCU.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                                    GeneraPDFCU.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));
                                    GeneraPDFCU.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                                    GeneraPDFCU.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                                    GeneraPDFCU.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                                    GeneraPDFCU.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));
                                    // INPDAP month boxes on row 29 start at column 16 and repeat
                                    // the offsets of the row-10 grid.
                                    GeneraPDFCU.AggiuntiTesto(16, 29, formattavalore(dettaglio.INPDAPUniemensTutti), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(19, 29, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(21, 29, formattavalore(dettaglio.INPDAPUniemens02));
                                    GeneraPDFCU.AggiuntiTesto(23, 29, formattavalore(dettaglio.INPDAPUniemens03), -1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(24, 29, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(26, 29, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(28, 29, formattavalore(dettaglio.INPDAPUniemens06));
                                    GeneraPDFCU.AggiuntiTesto(30, 29, formattavalore(dettaglio.INPDAPUniemens07));
                                    GeneraPDFCU.AggiuntiTesto(31, 29, formattavalore(dettaglio.INPDAPUniemens08));
                                    GeneraPDFCU.AggiuntiTesto(33, 29, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPUniemens11));
                                    GeneraPDFCU.AggiuntiTesto(39, 29, formattavalore(dettaglio.INPDAPUniemens12));
                                    GeneraPDFCU.AggiuntiTesto(38, 29, dettaglio.INPDAPCodiceFiscaleSoggetto);
                                    // Row 32 holds INPDAPPeriodoDenuncia 01 to 12 with the same
                                    // offsets, followed by a raw fiscal code at column 38.
                                    GeneraPDFCU.AggiuntiTesto(16, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(18, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                                    GeneraPDFCU.AggiuntiTesto(20, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(22, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(23, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(25, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                                    GeneraPDFCU.AggiuntiTesto(27, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                                    GeneraPDFCU.AggiuntiTesto(29, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                                    GeneraPDFCU.AggiuntiTesto(30, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(32, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(34, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                                    GeneraPDFCU.AggiuntiTesto(36, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                                    GeneraPDFCU.AggiuntiTesto(38, 32, dettaglio.INPDAPCodiceFiscaleConguaglio);
                                    // Row 35 holds an amount and a raw fiscal code, followed by
                                    // twelve month boxes from column 41 with the usual offsets.
                                    GeneraPDFCU.AggiuntiTesto(17, 35, formattavalore(dettaglio.INPDAPImponibileConguaglio,8));
                                    GeneraPDFCU.AggiuntiTesto(27, 35, dettaglio.CodiceFiscalePerDenuncia);
                                    GeneraPDFCU.AggiuntiTesto(41, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(43, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia02));
                                    GeneraPDFCU.AggiuntiTesto(45, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(47, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia04), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(48, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(50, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia06));
                                    GeneraPDFCU.AggiuntiTesto(52, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia07));
                                    GeneraPDFCU.AggiuntiTesto(54, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia08));
                                    GeneraPDFCU.AggiuntiTesto(56, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(57, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(59, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia11));
                                    GeneraPDFCU.AggiuntiTesto(61, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia12));
                                    // Collaborator amounts sit on row 38, with argument 10.
                                    GeneraPDFCU.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi,10));
                                    GeneraPDFCU.AggiuntiTesto(30, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti,10));
                                    GeneraPDFCU.AggiuntiTesto(45, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten,10));
                                    GeneraPDFCU.AggiuntiTesto(57, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati,10));
                                    GeneraPDFCU.AggiuntiTesto(16, 41, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    // On collaborator row 41 the first three months use -4, -2 and
                                    // -4 instead of the +1, none and -1 of the other grids. The
                                    // offsets therefore cannot be copied from one grid to another.
                                    GeneraPDFCU.AggiuntiTesto(19, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(21, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(23, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(24, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(26, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(28, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                                    GeneraPDFCU.AggiuntiTesto(30, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07));
                                    GeneraPDFCU.AggiuntiTesto(31, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                                    GeneraPDFCU.AggiuntiTesto(33, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(35, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    GeneraPDFCU.AggiuntiTesto(37, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                                    GeneraPDFCU.AggiuntiTesto(39, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));
                                    // Two raw strings close row 41.
                                    GeneraPDFCU.AggiuntiTesto(42, 41, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                    GeneraPDFCU.AggiuntiTesto(48, 41, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // Rows 48 to 52 hold the AltriEnti fields: identifiers written
                                    // raw, amounts with argument 8, plus one flag.
                                    GeneraPDFCU.AggiuntiTesto(16, 48, dettaglio.AltriEntiCodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(31, 48, dettaglio.AltriEntiDenominazione);
                                    GeneraPDFCU.AggiuntiTesto(17, 50, dettaglio.AltriEntiCodiceAzienda);
                                    GeneraPDFCU.AggiuntiTesto(29, 50, dettaglio.AltriEntiCategoria);
                                    GeneraPDFCU.AggiuntiTesto(37, 50, formattavalore(dettaglio.AltriEntiImponibile,8));
                                    GeneraPDFCU.AggiuntiTesto(49, 50, formattavalore(dettaglio.AltriEntiContributiDovuti,8));
                                    GeneraPDFCU.AggiuntiTesto(17, 52, formattavalore(dettaglio.AltriEntiContributiTrattenuti,8));
                                    GeneraPDFCU.AggiuntiTesto(29, 52, formattavalore(dettaglio.AltriEntiContributiVersati,8));
                                    GeneraPDFCU.AggiuntiTesto(43, 52, formattavalore(dettaglio.AltriEntiswAltriContributi));
                                    GeneraPDFCU.AggiuntiTesto(48, 52, formattavalore(dettaglio.AltriEntiImportoAltriContributi,8));
                                    // INAILPAT goes through scrivalternato with 11 rather than
                                    // through formattavalore.
                                    GeneraPDFCU.AggiuntiTesto(17, 56, dettaglio.INAILQualifica);
                                    GeneraPDFCU.AggiuntiTesto(18, 56, scrivalternato(dettaglio.INAILPAT, 11));
                                    // Only the day and month of each INAIL date are printed, with
                                    // two digits each. For example, 3 February prints "03" at
                                    // column 42 and "02" at column 45. The year is never written.
                                    if (dettaglio.INAILDataInizio != null)
                                    {
                                        GeneraPDFCU.AggiuntiTesto(42, 56, dettaglio.INAILDataInizio.Value.Day.ToString("00"));
                                        GeneraPDFCU.AggiuntiTesto(45, 56, dettaglio.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (dettaglio.INAILDataIFine != null)
                                    {
                                        GeneraPDFCU.AggiuntiTesto(51, 56, dettaglio.INAILDataIFine.Value.Day.ToString("00"));
                                        GeneraPDFCU.AggiuntiTesto(54, 56, dettaglio.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    // The municipality code is raw, and the flag ends row 56 at
                                    // column 69.
                                    GeneraPDFCU.AggiuntiTesto(61, 56, dettaglio.INAILCodiceComune);
                                    GeneraPDFCU.AggiuntiTesto(69, 56, formattavalore(dettaglio.INAILPersonaleViaggiante));
                                    // The TFR fields fill rows 61 to 65 at columns 18, 29, 40, 50
                                    // and 60, with argument 6.
                                    GeneraPDFCU.AggiuntiTesto(18, 61, formattavalore(dettaglio.TFRSommeAnno,6));
                                    GeneraPDFCU.AggiuntiTesto(29, 61, formattavalore(dettaglio.TFRAccontiAnno,6));
                                    GeneraPDFCU.AggiuntiTesto(40, 61, formattavalore(dettaglio.TFRDetrazioniAnno,6));
                                    GeneraPDFCU.AggiuntiTesto(50, 61, formattavalore(dettaglio.TFRRitenuteAnno,6));
                                    GeneraPDFCU.AggiuntiTesto(60, 61, formattavalore(dettaglio.TFRRitenuteSospeseAnno,6));
                                    GeneraPDFCU.AggiuntiTesto(18, 63, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti,6));
                                    GeneraPDFCU.AggiuntiTesto(29, 63, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese,6));
                                    GeneraPDFCU.AggiuntiTesto(40, 63, formattavalore(dettaglio.TFRQuoteSpettanti2122,6));
                                    GeneraPDFCU.AggiuntiTesto(50, 63, formattavalore(dettaglio.TFRAccantonamentoAl2000,6));
                                    GeneraPDFCU.AggiuntiTesto(60, 63, formattavalore(dettaglio.TFRAccantonamentoDal2001,6));
                                    GeneraPDFCU.AggiuntiTesto(18, 65, formattavalore(dettaglio.TFRVersatoAlFondoAl2000,6));
                                    GeneraPDFCU.AggiuntiTesto(29, 65, formattavalore(dettaglio.TFRVersatoAlFondoDal2001,6));
                                    GeneraPDFCU.AggiuntiTesto(40, 65, formattavalore(dettaglio.TFRVersatoAlFondoDal2007,6));
                                    GeneraPDFCU.AggiuntiTesto(50, 65, formattavalore(dettaglio.ImpostaSostitutivaSaldo,6));
                                    // Page five is the notes page, and its header is rewritten
                                    // like those of the other pages.
                                    Pagina++;
                                    GeneraPDFCU.NuovaPagina();
                                    GeneraPDFCU.AggiuntiTesto(16, 3, p.CodiceFiscale);
                                    GeneraPDFCU.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Notes are attached only to row 1 of a header. For the other
                                    // rows, page five carries just the fiscal code and the row
                                    // number.
                                    if (dettaglio.Rigo == 1)
                                    {
                                        // rigo is the template row for the next note line and
                                        // starts at 7.
                                        int rigo = 7;
                                        // Only notes of this header are passed, matched on
                                        // IdTestata. PreparaNoteCUD turns them into the sequence
                                        // of text lines written here.
                                        foreach (string s in this.PreparaNoteCUD(new ObservableCollection<Annotazioni770>(annotazioni.Where(x => x.IdTestata == dettaglio.IdTestata))))
                                        {
                                            GeneraPDFCU.AggiuntiTesto(16, rigo, s);
                                            // Each note line goes on bridator own row from row 7 down.
                                            // When row 64 has just been written, the page gets a
                                            // "SEGUE..." marker on row 65 and is flushed to the
                                            // output, and a fresh ANNOTAZIONI page is started.
                                            // Because rigo is reset to 7 and then incremented
                                            // below, continuation pages start at row 8. So the
                                            // first notes page holds 58 lines (rows 7 to 64) and
                                            // each continuation page holds 57 (rows 8 to 64).
                                            if (rigo == 64)
                                            {
                                                // Forty-seven spaces push "SEGUE..." towards the
                                                // right of row 65, with the text starting at column
                                                // 16.
                                                GeneraPDFCU.AggiuntiTesto(16, 65, new String(' ', 47) + "SEGUE...");
                                                Pagina++;
                                                // The full page is streamed into the output at once,
                                                // so notes pages appear in order, ahead of the final
                                                // page appended after the loop.
                                                StampaPDF.AggiungiPdf(GeneraPDFCU.StreamPdf());
                                                rigo = 7;
                                                // The variable now points to a fresh one-page
                                                // ANNOTAZIONI clone. The CUSINTETICA clone has
                                                // already been streamed and is not used again.
                                                GeneraPDFCU = new ClonePdf("ANNOTAZIONI");
                                                // Continuation pages put the fiscal code at column
                                                // 29 with no row number, unlike the template pages.
                                                GeneraPDFCU.AggiuntiTesto(29, 3, p.CodiceFiscale);
                                            }
                                            rigo++;
                                        }
                                    }
                                    Pagina++;
                                    // This appends whichever clone is current: the five-page
                                    // CUSINTETICA clone when the notes fit, or the last
                                    // ANNOTAZIONI page after an overflow.
                                    StampaPDF.AggiungiPdf( GeneraPDFCU.StreamPdf());
                                }
                            }
                        }
                        // One 8-per-mille page per header, added after all three passes of that
                        // header. A percipient with two headers therefore gets two such pages. It
                        // does not depend on swCULD.
                        if (sw8PermilleCUD)
                        {
                            // Progress text marks the 8-per-mille step for the current percipient.
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + p.Cognome + " " + p.Nome + " 8 per Mille";
                            // Each page is a fresh clone of the year's 8PERMILLE template, so no
                            // text carries over between headers.
                            ClonePdf GeneraPDFCU = new ClonePdf("8PERMILLE" + anno.ToString());
                            // The company fiscal code comes from aziendastampata, loaded once per
                            // company. Everything else comes from p.
                            GeneraPDFCU.AggiuntiTesto(15, 14, aziendastampata.CodiceFiscale);
                            GeneraPDFCU.AggiuntiTesto(15, 20, p.CodiceFiscale);
                            GeneraPDFCU.AggiuntiTesto(15, 24, p.Cognome);
                            GeneraPDFCU.AggiuntiTesto(40, 24, p.Nome);
                            GeneraPDFCU.AggiuntiTesto(68, 24, p.Sesso);
                            // DataNascita is split on single spaces, and parts 0, 1 and 2 go to
                            // columns 15, 19 and 23. A value with fewer than three parts throws
                            // IndexOutOfRangeException, and a null value throws
                            // NullReferenceException.
                            string[] data = p.DataNascita.Split(' ');
                            GeneraPDFCU.AggiuntiTesto(15, 28, data[0]);
                            GeneraPDFCU.AggiuntiTesto(19, 28, data[1]);
                            GeneraPDFCU.AggiuntiTesto(23, 28, data[2]);
                            GeneraPDFCU.AggiuntiTesto(29, 28, p.ComuneNascita);
                            GeneraPDFCU.AggiuntiTesto(66, 28, p.ProvinciaNascita);
                            // The single page is streamed right after the employee pages of this
                            // header.
                            StampaPDF.AggiungiPdf(GeneraPDFCU.StreamPdf());
                        }
                    }
                // The self-employed section runs per company after all employee headers, so its
                // pages follow the employee pages of the same company.
                if (swCULA)
                {
                    // Both collections receive their contents through the out parameters of the
                    // call below.
                    ObservableCollection<Latestata770> testatela = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ldettagliola = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The call passes AziendaStampa, not the current company. The same set is
                    // therefore loaded again on every company pass, and the headers are then
                    // filtered by IdAzienda.
                    this.provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out testatela, out ldettagliola);
                    // A null or empty result skips the section for this company without error.
                    if (testatela != null && testatela.Count > 0)
                        foreach (Latestata770 testata in testatela.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x=>x.ProgressivoModello))
                        {
                            // Unlike the employee section, the percipient is reloaded for every
                            // header, and bridator special categories are attached before printing.
                            p = this.provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                            // Special categories are loaded per header Id and stored on p before
                            // any page for the header is printed.
                            p.CategorieParticolari = provider.GetCategorieParticolari(testata.Id);
                            // Rows are sorted by Rigo so that row 1, which adds the identity page,
                            // is appended first.
                            foreach (Ladettaglio770 dettaglio in ldettagliola.Where(x => x.IdTestata == testata.Id).OrderBy(x=>x.Rigo))
                            {
                                // The self-employed identity page gets an empty copy label and a
                                // null header, unlike the employee call.
                                if (dettaglio.Rigo == 1)
                                    StampaPDF.AggiungiPdf(AnagraficaCU(string.Empty, anno, aziendastampata, null, p));

                                // Each self-employed detail row becomes bridator own set of pages,
                                // appended right after bridator header page when it is row 1.
                                StampaPDF.AggiungiPdf(StampaCULA2021(p, dettaglio, true).StreamPdf());
                            }
                        }
                }
            }

            // The merged PDF holds every appended page set in print order. It can be empty when no
            // company or header matched.
            return StampaPDF;
        }
    }
}
