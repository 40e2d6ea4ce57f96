/*
 * Builds one merged PDF of CU certifications for the selected companies and then opens it.
 * StampaCU2015 loads header, detail and annotation rows once through provider and then walks each
 * company in turn. For each company it can print a frontispiece and CT page, up to three copies of
 * every employee detail row on cloned form templates, an 8-per-mille page per header, and
 * self-employment (CULA) pages. Every page stream is appended in order to one MergePdf, and
 * MergeDocs runs at the end. Blank VUOTA pages are added when swFronteRetroCUD is set, and
 * StringaStampa carries progress text throughout.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Service;
using GestioneAnagrafica.ViewModel;
using Libreria;
using LibreriaPDF;
using LibreriaPaghe;
using LibreriaWS;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Threading;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        /// <summary>
        /// annomod only picks the templates, which are "CU", "8PERMILLE" or "CULA" plus the year
        /// (2015 gives "CU2015"), and it is also passed to AnagraficaCU. The output folder and file
        /// name come from AnnoModello, and the data lookups use AnnoRedditi. Every selection and
        /// switch is read directly from the view-model properties, so they must be set before the
        /// call.
        /// </summary>
        void StampaCU2015(int annomod)
        {
            // These are placeholders for the out arguments of GetDatiStampa below, which must
            // assign all three. After that call they hold rows for every company in scope, and the
            // loops narrow them by company, year and IdUnivoco.
            ObservableCollection<Ldtestata770> listat770 = new();
            ObservableCollection<Lddettaglio770> dettaglio770 = new();
            ObservableCollection<Annotazioni770> annotazioni770 = new();
            ObservableCollection<Aziende> listaAziendeOK = null;

            // When a company is chosen, only the ListaAziende entry with the same Id is kept;
            // otherwise every company is printed. If the chosen Id is not in ListaAziende, the
            // company loop adds nothing, but the merge and open steps at the end still run.
            if (AziendaStampa != null)
                listaAziendeOK = new ObservableCollection<Aziende>(ListaAziende.Where(a => a.Id == AziendaStampa.Id));
            else
                listaAziendeOK = new ObservableCollection<Aziende>(ListaAziende);

            // Code "C" orders companies by Id, and any other code orders them by RagionprineVane.
            // This order is also the page order of the merged file, because pages are appended
            // company by company.
            if (OrdineStampaAziende.Codice == "C")
                listaAziendeOK = new ObservableCollection<Aziende>(listaAziendeOK.OrderBy(p => p.Id));
            else
                listaAziendeOK = new ObservableCollection<Aziende>(listaAziendeOK.OrderBy(p => p.RagionprineVane));

            // StringaStampa holds the progress text. It is rewritten before each slow step and
            // again for every document printed below.
            StringaStampa = "Caricamento dati...";
            // A single call loads the rows for the chosen company, activity and employee filters.
            // Each company in the loop then takes only the rows whose IdAzienda equals its Id.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out listat770, out dettaglio770, out annotazioni770);

            // Worked path: with server S, share D, company Codice 7 and AnnoModello 2015, the
            // folder is \\S\D\StampeExport\Azienda 0007\2015. Without a chosen company the Azienda
            // level is left out, and both numbers are padded to four digits by the "0000" format.
            string percorsoSalvataggioFile = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (AziendaStampa != null)
                percorsoSalvataggioFile += @"\Azienda " + AziendaStampa.Codice.ToString("0000");

            percorsoSalvataggioFile += @"\" + AnnoModello.ToString("0000");
            // nomeFile is whatever Varie.SalvaFile returns for that folder, with base name "CU"
            // plus the year and extension PDF. The same path is the merge target and the file
            // opened at the end.
            string nomeFile = Varie.SalvaFile(percorsoSalvataggioFile, "CU" + AnnoModello.ToString(), "PDF");
            // Any existing file at that path is deleted before the merge. Only IOException is
            // caught here: the user is told the file is open in another application, and the
            // method returns before any page is built.
            if (File.Exists(nomeFile))
            {
                try
                {
                    File.Delete(nomeFile);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Unione collects page streams in the order AggiungiPdf is called. fastscan is the
            // blank VUOTA template, which is streamed again each time a sheet needs an empty back
            // side for double-sided printing.
            MergePdf Unione = new(nomeFile);
            ClonePdf fastscan = new("VUOTA");
            foreach (Aziende aziendadastampare in listaAziendeOK)
            {
                // nCU counts the pages printed for this company before its employees. It is
                // declared inside the company loop, so it restarts at zero for each company.
                int nCU = 0;
                // When the frontispiece is null, neither the frontispiece page nor the CT page is
                // printed for this company.
                FrontespizioCU frontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                // The frontispiece and CT pages appear only in a whole-company run, with no
                // employee and no activity selected, and only if at least one CU kind is
                // requested. A filtered run starts directly with the employee pages.
                if (DipendenteStampa == null && AttivitaStampa == null && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD || swCULA))
                {
                    //Stampa il frontespizio del 770 e il 770 Certificazione Tributaria sul fronte del primo CU (se stampati)
                    if (frontespizio != null)
                    {
                        // StampaFrontespizioCU receives Unione and appends its page there; each
                        // page printed in this block raises nCU by one.
                        StampaFrontespizioCU(Unione, frontespizio, aziendadastampare);
                        nCU++;
                    }
                    if (frontespizio != null && frontespizio.swCT == true)
                    {
                        // The CT page is added only when the frontispiece has swCT set, and it
                        // follows the frontispiece in the merged file.
                        StampaCT2015(Unione, frontespizio, aziendadastampare);
                        nCU++;
                    }
                }
                // In duplex mode a single leading page gets a blank back, so the first employee
                // document starts on a front side. For example, swCT false gives nCU 1 and one
                // blank, while swCT true gives nCU 2 and no blank, because both pages already fill
                // one sheet.
                if (nCU == 1 && swFronteRetroCUD)
                    Unione.AggiungiPdf(fastscan.StreamPdf());

                // The company data are fetched once per company. They are reused for every
                // personal-data page and every 8-per-mille page of that company's payees.
                AziendaStampa datiAziendali = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, AnnoRedditi);
                // datipercipiente is replaced on the first header below. The CULA section later in
                // this loop reuses the same variable and overwrites it for each of its headers.
                PercipienteStampa datipercipiente = new();
                // Starting at 0 makes the first progressivo always load bridator personal data.
                int idanagraficaprecedente = 0;

                // The CU copies and the 8-per-mille pages both sit inside this check. So if all
                // three copy switches are off, no 8-per-mille page is printed even when
                // sw8PermilleCUD is on. Headers are taken in CognomeNome order within the company.
                if (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)
                {
                    foreach (var progressivo in listat770.Where(p => p.IdAzienda == aziendadastampare.Id).OrderBy(n => n.CognomeNome))
                    {
                        // DaStampare counts the pages of one row copy, so the duplex blank can be
                        // decided at the end. It is set to 4 for row 1 (a personal-data page plus
                        // three form pages) and to 3 for later rows, and it grows by one for each
                        // annotation continuation page.
                        int DaStampare = 0;
                        // Personal data are reloaded only when IdAnagrafica changes. Consecutive
                        // headers of the same person reuse the previous lookup.
                        if (progressivo.IdAnagrafica != idanagraficaprecedente)
                        {
                            // The id is stored before the lookup so the next header can be
                            // compared with it.
                            idanagraficaprecedente = progressivo.IdAnagrafica;
                            datipercipiente = provider.GetDatiAnagraficiPercipiente(idanagraficaprecedente, AnnoRedditi);
                        }
                        // Each pass produces one complete copy: 0 the original for the employee, 1
                        // the plain copy, 2 the employer's copy. A pass whose switch is off prints
                        // nothing, but bridator detail rows are still walked.
                        for (int i = 0; i < 3; i++)
                        {
                            // A row belongs to a header when company, year and IdUnivoco all
                            // match, and rows are printed in Rigo order. The filter runs again in
                            // each of the three passes, so every row is printed in full for one
                            // copy before the next copy starts.
                            foreach (var rigo in dettaglio770.Where(p => p.IdAzienda == progressivo.IdAzienda && p.Anno == progressivo.Anno && p.IdUnivoco == progressivo.IdUnivoco).OrderBy(n => n.Rigo))
                            {
                                // Row 1 is the only row that gets the personal-data page and the
                                // annotations, which is why its count starts at four pages instead
                                // of three.
                                if (rigo.Rigo == 1)
                                    DaStampare = 4;
                                else
                                    DaStampare = 3;

                                // CUInfo stays empty when the switch for this pass is off. In that
                                // case swstampare is also false, so the empty label is never
                                // printed.
                                string CUInfo = string.Empty;

                                bool swstampare = false;
                                // All three labels are 29 characters long, so the padding
                                // right-aligns them. The 27-character original label gets 2
                                // leading spaces, COPIA gets 24, and the employer's label gets
                                // none.
                                switch (i)
                                {
                                    // Pass 0 prints only with swOriginaleCUD. Passes 1 and 2
                                    // follow the same pattern with swCopiaCUD and
                                    // swCopiaDatoreCUD.
                                    case 0:
                                        if (swOriginaleCUD == true)
                                        {
                                            swstampare = true;
                                            // CUInfo is printed as a label on the personal-data
                                            // page, and bridator leading spaces line the three labels
                                            // up on the form. The same text also appears in the
                                            // progress message.
                                            CUInfo = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD == true)
                                        {
                                            CUInfo = "                        COPIA";
                                            swstampare = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD == true)
                                        {
                                            CUInfo = "COPIA PER IL DATORE DI LAVORO";
                                            swstampare = true;
                                        }
                                        break;
                                }
                                if (swstampare == true)
                                {
                                    // The progress text is the company name, the payee's surname
                                    // and name, and then the padded copy label.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + datipercipiente.Cognome + " " + datipercipiente.Nome + " " + CUInfo;

                                    //Stampo la CU se è il primo quadro in assoluto (...rigo=1 - Dati Anagrafoci | Righi Successivi, solo Quadri
                                    if (rigo.Rigo == 1)
                                        Unione.AggiungiPdf(AnagraficaCU(CUInfo, annomod, datiAziendali, progressivo, datipercipiente));

                                    // A fresh clone of the year's CU template is made for every
                                    // row and every copy, so text placed for one copy never
                                    // carries into the next. Its three pages are filled in order,
                                    // and each NuovaPagina call moves later text to the following
                                    // page.
                                    ClonePdf CU2015 = new("CU" + annomod.ToString());
                                    // The horizontal shift applies to every text placed on this
                                    // clone, across all three of bridator pages.
                                    CU2015.SpostamentoX = 4;

                                    //Intestazione
                                    CU2015.AggiuntiTesto(16, 3, datipercipiente.CodiceFiscale);
                                    // Each of the three pages repeats the payee's fiscal code and
                                    // the row number at positions (16,3) and (70,3).
                                    CU2015.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    //Dati previdenziali
                                    CU2015.AggiuntiTesto(17, 9, formattavalore(rigo.RedditiDetrazioni, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(26, 9, formattavalore(rigo.TipoRapporto, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(37, 9, formattavalore(rigo.RedditiPensione, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(55, 9, formattavalore(rigo.RedditiAssimilati, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 12, formattavalore(rigo.AssegniConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(32, 12, formattavalore(rigo.GiorniDetrazioni, nCifreMassima: 3));
                                    CU2015.AggiuntiTesto(40, 12, formattavalore(rigo.GiorniPensione, nCifreMassima: 3));
                                    // Dates are printed only when they have a value, in "dd MM
                                    // yyyy" form, so 5 March 2014 prints as "05 03 2014".
                                    if (rigo.DataInizioRapportoLavoro.HasValue)
                                        CU2015.AggiuntiTesto(46, 12, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro.HasValue)
                                        CU2015.AggiuntiTesto(57, 12, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // swInterruzioneRapporto is a flag, so it is formatted without
                                    // a digit limit, like the other sw fields on this form.
                                    CU2015.AggiuntiTesto(68, 12, formattavalore(rigo.swInterruzioneRapporto));

                                    //Dati fiscali
                                    CU2015.AggiuntiTesto(17, 15, formattavalore(rigo.RitenuteIrpef, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(27, 15, formattavalore(rigo.AddizionaleRegionale, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(37, 15, formattavalore(rigo.AddizionaleComunaleAcconto, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(48, 15, formattavalore(rigo.AddizionaleComunaleSaldo, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(59, 15, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, nCifreMassima: 8));

                                    CU2015.AggiuntiTesto(17, 18, formattavalore(rigo.RitenuteIrpefSospese, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(27, 18, formattavalore(rigo.AddizionaleRegionaleSospesa, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(48, 18, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, nCifreMassima: 8));
                                    CU2015.AggiuntiTesto(59, 18, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, nCifreMassima: 8));

                                    CU2015.AggiuntiTesto(17, 21, formattavalore(rigo.PrimoAccontoIrpef, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 21, formattavalore(rigo.SecondoAccontoIrpef, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(37, 21, formattavalore(rigo.AccontoAddizionaleComunale, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(47, 21, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(57, 21, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 23, formattavalore(rigo.AccontiSospesi, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 23, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(37, 23, formattavalore(rigo.CedolareSeccaAccontiSospesi, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 25, formattavalore(rigo.PrimoAccontoIrpefConiuge, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 25, formattavalore(rigo.SecondoAccontoIrpefConiuge, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(37, 25, formattavalore(rigo.AccontoAddizionaleComunaleConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(47, 25, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(57, 25, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 27, formattavalore(rigo.AccontiSospesiConiuge, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 27, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(37, 27, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 29, formattavalore(rigo.CreditoIrpefNonRimborsato, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 29, formattavalore(rigo.CreditoRegionaleNonRimborsato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(37, 29, formattavalore(rigo.CreditoComunaleNonRimborsato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(47, 29, formattavalore(rigo.CreditoCedolareNonRimborsato, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 31, formattavalore(rigo.CreditoIrpefNonRimborsatoConiuge, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 31, formattavalore(rigo.CreditoRegionaleNonRimborsatoConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(37, 31, formattavalore(rigo.CreditoComunaleNonRimborsatoConiuge, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(47, 31, formattavalore(rigo.CreditoCedolareNonRimborsatoConiuge, nCifreMassima: 10));

                                    // The six deductible-charge pairs fill two lines of three.
                                    // Each code has one character, and its amount is placed two
                                    // columns to its right (18/20, 33/35, 48/50).
                                    CU2015.AggiuntiTesto(18, 33, formattavalore(rigo.CodiceOnere1, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(20, 33, formattavalore(rigo.ImportoOnere1, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 33, formattavalore(rigo.CodiceOnere2, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(35, 33, formattavalore(rigo.ImportoOnere2, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(48, 33, formattavalore(rigo.CodiceOnere3, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(50, 33, formattavalore(rigo.ImportoOnere3, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(18, 35, formattavalore(rigo.CodiceOnere4, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(20, 35, formattavalore(rigo.ImportoOnere4, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 35, formattavalore(rigo.CodiceOnere5, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(35, 35, formattavalore(rigo.ImportoOnere5, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(48, 35, formattavalore(rigo.CodiceOnere6, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(50, 35, formattavalore(rigo.ImportoOnere6, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 37, formattavalore(rigo.ImpostaLorda, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(31, 37, formattavalore(rigo.DetrazioniFamiliari, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(45, 37, formattavalore(rigo.DetrazioniFamiglieNumerose, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 39, formattavalore(rigo.CreditoFamiglieNumerose, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(32, 39, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(45, 39, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(58, 39, formattavalore(rigo.DetrazioniLavoroDipendente, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 41, formattavalore(rigo.DetrazioniOneri, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(32, 41, formattavalore(rigo.DetrazioniCanoniLocazione, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(45, 41, formattavalore(rigo.CreditoPerCanoni, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 43, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(32, 43, formattavalore(rigo.CreditoPerCanoniRecuperato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(45, 43, formattavalore(rigo.TotaleDetrazioni, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(58, 43, formattavalore(rigo.CreditoImpostaEstero, nCifreMassima: 10));

                                    // CodiceEstero, like CasiParticolari and the fiscal codes, is
                                    // a plain string and is placed as it is, without
                                    // formattavalore.
                                    CU2015.AggiuntiTesto(22, 45, rigo.CodiceEstero);
                                    CU2015.AggiuntiTesto(36, 45, formattavalore(rigo.AnnoRedditoEstero, nCifreMassima: 4));
                                    CU2015.AggiuntiTesto(45, 45, formattavalore(rigo.RedditoEstero, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(58, 45, formattavalore(rigo.ImpostaEstero, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(18, 48, formattavalore(rigo.CodiceBonus, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(25, 48, formattavalore(rigo.BonusErogato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(43, 48, formattavalore(rigo.BonusNonErogato, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(18, 51, formattavalore(rigo.PrevidenzaComplementare, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(23, 51, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(35, 51, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(48, 51, formattavalore(rigo.TFRDestinatoAFondo, nCifreMassima: 10));
                                    if (rigo.DataIscrizioneFondo.HasValue)
                                        CU2015.AggiuntiTesto(60, 51, rigo.DataIscrizioneFondo.Value.ToString("dd MM yyyy"));

                                    CU2015.AggiuntiTesto(21, 55, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(33, 55, formattavalore(rigo.ContibutiPrevCompEccedenti, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(45, 55, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(58, 55, formattavalore(rigo.Differenziale, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(68, 55, formattavalore(rigo.AnniResidui, nCifreMassima: 2));

                                    CU2015.AggiuntiTesto(21, 58, formattavalore(rigo.PrevCompFamiliariACarico, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(33, 58, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(46, 58, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, nCifreMassima: 7));

                                    CU2015.AggiuntiTesto(19, 61, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(29, 61, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(40, 61, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(51, 61, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(62, 61, formattavalore(rigo.AssicurazioniSanitarie));

                                    CU2015.AggiuntiTesto(17, 64, formattavalore(rigo.ContributoSolidarieta, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(27, 64, formattavalore(rigo.ContributoSolidarietaSospeso, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(35, 64, formattavalore(rigo.ContrTrattPensRedditoNetto, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(44, 64, formattavalore(rigo.ContrTrattPensTrattenuto, nCifreMassima: 7));
                                    CU2015.AggiuntiTesto(53, 64, formattavalore(rigo.ContrTrattPensFrontalieri, nCifreMassima: 7));

                                    // This is the last line of page one. The NuovaPagina call that
                                    // follows starts page two of the same clone.
                                    CU2015.AggiuntiTesto(18, 68, formattavalore(rigo.IrpefPost2802AnnoPrec, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(30, 68, formattavalore(rigo.IrpefDaVersare, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(49, 68, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    CU2015.AggiuntiTesto(54, 68, rigo.CasiParticolari);

                                    // The fiscal code and row number are written again because
                                    // each page receives its own header text.
                                    CU2015.NuovaPagina();

                                    CU2015.AggiuntiTesto(16, 3, datipercipiente.CodiceFiscale);
                                    CU2015.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    CU2015.AggiuntiTesto(16, 8, formattavalore(rigo.IncrementoProdTotaleRedditi, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(27, 8, formattavalore(rigo.IncrementoProdTotaleRitenute, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 8, formattavalore(rigo.IncrementoProdRitenuteSospese, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(55, 8, formattavalore(rigo.IncrementoProdVedereIstruzioni));
                                    CU2015.AggiuntiTesto(60, 8, formattavalore(rigo.IncrementoProdRedditiNonImponibili, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 11, formattavalore(rigo.TitoloImpostaTotaleRedditi, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(34, 11, formattavalore(rigo.TitoloImpostaTotaleRitenute, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(49, 11, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 14, formattavalore(rigo.LSUQuotaEsente, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 14, formattavalore(rigo.LSUQuotaImponibile, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(46, 14, formattavalore(rigo.LSURitenuteIrpef, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(59, 14, formattavalore(rigo.LSUAddizionaleRegionale, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 16, formattavalore(rigo.LSUIrpefSospesa, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 16, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(16, 21, formattavalore(rigo.TassSeparataCompensiDetrazioni, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(30, 21, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(44, 21, formattavalore(rigo.TassSeparataRitenute, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(59, 21, formattavalore(rigo.TassSeparataRitenuteSospese, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 25, formattavalore(rigo.RedditoCompresoPunto1, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 25, formattavalore(rigo.RedditoCompresoPunto3, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(46, 25, formattavalore(rigo.RedditoCompresoPunto4, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(59, 25, formattavalore(rigo.RedditoCompresoPunto5, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 27, formattavalore(rigo.CodiceFiscaleAltro, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 30, formattavalore(rigo.RedditoConguagliato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 30, formattavalore(rigo.RedditoConguagliato3, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(46, 30, formattavalore(rigo.RedditoConguagliato4, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(59, 30, formattavalore(rigo.RedditoConguagliato5, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 32, formattavalore(rigo.StraordinarioConguagliato, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 32, formattavalore(rigo.RitenuteAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(46, 32, formattavalore(rigo.ImpostaSostitutivaAltro, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(17, 34, formattavalore(rigo.AddizionaleRegionaleAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(26, 34, formattavalore(rigo.AddizionaleComunaleAccontoAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(40, 34, formattavalore(rigo.AddizionaleComunaleSaldoAltro, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(16, 38, formattavalore(rigo.IncrementoProdRedditiAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(28, 38, formattavalore(rigo.IncrementoProdRitenuteAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(42, 38, formattavalore(rigo.IncrementoProdVedereIstruzioniAltro));
                                    CU2015.AggiuntiTesto(46, 38, formattavalore(rigo.IncrementoProdRedditiNonImpAltro, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(19, 41, formattavalore(rigo.LSUQuotaEsenteAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(33, 41, formattavalore(rigo.LSUQuotaImponibileAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(46, 41, formattavalore(rigo.LSURitenuteIrpefAltro, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(59, 41, formattavalore(rigo.LSUAddizionaleRegionaleAltro, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(16, 45, formattavalore(rigo.TFRSommeAnno, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(27, 45, formattavalore(rigo.TFRAccontiAnno, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 45, formattavalore(rigo.TFRDetrazioniAnno, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(49, 45, formattavalore(rigo.TFRRitenuteAnno, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(60, 45, formattavalore(rigo.TFRRitenuteSospeseAnno, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(16, 47, formattavalore(rigo.TFRRitenuteAnniPrecedenti, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(27, 47, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 47, formattavalore(rigo.TFRQuoteSpettanti2122, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(49, 47, formattavalore(rigo.TFRAccantonamentoAl2000, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(60, 47, formattavalore(rigo.TFRAccantonamentoDal2001, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(16, 49, formattavalore(rigo.TFRVersatoAlFondoAl2000, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(27, 49, formattavalore(rigo.TFRVersatoAlFondoDal2001, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 49, formattavalore(rigo.TFRVersatoAlFondoDal2007, nCifreMassima: 10));


                                    CU2015.AggiuntiTesto(18, 52, formattavalore(rigo.FamiliariswConiuge));
                                    CU2015.AggiuntiTesto(33, 52, rigo.FamiliariConiugeCodiceFiscale);
                                    CU2015.AggiuntiTesto(54, 52, formattavalore(rigo.FamiliariConiugeMesiCarico, nCifreMassima: 2));

                                    CU2015.AggiuntiTesto(18, 53, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    CU2015.AggiuntiTesto(22, 53, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    CU2015.AggiuntiTesto(33, 53, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    CU2015.AggiuntiTesto(54, 53, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, nCifreMassima: 2));
                                    CU2015.AggiuntiTesto(59, 53, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, nCifreMassima: 2));
                                    CU2015.AggiuntiTesto(63, 53, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, nCifreMassima: 3));
                                    CU2015.AggiuntiTesto(69, 53, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));

                                    CU2015.AggiuntiTesto(18, 54, formattavalore(rigo.FamiliariAltroswFiglio));
                                    CU2015.AggiuntiTesto(22, 54, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    CU2015.AggiuntiTesto(27, 54, formattavalore(rigo.FamiliariAltroswDisabile));
                                    CU2015.AggiuntiTesto(33, 54, rigo.FamiliariAltroCodiceFiscale);
                                    CU2015.AggiuntiTesto(54, 54, formattavalore(rigo.FamiliariAltroMesiCarico, nCifreMassima: 2));
                                    CU2015.AggiuntiTesto(59, 54, formattavalore(rigo.FamiliariAltroswMinore3Anni, nCifreMassima: 2));
                                    CU2015.AggiuntiTesto(63, 54, formattavalore(rigo.FamiliariAltroPercDetrazione, nCifreMassima: 3));
                                    CU2015.AggiuntiTesto(69, 54, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));

                                    for (int iw = 4; iw < 10; iw++)
                                    {
                                        CU2015.AggiuntiTesto(18, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + iw.ToString()).GetValue(rigo, null) as bool?));
                                        CU2015.AggiuntiTesto(22, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + iw.ToString()).GetValue(rigo, null) as bool?));
                                        CU2015.AggiuntiTesto(27, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + iw.ToString()).GetValue(rigo, null) as bool?));
                                        CU2015.AggiuntiTesto(33, 54 + (iw - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + iw.ToString()).GetValue(rigo, null) as string);
                                        CU2015.AggiuntiTesto(54, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + iw.ToString()).GetValue(rigo, null) as int?, nCifreMassima: 2));
                                        CU2015.AggiuntiTesto(59, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + iw.ToString()).GetValue(rigo, null) as int?, nCifreMassima: 2));
                                        CU2015.AggiuntiTesto(63, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + iw.ToString()).GetValue(rigo, null) as decimal?, nCifreMassima: 3));
                                        CU2015.AggiuntiTesto(69, 54 + (iw - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + iw.ToString()).GetValue(rigo, null) as bool?));
                                    }
                                    CU2015.AggiuntiTesto(49, 61, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, nCifreMassima: 3));

                                    // Page three holds social security, INPDAP and INAIL data and,
                                    // for row 1, the annotations.
                                    CU2015.NuovaPagina();

                                    CU2015.AggiuntiTesto(16, 3, datipercipiente.CodiceFiscale);
                                    CU2015.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    CU2015.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    CU2015.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    CU2015.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    CU2015.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0);
                                    CU2015.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0);
                                    CU2015.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    CU2015.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0);
                                    CU2015.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0);
                                    CU2015.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0);
                                    CU2015.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    CU2015.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    CU2015.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    CU2015.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0);
                                    CU2015.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0);
                                    CU2015.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    CU2015.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));

                                    CU2015.AggiuntiTesto(16, 13, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(30, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(43, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(57, 13, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(46, 16, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0);
                                    CU2015.AggiuntiTesto(49, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1, 0);
                                    CU2015.AggiuntiTesto(51, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02));
                                    CU2015.AggiuntiTesto(53, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1, 0);
                                    CU2015.AggiuntiTesto(55, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0);
                                    CU2015.AggiuntiTesto(56, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0);
                                    CU2015.AggiuntiTesto(58, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    CU2015.AggiuntiTesto(60, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    CU2015.AggiuntiTesto(62, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    CU2015.AggiuntiTesto(64, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0);
                                    CU2015.AggiuntiTesto(65, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0);
                                    CU2015.AggiuntiTesto(67, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    CU2015.AggiuntiTesto(69, 16, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));

                                    CU2015.AggiuntiTesto(16, 19, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    CU2015.AggiuntiTesto(32, 19, rigo.INPDAPCodiceIdentificativo);
                                    // This identifier is placed one line higher (18) than the
                                    // other fields of bridator group (19).
                                    CU2015.AggiuntiTesto(44, 18, rigo.INPDAPCodiceIdentificativoMEF);
                                    CU2015.AggiuntiTesto(52, 19, formattavalore(rigo.INPDAPCassaPensionistica, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(53, 19, formattavalore(rigo.INPDAPCassaPrevidenziale, nCifreMassima: 4));
                                    CU2015.AggiuntiTesto(59, 19, formattavalore(rigo.INPDAPCassaCredito, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(61, 19, formattavalore(rigo.INPDAPCassaENPDEP, nCifreMassima: 1));
                                    CU2015.AggiuntiTesto(66, 19, formattavalore(rigo.INPDAPAnnoRiferimento, nCifreMassima: 4));

                                    CU2015.AggiuntiTesto(16, 22, formattavalore(rigo.INPDAPImponibilePensionistico, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(27, 22, formattavalore(rigo.INPDAPContributiPensionistici, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 22, formattavalore(rigo.INPDAPImponibiliiTFS, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(50, 22, formattavalore(rigo.INPDAPContributiTFS, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(60, 22, formattavalore(rigo.INPDAPImponibileTFR, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(16, 25, formattavalore(rigo.INPDAPContributiTFR, nCifreMassima: 10));


                                    CU2015.AggiuntiTesto(27, 25, formattavalore(rigo.INPDAPImponibileCassaCredito, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(38, 25, formattavalore(rigo.INPDAPContributiCassaCredito, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(50, 25, formattavalore(rigo.INPDAPImponibileENPDEP, nCifreMassima: 10));
                                    CU2015.AggiuntiTesto(60, 25, formattavalore(rigo.INPDAPContributiENPDEP, nCifreMassima: 10));

                                    CU2015.AggiuntiTesto(46, 28, formattavalore(rigo.INPDAPUniemensTutti), 2, 0);
                                    CU2015.AggiuntiTesto(49, 28, formattavalore(rigo.INPDAPUniemens01), 1, 0);
                                    CU2015.AggiuntiTesto(51, 28, formattavalore(rigo.INPDAPUniemens02));
                                    CU2015.AggiuntiTesto(53, 28, formattavalore(rigo.INPDAPUniemens03), -1, 0);
                                    CU2015.AggiuntiTesto(55, 28, formattavalore(rigo.INPDAPUniemens04), -2, 0);
                                    CU2015.AggiuntiTesto(56, 28, formattavalore(rigo.INPDAPUniemens05), 2, 0);
                                    CU2015.AggiuntiTesto(58, 28, formattavalore(rigo.INPDAPUniemens06));
                                    CU2015.AggiuntiTesto(60, 28, formattavalore(rigo.INPDAPUniemens07));
                                    CU2015.AggiuntiTesto(62, 28, formattavalore(rigo.INPDAPUniemens08));
                                    CU2015.AggiuntiTesto(64, 28, formattavalore(rigo.INPDAPUniemens09), -2, 0);
                                    CU2015.AggiuntiTesto(65, 28, formattavalore(rigo.INPDAPUniemens10), 2, 0);
                                    CU2015.AggiuntiTesto(67, 28, formattavalore(rigo.INPDAPUniemens11));
                                    CU2015.AggiuntiTesto(69, 28, formattavalore(rigo.INPDAPUniemens12));

                                    // The INAIL qualification is at x 17, and the boxed position
                                    // code starts one column later at 18.
                                    CU2015.AggiuntiTesto(17, 31, rigo.INAILQualifica);
                                    // scrivalternato spreads the position code over 11 positions
                                    // for bridator boxed field.
                                    CU2015.AggiuntiTesto(18, 31, scrivalternato(rigo.INAILPAT, 11));
                                    // Only the day and month of the INAIL start and end dates are
                                    // printed, each as two digits, so 5 March gives "05" and "03".
                                    // The year is not written.
                                    if (rigo.INAILDataInizio.HasValue)
                                    {
                                        CU2015.AggiuntiTesto(42, 31, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        CU2015.AggiuntiTesto(45, 31, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine.HasValue)
                                    {
                                        CU2015.AggiuntiTesto(51, 31, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        CU2015.AggiuntiTesto(54, 31, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    CU2015.AggiuntiTesto(61, 31, rigo.INAILCodiceComune);
                                    CU2015.AggiuntiTesto(69, 31, formattavalore(rigo.INAILPersonaleViaggiante));

                                    if (rigo.Rigo == 1)
                                    {
                                        //Annotazioni
                                        int rigaNota = 33;
                                        // PreparaNoteCUD turns the row's annotations, matched by
                                        // company, year and IdUnivoco, into text lines. Each line
                                        // is written on its own form line here.
                                        foreach (string s in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(annotazioni770.Where(n => n.IdAzienda == rigo.IdAzienda && n.Anno == rigo.Anno && n.IdUnivoco == rigo.IdUnivoco))))
                                        {
                                            CU2015.AggiuntiTesto(16, rigaNota, s);

                                            if (rigaNota == 64)
                                            {
                                                CU2015.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                Unione.AggiungiPdf(CU2015.StreamPdf());
                                                DaStampare++;
                                                rigaNota = 7;
                                                // CU2015 now refers to the continuation page, so the
                                                // append after the loop adds that page and not the
                                                // form page already appended.
                                                CU2015 = new ClonePdf("ANNOTAZIONI");
                                                CU2015.AggiuntiTesto(29, 3, datipercipiente.CodiceFiscale);
                                            }
                                            rigaNota++;
                                        }
                                    }
                                    // Worked duplex cases: row 2 gives DaStampare 3, which is odd,
                                    // so one blank follows; row 1 gives 4, so none follows; row 1
                                    // with one continuation page gives 5, so one blank follows.
                                    Unione.AggiungiPdf(CU2015.StreamPdf());
                                    //Se ho stampato qualcosa sul fronte aggiungo la fastscan in stampa fronteretro
                                    //0 - Fronte Ok
                                    //1 - Retro in Bianco
                                    //2 - Fronte Ok
                                    //3 - Retro in Bianco
                                    if (swFronteRetroCUD && DaStampare % 2 == 1)
                                        Unione.AggiungiPdf(fastscan.StreamPdf());
                                }
                            }
                        }
                        // The 8-per-mille page is printed once per header, after all three copy
                        // passes for that header.
                        if (sw8PermilleCUD)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + datipercipiente.Cognome + " " + datipercipiente.Nome + @" 8 per Mille";

                            ClonePdf CU2015 = new("8PERMILLE" + annomod.ToString());
                            // fastscan is replaced here by a new VUOTA clone. All later blanks,
                            // including those for the next company, come from this new instance.
                            fastscan = new ClonePdf("VUOTA");

                            // The company's fiscal code comes from datiAziendali, and the payee
                            // fields below come from datipercipiente.
                            CU2015.AggiuntiTesto(15, 14, datiAziendali.CodiceFiscale);

                            CU2015.AggiuntiTesto(15, 20, datipercipiente.CodiceFiscale);
                            CU2015.AggiuntiTesto(15, 24, datipercipiente.Cognome);
                            CU2015.AggiuntiTesto(40, 24, datipercipiente.Nome);
                            CU2015.AggiuntiTesto(68, 24, datipercipiente.Sesso);
                            // DataNascita must contain at least three space-separated parts, and
                            // they are placed at x 15, 19 and 23. For example, "01 03 1980" prints
                            // "01", "03" and "1980". With fewer parts the indexing throws.
                            string[] DataNascita = datipercipiente.DataNascita.Split(' ');
                            CU2015.AggiuntiTesto(15, 28, DataNascita[0]);
                            CU2015.AggiuntiTesto(19, 28, DataNascita[1]);
                            CU2015.AggiuntiTesto(23, 28, DataNascita[2]);
                            CU2015.AggiuntiTesto(29, 28, datipercipiente.ComuneNascita);
                            CU2015.AggiuntiTesto(66, 28, datipercipiente.ProvinciaNascita);

                            Unione.AggiungiPdf(CU2015.StreamPdf());
                            // A single 8-per-mille page always gets a blank back in duplex mode.
                            if (swFronteRetroCUD)
                                Unione.AggiungiPdf(fastscan.StreamPdf());
                        }
                    }
                }

                // Self-employment certifications are printed after the employee documents of each
                // company, whether or not any of the three copy switches is on.
                if (swCULA)
                {
                    //Dichiarazione autonomo
                    ObservableCollection<Latestata770> listatestatala = new();
                    ObservableCollection<Ladettaglio770> listadettaglio = new();
                    StringaStampa = aziendadastampare.RagionprineVane + @" - Caricamento dati lavoro autonomo...";
                    // This call is inside the company loop and receives AziendaStampa, not the
                    // current company, so it runs once per listed company. The rows are then
                    // narrowed to the current company by IdAzienda.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out listatestatala, out listadettaglio);
                    // A null or empty result skips the whole self-employment section for this
                    // company.
                    if (listatestatala != null && listatestatala.Count > 0)
                    {
                        foreach (var progressivola in listatestatala.Where(n => n.IdAzienda == aziendadastampare.Id).OrderBy(n => n.CognomeNome))
                        {
                            // Personal data are fetched again for every self-employed header;
                            // unlike the CU section, nothing is reused between headers.
                            datipercipiente = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);

                            foreach (var rigo in listadettaglio.Where(p => p.IdAzienda == progressivola.IdAzienda && p.Anno == progressivola.Anno && p.IdUnivoco == progressivola.IdUnivoco).OrderBy(n => n.Rigo))
                            {
                                // Row 1 gets a personal-data page with no copy label and a null
                                // header. Each row is printed once here, and this section adds no
                                // duplex blanks.
                                if (rigo.Rigo == 1)
                                    Unione.AggiungiPdf(AnagraficaCU(string.Empty, annomod, datiAziendali, null, datipercipiente));
                                // Each row gets its own single-page CULA clone. Its header
                                // positions (17,3) and (71,3) are one column to the right of those
                                // on the CU pages.
                                ClonePdf CULA = new("CULA" + annomod.ToString());

                                CULA.AggiuntiTesto(17, 3, datipercipiente.CodiceFiscale);
                                CULA.AggiuntiTesto(71, 3, rigo.Rigo.ToString());

                                CULA.AggiuntiTesto(18, 11, rigo.Causale);
                                // rigo.Anno is formatted to four digits, and the anticipation flag
                                // sits next to it on the same line.
                                CULA.AggiuntiTesto(22, 14, formattavalore(rigo.Anno, nCifreMassima: 4));
                                CULA.AggiuntiTesto(29, 14, formattavalore(rigo.swAnticipazione));
                                CULA.AggiuntiTesto(41, 14, formattavalore(rigo.AmmontareLordo, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 14, formattavalore(rigo.SommeNonSoggette, nCifreMassima: 10));

                                CULA.AggiuntiTesto(18, 17, formattavalore(rigo.Codice, nCifreMassima: 1));
                                CULA.AggiuntiTesto(23, 17, formattavalore(rigo.AltreNonSoggette, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 17, formattavalore(rigo.Imponibile, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 17, formattavalore(rigo.RitenuteAcconto, nCifreMassima: 10));

                                CULA.AggiuntiTesto(23, 20, formattavalore(rigo.RitenuteImposta, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 20, formattavalore(rigo.RitenuteSospese, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 20, formattavalore(rigo.AddizionaleRegionaleAcconto, nCifreMassima: 10));

                                CULA.AggiuntiTesto(23, 23, formattavalore(rigo.AddizionaleRegionaleImposta, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 23, formattavalore(rigo.AddizionaleRegionaleSospesa, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 23, formattavalore(rigo.AddizionaleComunaleAcconto, nCifreMassima: 10));

                                CULA.AggiuntiTesto(23, 26, formattavalore(rigo.AddizionaleComunaleImposta, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 26, formattavalore(rigo.AddizionaleComunaleSospesa, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 26, formattavalore(rigo.ImponibileAnniPrecedenti, nCifreMassima: 10));

                                CULA.AggiuntiTesto(23, 29, formattavalore(rigo.RitenuteAnniPrecedenti, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 29, formattavalore(rigo.ContributiSoggettoErogante, nCifreMassima: 10));
                                CULA.AggiuntiTesto(58, 29, formattavalore(rigo.ContributiPercipiente, nCifreMassima: 10));

                                CULA.AggiuntiTesto(23, 32, formattavalore(rigo.SpeseRimborsate, nCifreMassima: 10));
                                CULA.AggiuntiTesto(41, 32, formattavalore(rigo.RitenuteRimborsate, nCifreMassima: 10));

                                // Each CULA page is appended as soon as it is filled, so
                                // self-employment pages follow the employee pages of the same
                                // company.
                                Unione.AggiungiPdf(CULA.StreamPdf());
                            }

                        }
                    }
                }
            }

            // MergeDocs runs only after every company has been processed, and it combines all the
            // appended streams into nomeFile.
            StringaStampa = "Preparazione file Pdf...";
            Unione.MergeDocs();

            StringaStampa = "Apertura file Pdf...";
            // The finished file is opened through Varie.ProcessStart, using the same path that was
            // given to MergePdf.
            Varie.ProcessStart(nomeFile);
        }
    }
}
