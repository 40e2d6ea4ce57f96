/*
 * These methods build the yearly 770 declaration as a single PDF. Stampa7702023 picks the
 * companies to print, works out the output file, deletes any old copy and creates the shared
 * MergePdf in Pdf770. For each company it then calls the front-page and quadro printers that its
 * switches select. Each printer clones a year-specific template, writes values at fixed positions,
 * and appends the template's stream to that MergePdf. MergeDocs writes the file only after every
 * company has been handled. StringaStampa is updated along the way with progress text.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using LibreriaPDF;
using static Controlli.Controlli;
using static GestioneAnagrafica.DataAccess.RicercaComuneProvider;
using static Libreria.InfoGlobali;
using static Libreria.Varie;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Fills the SX template for one company from the testatasx header values and the company
        /// tax code. The filled template is appended to pdf as one stream.
        /// </summary>
        private void stampaSX2023(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
        {
            // The template name is the prefix followed by AnnoModello, so AnnoModello 2023 loads
            // "QUADROSX2023".
            var pdfsx770 = new ClonePdf("QUADROSX" + AnnoModello);
            // Stays at 1, so the header of each of the two pages shows module 1.
            int numeromoduli = 1;
            #region pagina 1
            pdfsx770.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            pdfsx770.AggiuntiTesto(58, 10, scrivalternato(numeromoduli.ToString(), 2));
            // Fields of one SX row share a vertical position and step across by 9 (18, 27, 36, 45,
            // 54, 63); later rows keep that spacing where they can.
            pdfsx770.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
            pdfsx770.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
            pdfsx770.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
            pdfsx770.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
            pdfsx770.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
            pdfsx770.AggiuntiTesto(63, 15, formattavalore(testatasx.SX001006, 8));

            pdfsx770.AggiuntiTesto(18, 18, formattavalore(testatasx.SX002001, 8));
            pdfsx770.AggiuntiTesto(27, 18, formattavalore(testatasx.SX002002, 8));

            pdfsx770.AggiuntiTesto(18, 21, formattavalore(testatasx.SX003001, 8));
            pdfsx770.AggiuntiTesto(27, 21, formattavalore(testatasx.SX003002, 8));
            pdfsx770.AggiuntiTesto(36, 21, formattavalore(testatasx.SX003003, 8));
            pdfsx770.AggiuntiTesto(45, 21, formattavalore(testatasx.SX003004, 8));
            pdfsx770.AggiuntiTesto(54, 21, formattavalore(testatasx.SX003005, 8));

            // These calls pass three extra arguments, and the first one changes from field to
            // field (2, 3, -2, -3). Keep each field's own value when editing, since these rows are
            // not uniform like the ones above.
            pdfsx770.AggiuntiTesto(18, 25, formattavalore(testatasx.SX004001, 8), 2, 0, false);
            pdfsx770.AggiuntiTesto(27, 25, formattavalore(testatasx.SX004002, 8), 2, 0, false);
            pdfsx770.AggiuntiTesto(36, 25, formattavalore(testatasx.SX004003, 8), 3, 0, false);
            pdfsx770.AggiuntiTesto(45, 25, formattavalore(testatasx.SX004004, 8), -2, 0, false);
            pdfsx770.AggiuntiTesto(53, 25, formattavalore(testatasx.SX004005, 8), -3, 0, false);
            pdfsx770.AggiuntiTesto(62, 25, formattavalore(testatasx.SX004006, 8), -3, 0, false);

            // These three calls use formattavalore without the width argument that the other
            // fields pass as 8.
            pdfsx770.AggiuntiTesto(25, 27, formattavalore(testatasx.SX031001));
            pdfsx770.AggiuntiTesto(34, 27, formattavalore(testatasx.SX031002));
            pdfsx770.AggiuntiTesto(43, 27, formattavalore(testatasx.SX031003));

            pdfsx770.AggiuntiTesto(54, 28, formattavalore(testatasx.SX032001, 8), 2, 0, false);
            pdfsx770.AggiuntiTesto(64, 28, formattavalore(testatasx.SX032002, 8), -3, 0, false);

            pdfsx770.AggiuntiTesto(54, 29, formattavalore(testatasx.SX033001, 8), 2, 0, false);
            pdfsx770.AggiuntiTesto(64, 29, formattavalore(testatasx.SX033002, 8), -3, 0, false);

            pdfsx770.AggiuntiTesto(31, 31, formattavalore(testatasx.SX035001, 8));
            pdfsx770.AggiuntiTesto(42, 31, formattavalore(testatasx.SX035002, 8));
            pdfsx770.AggiuntiTesto(63, 31, formattavalore(testatasx.SX035003, 8));
            pdfsx770.AggiuntiTesto(31, 35, formattavalore(testatasx.SX037001, 8));
            pdfsx770.AggiuntiTesto(42, 35, formattavalore(testatasx.SX037002, 8));
            pdfsx770.AggiuntiTesto(52, 35, formattavalore(testatasx.SX037003, 8));
            pdfsx770.AggiuntiTesto(63, 35, formattavalore(testatasx.SX037004, 8));
            
            pdfsx770.AggiuntiTesto(63, 37, formattavalore(testatasx.SX037006, 8));

            pdfsx770.AggiuntiTesto(27, 64, formattavalore(testatasx.SX047001, 8));
            pdfsx770.AggiuntiTesto(54, 66, formattavalore(testatasx.SX047004, 8));
            pdfsx770.AggiuntiTesto(63, 66, formattavalore(testatasx.SX047005, 8));

            #endregion
            #region pagina 2
            // The second page repeats the tax code and module number in bridator header, as the form
            // requires on every page.
            pdfsx770.NuovaPagina();
            // Unlike page one, the tax code here is written as it is, without going through
            // scrivalternato.
            pdfsx770.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            pdfsx770.AggiuntiTesto(41, 3, scrivalternato(numeromoduli.ToString(), 2));
            pdfsx770.AggiuntiTesto(27, 11, formattavalore(testatasx.SX049001, 8));
            pdfsx770.AggiuntiTesto(36, 11, formattavalore(testatasx.SX049002, 8));
            pdfsx770.AggiuntiTesto(45, 11, formattavalore(testatasx.SX049003, 8));
            pdfsx770.AggiuntiTesto(54, 11, formattavalore(testatasx.SX049004, 8));
            pdfsx770.AggiuntiTesto(63, 11, formattavalore(testatasx.SX049005, 8));
            pdfsx770.AggiuntiTesto(27, 13, formattavalore(testatasx.SX049006, 8));
            pdfsx770.AggiuntiTesto(36, 13, formattavalore(testatasx.SX049007, 8));
            #endregion
            // Nothing is written to disk here; the stream waits in the merge until Stampa7702023
            // calls MergeDocs.
            pdf.AggiungiPdf(pdfsx770.StreamPdf());
        }
        /// <summary>
        /// Builds the two front pages for one company from three provider lookups: the saved
        /// front-page record, the company's registry data, and the person holding the office, whose
        /// appointment details come back through the out parameter aziendacarica. If no saved front
        /// page exists, nothing is appended for this company.
        /// </summary>
        private void StampaFrontespizio2023(MergePdf Pdf770, Aziende aziendadastampare)
        {
            Frontespizio770 frontespizio = null;
            aziendecarichprinevani aziendacarica;
            // The officeholder lookup runs before the template is cloned, and it fills
            // aziendacarica, which is read later for the office code and dates.
            var anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out aziendacarica, annoredditi);
            AziendaStampa anagraficaazienda = null;
            var pdf770 = new ClonePdf("FRONTESPIZIO" + AnnoModello);

            if (frontespizio == null)
            {
                // An Id of 0 means there is no saved front page for this company and year. The
                // method returns before anything is added to Pdf770.
                frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
                if (frontespizio.Id == 0)
                    return;
            }

            if (anagraficacarica == null)
            {
                // This lookup is repeated only when the first one returned null. If it returns
                // null again, reading its fields below throws a NullReferenceException.
                anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out aziendacarica, annoredditi);
            }


            if (anagraficaazienda == null)
                anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

            pdf770.SpostamentoX = 4f;
            // Unlike the SX template, a page is started here before the first write.
            pdf770.NuovaPagina();

            pdf770.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);

            // Comparing with true means a false or null switch leaves the box empty; the same
            // pattern is used for every tick box below.
            if (frontespizio.swCorrettivaTermini == true)
                pdf770.AggiuntiTesto(20, 6, "X");
            if (frontespizio.swIntegrativa == true)
                pdf770.AggiuntiTesto(29, 6, "X");

            if (frontespizio.EventiEccezionali != null)
                pdf770.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());
            // Null parts are joined as empty text, so an IdentificativoInvio of "123" with no
            // ProgressivoInvio prints "123/".
            if (frontespizio.IdentificativoInvio != null || frontespizio.ProgressivoInvio != null)
                pdf770.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio + "/" + frontespizio.ProgressivoInvio);

            // PersonaFisica chooses the layout. A natural person gets surname, name, birthplace,
            // birth date and sex. Any other subject type gets RagionprineVane on the surname row.
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                pdf770.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
                pdf770.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
                // The birth town is found in ListaComuni by its cadastral code. When no town
                // matches, the town name and CodiceAuto fields stay blank.
                var comunenascita = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                if (comunenascita != null)
                {
                    pdf770.AggiuntiTesto(16, 12, comunenascita.Descrizione);
                    pdf770.AggiuntiTesto(45, 12, comunenascita.CodiceAuto);
                }
                if (anagraficaazienda.DataNascita != null)
                    pdf770.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
                // Any value other than "M", including null or an empty string, ticks the second
                // box.
                if (anagraficaazienda.Sesso == "M")
                    pdf770.AggiuntiTesto(65, 12, "X");
                else
                    pdf770.AggiuntiTesto(69, 12, "X");
            }
            else
                pdf770.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
            pdf770.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
            pdf770.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
            pdf770.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
            pdf770.AggiuntiTesto(16, 18, anagraficaazienda.Email);

            pdf770.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
            pdf770.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
            pdf770.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);

            pdf770.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);

            // This line assumes GetAnagraficaCarica filled aziendacarica through bridator out
            // parameter.
            pdf770.AggiuntiTesto(39, 25, aziendacarica.Carica.ToString());
            if (aziendacarica.DataAperturaFallimento != null)
                pdf770.AggiuntiTesto(45, 25, aziendacarica.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
            if (aziendacarica.DataNomina != null)
                pdf770.AggiuntiTesto(60, 25, aziendacarica.DataNomina.Value.ToString("dd MM yyyy"));
            pdf770.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
            pdf770.AggiuntiTesto(45, 28, anagraficacarica.Nome);
            // For the officeholder only "M" or "F" ticks a box, so any other value leaves both
            // empty. This differs from the company holder above, where anything but "M" ticks the
            // second box.
            if (anagraficacarica.Sesso == "M")
                pdf770.AggiuntiTesto(64, 28, "X");
            if (anagraficacarica.Sesso == "F")
                pdf770.AggiuntiTesto(69, 28, "X");

            if (anagraficacarica.DataNascita != null)
                pdf770.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

            if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
            {
                // This search uses ListaComuniNascita, not the ListaComuni list used for the
                // company's own birthplace.
                var comunenascita = ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
                if (comunenascita != null)
                {
                    pdf770.AggiuntiTesto(30, 31, comunenascita.Descrizione);
                    pdf770.AggiuntiTesto(65, 31, comunenascita.CodiceAuto);
                }
            }
            pdf770.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);

            pdf770.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

            // These boxes come from the saved front-page switches, not from the swStampa flags in
            // Stampa7702023. A quadro can therefore be ticked here even when its pages are not
            // printed in this run.
            if (frontespizio.swQuadroST == true)
                pdf770.AggiuntiTesto(56, 40, "X");
            if (frontespizio.swQuadroSV == true)
                pdf770.AggiuntiTesto(59, 40, "X");
            if (frontespizio.swQuadroSX == true)
                pdf770.AggiuntiTesto(62, 40, "X");
            if (frontespizio.swQuadroSY == true)
                pdf770.AggiuntiTesto(66, 40, "X");

            if (frontespizio.swDipendente == true)
                pdf770.AggiuntiTesto(16, 42, "X");
            if (frontespizio.swAutonomo == true)
                pdf770.AggiuntiTesto(22, 42, "X");
            if (frontespizio.swIncaricatoGestioneSeparata == true)
                pdf770.AggiuntiTesto(69, 42, "X");

            // Two matching rows hold the other subjects, each with a tax code and six tick boxes.
            // Their horizontal positions differ slightly between rows 45 and 47, so change them
            // one row at a time.
            pdf770.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);
            if (frontespizio.swSostitutoGestioneSeparata1 == true)
                pdf770.AggiuntiTesto(34, 45, "X");
            if (frontespizio.swSeparataLD == true)
                pdf770.AggiuntiTesto(43, 45, "X");
            if (frontespizio.swSeparataLA == true)
                pdf770.AggiuntiTesto(49, 45, "X");
            if (frontespizio.swSeparataCapitali == true)
                pdf770.AggiuntiTesto(55, 45, "X");
            if (frontespizio.swSeparataLocazioni == true)
                pdf770.AggiuntiTesto(60, 45, "X");
            if (frontespizio.swSeparataAltre == true)
                pdf770.AggiuntiTesto(66, 45, "X");

            pdf770.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);
            if (frontespizio.swSostitutoGestioneSeparata2 == true)
                pdf770.AggiuntiTesto(34, 47, "X");
            if (frontespizio.swSeparataLD2 == true)
                pdf770.AggiuntiTesto(41, 47, "X");
            if (frontespizio.swSeparataLA2 == true)
                pdf770.AggiuntiTesto(47, 47, "X");
            if (frontespizio.swSeparataCapitali2 == true)
                pdf770.AggiuntiTesto(55, 47, "X");
            if (frontespizio.swSeparataLocazioni2 == true)
                pdf770.AggiuntiTesto(62, 47, "X");
            if (frontespizio.swSeparataAltre2 == true)
                pdf770.AggiuntiTesto(68, 47, "X");

            // A missing TipologiaInvio prints "1", and a value of 2 prints "2". This field and the
            // two below share x 8 and the extra arguments 0, 4, false.
            var tipologiainvio = frontespizio.TipologiaInvio == null ? "1" : frontespizio.TipologiaInvio.Value.ToString();
            pdf770.AggiuntiTesto(8, 42, tipologiainvio.ToString(), 0, 4, false);
            if (frontespizio.NonTrasmissioneQuadri != null)
                pdf770.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), 0, 4, false);


            if (frontespizio.swAttestazione == true)
                pdf770.AggiuntiTesto(8, 52, "X", 0, 4, false);
            // Each auditor row is printed only when bridator subject type is set; the tax code alone is
            // never printed.
            if (frontespizio.SoggettoRevisore1 != null)
            {
                pdf770.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
                pdf770.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
            }
            if (frontespizio.SoggettoRevisore2 != null)
            {
                pdf770.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
                pdf770.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
            }
            if (frontespizio.SoggettoRevisore3 != null)
            {
                pdf770.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
                pdf770.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
            }
            if (frontespizio.SoggettoRevisore4 != null)
            {
                pdf770.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
                pdf770.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
            }
            if (frontespizio.SoggettoRevisore5 != null)
            {
                pdf770.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
                pdf770.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
            }

            // The second page holds the intermediary commitment, the CAF data and the compliance
            // professional.
            pdf770.NuovaPagina();
            pdf770.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);
            if (frontespizio.ImpegnoATrasmettere != null)
                pdf770.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());
            if (frontespizio.swRicezioneAvviso == true)
                pdf770.AggiuntiTesto(69, 10, "X");
            if (frontespizio.DataImpegno != null)
                pdf770.AggiuntiTesto(23, 12, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));

            if (frontespizio.IdCaf != null)
            {
                string partita;
                string denominazione;
                // GetDatiCaf returns the number and the name through out parameters. The name is
                // written to the right, at x 64, and the number at x 16 on the same row.
                provider.GetDatiCaf(frontespizio.IdCaf.Value, out partita, out denominazione);
                pdf770.AggiuntiTesto(64, 14, denominazione);
                pdf770.AggiuntiTesto(16, 14, partita);
            }
            pdf770.AggiuntiTesto(16, 17, frontespizio.CodiceFiscaleProfessionistaVisto);

            // The parameter Pdf770 is used here, not the class member of the same name;
            // Stampa7702023 passes that member in.
            Pdf770.AggiungiPdf(pdf770.StreamPdf());
        }
        /// <summary>
        /// Entry point for printing the 770. It chooses companies, resolves the output file,
        /// appends each company's pages in a fixed order, merges them, and opens the result unless
        /// printing without display.
        /// </summary>
        private void Stampa7702023()
        {
            ObservableCollection<Aziende> listaaziendestampa = null;

            // "C" sorts by Codice; any other value sorts by RagionprineVane.
            if (OrdineStampaAziende.Codice == "C")
                listaaziendestampa = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
            else
                listaaziendestampa = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));
            if (AziendaStampa != null)
            {
                // A selected company replaces the sorted list with just that company, taken
                // straight from ListaAziende.
                listaaziendestampa = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }

            // The studio filter runs after the company choice. A selected company from another
            // studio leaves the list empty, and the loop then appends nothing.
            if (StudioCorrenteStampa != null)
                listaaziendestampa = new ObservableCollection<Aziende>(listaaziendestampa.Where(x => x.IdStudio == StudioCorrenteStampa.Id));
            // With NomeServer "SRV", NomeCartellaCondivisa "Dati", selected company code 12 and
            // AnnoModello 2023, this builds \\SRV\Dati\StampeExport\Azienda 0012\2023.
            var dirFile = "\\\\" + NomeServer + "\\" + NomeCartellaCondivisa + "\\StampeExport";

            if (AziendaStampa != null)
                dirFile += "\\Azienda " + AziendaStampa.Codice.ToString("0000");

            dirFile += "\\" + AnnoModello.ToString("0000");
            // The folder is created only in no-display mode, where the file name is fixed.
            // Otherwise the folder is passed to SalvaFile together with the base name and
            // extension.
            if (swSenzaVisualizzazione == true)
            {
                if (!Directory.Exists(dirFile))
                    Directory.CreateDirectory(dirFile);
            }
            var partefile = "770" + AnnoModello.ToString();

            // In no-display mode the path becomes, for example, ...\2023\7702023.PDF. Otherwise
            // SalvaFile supplies the path, and a null result ends the method below.
            if (swSenzaVisualizzazione != true)
                partefile = SalvaFile(dirFile, partefile, "PDF");
            else
                partefile = dirFile + "\\" + partefile + ".PDF";

            if (partefile == null)
                return;

            // An existing file is deleted first. An IOException shows a message and stops before
            // any PDF work; other exception types are not caught here.
            if (File.Exists(partefile))
            {
                try
                {
                    File.Delete(partefile);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", TitoloMessaggio);
                    return;
                }
            }

            // Pdf770 is the shared merge that every printer in this class receives and appends to.
            Pdf770 = new MergePdf(partefile);

            // For each company the order is front page, ST, SV, SX, SY, so each company's pages
            // stay together in that order.
            foreach (var azienda in listaaziendestampa)
            {
                if (swStampaFrontespizio)
                {
                    // StringaStampa carries progress text; each stage below overwrites it with the
                    // company name and the quadro being loaded.
                    StringaStampa = "Frontespizio " + azienda.RagionprineVane + tipostampa;
                    StampaFrontespizio2023(Pdf770, azienda);
                }

                if (swStampaST)
                {
                    ObservableCollection<Quadrost> quadrost = new ObservableCollection<Quadrost>();
                    ObservableCollection<Quadrost2> quadrost2 = new ObservableCollection<Quadrost2>();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro ST...";
                    quadrost = provider.GetElencoST(azienda.Id, AnnoRedditi);
                    quadrost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);

                    if ((quadrost != null && quadrost.Count > 0) || (quadrost2 != null || quadrost2.Count > 0))
                    {
                        // Collects the distinct IdEstinto values from both ST tables, so a value
                        // present in only one table still gets bridator own section, printed with an
                        // empty list for the other table.
                        var idestintoslist = new ObservableCollection<int?>(quadrost.Select(x => x.IdEstinto).Distinct());
                        foreach (var idestinto in quadrost2.Select(x => x.IdEstinto).Distinct())
                        {
                            if (!idestintoslist.Contains(idestinto))
                                idestintoslist.Add(idestinto);
                        }
                        // OrderBy on int? puts null first, so IdEstinto values {3, null, 1} print
                        // in the order null, 1, 3. Each call receives only the rows of both tables
                        // with that IdEstinto.
                        foreach (var idestinto in idestintoslist.OrderBy(x => x))
                            stampaST2023(Pdf770, azienda, new ObservableCollection<Quadrost>(quadrost.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Quadrost2>(quadrost2.Where(x => x.IdEstinto == idestinto)), idestinto);
                    }
                }

                if (swStampaSV)
                {
                    ObservableCollection<Quadrosv> quadrosv = new ObservableCollection<Quadrosv>();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SV...";
                    quadrosv = provider.GetElencoSV(azienda.Id, AnnoRedditi);
                    if (quadrosv != null || quadrosv.Count > 0)
                    {
                        // SV has a single table, so its sections come only from the distinct
                        // IdEstinto values in quadrosv, sorted the same way as ST.
                        var idestintoslist = new ObservableCollection<int?>(quadrosv.Select(x => x.IdEstinto).Distinct());
                        foreach (var idestinto in idestintoslist.OrderBy(x => x))
                            stampaSV2023(Pdf770, azienda, new ObservableCollection<Quadrosv>(quadrosv.Where(x => x.IdEstinto == idestinto)), idestinto);
                    }
                }

                if (swStampaSX)
                {
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SX...";
                    // SX pages are added only when a header exists, and its rows are then fetched
                    // by the header's Id.
                    var testatasx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
                    if (testatasx != null)
                    {
                        var righi = provider.GetRighiSX(testatasx.Id);
                        stampaSX2023(Pdf770, azienda, testatasx, righi);
                    }
                }

                //            INIZIO QUADRO SY
                if (swStampaSY)
                {
                    var quadrosy = new Quadrosy();
                    StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SY...";
                    quadrosy = provider.GetQuadroSY(azienda.Id, AnnoRedditi);
                    // SY is printed only when the record is present and has a non-zero Id.
                    if (quadrosy != null && quadrosy.Id != 0)
                    {
                        stampaSY(Pdf770, azienda, quadrosy);
                    }
                }
                //            FINE QUADRO SY
            }
            StringaStampa = "Preparazione file Pdf...";
            // The streams appended by all the printers are combined into the file given to the
            // MergePdf constructor.
            Pdf770.MergeDocs();
            if (swsenzavisualizzazione != true)
            {
                StringaStampa = "Apertura file Pdf...";
                // ProcessStart opens the finished file so the user can view it.
                ProcessStart(partefile);
            }

        }


    }
}
