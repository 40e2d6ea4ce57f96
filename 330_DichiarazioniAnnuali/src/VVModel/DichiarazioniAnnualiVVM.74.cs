/*
 * Builds one merged PDF of 2017 summary CU forms for the companies selected in the view model,
 * writing data from the provider into fixed PDF templates at given columns and lines. The method
 * takes its selection state from the surrounding partial class: company, activity, employee, year,
 * sort order and a set of sw flags. It asks the provider once for headers, detail rows and notes,
 * then goes through the companies one at a time. For each header and each chosen copy it writes a
 * registry page before row 1, a four-page template per row, note continuation pages when needed,
 * blank duplex fillers and, when asked, an 8 per mille page. A second block adds self-employment
 * pages made by StampaCULA2016. StringaStampa is updated as each unit is written, and the MergePdf
 * holding every page is returned.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Data;
using System.Timers;
using System.Windows.Threading;
using System.Buffers;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Costanti;
using Main;
using Funzioni;
using Microsoft.Win32;
using Amministrazione;
using Microsoft.EntityFrameworkCore.Storage;
using LibreriaPDF;
using Report;
using System.Windows.Controls;
using System.Windows;
using Libreria;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.VVModel
{
    #region Var
    public partial class DichiarazioniAnnualiVVM: ZENRELORModel
    {
        /// <summary>
        /// Returns the merge object with every page written, or null when the caller passed a file
        /// name and the provider found no headers. With a blank or null argument the stored
        /// nomefile is reused and the method goes on even with no data, so the returned MergePdf
        /// may hold no pages. The year is fixed at 2017 through ar, which picks the CUSINTETICA and
        /// 8PERMILLE template names. The self-employment pages come from a separate method that is
        /// given the literal 2016.
        /// </summary>
        private MergePdf StampaCUSintetica2017(string nomefilePDF)
        {
            // Only a non-blank argument overwrites the nomefile field. Because it is a field, the
            // name stays set after the call, so a later call with an empty argument writes to the
            // same name again.
            if (!string.IsNullOrWhiteSpace(nomefilePDF)) nomefile = nomefilePDF;
            int ar = 2017;
            // These three empty collections, along with the two below, are replaced by the
            // provider's out arguments at the GetDatiStampa call, so their starting contents are
            // never read.
            ObservableCollection<Ldtestata770> testata = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> detraz = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> note = new ObservableCollection<Annotazioni770>();
            // The companies to print are either the one whose Id matches the selected
            // AziendaStampa or, when none is selected, every company in ListaAziende. If the
            // selected Id is not in ListaAziende, the list is empty and no company pages are
            // written. The early null return still depends only on testata.
            ObservableCollection<Aziende> DaAzienda = null;
            if (AziendaStampa != null)
            {
                DaAzienda = new ObservableCollection<Aziende>(ListaAziende.Where(aa => aa.Id == AziendaStampa.Id).ToList());
            }
            else DaAzienda= new ObservableCollection<Aziende>(ListaAziende);
            // A code of "C" sorts the companies by Codice, and any other code sorts them by
            // RagionprineVane. OrdineStampaAziende is read without a null check, so it must be set
            // before printing. This sort fixes the order of companies in the merged file.
            if (OrdineStampaAziende.Codice == "C")
                DaAzienda = new ObservableCollection<Aziende>(DaAzienda.OrderBy(o => o.Codice));
            else DaAzienda = new ObservableCollection<Aziende>(DaAzienda.OrderBy(o => o.RagionprineVane));
            // Progress text. It is overwritten inside the loops with the company, the recipient
            // and the copy being written.
            StringaStampa = "Caricamento dati...";
            // A single load for the whole run. The selection values are passed as they are, nulls
            // included. The headers, rows and notes that come back are split per company by
            // IdAzienda and per header by IdTestata inside the loops, not here.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out testata, out detraz, out note);
            // Example: a call with a file name and no headers returns null before any MergePdf
            // exists. The same empty result with an empty argument goes on and returns a MergePdf,
            // which can still gain self-employment pages in the swCULA block further down.
            if (testata.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF))
                return null;
            // creo un documento PDF "vuoto" nel caso servisse una pagina bianca
            MergePdf mp = new MergePdf(nomefile);
            // ctb is the blank template that is streamed after a copy when duplex printing needs
            // an even page count. It is replaced by a new instance each time an 8 per mille page
            // is built.
            LibreriaPDF.ClonePdf ctb = new ClonePdf("VUOTA");
            // Each company is finished, both its employee part and its self-employment part,
            // before the next company in sorted order starts.
            foreach (GestioneAnagrafica.Model.Aziende aziendadastampare in DaAzienda)
            {
                // The company registry data is fetched once per company and reused for every
                // header, copy and 8 per mille page of that company. It is read with annoredditi,
                // while the other provider calls in this method pass AnnoRedditi.
                DichiarazioniAnnuali.Model.AziendaStampa azstampa = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                DichiarazioniAnnuali.Model.PercipienteStampa percstampa = new PercipienteStampa();
                // idxperc caches the Id of the recipient last loaded, so consecutive headers of
                // the same person reuse percstampa without another provider call. It restarts at 0
                // for each company. A header whose IdAnagrafica is 0 matches that start value, so
                // it keeps the freshly built PercipienteStampa from the line above.
                int idxperc = 0;
                // The employee section runs when CU printing is on with at least one copy type
                // selected, or when the tax-allocation form is requested on bridator own. In that
                // second case the copy loop writes nothing and only the form is added.
                if (((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD))
                {
                    
                    // Only this company's headers are used, ordered by DegCognome. OrderBy is
                    // stable, so headers with the same DegCognome keep the provider's order. Each
                    // switch to a different IdAnagrafica reloads the recipient below.
                    foreach (Ldtestata770 progressivo in testata.Where(t => t.IdAzienda == aziendadastampare.Id).OrderBy(o => o.DegCognome))
                    {
                        // Counts the pages added for this header across all copies and rows. Bridator
                        // parity decides the blank filler at 476.
                        int MyPage = 1;
                        // The recipient is reloaded only when the person changes. The cached
                        // percstampa supplies the tax code, names and birth data for every page of
                        // this header and for its 8 per mille page.
                        if (progressivo.IdAnagrafica != idxperc)
                        {
                            // The new Id is stored before the fetch. If the provider call throws,
                            // the cache already names a recipient whose data was not loaded.
                            idxperc = progressivo.IdAnagrafica;
                            percstampa = provider.GetDatiAnagraficiPercipiente(idxperc, AnnoRedditi);
                        }
                        {
                            // Three passes, one per copy type (0 original, 1 copy, 2 employer
                            // copy), each going through all detail rows of the header in Rigo
                            // order. The copy loop is the outer one, so a header with rows 1 and 2
                            // and all three copies prints original 1, original 2, copy 1, copy 2,
                            // employer 1, employer 2, with a registry page before each row 1.
                            for (int i = 0; i < 3; i++)
                                foreach (var rigo in detraz.Where(d => d.IdTestata == progressivo.Id).OrderBy(o => o.Rigo))
                                {
                                    // The label and the lancia flag start empty and false. They
                                    // stay that way when this pass's flag is off, which skips the
                                    // whole row for that copy, including the page counter.
                                    string letturacopia = string.Empty;
                                    bool lancia = false;
                                    switch (i)
                                    {
                                        case 0:
                                            // Pass 0 runs only with swOriginaleCUD set.
                                            if (swOriginaleCUD)
                                            {
                                                lancia = true;
                                                // The leading spaces are part of the label text. It
                                                // is passed unchanged to AnagraficaCU and to the
                                                // progress text.
                                                letturacopia = "  ORIGINALE PER IL DIPENDENTE";
                                            }
                                            break;
                                        // Pass 1 runs only with swCopiaCUD set. Its label is
                                        // padded with leading spaces in the same way.
                                        case 1:
                                            if (swCopiaCUD)
                                            {
                                                letturacopia = "                        COPIA";
                                                lancia = true;
                                            }
                                            break;
                                        case 2:
                                            // Pass 2 runs only with swCopiaDatoreCUD set.
                                            if (swCopiaDatoreCUD)
                                            {
                                                letturacopia = "COPIA PER IL DATORE DI LAVORO";
                                                lancia = true;
                                            }
                                            break;
                                    }
                                    // Everything from here through the duplex filler belongs to
                                    // one written row of one copy.
                                    if (lancia)
                                    {
                                        // Example: company X and recipient with surname S and name
                                        // N on the original pass give "X | S N   ORIGINALE PER IL
                                        // DIPENDENTE", with three spaces before the label.
                                        StringaStampa = aziendadastampare.RagionprineVane + " | " + percstampa.Cognome + " " + percstampa.Nome + " " + letturacopia;
                                        // The registry page from AnagraficaCU goes in only before
                                        // row 1 of each copy. A header with several rows therefore
                                        // gets one registry page per copy, ahead of the pages of
                                        // its first row.
                                        if (rigo.Rigo == 1) mp.AggiungiPdf(AnagraficaCU(letturacopia, ar, azstampa, progressivo, percstampa));
                                        // The counter is increased whether or not a registry page
                                        // was added just above.
                                        MyPage++;
                                        // A fresh template per row and copy. Each copy gets bridator
                                        // own pages even though the data is the same.
                                        ClonePdf cp = new ClonePdf("CUSINTETICA" + ar.ToString());
                                        // This horizontal shift is set on this template only. The
                                        // ANNOTAZIONI and 8PERMILLE templates created later are
                                        // filled without it.
                                        cp.SpostamentoX = 4;
                                        cp.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                        cp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // Page 1 income figures go through formattavalore with 10
                                        // as the second argument. Most tax amounts further down
                                        // use 8, day counts 3, and codes 1.
                                        cp.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                        cp.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                        cp.AggiuntiTesto(47, 9, formattavalore(rigo.RedditiPensione, 10));
                                        cp.AggiuntiTesto(62, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                        cp.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                        cp.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                        cp.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                        // Dates are written only when present, as day, month and
                                        // year separated by spaces. For example, 1 March 2017
                                        // prints as "01 03 2017". A null date leaves its spot
                                        // empty.
                                        if (rigo.DataInizioRapportoLavoro != null) cp.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                        if (rigo.DataFineRapportoLavoro != null) cp.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                        // Flags go through the one-argument formattavalore call,
                                        // while swPeriodiParticolari is written as raw text.
                                        cp.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                        cp.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                        cp.AggiuntiTesto(18, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                        cp.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                        cp.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                        cp.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                        cp.AggiuntiTesto(60, 16, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                        cp.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                        cp.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                        cp.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                        cp.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));
                                        cp.AggiuntiTesto(16, 22, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));
                                        cp.AggiuntiTesto(21, 22, formattavalore(rigo.sw730Integrativo));
                                        cp.AggiuntiTesto(26, 22, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                        cp.AggiuntiTesto(37, 22, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                        cp.AggiuntiTesto(47, 22, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                        cp.AggiuntiTesto(58, 22, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                        cp.AggiuntiTesto(17, 25, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                        cp.AggiuntiTesto(26, 25, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                        cp.AggiuntiTesto(35, 25, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                        cp.AggiuntiTesto(45, 25, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                        cp.AggiuntiTesto(55, 25, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                        cp.AggiuntiTesto(16, 28, formattavalore(rigo.AccontiSospesi, 8));
                                        cp.AggiuntiTesto(30, 28, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                        cp.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                        cp.AggiuntiTesto(18, 31, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                        cp.AggiuntiTesto(28, 31, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                        cp.AggiuntiTesto(40, 31, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                        cp.AggiuntiTesto(50, 31, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                        cp.AggiuntiTesto(18, 34, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                        cp.AggiuntiTesto(32, 34, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                        cp.AggiuntiTesto(46, 34, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                        cp.AggiuntiTesto(60, 34, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                        cp.AggiuntiTesto(18, 36, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                        cp.AggiuntiTesto(32, 36, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                        cp.AggiuntiTesto(46, 36, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                        cp.AggiuntiTesto(60, 36, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                        cp.AggiuntiTesto(16, 38, formattavalore(rigo.CodiceOnere1, 1));
                                        cp.AggiuntiTesto(21, 38, formattavalore(rigo.ImportoOnere1, 8));
                                        cp.AggiuntiTesto(31, 38, formattavalore(rigo.CodiceOnere2, 1));
                                        cp.AggiuntiTesto(36, 38, formattavalore(rigo.ImportoOnere2, 8));
                                        cp.AggiuntiTesto(46, 38, formattavalore(rigo.CodiceOnere3, 1));
                                        cp.AggiuntiTesto(51, 38, formattavalore(rigo.ImportoOnere3, 8));
                                        cp.AggiuntiTesto(16, 40, formattavalore(rigo.CodiceOnere4, 1));
                                        cp.AggiuntiTesto(21, 40, formattavalore(rigo.ImportoOnere4, 8));
                                        cp.AggiuntiTesto(31, 40, formattavalore(rigo.CodiceOnere5, 1));
                                        cp.AggiuntiTesto(36, 40, formattavalore(rigo.ImportoOnere5, 8));
                                        cp.AggiuntiTesto(46, 40, formattavalore(rigo.CodiceOnere6, 1));
                                        cp.AggiuntiTesto(51, 40, formattavalore(rigo.ImportoOnere6, 8));
                                        cp.AggiuntiTesto(18, 42, formattavalore(rigo.ImpostaLorda, 8));
                                        cp.AggiuntiTesto(32, 42, formattavalore(rigo.DetrazioniFamiliari, 8));
                                        cp.AggiuntiTesto(46, 42, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                        cp.AggiuntiTesto(60, 42, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                        cp.AggiuntiTesto(18, 44, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                        cp.AggiuntiTesto(32, 44, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                        cp.AggiuntiTesto(46, 44, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                        cp.AggiuntiTesto(60, 44, formattavalore(rigo.DetrazioniOneri, 8));
                                        cp.AggiuntiTesto(18, 46, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                        cp.AggiuntiTesto(32, 46, formattavalore(rigo.CreditoPerCanoni, 8));
                                        cp.AggiuntiTesto(46, 46, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                        cp.AggiuntiTesto(60, 46, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                        cp.AggiuntiTesto(18, 48, formattavalore(rigo.TotaleDetrazioni, 8));
                                        cp.AggiuntiTesto(32, 48, formattavalore(rigo.CreditoImpostaEstero, 8));
                                        cp.AggiuntiTesto(48, 48, rigo.CodiceEstero);
                                        cp.AggiuntiTesto(60, 48, formattavalore(rigo.AnnoRedditoEstero, 8));
                                        cp.AggiuntiTesto(18, 50, formattavalore(rigo.RedditoEstero, 8));
                                        cp.AggiuntiTesto(32, 50, formattavalore(rigo.ImpostaEstero, 8));
                                        cp.AggiuntiTesto(16, 53, formattavalore(rigo.CodiceBonus, 1));
                                        cp.AggiuntiTesto(20, 53, formattavalore(rigo.BonusErogato, 8));
                                        cp.AggiuntiTesto(32, 53, formattavalore(rigo.BonusNonErogato, 8));
                                        cp.AggiuntiTesto(16, 56, formattavalore(rigo.PrevidenzaComplementare, 1));
                                        cp.AggiuntiTesto(20, 56, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                        cp.AggiuntiTesto(35, 56, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                        cp.AggiuntiTesto(49, 56, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                        cp.AggiuntiTesto(61, 56, formattavalore(rigo.DataIscrizioneFondo));
                                        // AnniResidui uses width 4, unlike the amounts beside it.
                                        cp.AggiuntiTesto(18, 60, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                        cp.AggiuntiTesto(30, 60, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                        cp.AggiuntiTesto(43, 60, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                        cp.AggiuntiTesto(57, 60, formattavalore(rigo.Differenziale, 8));
                                        cp.AggiuntiTesto(68, 60, formattavalore(rigo.AnniResidui, 4));
                                        cp.AggiuntiTesto(18, 63, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                        cp.AggiuntiTesto(30, 63, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                        cp.AggiuntiTesto(43, 63, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                        cp.AggiuntiTesto(18, 66, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                        cp.AggiuntiTesto(30, 66, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                        cp.AggiuntiTesto(34, 66, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                        cp.AggiuntiTesto(44, 66, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                        cp.AggiuntiTesto(48, 66, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                        cp.AggiuntiTesto(58, 66, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                        cp.AggiuntiTesto(63, 66, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                        cp.AggiuntiTesto(18, 68, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                        cp.AggiuntiTesto(30, 68, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                        cp.AggiuntiTesto(43, 68, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                        cp.AggiuntiTesto(56, 68, formattavalore(rigo.AssicurazioniSanitarie));
                                        // Second page of the same template. After NuovaPagina, the
                                        // coordinates that follow refer to the new page.
                                        MyPage++;
                                        cp.NuovaPagina();
                                        // Header pair for page 2.
                                        cp.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                        cp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // Page 2 amounts mostly use width 6, as opposed to the 8
                                        // or 10 on page 1.
                                        cp.AggiuntiTesto(16, 8, formattavalore(rigo.ContributoSolidarieta, 6));
                                        cp.AggiuntiTesto(25, 8, formattavalore(rigo.ContributoSolidarietaSospeso, 6));
                                        cp.AggiuntiTesto(36, 8, formattavalore(rigo.ContrTrattPensRedditoNetto, 6));
                                        cp.AggiuntiTesto(45, 8, formattavalore(rigo.ContrTrattPensTrattenuto, 6));
                                        cp.AggiuntiTesto(56, 8, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                        cp.AggiuntiTesto(65, 8, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                        cp.AggiuntiTesto(16, 11, formattavalore(rigo.CampioneLavoroDipendente, 6));
                                        cp.AggiuntiTesto(25, 11, formattavalore(rigo.CampioneLavoroDipendenteTD, 6));
                                        cp.AggiuntiTesto(34, 11, formattavalore(rigo.CampionePensione, 6));
                                        // RedditiEsentiCodice and RedditiEsentiCodice2 are written
                                        // as raw strings, each just left of its amount, at columns
                                        // 52 and 62.
                                        cp.AggiuntiTesto(52, 11, rigo.RedditiEsentiCodice);
                                        cp.AggiuntiTesto(55, 11, formattavalore(rigo.RedditiEsenti, 6));
                                        cp.AggiuntiTesto(62, 11, rigo.RedditiEsentiCodice2);
                                        cp.AggiuntiTesto(65, 11, formattavalore(rigo.RedditiEsenti2, 6));
                                        cp.AggiuntiTesto(17, 15, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                        cp.AggiuntiTesto(30, 15, formattavalore(rigo.IrpefDaVersare, 6));
                                        cp.AggiuntiTesto(52, 15, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                        cp.AggiuntiTesto(58, 15, rigo.CasiParticolari);
                                        cp.AggiuntiTesto(64, 15, formattavalore(rigo.AltriDatiQuotaTFR, 6));
                                        cp.AggiuntiTesto(17, 18, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                        cp.AggiuntiTesto(32, 18, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                        cp.AggiuntiTesto(48, 18, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                        cp.AggiuntiTesto(17, 21, formattavalore(rigo.LSUQuotaEsente, 8));
                                        cp.AggiuntiTesto(31, 21, formattavalore(rigo.LSUQuotaImponibile, 8));
                                        cp.AggiuntiTesto(45, 21, formattavalore(rigo.LSURitenuteIrpef, 8));
                                        cp.AggiuntiTesto(59, 21, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                        cp.AggiuntiTesto(17, 23, formattavalore(rigo.LSUIrpefSospesa, 8));
                                        cp.AggiuntiTesto(31, 23, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                        cp.AggiuntiTesto(18, 27, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                        cp.AggiuntiTesto(32, 27, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                        cp.AggiuntiTesto(46, 27, formattavalore(rigo.TassSeparataRitenute, 6));
                                        cp.AggiuntiTesto(60, 27, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                        cp.AggiuntiTesto(17, 31, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                        cp.AggiuntiTesto(29, 31, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                        cp.AggiuntiTesto(40, 31, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                        cp.AggiuntiTesto(51, 31, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                        cp.AggiuntiTesto(62, 31, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                        cp.AggiuntiTesto(18, 33, rigo.CodiceFiscaleAltro);
                                        cp.AggiuntiTesto(51, 33, formattavalore(rigo.RedditoConguagliato, 6));
                                        cp.AggiuntiTesto(62, 33, formattavalore(rigo.RedditoConguagliato2, 6));
                                        cp.AggiuntiTesto(17, 35, formattavalore(rigo.RedditoConguagliato3, 6));
                                        cp.AggiuntiTesto(29, 35, formattavalore(rigo.RedditoConguagliato4, 6));
                                        cp.AggiuntiTesto(40, 35, formattavalore(rigo.RedditoConguagliato5, 6));
                                        cp.AggiuntiTesto(51, 35, formattavalore(rigo.RitenuteAltro, 6));
                                        cp.AggiuntiTesto(17, 37, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                        cp.AggiuntiTesto(29, 37, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                        cp.AggiuntiTesto(40, 37, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                        cp.AggiuntiTesto(18, 40, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                        cp.AggiuntiTesto(32, 40, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                        cp.AggiuntiTesto(46, 40, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                        cp.AggiuntiTesto(60, 40, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                        cp.AggiuntiTesto(17, 43, formattavalore(rigo.PremiCodice, 2));
                                        cp.AggiuntiTesto(22, 43, formattavalore(rigo.PremiAssoggettati, 8));
                                        cp.AggiuntiTesto(32, 43, formattavalore(rigo.PremiBenefit, 8));
                                        cp.AggiuntiTesto(42, 43, formattavalore(rigo.ImpostaSostitutiva, 8));
                                        cp.AggiuntiTesto(52, 43, formattavalore(rigo.ImpostaSostitutivaSospesa, 8));
                                        cp.AggiuntiTesto(62, 43, formattavalore(rigo.PremiTassazioneOrdinaria, 8));
                                        cp.AggiuntiTesto(17, 45, formattavalore(rigo.PremiCodice2, 2));
                                        cp.AggiuntiTesto(22, 45, formattavalore(rigo.PremiAssoggettati2, 8));
                                        cp.AggiuntiTesto(32, 45, formattavalore(rigo.PremiBenefit2, 8));
                                        cp.AggiuntiTesto(42, 45, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                        cp.AggiuntiTesto(52, 45, formattavalore(rigo.ImpostaSostitutivaSospesa2, 8));
                                        cp.AggiuntiTesto(62, 45, formattavalore(rigo.PremiTassazioneOrdinaria2, 8));
                                        cp.AggiuntiTesto(17, 48, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                        cp.AggiuntiTesto(28, 48, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                        cp.AggiuntiTesto(17, 51, formattavalore(rigo.FamiliariswConiuge));
                                        cp.AggiuntiTesto(33, 51, rigo.FamiliariConiugeCodiceFiscale);
                                        cp.AggiuntiTesto(54, 51, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                        cp.AggiuntiTesto(17, 52, formattavalore(rigo.FamiliariswPrimoFiglio));
                                        cp.AggiuntiTesto(27, 52, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                        cp.AggiuntiTesto(33, 52, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                        cp.AggiuntiTesto(54, 52, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                        cp.AggiuntiTesto(59, 52, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                        // Percentages use width 3. The alternative-percentage flag
                                        // at column 69 uses the one-argument call.
                                        cp.AggiuntiTesto(63, 52, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                        cp.AggiuntiTesto(69, 52, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                                        cp.AggiuntiTesto(17, 53, formattavalore(rigo.FamiliariAltroswFiglio));
                                        cp.AggiuntiTesto(22, 53, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                        cp.AggiuntiTesto(27, 53, formattavalore(rigo.FamiliariAltroswDisabile));
                                        cp.AggiuntiTesto(33, 53, rigo.FamiliariAltroCodiceFiscale);
                                        cp.AggiuntiTesto(54, 53, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                        cp.AggiuntiTesto(59, 53, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                        cp.AggiuntiTesto(63, 53, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                        cp.AggiuntiTesto(69, 53, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                        for (int x = 4; x < 10; x++)
                                        {
                                            cp.AggiuntiTesto(17, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + x.ToString()).GetValue(rigo) as bool?));
                                            cp.AggiuntiTesto(22, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + x.ToString()).GetValue(rigo) as bool?));
                                            cp.AggiuntiTesto(27, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + x.ToString()).GetValue(rigo) as bool?));
                                            // The tax code is cast to string and written raw, as
                                            // on the unsuffixed line.
                                            cp.AggiuntiTesto(33, 53 + x - 3, (rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + x.ToString()).GetValue(rigo)) as string);
                                            cp.AggiuntiTesto(54, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + x.ToString()).GetValue(rigo) as int?, 2));
                                            cp.AggiuntiTesto(59, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + x.ToString()).GetValue(rigo) as int?, 2));
                                            cp.AggiuntiTesto(63, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + x.ToString()).GetValue(rigo) as decimal?, 3));
                                            cp.AggiuntiTesto(69, 53 + x - 3, formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + x.ToString()).GetValue(rigo) as bool?));
                                        }
                                        cp.AggiuntiTesto(49, 60, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                        cp.AggiuntiTesto(17, 63, formattavalore(rigo.RimborsiBeniAnno, 4));
                                        cp.AggiuntiTesto(29, 63, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                        cp.AggiuntiTesto(38, 63, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                        cp.AggiuntiTesto(45, 63, formattavalore(rigo.RimborsiBeniImporto, 8));
                                        cp.AggiuntiTesto(17, 65, rigo.RimborsiBeniCodiceFiscale);
                                        cp.AggiuntiTesto(45, 65, formattavalore(rigo.RimborsiBeniswDipendente));
                                        // Third page of the template.
                                        MyPage++;
                                        cp.NuovaPagina();
                                        cp.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                        cp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        cp.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                        cp.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                        cp.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                        cp.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                        cp.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                        cp.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                        cp.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                        cp.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                        cp.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                        cp.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                        cp.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                        cp.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                        cp.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                        cp.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                        cp.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                        cp.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                        cp.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                        cp.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                        cp.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                        // The three INPDAP identifiers are raw strings. The
                                        // cash-fund codes after them use widths 1 or 4, and the
                                        // reference year uses width 4.
                                        cp.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                        cp.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                        cp.AggiuntiTesto(44, 14, rigo.INPDAPCodiceIdentificativoMEF);
                                        cp.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                        cp.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                        cp.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                        cp.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                        cp.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                        cp.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                        cp.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                        cp.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                        cp.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                        cp.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                        cp.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                        cp.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                        cp.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                        cp.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                        cp.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                        cp.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                        cp.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                        cp.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                        cp.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                        cp.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                        cp.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                        cp.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                        cp.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                        cp.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                        cp.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                        cp.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                        cp.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                        cp.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                        cp.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                        cp.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                        cp.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                        cp.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                        cp.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                        cp.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                        cp.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                        cp.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));
                                        cp.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                        cp.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                        cp.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                        cp.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                        cp.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                        cp.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                        cp.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                        cp.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                        cp.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                        cp.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                        cp.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                        cp.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                        cp.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                        cp.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio);
                                        cp.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                        cp.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                        cp.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                        cp.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                        cp.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                        cp.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                        cp.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                        cp.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                        cp.AggiuntiTesto(23, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                        cp.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                        cp.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                        cp.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                        cp.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                        cp.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                        cp.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                        cp.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                        cp.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                        cp.AggiuntiTesto(39, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                        cp.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato);
                                        cp.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                        cp.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale);
                                        cp.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione);
                                        cp.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda);
                                        cp.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria);
                                        cp.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));
                                        cp.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                        cp.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                        cp.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                        cp.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));
                                        cp.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                        cp.AggiuntiTesto(17, 49, rigo.INAILQualifica);
                                        cp.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT, 11));
                                        // Only the day and month of each INAIL date are printed,
                                        // two digits each, and the year is never written. For
                                        // example, 5 February prints "05" at column 42 and "02" at
                                        // column 45 for the start date.
                                        if (rigo.INAILDataInizio != null)
                                        {
                                            cp.AggiuntiTesto(42, 49, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                            cp.AggiuntiTesto(45, 49, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                        }
                                        if (rigo.INAILDataIFine != null)
                                        {
                                            cp.AggiuntiTesto(51, 49, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                            cp.AggiuntiTesto(54, 49, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                        }
                                        // The municipality code is raw text. The personale
                                        // viaggiante flag uses the one-argument call.
                                        cp.AggiuntiTesto(61, 49, rigo.INAILCodiceComune);
                                        cp.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));
                                        cp.AggiuntiTesto(16, 54, formattavalore(rigo.TFRSommeAnno, 6));
                                        cp.AggiuntiTesto(27, 54, formattavalore(rigo.TFRAccontiAnno, 6));
                                        cp.AggiuntiTesto(38, 54, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                        cp.AggiuntiTesto(50, 54, formattavalore(rigo.TFRRitenuteAnno, 6));
                                        cp.AggiuntiTesto(60, 54, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                        cp.AggiuntiTesto(16, 56, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                        cp.AggiuntiTesto(27, 56, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                        cp.AggiuntiTesto(38, 56, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                        cp.AggiuntiTesto(50, 56, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                        cp.AggiuntiTesto(60, 56, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                        cp.AggiuntiTesto(16, 58, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                        cp.AggiuntiTesto(27, 58, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                        cp.AggiuntiTesto(38, 58, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                        cp.AggiuntiTesto(50, 58, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));
                                        // eventuali annotazioni
                                        MyPage++;
                                        // Fourth page. It carries the header pair and, for row 1
                                        // only, the notes.
                                        cp.NuovaPagina();
                                        cp.AggiuntiTesto(16, 3, percstampa.CodiceFiscale);
                                        cp.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                        // Notes are printed only for row 1. Because this runs
                                        // inside each copy pass, every copy repeats the same notes
                                        // and any continuation pages.
                                        if (rigo.Rigo == 1)
                                        {
                                            int startriga = 7;
                                            // Only the notes of this header are used, selected by
                                            // IdTestata and turned into lines by PreparaNoteCUD.
                                            // Each returned string takes one line at column 16.
                                            foreach (string stringa in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(note.Where(nn => nn.IdTestata == rigo.IdTestata))))
                                            {
                                                cp.AggiuntiTesto(16, startriga, stringa);
                                                // When line 64 has been written, a continuation
                                                // marker goes on line 65, the page is flushed and a
                                                // new "ANNOTAZIONI" page starts. Bridator tax code is
                                                // written at (29,3), not (16,3).
                                                if (startriga == 64)
                                                {
                                                    // The continuation marker is the text SEGUE...
                                                    // placed 47 spaces to the right of column 16.
                                                    cp.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                    // The current template, with all pages written so
                                                    // far, is appended now. cp then points to a fresh
                                                    // ANNOTAZIONI template, so the stream at the end of
                                                    // the row adds only the continuation page.
                                                    mp.AggiungiPdf(cp.StreamPdf());
                                                    // Each continuation page adds one to the counter and
                                                    // so can change the duplex decision below.
                                                    MyPage++;
                                                    startriga = 7;
                                                    // The continuation template gets only the tax code,
                                                    // with no row number and no SpostamentoX.
                                                    cp = new ClonePdf("ANNOTAZIONI");
                                                    cp.AggiuntiTesto(29, 3, percstampa.CodiceFiscale);
                                                }
                                                startriga++;
                                            }
                                        }
                                        // Appends the form, or the last ANNOTAZIONI page after an
                                        // overflow, for every written row, whether or not it has
                                        // notes.
                                        mp.AggiungiPdf(cp.StreamPdf());
                                        // With duplex on, a blank page follows whenever MyPage is
                                        // odd. MyPage is not reset between copies or rows of one
                                        // header. One row and three copies with no overflow give
                                        // 5, 9 and 13, all odd, so each copy gets a blank. With
                                        // one overflow in each copy they give 6, 11 and 16, so
                                        // only the second copy gets a blank.
                                        if (swFronteRetroCUD && MyPage % 2 != 0)
                                            mp.AggiungiPdf(ctb.StreamPdf());
                                    }
                                }
                        }
                        // Runs once per header after its copies, even when the header has no
                        // detail rows or CU printing is off. A person with two headers therefore
                        // gets two 8 per mille pages. No duplex blank follows this page.
                        if (sw8PermilleCUD)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + percstampa.Cognome + " " + percstampa.Nome + " 8 per Mille";
                            // The template name comes from ar, giving 8PERMILLE2017.
                            ClonePdf cp = new ClonePdf("8PERMILLE" + ar.ToString());
                            // ctb is rebuilt here, so duplex blanks for later headers stream from
                            // this new instance.
                            ctb = new ClonePdf("VUOTA");
                            cp.AggiuntiTesto(15, 14, azstampa.CodiceFiscale);
                            cp.AggiuntiTesto(15, 20, percstampa.CodiceFiscale);
                            cp.AggiuntiTesto(15, 24, percstampa.Cognome);
                            cp.AggiuntiTesto(40, 24, percstampa.Nome);
                            cp.AggiuntiTesto(68, 24, percstampa.Sesso);
                            string[] dn = percstampa.DataNascita.Split(' ');
                            cp.AggiuntiTesto(15, 28, dn[0]);
                            cp.AggiuntiTesto(19, 28, dn[1]);
                            cp.AggiuntiTesto(23, 28, dn[2]);
                            cp.AggiuntiTesto(29, 28, percstampa.ComuneNascita);
                            cp.AggiuntiTesto(66, 28, percstampa.ProvinciaNascita);
                            // Only the first page of the 8PERMILLE template is written and
                            // appended, right after the header's form pages.
                            mp.AggiungiPdf(cp.StreamPdf());
                        }
                    }
                }
                // Runs for every company regardless of the CU flags above and of whether testata
                // was empty.
                if (swCULA)
                {
                    // Both collections are replaced by the out arguments of GetDatiStampaLA.
                    ObservableCollection<Latestata770> testatala = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> ladetrazioni = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // This load runs again for each company in the outer loop with the same
                    // arguments. It passes AziendaStampa, not the company being processed, and the
                    // result is filtered by IdAzienda below.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out testatala, out ladetrazioni);
                    // Unlike testata, a null testatala is allowed and simply skips the block.
                    if (testatala != null && testatala.Count > 0)
                    {
                        // Headers of this company in DegCognome order. OrderBy is stable for equal
                        // surnames.
                        foreach (Latestata770 progressivola in testatala.Where(t => t.IdAzienda == aziendadastampare.Id).OrderBy(o => o.DegCognome))
                        {
                            // There is no Id cache here: the recipient is fetched for every
                            // header, and CategorieParticolari is filled from the header Id. This
                            // overwrites percstampa for the rest of this company. The next company
                            // starts again from a new PercipienteStampa.
                            percstampa = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);
                            percstampa.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                            {
                                // Rows of this header in Rigo order.
                                foreach (Ladettaglio770 riga in ladetrazioni.Where(d => d.IdTestata == progressivola.Id).OrderBy(o => o.Rigo))
                                {

                                    // Only the row with Rigo 1 produces output. Other rows are
                                    // iterated but add nothing.
                                    if (riga.Rigo == 1)
                                    {
                                        // Registry page with an empty copy label and a null
                                        // header. It is followed by the template StampaCULA2016
                                        // builds from this row, called with the literal 2016 and
                                        // true. No duplex blank is added in this block.
                                        mp.AggiungiPdf(AnagraficaCU(string.Empty, ar, azstampa, null, percstampa));
                                        mp.AggiungiPdf(StampaCULA2016(2016, percstampa, riga, true).StreamPdf());
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Returned with whatever pages were appended, possibly none.
            return mp;
        }
    }
    #endregion
}
