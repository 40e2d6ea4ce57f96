/*
 * Builds one PDF of annual income certification forms for the selected companies, workers and
 * income year, and then opens it. provider.GetDatiStampa returns three flat collections: header
 * records (one per progressivo), detail rows and notes. The method groups them by company, then by
 * worker inside a company, then by row inside a progressivo. For each enabled copy and each
 * accepted row, it fills a three-page form template by writing text at column and row positions,
 * adds note continuation pages when needed, and appends each finished page set to a single
 * MergePdf in print order. Optional blank pages and an optional allocation form follow, and
 * MergeDocs must run after every page has been appended and before the file is opened.
 */
using System;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using Libreria;
using Microsoft.Win32;
using System.Data;
using System.IO;
using LibreriaPaghe;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// annomod selects the template versions ("CUD" and "8PERMILLE" followed by its value). The
        /// folder and file name use AnnoModello, and the data query uses AnnoRedditi, so the three
        /// years come from different members. The method returns early, with no PDF produced, when
        /// SalvaFile returns null or when an existing file can't be deleted.
        /// </summary>
        private void StampaCud2014(int annomod)
        {
            // These hold the header records (one per progressivo, carrying IdAzienda and
            // IdAnagrafica), the detail rows and the notes. All three are replaced by the out
            // arguments of GetDatiStampa below.
            ObservableCollection<Ldtestata770> DatiDS = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> DatiDD = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> DatiAnnotaz = new ObservableCollection<Annotazioni770>();
            ObservableCollection<Aziende> AziendeDaStampare = null;
            // A selected company narrows the list to entries with its Codice. With no selection,
            // every company in ListaAziende is included. The same null test also decides the
            // output folder further down.
            if (AziendaStampa != null)
                AziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende.Where(i => i.Codice == AziendaStampa.Codice));
            else
                AziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende);
            // Only the code "C" sorts by company code. Any other value sorts by business name.
            // This order becomes the order of companies inside the merged PDF.
            if (OrdineStampaAziende.Codice == "C")
                AziendeDaStampare = new ObservableCollection<Aziende>(AziendeDaStampare.OrderBy(i => i.Codice));
            else
                AziendeDaStampare = new ObservableCollection<Aziende>(AziendeDaStampare.OrderBy(i => i.RagionprineVane));

            // StringaStampa is the progress text shown while the method runs. It is rewritten
            // before each long step and again for every page set.
            StringaStampa = "Caricamento dati...";
            // The company, activity and employee filters are passed as they are. The company list
            // built above therefore only decides order and grouping, and a listed company with no
            // header records produces no pages.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out DatiDS, out DatiDD, out DatiAnnotaz);
            // Prima inizializziamo il PDF
            string PathReports = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            // A single company with Codice 42 adds the folder "Azienda 0042". When all companies
            // are printed, the year folder sits directly under StampeExport.
            if (AziendaStampa != null)
                PathReports += @"\Azienda " + AziendaStampa.Codice.ToString("0000");
            // Both the year folder and the suggested file name ("CUD" followed by the year) come
            // from AnnoModello, written as four digits in the folder.
            PathReports += @"\" + AnnoModello.ToString("0000");
            string nomefilepdf = Varie.SalvaFile(PathReports, "CUD" + AnnoModello.ToString(), "PDF");
            // A null name from SalvaFile ends the method before any file is touched.
            if (nomefilepdf == null)
                return;
            // An existing file is deleted first so the merge starts from an empty target. Only
            // IOException is caught: it shows the file-in-use message and stops the run. Other
            // exceptions from Delete are not caught here.
            if (File.Exists(nomefilepdf))
            {
                try
                {
                    File.Delete(nomefilepdf);
                }
                catch (System.IO.IOException)
                {
                    System.Windows.MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Page streams are collected through AggiungiPdf in call order. Nothing is combined
            // until MergeDocs at the end, so the page order in the file is exactly the order of
            // the AggiungiPdf calls below.
            MergePdf pdf = new LibreriaPDF.MergePdf(nomefilepdf);
            // Inside each company, pages are grouped by worker id, then by copy slot, then by row.
            foreach (Aziende aziendadastampare in AziendeDaStampare)
            {
                // Employer data is read once per company and shared by all of bridator employees.
                AziendaStampa pAziendaSpecificata = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // The worker record starts empty and saveIdAnagrafica starts at 0, and both are
                // reset for each company. A header whose IdAnagrafica is 0 therefore never
                // triggers a load and prints with this empty record.
                PercipienteStampa pPercipienteSpecificato = new PercipienteStampa();
                int saveIdAnagrafica = 0;
                // Each DatiDS record is one progressivo of the company. Bridator detail rows are
                // matched by Progressivo, and bridator notes are matched the same way.
                foreach (var progressivo in DatiDS.Where(i => i.IdAzienda == aziendadastampare.Id).OrderBy(i => i.IdAnagrafica))
                {
                    // Headers are sorted by IdAnagrafica, so all progressivi of one worker are
                    // adjacent and the worker is loaded once per run of equal ids. For example,
                    // ids 5, 5, 8 cause two loads.
                    if (progressivo.IdAnagrafica != saveIdAnagrafica)
                    {
                        saveIdAnagrafica = progressivo.IdAnagrafica;
                        pPercipienteSpecificato = provider.GetDatiAnagraficiPercipiente(saveIdAnagrafica, AnnoRedditi);
                    }
                    // Three copy slots: 0 is the employee original, 1 is the plain copy and 2 is
                    // the employer copy. Each slot prints only if bridator switch is on. The copy loop
                    // is outside the row loop, so all rows of the original come before all rows of
                    // each copy.
                    for (int copiasucomodo = 0; copiasucomodo < 3; copiasucomodo++)
                    {
                        // Detail rows are filtered by Progressivo alone and sorted by Rigo. Each
                        // accepted row produces a complete page set of its own for every enabled
                        // copy.
                        foreach (var rigo in DatiDD.Where(i => i.Progressivo == progressivo.Progressivo).OrderBy(i => i.Rigo))
                        {
                            // tipo starts at 3, matching the first page plus the two NuovaPagina
                            // calls. It rises by one for each note continuation page, and its
                            // parity decides the duplex blank page. It is reset for every row and
                            // copy.
                            int tipo = 3;
                            // This stays empty when the slot is off, but in that case nothing is
                            // printed because optionstampa stays false.
                            string sostituisciContribuente = String.Empty;
                            bool optionstampa = false;
                            switch (copiasucomodo)
                            {
                                case 0:
                                    if (swOriginaleCUD)
                                    {
                                        optionstampa = true;
                                        sostituisciContribuente = "  ORIGINALE PER IL DIPENDENTE";
                                    }
                                    break;
                                case 1:
                                    if (swCopiaCUD)
                                    {
                                        // All three labels are 29 characters long; this one
                                        // reaches that length through 24 leading spaces before
                                        // COPIA.
                                        sostituisciContribuente = "                        COPIA";
                                        optionstampa = true;
                                    }
                                    break;
                                case 2:
                                    if (swCopiaDatoreCUD)
                                    {
                                        sostituisciContribuente = "COPIA PER IL DATORE DI LAVORO";
                                        optionstampa = true;
                                    }
                                    break;
                            }
                            // A row is printed only when bridator copy slot is enabled and dastampare
                            // accepts the row.
                            if (optionstampa == true && dastampare(rigo) == true) 
                            {
                                // The progress text shows the company name, the worker's surname
                                // and name, and the copy label.
                                StringaStampa = aziendadastampare.RagionprineVane + " | " + pPercipienteSpecificato.Cognome + " " + pPercipienteSpecificato.Nome + " " + sostituisciContribuente;
                                // Stampa Del CUD
                                LibreriaPDF.ClonePdf ReportCUD = new LibreriaPDF.ClonePdf("CUD" + annomod.ToString());
                                // A blank page stream is created for every printed row but
                                // appended only in duplex mode when tipo is odd.
                                LibreriaPDF.ClonePdf blank = new LibreriaPDF.ClonePdf("VUOTA");
                                // SpostamentoX is set only on the form template. The blank,
                                // ANNOTAZIONI and allocation templates are used without setting
                                // it.
                                ReportCUD.SpostamentoX= 4;
                                // AggiuntiTesto takes a column, a row and the text, and the calls
                                // below follow the form from top to bottom. Row 2 holds the copy
                                // label, and row 6 holds the income year passed through
                                // formattavalore with 4.
                                ReportCUD.AggiuntiTesto(45,2,sostituisciContribuente);
                                ReportCUD.AggiuntiTesto(58,6 , formattavalore(AnnoRedditi, 4));
                                // The employer tax code comes from the company list entry. The
                                // rest of the employer block comes from pAziendaSpecificata, which
                                // was loaded for that company.
                                ReportCUD.AggiuntiTesto(16, 11, aziendadastampare.CodiceFiscale);
                                // An empty business name falls back to Cognome at the same
                                // position. Nome at column 56 is written in both cases, so a
                                // record with both a business name and a Nome shows both.
                                if(!string.IsNullOrEmpty(pAziendaSpecificata.RagionprineVane))
                                    ReportCUD.AggiuntiTesto(34, 11, pAziendaSpecificata.RagionprineVane);
                                else
                                    ReportCUD.AggiuntiTesto(34, 11, pAziendaSpecificata.Cognome);
                                ReportCUD.AggiuntiTesto(56, 11, pAziendaSpecificata.Nome);
                                ReportCUD.AggiuntiTesto(16, 13, pAziendaSpecificata.Comune);
                                ReportCUD.AggiuntiTesto(40, 13, pAziendaSpecificata.Provincia);
                                ReportCUD.AggiuntiTesto(44, 13, pAziendaSpecificata.Cap);
                                ReportCUD.AggiuntiTesto(50, 13, pAziendaSpecificata.Indirizzo);
                                ReportCUD.AggiuntiTesto(16, 15, pAziendaSpecificata.Telefono);
                                ReportCUD.AggiuntiTesto(34, 15, pAziendaSpecificata.Email);
                                ReportCUD.AggiuntiTesto(59, 15, pAziendaSpecificata.CodiceAttivita);
                                // CodiceSede, like PrevidenzaComplementare below, is nullable on
                                // the header and is written only when it has a value. The other
                                // fields in this block come from the worker record.
                                if(progressivo.CodiceSede!=null)
                                    ReportCUD.AggiuntiTesto(67, 15, progressivo.CodiceSede.Value.ToString());
                                ReportCUD.AggiuntiTesto(16, 17, pPercipienteSpecificato.CodiceFiscale);
                                ReportCUD.AggiuntiTesto(33, 17, pPercipienteSpecificato.Cognome);
                                ReportCUD.AggiuntiTesto(56, 17, pPercipienteSpecificato.Nome);
                                ReportCUD.AggiuntiTesto(16, 20, pPercipienteSpecificato.Sesso);
                                ReportCUD.AggiuntiTesto(19, 20, pPercipienteSpecificato.DataNascita);
                                ReportCUD.AggiuntiTesto(30, 20, pPercipienteSpecificato.ComuneNascita);
                                ReportCUD.AggiuntiTesto(49, 20, pPercipienteSpecificato.ProvinciaNascita);
                                if (progressivo.PrevidenzaComplementare!=null)
                                    ReportCUD.AggiuntiTesto(53, 20, progressivo.PrevidenzaComplementare.Value.ToString());
                                ReportCUD.AggiuntiTesto(58, 20, pPercipienteSpecificato.DataFondo);
                                // There are three residence blocks: the previous year on row 23,
                                // the income year on row 26 and the following year on row 29. The
                                // income-year block has no ISTAT code.
                                ReportCUD.AggiuntiTesto(16, 23, pPercipienteSpecificato.ComuneAnnoPrecedente);
                                ReportCUD.AggiuntiTesto(59, 23, pPercipienteSpecificato.ProvAnnoPrecedente);
                                ReportCUD.AggiuntiTesto(66, 23, pPercipienteSpecificato.IstatAnnoPrecedente);
                                ReportCUD.AggiuntiTesto(16, 26, pPercipienteSpecificato.ComuneAnnoRedditi);
                                ReportCUD.AggiuntiTesto(59, 26, pPercipienteSpecificato.ProvAnnoRedditi);
                                ReportCUD.AggiuntiTesto(16, 29, pPercipienteSpecificato.ComuneAnnoSuccessivo);
                                ReportCUD.AggiuntiTesto(59, 29, pPercipienteSpecificato.ProvAnnoSuccessivo);
                                ReportCUD.AggiuntiTesto(66, 29, pPercipienteSpecificato.IstatAnnoSuccessivo);
                                // From here the first page is filled from the detail row. The
                                // second argument of formattavalore differs per field (10, 8, 7, 3
                                // or 2), and some calls omit it.
                                ReportCUD.AggiuntiTesto(20, 32, formattavalore(rigo.RedditiDetrazioni, 10));
                                ReportCUD.AggiuntiTesto(40, 32, formattavalore(rigo.RedditiNoDetrazioni, 10));
                                ReportCUD.AggiuntiTesto(57, 32, formattavalore(rigo.GiorniDetrazioni, 3));
                                ReportCUD.AggiuntiTesto(66, 32, formattavalore(rigo.GiorniPensione, 3));
                                ReportCUD.AggiuntiTesto(18, 35, formattavalore(rigo.RitenuteIrpef, 8));
                                ReportCUD.AggiuntiTesto(27, 35, formattavalore(rigo.AddizionaleRegionale, 8));
                                ReportCUD.AggiuntiTesto(37, 35, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                ReportCUD.AggiuntiTesto(45, 35, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                ReportCUD.AggiuntiTesto(52, 35, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                ReportCUD.AggiuntiTesto(62, 35, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                ReportCUD.AggiuntiTesto(18, 38, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                ReportCUD.AggiuntiTesto(27, 38, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 7));
                                ReportCUD.AggiuntiTesto(35, 38, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 7));
                                ReportCUD.AggiuntiTesto(44, 38, formattavalore(rigo.PrimoAccontoIrpef, 7));
                                ReportCUD.AggiuntiTesto(53, 38, formattavalore(rigo.SecondoAccontoIrpef, 7));
                                ReportCUD.AggiuntiTesto(63, 38, formattavalore(rigo.AccontiSospesi, 7));
                                ReportCUD.AggiuntiTesto(16, 40, formattavalore(rigo.AccontoAddizionaleComunale, 10));
                                ReportCUD.AggiuntiTesto(27, 40, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 10));
                                ReportCUD.AggiuntiTesto(38, 40, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 10));
                                ReportCUD.AggiuntiTesto(50, 40, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 10));
                                ReportCUD.AggiuntiTesto(60, 40, formattavalore(rigo.CedolareSeccaAccontiSospesi, 10));
                                ReportCUD.AggiuntiTesto(16, 42, formattavalore(rigo.CreditoIrpefNonRimborsato, 7));
                                ReportCUD.AggiuntiTesto(27, 42, formattavalore(rigo.CreditoRegionaleNonRimborsato, 10));
                                ReportCUD.AggiuntiTesto(38, 42, formattavalore(rigo.CreditoComunaleNonRimborsato, 10));
                                ReportCUD.AggiuntiTesto(50, 42, formattavalore(rigo.CreditoCedolareNonRimborsato, 10));
                                ReportCUD.AggiuntiTesto(16, 44, formattavalore(rigo.ImpostaLorda, 10));
                                ReportCUD.AggiuntiTesto(27, 44, formattavalore(rigo.DetrazioniFamiliari, 10));
                                ReportCUD.AggiuntiTesto(38, 44, formattavalore(rigo.DetrazioniFamiglieNumerose, 10));
                                ReportCUD.AggiuntiTesto(50, 44, formattavalore(rigo.CreditoFamiglieNumerose, 10));
                                ReportCUD.AggiuntiTesto(60, 44, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 10));
                                ReportCUD.AggiuntiTesto(16, 46, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 10));
                                ReportCUD.AggiuntiTesto(27, 46, formattavalore(rigo.DetrazioniLavoroDipendente, 10));
                                ReportCUD.AggiuntiTesto(38, 46, formattavalore(rigo.DetrazioniOneri, 10));
                                ReportCUD.AggiuntiTesto(50, 46, formattavalore(rigo.DetrazioniCanoniLocazione, 10));
                                ReportCUD.AggiuntiTesto(60, 46, formattavalore(rigo.CreditoPerCanoni, 10));
                                ReportCUD.AggiuntiTesto(16, 48, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 10));
                                ReportCUD.AggiuntiTesto(27, 48, formattavalore(rigo.CreditoPerCanoniRecuperato, 10));
                                ReportCUD.AggiuntiTesto(38, 48, formattavalore(rigo.TotaleDetrazioni, 10));
                                ReportCUD.AggiuntiTesto(50, 48, formattavalore(rigo.CreditoImpostaEstero, 10));
                                ReportCUD.AggiuntiTesto(60, 48, formattavalore(rigo.DetrazioneCompartoSicurezza, 10));
                                ReportCUD.AggiuntiTesto(19, 51, formattavalore(rigo.CompensoCompartoSicurezza, 10));
                                ReportCUD.AggiuntiTesto(16, 51, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 10));
                                ReportCUD.AggiuntiTesto(38, 51, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 10));
                                ReportCUD.AggiuntiTesto(17, 55, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 7));
                                ReportCUD.AggiuntiTesto(30, 55, formattavalore(rigo.ContibutiPrevCompEccedenti, 7));
                                ReportCUD.AggiuntiTesto(43, 55, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 7));
                                ReportCUD.AggiuntiTesto(56, 55, formattavalore(rigo.Differenziale, 7));
                                ReportCUD.AggiuntiTesto(67, 55, formattavalore(rigo.AnniResidui, 2));
                                ReportCUD.AggiuntiTesto(17, 58, formattavalore(rigo.PrevCompFamiliariACarico, 7));
                                ReportCUD.AggiuntiTesto(30, 58, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 7));
                                ReportCUD.AggiuntiTesto(43, 58, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 7));
                                ReportCUD.AggiuntiTesto(56, 58, formattavalore(rigo.TotaleOneriDetrazione, 7));
                                ReportCUD.AggiuntiTesto(17, 61, formattavalore(rigo.ContributiEntiAssistenziali, 7));
                                ReportCUD.AggiuntiTesto(30, 61, formattavalore(rigo.AssicurazioniSanitarie));
                                ReportCUD.AggiuntiTesto(36, 61, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                // CasiParticolari is written as stored, without formattavalore,
                                // like the other text codes on these pages.
                                ReportCUD.AggiuntiTesto(42, 61, rigo.CasiParticolari);
                                ReportCUD.AggiuntiTesto(47, 61, formattavalore(rigo.ContributoSolidarieta, 7));
                                ReportCUD.AggiuntiTesto(61, 61, formattavalore(rigo.ContributoSolidarietaSospeso, 7));
                                ReportCUD.AggiuntiTesto(17, 65, formattavalore(rigo.IrpefPost2802AnnoPrec, 10));
                                ReportCUD.AggiuntiTesto(32, 65, formattavalore(rigo.IrpefDaVersare, 10));
                                ReportCUD.AggiuntiTesto(48, 65, formattavalore(rigo.RedditoCompresoPunto1, 3));
                                ReportCUD.AggiuntiTesto(62, 65, formattavalore(rigo.RedditoCompresoPunto2, 3));
                                // Second page of the form. The employee's tax code is repeated in
                                // bridator header.
                                ReportCUD.NuovaPagina();
                                ReportCUD.AggiuntiTesto(28, 3, pPercipienteSpecificato.CodiceFiscale);
                                ReportCUD.AggiuntiTesto(16, 8, formattavalore(rigo.IncrementoProdTotaleRedditi, 10));
                                ReportCUD.AggiuntiTesto(25, 8, formattavalore(rigo.IncrementoProdTotaleRitenute, 10));
                                ReportCUD.AggiuntiTesto(37, 8, formattavalore(rigo.IncrementoProdRitenuteSospese, 10));
                                ReportCUD.AggiuntiTesto(55, 8, formattavalore(rigo.IncrementoProdVedereIstruzioni));
                                ReportCUD.AggiuntiTesto(60, 8, formattavalore(rigo.IncrementoProdRedditiNonImponibili, 10));
                                ReportCUD.AggiuntiTesto(16, 12, formattavalore(rigo.TitoloImpostaTotaleRedditi, 10));
                                ReportCUD.AggiuntiTesto(27, 12, formattavalore(rigo.TitoloImpostaTotaleRitenute, 10));
                                ReportCUD.AggiuntiTesto(38, 12, formattavalore(rigo.TitoloImpostaTotaleAddizionaleRegionale, 10));
                                ReportCUD.AggiuntiTesto(49, 12, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 10));
                                ReportCUD.AggiuntiTesto(60, 12, formattavalore(rigo.TitoloImpostaAddRegSospesa, 10));
                                ReportCUD.AggiuntiTesto(16, 17, formattavalore(rigo.TassSeparataCompensiDetrazioni, 10));
                                ReportCUD.AggiuntiTesto(30, 17, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 10));
                                ReportCUD.AggiuntiTesto(44, 17, formattavalore(rigo.TassSeparataRitenute, 10));
                                ReportCUD.AggiuntiTesto(61, 17, formattavalore(rigo.TassSeparataRitenuteSospese, 10));
                                ReportCUD.AggiuntiTesto(16, 21, formattavalore(rigo.TFRSommeAnno, 10));
                                ReportCUD.AggiuntiTesto(27, 21, formattavalore(rigo.TFRAccontiAnno, 10));
                                ReportCUD.AggiuntiTesto(38, 21, formattavalore(rigo.TFRDetrazioniAnno, 10));
                                ReportCUD.AggiuntiTesto(50, 21, formattavalore(rigo.TFRRitenuteAnno, 10));
                                ReportCUD.AggiuntiTesto(60, 21, formattavalore(rigo.TFRRitenuteSospeseAnno, 10));
                                ReportCUD.AggiuntiTesto(16, 23, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 10));
                                ReportCUD.AggiuntiTesto(27, 23, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 10));
                                ReportCUD.AggiuntiTesto(38, 23, formattavalore(rigo.TFRQuoteSpettanti2122, 10));
                                ReportCUD.AggiuntiTesto(50, 23, formattavalore(rigo.TFRAccantonamentoAl2000, 10));
                                ReportCUD.AggiuntiTesto(60, 23,formattavalore(rigo.TFRAccantonamentoDal2001, 10));
                                ReportCUD.AggiuntiTesto(16, 25,formattavalore(rigo.TFRVersatoAlFondoAl2000, 10));
                                ReportCUD.AggiuntiTesto(27, 25,formattavalore(rigo.TFRVersatoAlFondoDal2001, 10));
                                ReportCUD.AggiuntiTesto(38, 25, formattavalore(rigo.TFRVersatoAlFondoDal2007, 10));
                                ReportCUD.AggiuntiTesto(15, 28,rigo.DatiPrevidenzialiMatricolaAzienda);
                                ReportCUD.AggiuntiTesto(29, 28, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                ReportCUD.AggiuntiTesto(34, 28, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                ReportCUD.AggiuntiTesto(38, 28, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                ReportCUD.AggiuntiTesto(50, 28, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                ReportCUD.AggiuntiTesto(60, 28, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                // Months 01 to 12 occupy columns 49 to 69, mostly two apart. Some
                                // cells get extra arguments (1, -1, -2, 2 or +2, then 0 and false)
                                // and the others get none. The collaborator months on row 37
                                // repeat the same columns and arguments, so a layout change on one
                                // row should be mirrored on the other.
                                ReportCUD.AggiuntiTesto(46, 31, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS),2,0,false);
                                ReportCUD.AggiuntiTesto(49, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens01),1,0,false);
                                ReportCUD.AggiuntiTesto(51, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                ReportCUD.AggiuntiTesto(53, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens03),-1,0,false);
                                ReportCUD.AggiuntiTesto(55, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens04),-2,0,false);
                                ReportCUD.AggiuntiTesto(56, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens05),2,0,false);
                                ReportCUD.AggiuntiTesto(58, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                ReportCUD.AggiuntiTesto(60, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                ReportCUD.AggiuntiTesto(62, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                ReportCUD.AggiuntiTesto(64, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                ReportCUD.AggiuntiTesto(65, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens10), +2, 0, false);
                                ReportCUD.AggiuntiTesto(67, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                ReportCUD.AggiuntiTesto(69, 31, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                ReportCUD.AggiuntiTesto(16, 34, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                ReportCUD.AggiuntiTesto(30, 34, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                ReportCUD.AggiuntiTesto(43, 34, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                ReportCUD.AggiuntiTesto(57, 34, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                ReportCUD.AggiuntiTesto(46, 37, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens),2,0,false);
                                ReportCUD.AggiuntiTesto(49, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                ReportCUD.AggiuntiTesto(51, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02));
                                ReportCUD.AggiuntiTesto(53, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                                ReportCUD.AggiuntiTesto(55, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                ReportCUD.AggiuntiTesto(56, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                ReportCUD.AggiuntiTesto(58, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                ReportCUD.AggiuntiTesto(60, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                ReportCUD.AggiuntiTesto(62, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                ReportCUD.AggiuntiTesto(64, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                ReportCUD.AggiuntiTesto(65, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), +2, 0, false);
                                ReportCUD.AggiuntiTesto(67, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                ReportCUD.AggiuntiTesto(69, 37, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                // Identification codes are written as plain strings. The fund
                                // fields and the reference year go through formattavalore with 1
                                // or 4.
                                ReportCUD.AggiuntiTesto(16, 40, rigo.INPDAPCodiceFiscaleAmministrazione);
                                ReportCUD.AggiuntiTesto(32, 40, rigo.INPDAPCodiceIdentificativo);
                                ReportCUD.AggiuntiTesto(44, 40, rigo.INPDAPCodiceIdentificativoMEF);
                                ReportCUD.AggiuntiTesto(52, 40, formattavalore(rigo.INPDAPCassaPensionistica,1));
                                ReportCUD.AggiuntiTesto(53, 40, formattavalore(rigo.INPDAPCassaPrevidenziale,4));
                                ReportCUD.AggiuntiTesto(59, 40, formattavalore(rigo.INPDAPCassaCredito,1));
                                ReportCUD.AggiuntiTesto(61, 40, formattavalore(rigo.INPDAPCassaENPDEP,1));
                                ReportCUD.AggiuntiTesto(66, 40, formattavalore(rigo.INPDAPAnnoRiferimento,4));
                                ReportCUD.AggiuntiTesto(16, 43, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                ReportCUD.AggiuntiTesto(27, 43, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                ReportCUD.AggiuntiTesto(38, 43, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                ReportCUD.AggiuntiTesto(50, 43, formattavalore(rigo.INPDAPContributiTFS, 10));
                                ReportCUD.AggiuntiTesto(60, 43, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                ReportCUD.AggiuntiTesto(16, 46, formattavalore(rigo.INPDAPContributiTFR, 10));
                                ReportCUD.AggiuntiTesto(27, 46, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                ReportCUD.AggiuntiTesto(38, 46, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                ReportCUD.AggiuntiTesto(50, 46, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                ReportCUD.AggiuntiTesto(60, 46, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                // The third page is again headed by the worker's tax code. It
                                // holds the notes and, on row 65, the print date.
                                ReportCUD.NuovaPagina();
                                ReportCUD.AggiuntiTesto(28, 3, pPercipienteSpecificato.CodiceFiscale);
                                // Notes print only in the page set of the row with Rigo 1. Page
                                // sets for other rows of the same progressivo get this page with
                                // only the tax code and the date. Every enabled copy of row 1
                                // repeats the notes.
                                if (rigo.Rigo == 1)
                                {
                                    // Notes start at row 7. PreparaNoteCUD turns the progressivo's
                                    // notes into text lines, and each line is printed on its own
                                    // row.
                                    int maxriga = 7;
                                    foreach (string NotaDaRiga in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(
                                                                                 DatiAnnotaz.Where(i => i.Progressivo == rigo.Progressivo))))
                                    {
                                        ReportCUD.AggiuntiTesto(16, maxriga, NotaDaRiga);
                                        // A line written at row 63 fills the page. Row 65 then
                                        // gets the continuation mark, the pages built so far are
                                        // appended, tipo grows by one, and an ANNOTAZIONI template
                                        // continues with the tax code header. On the first notes
                                        // page, lines use rows 7 to 63, which is 57 lines.
                                        if (maxriga == 63)
                                        {
                                            ReportCUD.AggiuntiTesto(16, 65, new String(' ', 47) + "SEGUE...");
                                            pdf.AggiungiPdf(ReportCUD.StreamPdf());
                                            tipo++;
                                            maxriga = 7;

                                            ReportCUD = new LibreriaPDF.ClonePdf("ANNOTAZIONI");
                                            ReportCUD.AggiuntiTesto(28, 3, pPercipienteSpecificato.CodiceFiscale);
                                        }
                                        // This increment also runs right after the reset to 7, so
                                        // on a continuation page the first line lands on row 8.
                                        // That gives 56 lines per continuation page. If the last
                                        // line lands exactly on row 63, the flush still happens
                                        // and the final page carries only the tax code and the
                                        // date.
                                        ++maxriga;
                                    }
                                }
                                // The date goes on the last page of the set, which is either the
                                // third form page or the last ANNOTAZIONI page. Day and month get
                                // two digits each, so day 5 of month 3 prints as "05 03" followed
                                // by the four-digit year.
                                ReportCUD.AggiuntiTesto(16, 65, datastampa.Day.ToString("00") + " " + datastampa.Month.ToString("00") + " " + datastampa.Year.ToString("0000"),0,-2, false);
                                // The last page is appended after any continuation pages, which
                                // keeps the notes in order.
                                pdf.AggiungiPdf(ReportCUD.StreamPdf());
                                // With duplex on, an odd tipo adds the blank page. With no
                                // overflow, tipo is 3, so a blank follows; with one overflow, tipo
                                // is 4 and no blank is added.
                                if (swFronteRetroCUD && tipo % 2 == 1)
                                    pdf.AggiungiPdf(blank.StreamPdf());
                            }
                        }
                    }
                    // The allocation page is added once per progressivo, after all of bridator copies.
                    // It uses the employer data read for the company and the worker data already
                    // loaded.
                    if(sw8PermilleCUD)
                    {
                        // This page depends neither on the three copy switches nor on dastampare,
                        // so it prints even when no form copy did. A worker with several
                        // progressivi in one company gets one such page per progressivo.
                        StringaStampa = aziendadastampare.RagionprineVane + " | " + pPercipienteSpecificato.Cognome + " " + pPercipienteSpecificato.Nome + " 8 per Mille";
                        LibreriaPDF.ClonePdf Report8Permille= new LibreriaPDF.ClonePdf("8PERMILLE" + annomod.ToString());
                        LibreriaPDF.ClonePdf blank = new LibreriaPDF.ClonePdf("VUOTA");
                        // The employer tax code here comes from pAziendaSpecificata, not from the
                        // company list entry used on the form.
                        Report8Permille.AggiuntiTesto(40, 10, pAziendaSpecificata.CodiceFiscale);
                        Report8Permille.AggiuntiTesto(40, 12, pPercipienteSpecificato.CodiceFiscale);
                        Report8Permille.AggiuntiTesto(15, 14, pPercipienteSpecificato.Cognome);
                        Report8Permille.AggiuntiTesto(40, 14, pPercipienteSpecificato.Nome);
                        Report8Permille.AggiuntiTesto(68, 14, pPercipienteSpecificato.Sesso);
                        Report8Permille.AggiuntiTesto(15, 16, pPercipienteSpecificato.DataNascita);
                        Report8Permille.AggiuntiTesto(29, 16, pPercipienteSpecificato.ComuneNascita);
                        Report8Permille.AggiuntiTesto(66, 16, pPercipienteSpecificato.ProvinciaNascita);
                        pdf.AggiungiPdf(Report8Permille.StreamPdf());
                        // In duplex mode a blank page always follows this page, without the parity
                        // test used for the form.
                        if (swFronteRetroCUD)
                            pdf.AggiungiPdf(blank.StreamPdf());
                    }
                }
            }
            StringaStampa = "Preparazione file Pdf...";
            // MergeDocs combines all appended streams into nomefilepdf. It has to follow the last
            // AggiungiPdf call and come before ProcessStart, which opens the finished file.
            pdf.MergeDocs();
            StringaStampa = "Apertura file Pdf...";
            Varie.ProcessStart(nomefilepdf);
        }
    }
}
