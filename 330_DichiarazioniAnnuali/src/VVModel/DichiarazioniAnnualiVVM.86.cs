/*
 * Builds the yearly 770 PDF for one company or for every listed company by filling page templates
 * and appending each filled document to a shared MergePdf held in Pdf770. Stampa7702019 picks the
 * companies and their order, works out the destination file, creates Pdf770 and then, for each
 * company, calls the cover printer and the ST, SV, SX and SY printers that its flags enable. Each
 * printer appends its pages to the same merger, so call order decides page order in the final
 * file. StringaStampa is updated before each step as progress text. Once every company is done,
 * the appended documents are merged into one file, which is then opened unless the run is
 * unattended.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;

using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;

using LibreriaPDF;

using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;


namespace DichiarazioniAnnuali.VVModel {

    public partial class DichiarazioniAnnualiVVM : ZENRELORModel {

        /// <summary>
        /// Fills a cloned cover template named "FRONTESPIZIO" plus the model year (AnnoModello 2019
        /// gives "FRONTESPIZIO2019") and appends it to the merger passed in. The second number of
        /// each AggiuntiTesto call is the row on the template, as the auditor rows below show.
        /// </summary>
        void StampaFrontespizio2019(MergePdf Pdf770, Aziende aziendadastampare) {
            Frontespizio770 frontespizio = null;
            Anagrafica anagraficacarica = null;
            aziendecarichprinevani carica = null;
            AziendaStampa anagraficaazienda = null;
            ClonePdf pdf = new ClonePdf("FRONTESPIZIO"+AnnoModello.ToString());

            if (frontespizio == null) {                
                // A cover record with Id 0 means nothing is saved for this company and year, so
                // the method returns before any page is made and the company gets no cover in the
                // merged file.
                frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                if (frontespizio.Id == 0) { return; }
            }
            if (anagraficacarica == null) {             
                // The office record comes back through the out parameter carica and supplies the
                // office code and the bankruptcy and appointment dates printed on row 25.
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
            }
            if (anagraficaazienda == null) anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

            pdf.SpostamentoX = 4;
            pdf.NuovaPagina();           //PAGINA1

            pdf.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
            // Checkbox fields print an "X" only when the flag is exactly true; any other value
            // leaves the box blank.
            if (frontespizio.swCorrettivaTermini == true) pdf.AggiuntiTesto(20, 6, "X");
            if (frontespizio.swIntegrativa == true) pdf.AggiuntiTesto(29, 6, "X");
            if (frontespizio.EventiEccezionali != null) pdf.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());
            // Identifier and progressive are joined with a slash when either is set; a null side
            // concatenates as an empty string, so identifier "A" with no progressive prints "A/".
            if (frontespizio.IdentificativoInvio != null || frontespizio.ProgressivoInvio != null) pdf.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio+"/"+frontespizio.ProgressivoInvio);
            // A natural person gets surname, name, birthplace, birth date and sex; any other
            // subject type gets only RagionprineVane, written in the surname slot on row 9.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto)) {
                pdf.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                pdf.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
                // The birthplace is stored as a cadastral code and looked up in ListaComuni; when
                // no town matches, the town name and CodiceAuto are simply left blank.
                var comunenascita = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comunenascita != null) {
                    pdf.AggiuntiTesto(16, 12, comunenascita.Descrizione);
                    pdf.AggiuntiTesto(45, 12, comunenascita.CodiceAuto);
                }
                // Dates print as "dd MM yyyy" with spaces between parts, so 5 March 1980 becomes
                // "05 03 1980".
                if (anagraficaazienda.DataNascita != null) pdf.AggiuntiTesto(51, 12, ((DateTime)anagraficaazienda.DataNascita).ToString("dd MM yyyy"));
                // Any value other than "M", null included, marks the second box here, whereas the
                // office holder block below marks a box only for "M" or "F".
                if (anagraficaazienda.Sesso == "M") pdf.AggiuntiTesto(65, 12, "X");
                else pdf.AggiuntiTesto(69, 12, "X");
            } else
                pdf.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
            pdf.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
            pdf.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
            pdf.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
            pdf.AggiuntiTesto(16, 18, anagraficaazienda.Email);
            pdf.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
            pdf.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
            pdf.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
            pdf.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
            pdf.AggiuntiTesto(39, 25, carica.Carica.ToString());
            if (carica.DataAperturaFallimento != null) pdf.AggiuntiTesto(45, 25, ((DateTime)carica.DataAperturaFallimento).ToString("dd MM yyyy"));
            if (carica.DataNomina != null) pdf.AggiuntiTesto(60, 25, ((DateTime)carica.DataNomina).ToString("dd MM yyyy"));
            pdf.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
            pdf.AggiuntiTesto(45, 28, anagraficacarica.Nome);
            if (anagraficacarica.Sesso == "M") pdf.AggiuntiTesto(64, 28, "X");
            if (anagraficacarica.Sesso == "F") pdf.AggiuntiTesto(69, 28, "X");
            // This format has two spaces before the year, so 5 March 1980 prints as "05 03  1980".
            if (anagraficacarica.DataNascita != null) pdf.AggiuntiTesto(16,31, ((DateTime)anagraficacarica.DataNascita).ToString("dd MM  yyyy"));
            if (!String.IsNullOrEmpty(anagraficacarica.LuogoNascita)) {
                // The office holder's birthplace is looked up in ListaComuniNascita, a different
                // list from the one used for the company's own birthplace.
                var comunenascitacarica = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                pdf.AggiuntiTesto(30, 31, comunenascitacarica.Descrizione);
                pdf.AggiuntiTesto(65, 31, comunenascitacarica.CodiceAuto);

            }
            pdf.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
            pdf.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);
            if (frontespizio.swQuadroST == true) pdf.AggiuntiTesto(56, 40, "X");
            if (frontespizio.swQuadroSV == true) pdf.AggiuntiTesto(59, 40, "X");
            if (frontespizio.swQuadroSX == true) pdf.AggiuntiTesto(62, 40, "X");
            if (frontespizio.swQuadroSY == true) pdf.AggiuntiTesto(66, 40, "X");
 
            if (frontespizio.swDipendente == true) pdf.AggiuntiTesto(16, 42, "X");
            if (frontespizio.swAutonomo == true) pdf.AggiuntiTesto(22, 42, "X");
            if (frontespizio.swIncaricatoGestioneSeparata == true) pdf.AggiuntiTesto(69, 42, "X");
 
            // Two rows of other subjects follow, each with a fiscal code and its own set of boxes;
            // the second row uses the fields ending in 2 and slightly different columns.
            pdf.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);
            if (frontespizio.swSostitutoGestioneSeparata1 == true) pdf.AggiuntiTesto(34, 45, "X");
            if (frontespizio.swSeparataLD == true) pdf.AggiuntiTesto(43, 45, "X");
            if (frontespizio.swSeparataLA == true) pdf.AggiuntiTesto(49, 45, "X");
            if (frontespizio.swSeparataCapitali == true) pdf.AggiuntiTesto(55, 45, "X");
            if (frontespizio.swSeparataLocazioni == true) pdf.AggiuntiTesto(60, 45, "X");
            if (frontespizio.swSeparataAltre == true) pdf.AggiuntiTesto(66, 45, "X");
            pdf.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);
            if (frontespizio.swSostitutoGestioneSeparata2 == true) pdf.AggiuntiTesto(34, 47, "X");
            if (frontespizio.swSeparataLD2 == true) pdf.AggiuntiTesto(41, 47, "X");
            if (frontespizio.swSeparataLA2 == true) pdf.AggiuntiTesto(47, 47, "X");
            if (frontespizio.swSeparataCapitali2 == true) pdf.AggiuntiTesto(55, 47, "X");
            if (frontespizio.swSeparataLocazioni2 == true) pdf.AggiuntiTesto(62, 47, "X");
            if (frontespizio.swSeparataAltre2 == true) pdf.AggiuntiTesto(68, 47, "X");


            // When TipologiaInvio is null the value "1" is printed, so this box is never empty;
            // these three calls pass the extra arguments 0f, 4f, false that the other calls omit.
            var tipoinvio = frontespizio.TipologiaInvio == null ? "1" : frontespizio.TipologiaInvio.Value.ToString();
            pdf.AggiuntiTesto(8, 42, tipoinvio.ToString(), 0f, 4f, false);
            if (frontespizio.NonTrasmissioneQuadri != null) pdf.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), 0f, 4f, false);    
            if (frontespizio.swAttestazione == true) pdf.AggiuntiTesto(8, 52, "X", 0f, 4f, false);

            // The five auditor rows are two grid rows apart, at 53, 55, 57, 59 and 61; a slot is
            // filled only when bridator subject code is set, so gaps between filled slots stay blank.
            if (frontespizio.SoggettoRevisore1 != null) {
                pdf.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
                pdf.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
            }
            if (frontespizio.SoggettoRevisore2 != null) {
                pdf.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
                pdf.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
            }
            if (frontespizio.SoggettoRevisore3 != null) {
                pdf.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
                pdf.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
            }
            if (frontespizio.SoggettoRevisore4 != null) {
                pdf.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
                pdf.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
            }
            if (frontespizio.SoggettoRevisore5 != null) {
                pdf.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
                pdf.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
            }
      


            // Everything from here on belongs to the back of the cover, so bridator coordinates restart
            // from the top of the second page.
            pdf.NuovaPagina();  // RETROFRONTESPIZIO
            // Back of the cover: intermediary fiscal code, commitment code, notice box and
            // commitment date in the same "dd MM yyyy" form.
            pdf.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);
            if (frontespizio.ImpegnoATrasmettere != null) pdf.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());
            if (frontespizio.swRicezioneAvviso == true) pdf.AggiuntiTesto(69, 10, "X");
            if (frontespizio.DataImpegno != null) pdf.AggiuntiTesto(23, 12, ((DateTime)frontespizio.DataImpegno).ToString("dd MM yyyy"));
            if (frontespizio.IdCaf != null) {
                // GetDatiCaf returns fiscal code and name through out parameters; the name goes at
                // column 64 and the code at column 16 on the same row 14.
                provider.GetDatiCaf((int)frontespizio.IdCaf, out string cfcaf, out string denominazione);
                pdf.AggiuntiTesto(64, 14, denominazione);
                pdf.AggiuntiTesto(16 , 14, cfcaf);
            }
            pdf.AggiuntiTesto(16, 17, frontespizio.CodiceFiscaleProfessionistaVisto);

            // The null-forgiving operator only silences the compiler's nullable warning and adds
            // no run-time check; the stream joins the merger after anything appended earlier.
            Pdf770.AggiungiPdf(pdf.StreamPdf()!);


        }



        /// <summary>
        /// Chooses the companies, derives the output path, creates Pdf770, appends each enabled
        /// section per company, then merges and optionally opens the file.
        /// </summary>
        void Stampa7702019() {
            ObservableCollection<Aziende> azdastampare = null;
            // Codice "C" sorts by company code; any other value sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C") azdastampare = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else azdastampare = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));
            // With a selected company the sorted list is replaced by a list holding only that
            // company, so the ordering choice above has no effect.
            if (AziendaStampa != null) { azdastampare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id)); }
            // The base folder is a network share path, e.g. server SRV and share DATI give
            // \\SRV\DATI\StampeExport.
            string percorsoazienda = @"\\"+InfoGlobali.NomeServer+@"\"+InfoGlobali.NomeCartellaCondivisa+ @"\StampeExport";

            // For a single company the output goes into a subfolder named by bridator code padded to
            // four digits, e.g. code 7 gives "Azienda 0007".
            if (AziendaStampa != null) percorsoazienda +=@"\Azienda "+AziendaStampa.Codice.ToString("0000");

            // The year folder comes last, e.g. ...\Azienda 0007\2019 for one company or
            // ...\StampeExport\2019 for all of them.
            percorsoazienda += @"\" + (AnnoModello).ToString("0000");

            // Only the unattended run creates the folder here; the interactive run hands folder
            // and default name to Varie.SalvaFile instead.
            if (swSenzaVisualizzazione == true) {if (!Directory.Exists(percorsoazienda))Directory.CreateDirectory(percorsoazienda); }

            string? nomefilepdf="770"+ AnnoModello.ToString();

            if (swSenzaVisualizzazione != true) nomefilepdf = Varie.SalvaFile(percorsoazienda, nomefilepdf, "PDF");
            else nomefilepdf = percorsoazienda+@"\"+nomefilepdf+@".PDF";
            // A null name from SalvaFile ends the run before any file is deleted or any merger is
            // created.
            if (nomefilepdf == null) return;
            // An existing file is deleted up front; an IOException, such as the file being open
            // elsewhere, shows a message and aborts, while other exceptions propagate.
            if (File.Exists(nomefilepdf)) {
                try {
                    File.Delete(nomefilepdf);
                } catch (System.IO.IOException) {
                    _ = MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }

            }
            // A new merger replaces Pdf770 on every run, and each section printer receives it as a
            // parameter and appends to it.
            Pdf770 = new MergePdf(nomefilepdf);


            // Companies are handled in list order, and each one gets bridator cover followed by ST, SV,
            // SX and SY, so the merged file keeps that page order.
            foreach (Aziende aziendadastampare in azdastampare) {
                if (swStampaFrontespizio) {
                    // A null tipostampa adds nothing to the progress text.
                    StringaStampa = "Frontespizio " + aziendadastampare.RagionprineVane+tipostampa?.ToString();
                    

                    StampaFrontespizio2019(Pdf770, aziendadastampare);
                }
                if (swStampaST) {
                    ObservableCollection<Quadrost> eleST = new ObservableCollection<Quadrost>();
                    ObservableCollection<Quadrost2> eleST2 = new ObservableCollection<Quadrost2>();

                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro ST...";
                    // Both ST tables are loaded by company Id and AnnoRedditi.
                    eleST = provider.GetElencoST(aziendadastampare.Id, AnnoRedditi);
                    eleST2 = provider.GetElencoST2(aziendadastampare.Id, AnnoRedditi);
                    if (eleST != null || eleST.Count > 0 || eleST2 != null || eleST2.Count > 0) {
                        // Rows of both ST tables are grouped by IdEstinto, and the union of their
                        // distinct values is kept without duplicates; each group, null included,
                        // prints bridator own ST section.
                        ObservableCollection<int?> elidestinto = new ObservableCollection<int?>();
                        foreach (var quadrost in eleST.Select(x => x.IdEstinto).Distinct()) {
                            if (!elidestinto.Contains(quadrost)) elidestinto.Add(quadrost);
                        }
                        foreach (var quadrost2 in eleST2.Select(x => x.IdEstinto).Distinct()) {
                            if (!elidestinto.Contains(quadrost2)) elidestinto.Add(quadrost2);
                        }
                        // OrderBy on int? puts null first, so IdEstinto values {3, null, 1} print
                        // in the order null, 1, 3, and each value is passed to stampaST2019 as its
                        // last argument.
                        foreach (var item in elidestinto.OrderBy(x => x)) {
                            // Each call gets only the rows of its group, so a group present in
                            // only one table receives an empty collection for the other.
                            stampaST2019(Pdf770, aziendadastampare, new ObservableCollection<Quadrost>(eleST.Where(x => x.IdEstinto == item)), new ObservableCollection<Quadrost2>(eleST2.Where(x => x.IdEstinto == item)), item);
                        }

                    }

                }
                if (swStampaSV) {
                    ObservableCollection<Quadrosv> eleSV = new ObservableCollection<Quadrosv>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SV...";
                    eleSV = provider.GetElencoSV(aziendadastampare.Id, AnnoRedditi);
                    if (eleSV != null || eleSV.Count > 0) {
                        // Only SV is grouped here, so bridator distinct values can be added directly
                        // without a containment check.
                        ObservableCollection<int?> elidestinto = new ObservableCollection<int?>();
                        foreach (var elem in eleSV.Select(x => x.IdEstinto).Distinct()) {
                            elidestinto.Add(elem);
                        }
                        foreach (var item in elidestinto.OrderBy(x => x)) {
                            // As with ST, each SV group is printed separately in ascending
                            // IdEstinto order, null first.
                            stampaSV2019(Pdf770, aziendadastampare, new ObservableCollection<Quadrosv>(eleSV.Where(x => x.IdEstinto == item)),item);
                        }
                    }
                }
                if (swStampaSX) {
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SX...";
                    Testatasx testasx = provider.GetQuadroSX(aziendadastampare.Id, AnnoRedditi);
                    // SX is printed only when a header exists; bridator detail rows are loaded by the
                    // header Id, not by company and year.
                    if (testasx != null) {
                        ObservableCollection<Dettagliosx> eleSX = new ObservableCollection<Dettagliosx>();
                        eleSX = provider.GetRighiSX(testasx.Id);
                        stampaSX2019(Pdf770, aziendadastampare, testasx, eleSX);
                    }
                }
                if (swStampaSY) {
                    Quadrosy eleSY = new Quadrosy();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati quadro SY...";
                    eleSY = provider.GetQuadroSY(aziendadastampare.Id, AnnoRedditi);
                    // SY is printed only for a record with a non-zero Id, the same convention the
                    // cover uses for an unsaved record.
                    if (eleSY != null && eleSY.Id!=0) {
                        stampaSY(Pdf770, aziendadastampare, eleSY);
                    }

                }
            }

            StringaStampa = "Preparazione file Pdf...";

            // The merge step runs only when at least one document was appended, so a run that
            // produced no pages skips it.
            if (!(Pdf770.GetFileCount() == 0)) Pdf770.MergeDocs();
            // When swsenzavisualizzazione is not true the merged file is opened with
            // Varie.ProcessStart; otherwise it is left in the export folder.
            if (swsenzavisualizzazione != true) {
                StringaStampa = "Apertura file Pdf...";
                Varie.ProcessStart(nomefilepdf);
            } 
            
        }

        
    }
}
