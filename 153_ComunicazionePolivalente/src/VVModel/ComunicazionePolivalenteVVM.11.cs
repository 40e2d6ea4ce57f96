/*
 * Builds the printable PDF of the communication for the chosen year, model and, for model "S",
 * month, and opens it once it is written. InizioStampaComunicazione drives the run: it picks the
 * matching Spesometro record, lets AssegnazioneModuli number the detail rows into forms and save
 * each number through provider, then appends pages to PdfCi in print order. The pages are an
 * optional privacy notice, the frontispiece, each form's detail pages and the TA summary.
 * StampaQuadroFA and StampaQuadroSA select rows by the stored NumeroModulo, so those numbers must
 * be set before the form loop runs. The methods share SpesometroCorrente, PdfCi, CliforCorrente
 * and ErroriElaborazioni, which holds a label for the current step.
 */
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using GestioneAnagrafica.Model;
using LibreriaPDF;
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;


namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        #region " Testata Pdf "

        /// <summary>
        /// Runs as a DoWork handler and does the whole print in one pass; every early return leaves
        /// the previous PdfCi and NomePdf untouched and writes no merged file.
        /// </summary>
        private void InizioStampaComunicazione(object sender, DoWorkEventArgs e)
        {
            // Cleared first because later steps overwrite it with progress labels such as the
            // current form number.
            ErroriElaborazioni = string.Empty;

            // The new instance is always replaced by the lookup below, so when nothing matches
            // SpesometroCorrente ends up null.
            SpesometroCorrente = new Spesometro();
            // Models other than "S" match on year and type only; model "S" also matches Periodo
            // against the month as two digits, so MeseStampa 3 is compared as "03".
            if (ModelloStampa != "S")
                SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoStampa && x.TipoSpesometro == ModelloStampa);
            else
                SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoStampa && x.Periodo == MeseStampa.ToString("00") && x.TipoSpesometro == ModelloStampa);

            // With no computed record the user is told and nothing else happens: no numbering, no
            // file.
            if (SpesometroCorrente == null)
                MessageBox.Show("Spesometro non calcolato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            else
            {
                #region determino quale modulo stampare


                // Stays 0 only when a single form is requested and only the frontispiece and
                // summary are wanted, the one case where no detail pages are printed.
                int modulo = 0;
                // Numbering saves every row through provider, so it rewrites stored form numbers
                // even if the print stops later.
                if ((ModuloStampa == 0) || (!swSoloFrontespizioRiepilogo))
                    modulo = AssegnazioneModuli();
                #endregion

                #region linea pdf


                #region case: creo nome pdf
                // Target folder is the shared StampeExport folder on the configured server, then a
                // company subfolder such as "Azienda 0012" for code 12, then the year in four
                // digits.
                string pr = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
                pr += "\\" + "Azienda " + AziendaCorrente.Codice.ToString("0000");
                pr += @"\" + AnnoStampa.ToString("0000");
                // Default name is "CP" plus the year; model "B" uses "CPBL" and model "S" uses
                // "CPSM" plus year plus two-digit month, so month 7 adds "07".
                string nomeFile = "CP" + AnnoStampa.ToString("0000");
                if (ModelloStampa == "B")
                    nomeFile = "CPBL" + AnnoStampa.ToString("0000");
                if (ModelloStampa == "S")
                    nomeFile = "CPSM" + AnnoStampa.ToString("0000") + MeseStampa.ToString("00");
                // The returned path becomes the output file; null stops the run before any PDF
                // work starts.
                NomePdf = Libreria.Varie.SalvaFile(pr, nomeFile, "PDF");
                if (NomePdf == null)
                    return;
                // An existing file is deleted first so the merged result replaces it instead of
                // mixing with it.
                if (File.Exists(NomePdf))
                {
                    try
                    {
                        File.Delete(NomePdf);
                    }
                    catch (IOException)
                    {
                        // Only IOException is handled here, which covers the file being held open
                        // elsewhere; the run stops and the old file stays.
                        MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
                #endregion

                // PdfCi gathers page streams in the order AggiungiPdf is called and writes them
                // all only in MergeDocs at the end, so call order is page order.
                PdfCi = new MergePdf(NomePdf);

                // Runs for a full print or a detail-only print; when ModuloStampa is set, exactly
                // one of this block and the frontispiece block runs, depending on
                // swSoloFrontespizioRiepilogo.
                if ((ModuloStampa == 0) || (!swSoloFrontespizioRiepilogo))
                {
                    #region informativa privacy
                    // The default button is No, so pressing Enter skips the privacy pages.
                    if (MessageBox.Show("Stampo informativa trattamento dati personali?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        // Template cloned unchanged; it gets no data, only its pages are appended.
                        var PdfInformativa = new LibreriaPDF.ClonePdf("COMUNICAZIONEPOLIVALENTE01");
                        PdfCi.AggiungiPdf(PdfInformativa.StreamPdf());
                    }
                    #endregion
                }

                // The frontispiece runs for a full print or when only frontispiece and summary are
                // wanted, never for a single-form detail print.
                if ((ModuloStampa == 0) || swSoloFrontespizioRiepilogo)
                {
                    #region cartelle informazioni generali

                    // Each AggiuntiTesto call below writes onto this cloned template at the
                    // position given by its two leading numbers, and the whole page is appended
                    // only at the end of the block.
                    var pdfFirstInternal = new ClonePdf("COMUNICAZIONEPOLIVALENTE02");

                    // Company name and tax code go into the header; the tax code is skipped when
                    // empty so ToUpper is never called on null.
                    pdfFirstInternal.AggiuntiTesto(43, 3, AziendaCorrente.RagionprineVane, -1, 2);
                    if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                        pdfFirstInternal.AggiuntiTesto(43, 6, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.CodiceFiscale.ToUpper()), -1, 2);

                    // The year is always printed; the month box is filled only for model "S",
                    // matching the file name rule above.
                    pdfFirstInternal.AggiuntiTesto(44, 12, Libreria.FunzioniStringhe.StringaAlternata(AnnoStampa.ToString("0000")), 3, 2);
                    if (ModelloStampa == "S")
                        pdfFirstInternal.AggiuntiTesto(65, 12, Libreria.FunzioniStringhe.StringaAlternata(MeseStampa.ToString("00")), 3, 2);

                    //principale/sostituisce
                    switch (TipoTelematico)
                    {
                        // Replacement and cancellation also need the protocol numbers, printed in
                        // a smaller font that is restored afterwards so the rest of the page keeps
                        // bridator normal font.
                        case "O": //Ordinario
                            // Only "O", "S" and "A" mark a box; any other TipoTelematico leaves
                            // all three empty.
                            pdfFirstInternal.AggiuntiTesto(19, 14, "X", 3, 2);
                            break;
                        case "S": //Sostituzione
                            pdfFirstInternal.AggiuntiTesto(26, 14, "X", 3, 2);
                            pdfFirstInternal.CambiaCarattere("Courier", 7);
                            pdfFirstInternal.AggiuntiTesto(44, 14, ProtocolloComunicazione, 0, 2);
                            pdfFirstInternal.AggiuntiTesto(62, 14, ProtocolloDocumento, 0, 2);
                            pdfFirstInternal.RipristinaCarattere();
                            break;
                        case "A": //Annullamento
                            pdfFirstInternal.AggiuntiTesto(33, 14, "X", 4, 2);
                            pdfFirstInternal.CambiaCarattere("Courier", 7);
                            pdfFirstInternal.AggiuntiTesto(44, 14, ProtocolloComunicazione, 0, 2);
                            pdfFirstInternal.AggiuntiTesto(62, 14, ProtocolloDocumento, 0, 2);
                            pdfFirstInternal.RipristinaCarattere();
                            break;
                    }

                    //casi particolari
                    if (SpesometroCorrente.TipoSpesometro == "U")
                        pdfFirstInternal.AggiuntiTesto(28, 16, "X", 2, 2);
                    // Only types "U" and "A" mark a special-case box; other types leave this row
                    // blank.
                    if (SpesometroCorrente.TipoSpesometro == "A")
                        pdfFirstInternal.AggiuntiTesto(62, 16, "X", 2, 2);

                    //modello FA
                    if (SpesometroCorrente.swModelloFA == true)
                        pdfFirstInternal.AggiuntiTesto(28, 20, "X", 2, 2);

                    //modello SA
                    if (SpesometroCorrente.swModelloSA == true)
                        pdfFirstInternal.AggiuntiTesto(45, 20, "X", 2, 2);

                    //modello BL
                    if (SpesometroCorrente.swModelloBL == true)
                        pdfFirstInternal.AggiuntiTesto(62, 20, "X", 2, 2);

                    //modello FE
                    if (SpesometroCorrente.swModelloFE == true)
                        pdfFirstInternal.AggiuntiTesto(28, 24, "X", 2, 2);

                    //modello FR
                    if (SpesometroCorrente.swModelloFR == true)
                        pdfFirstInternal.AggiuntiTesto(45, 24, "X", 2, 2);

                    //modello NE
                    if (SpesometroCorrente.swModelloNE == true)
                        pdfFirstInternal.AggiuntiTesto(62, 24, "X", 2, 2);

                    //modello NR
                    if (SpesometroCorrente.swModelloNR == true)
                        pdfFirstInternal.AggiuntiTesto(28, 26, "X", 2, 2);

                    //modello DF
                    if (SpesometroCorrente.swModelloDF == true)
                        pdfFirstInternal.AggiuntiTesto(45, 26, "X", 2, 2);

                    //modello FN
                    if (SpesometroCorrente.swModelloFN == true)
                        pdfFirstInternal.AggiuntiTesto(62, 26, "X", 2, 2);

                    //modello TU
                    if (SpesometroCorrente.swModelloTU == true)
                        pdfFirstInternal.AggiuntiTesto(28, 29, "X", 2, 2);

                    //modello SE
                    if (SpesometroCorrente.swModelloSE == true)
                        pdfFirstInternal.AggiuntiTesto(62, 29, "X", 2, 2);

                    // The company's registry record supplies the e-mail, phone, fax and, for a
                    // natural person, the personal data below.
                    var anagraficaazienda = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                    //quadro S001
                    pdfFirstInternal.AggiuntiTesto(15, 33, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.PartitaIva), 2, 2);
                    if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                        pdfFirstInternal.AggiuntiTesto(36, 33, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.CodiceFiscale.ToUpper()), 0, 2);
                    // Prints the activity code of AttivitaCorrente, so that field must already be
                    // set for the current company.
                    pdfFirstInternal.AggiuntiTesto(66, 33, AttivitaCorrente.Atecofin2007, -2, 2);//codice attività
                    pdfFirstInternal.AggiuntiTesto(15, 35, anagraficaazienda.IndirizzoEmail, 2, 2);//e-mail fisso
                    pdfFirstInternal.AggiuntiTesto(36, 35, anagraficaazienda.NumeroTelefono1, 0, 2);//numero telefono
                    pdfFirstInternal.AggiuntiTesto(76, 35, anagraficaazienda.NumeroFax, 0, 2);//numero fax
                    // A natural person gets surname, name, sex and birth data; any other subject
                    // gets only the company name on a lower row.
                    if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
                    {
                        pdfFirstInternal.AggiuntiTesto(15, 38, anagraficaazienda.Cognome, 2, 2);
                        pdfFirstInternal.AggiuntiTesto(36, 38, anagraficaazienda.Nome, 0, 2);
                        // Only "M" and "F" mark a box; any other value leaves both sex boxes
                        // empty.
                        if (anagraficaazienda.Sesso == "M")
                            pdfFirstInternal.AggiuntiTesto(68, 38, "X", 2, 2);
                        if (anagraficaazienda.Sesso == "F")
                            pdfFirstInternal.AggiuntiTesto(72, 38, "X", 2, 2);
                        // Needs a birth date, since Value on an empty nullable throws; slashes
                        // become spaces so the date parts print with blanks between them.
                        pdfFirstInternal.AggiuntiTesto(15, 40, anagraficaazienda.DataNascita.Value.ToShortDateString().Replace('/', ' '));
                        // The birthplace is looked up by cadastral code and used directly, so the
                        // code in LuogoNascita must exist in ListaComuni.
                        var com = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
                        pdfFirstInternal.AggiuntiTesto(30, 40, com.Descrizione);
                        pdfFirstInternal.AggiuntiTesto(70, 40, com.CodiceAuto);
                    }
                    else
                    {
                        pdfFirstInternal.AggiuntiTesto(15, 43, AziendaCorrente.RagionprineVane, 2, 2);
                    }

                    //quadro S004
                    Aziendecarichprinevani crs = provider.LeggiRappresentante();
                    // The representative section is filled only when a representative record is
                    // found; otherwise it stays blank.
                    if (crs != null)
                    {
                        if (!string.IsNullOrEmpty(crs.AnagraficaRappresentante.CodiceFiscale))
                            pdfFirstInternal.AggiuntiTesto(15, 48, Libreria.FunzioniStringhe.StringaAlternata(crs.AnagraficaRappresentante.CodiceFiscale.ToUpper()), 2, 2);
                        // Format "0" prints the role code with no padding, so role 1 prints as
                        // "1".
                        pdfFirstInternal.AggiuntiTesto(67, 48, Libreria.FunzioniStringhe.StringaAlternata(crs.Carica.ToString("0")), 0, 2);
                        // Nomination start and end dates are printed only when set and non-zero.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(crs.DataNomina))
                            pdfFirstInternal.AggiuntiTesto(31, 51, crs.DataNomina.Value.ToShortDateString().Replace('/', ' '), 3, 2);
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(crs.DataFineNomina))
                            pdfFirstInternal.AggiuntiTesto(58, 51, crs.DataFineNomina.Value.ToShortDateString().Replace('/', ' '), 3, 2);
                    }

                    //quadro S005
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.IdStudio))
                    {
                        // First requires the stored studio id to be in ListaStudi; the section is
                        // skipped when no studio is linked.
                        var cdp = ListaStudi.First(x => x.Id == SpesometroCorrente.IdStudio);
                        if (!string.IsNullOrEmpty(cdp.CodiceFiscale))
                            pdfFirstInternal.AggiuntiTesto(15, 63, Libreria.FunzioniStringhe.StringaAlternata(cdp.CodiceFiscale.ToUpper()), 2, 2);
                    }

                    //quadro S006
                    if (SpesometroCorrente.ImpegnoTrasmettere == "S")
                        pdfFirstInternal.AggiuntiTesto(50, 63, "1", 2, 2);
                    // Commitment "S" prints code 1 and "C" prints code 2; any other value leaves
                    // the box empty.
                    if (SpesometroCorrente.ImpegnoTrasmettere == "C")
                        pdfFirstInternal.AggiuntiTesto(50, 63, "2", 2, 2);

                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.DataImpegno))
                        pdfFirstInternal.AggiuntiTesto(26, 65, SpesometroCorrente.DataImpegno.Value.ToShortDateString().Replace('/', ' '));

                    // Appended after the optional privacy pages, so the frontispiece follows them
                    // in the merged file.
                    PdfCi.AggiungiPdf(pdfFirstInternal.StreamPdf());
                    #endregion


                }
                // A full print covers forms 1 through the count returned by AssegnazioneModuli; a
                // requested ModuloStampa sets both bounds so only that form prints, using the
                // numbers already stored.
                int i = 1;
                // Example: ModuloStampa 3 gives the range 3 to 3; with ModuloStampa 0 and no rows,
                // modulo is 0 and the loop below never runs.
                if (ModuloStampa != 0)
                {
                    i = ModuloStampa;
                    modulo = ModuloStampa;
                }

                #region cartelle dati clienti e fornitori
                // Skipped when only frontispiece and summary are wanted, even if a form number was
                // given.
                if (!swSoloFrontespizioRiepilogo)
                {
                    for (int i2 = i; i2 <= modulo; i2++)
                    {
                        // Format "######" drops leading zeros and there is no space after the
                        // word, so form 12 reads "Stampa modulo12".
                        ErroriElaborazioni = "Stampa modulo" + i2.ToString("######");

                        // Each section call returns without a page when none of its rows carry
                        // this form number, and the call order fixes the page order inside each
                        // form.
                        StampaQuadroFA(i2);
                        StampaQuadroSA(i2);
                        StampaQuadroBL(i2);
                        StampaQuadroFE(i2);
                        StampaQuadroFR(i2);
                        StampaQuadroNE(i2);
                        StampaQuadroNR(i2);
                        StampaQuadroDF(i2);
                        StampaQuadroFN(i2);
                        StampaQuadroSE(i2);
                        StampaQuadroTU(i2);
                    }
                }
                #endregion

                #region cartelle riepilogo

                // The TA summary goes last and follows the same condition as the frontispiece.
                if ((ModuloStampa == 0) || swSoloFrontespizioRiepilogo)
                    StampaQuadroTA();

                #endregion

                // The merged file is written only here, after all pages were queued, and then its
                // path is passed to ProcessStart.
                PdfCi.MergeDocs();
                Libreria.Varie.ProcessStart(NomePdf);

                #endregion

            }
        }

        /// <summary>
        /// Numbers the rows of every section into forms in list order and returns the largest form
        /// count among the sections; each section has its own form capacity: FE and FR 6, NE, NR,
        /// DF and SA 10, FN, SE, FA and TU 3, BL 1.
        /// </summary>
        private int AssegnazioneModuli()
        {
            #region "assegnazione moduli"
            ErroriElaborazioni = "Assegnazione modulo";
            // Both counters are reset at the start of every section, so each section numbers its
            // forms from 1.
            int i = 1;


            int numero = 0;
            int modulo = 0;

            #region FE
            i = 1;
            numero = 0;
            // A null list is skipped and leaves modulo unchanged; an empty list still leaves i at
            // 1, so any non-null section makes the result at least 1.
            if (SpesometroCorrente.ListaQuadroFE != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroFE)
                {
                    numero = numero + 1;
                    // When the seventh row arrives the form number goes up and the counter
                    // restarts at 1; 13 FE rows fill form 1 with rows 1 to 6, form 2 with rows 7
                    // to 12 and form 3 with row 13.
                    if (numero > 6)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    // Each row is saved with bridator form number immediately, so the stored numbering
                    // reflects this run even if printing stops later.
                    provider.AggiornaFE(p);
                }
                // FE is the first section, so it sets modulo directly; every later section can
                // only raise it.
                modulo = i;
            }
            #endregion

            #region NE
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroNE != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroNE)
                {
                    numero = numero + 1;
                    // NE fits ten rows per form, so 25 rows end on form 3.
                    if (numero > 10)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaNE(p);
                }
                // Keeps the largest form count seen so far, so the print loop reaches the form of
                // the longest section.
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region FR
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroFR != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroFR)
                {
                    numero = numero + 1;
                    if (numero > 6)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaFR(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region NR
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroNR != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroNR)
                {
                    numero = numero + 1;
                    if (numero > 10)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaNR(p);
                }
                if (i > modulo)
                    modulo = i;
            }

            #endregion

            #region QuadroFN
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroFN != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroFN)
                {
                    numero = numero + 1;
                    // FN fits three rows per form, so 7 rows need forms 1, 2 and 3.
                    if (numero > 3)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaFN(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroSE
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroSE != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroSE)
                {
                    numero = numero + 1;
                    if (numero > 3)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaSE(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroDF
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroDF != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroDF)
                {
                    numero = numero + 1;
                    // DF also fits ten rows per form.
                    if (numero > 10)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaDF(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroFA
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroFA != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroFA)
                {
                    numero = numero + 1;
                    // Three FA rows per form must match the three FA row slots that StampaQuadroFA
                    // lays out.
                    if (numero > 3)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaFA(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroBL
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroBL != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroBL)
                {
                    numero = numero + 1;
                    // BL holds one row per form, so every BL row gets bridator own form number.
                    if (numero > 1)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaBL(p);
                }
                // Because BL takes one row per form, the BL row count alone can set the total when
                // it is the largest.
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroSA
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroSA != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroSA)
                {
                    numero = numero + 1;
                    // Ten SA rows per form match the row spacing used by StampaQuadroSA.
                    if (numero > 10)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaSA(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            #region QuadroTU
            i = 1;
            numero = 0;
            if (SpesometroCorrente.ListaQuadroTU != null)
            {
                foreach (var p in SpesometroCorrente.ListaQuadroTU)
                {
                    numero = numero + 1;
                    // TU fits three rows per form like FN, SE and FA.
                    if (numero > 3)
                    {
                        i = i + 1;
                        numero = 1;
                    }
                    p.NumeroModulo = i;
                    provider.AggiornaTU(p);
                }
                if (i > modulo)
                    modulo = i;
            }
            #endregion

            // The form count bounds the print loop in InizioStampaComunicazione; it is 0 only when
            // every list is null.
            return modulo;
            
            #endregion

        }

        #endregion

        #region " Quadri Fatture "
        /// <summary>
        /// Prints one FA page for the given form number with its rows stacked on the template, or
        /// nothing when no FA row carries that number.
        /// </summary>
        private void StampaQuadroFA(int modulo)
        {
            #region "preposizione cartella"


            // A form with no FA rows adds no page, so forms numbered only for other sections skip
            // this page.
            if (SpesometroCorrente.ListaQuadroFA.Count(x => x.NumeroModulo == modulo) == 0)
                return;

            var Pdf = new LibreriaPDF.ClonePdf("COMUNICAZIONEPOLIVALENTE03");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                Pdf.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            // The form number prints as eight zero-padded digits, so form 2 becomes "00000002".
            Pdf.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);



            int riga = 0;
            int sp = 0;

            foreach (var fa in SpesometroCorrente.ListaQuadroFA.Where(x => x.NumeroModulo == modulo))
            {
                riga += 1;
                // Rows are 19 template units apart starting at 7, so rows 1, 2 and 3 start at 7,
                // 26 and 45.
                sp = (riga - 1) * 19 + 7;

                // CliforCorrente is overwritten for every row, and First requires every IdClifor
                // to exist in ListaClientiFornitori.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == fa.IdClifor);
                // The counterparty's code and name go two units above the row as a label.
                Pdf.AggiuntiTesto(19, sp - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0, 2);

                // A summary-document row only marks its box; otherwise the VAT number is printed,
                // and the tax code only when there is no VAT number.
                if (fa.swDocumentoRiepilogativo == true)
                    Pdf.AggiuntiTesto(27, sp + 2, "X", 0, 2, false);
                else
                {
                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva))
                        Pdf.AggiuntiTesto(19, sp, Libreria.FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5, 2);
                    else
                    {
                        if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                            Pdf.AggiuntiTesto(42, sp, Libreria.FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3, 2);
                    }
                }

                // Format "######" prints zero as an empty string and rounds to whole units, so 0
                // leaves the box blank and 12.6 prints as "13".
                Pdf.AggiuntiTesto(46, sp + 2, Libreria.FunzioniNumeriche.ToDecimal(fa.NumeroOperazioniAttive).ToString("######"), 0, 2, true);
                Pdf.AggiuntiTesto(62, sp + 2, Libreria.FunzioniNumeriche.ToDecimal(fa.NumeroOperazioniPassive).ToString("######"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp + 2, fa.NoleggioLeasing, 0, 2, true);

                // Amounts use eleven digit places with the same rule, so zero totals leave blank
                // boxes instead of a printed 0.
                Pdf.AggiuntiTesto(32, sp + 6, Libreria.FunzioniNumeriche.ToDecimal(fa.AttiveTotaleOperazioni).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(51, sp + 6, Libreria.FunzioniNumeriche.ToDecimal(fa.AttiveTotaleImposta).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp + 6, Libreria.FunzioniNumeriche.ToDecimal(fa.AttiveOperazioniIvaNonEsposta).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(32, sp + 9, Libreria.FunzioniNumeriche.ToDecimal(fa.AttiveNoteVariazioneDebito).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp + 9, Libreria.FunzioniNumeriche.ToDecimal(fa.AttiveImpostaNoteVariazioneDebito).ToString("###########"), 0, 2, true);

                // The passive amounts repeat the active layout seven units lower, at offsets 13
                // and 16 instead of 6 and 9.
                Pdf.AggiuntiTesto(32, sp + 13, Libreria.FunzioniNumeriche.ToDecimal(fa.PassiveTotaleOperazioni).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(51, sp + 13, Libreria.FunzioniNumeriche.ToDecimal(fa.PassiveTotaleImposta).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp + 13, Libreria.FunzioniNumeriche.ToDecimal(fa.PassiveOperazioniIvaNonEsposta).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(32, sp + 16, Libreria.FunzioniNumeriche.ToDecimal(fa.PassiveNoteVariazioneCredito).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp + 16, Libreria.FunzioniNumeriche.ToDecimal(fa.PassiveImpostaNoteVariazioneCredito).ToString("###########"), 0, 2, true);


            }
            // One page per form is appended after all its rows are written, ahead of the sections
            // printed after it in the loop.
            PdfCi.AggiungiPdf(Pdf.StreamPdf());
            #endregion

        }


        #endregion

        #region " Quadri San Marino "
        /// <summary>
        /// Prints one San Marino page for the given form number, with one line per row, or nothing
        /// when no SA row carries that number.
        /// </summary>
        private void StampaQuadroSA(int modulo)
        {
            #region preposizione cartella

            // As in the FA section, a form with no SA rows adds no page.
            if (SpesometroCorrente.ListaQuadroSA.Count(x => x.NumeroModulo == modulo) == 0)
                return;

            var Pdf = new LibreriaPDF.ClonePdf("COMUNICAZIONEPOLIVALENTE04");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                Pdf.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            Pdf.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);

            int riga = 0;
            int sp = 0;

            foreach (var sa in SpesometroCorrente.ListaQuadroSA.Where(x => x.NumeroModulo == modulo))
            {
                riga += 1;
                // Lines are 3 units apart from 7, so the ten rows of a full form sit at 7, 10 and
                // so on up to 34.
                sp = (riga - 1) * 3 + 7;

                // Like the FA section, it overwrites CliforCorrente and needs each IdClifor to be
                // in ListaClientiFornitori.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == sa.IdClifor);
                Pdf.AggiuntiTesto(19, sp - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0, 2);
                
                // San Marino rows print only the tax code, never a VAT number, and an empty code
                // leaves the box blank.
                if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    Pdf.AggiuntiTesto(18, sp, Libreria.FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3, 2, false);

                // Zero counts and amounts print as blanks here too because of the "#" formats.
                Pdf.AggiuntiTesto(54, sp, Libreria.FunzioniNumeriche.ToDecimal(sa.NumeroOperazioni).ToString("######"), 0, 2, true);
                Pdf.AggiuntiTesto(66, sp, Libreria.FunzioniNumeriche.ToDecimal(sa.ImportoComplessivo).ToString("###########"), 0, 2, true);
                Pdf.AggiuntiTesto(70, sp, sa.NoleggioLeasing, 0, 2, true);
                
            }
            // The page is queued in PdfCi and written only when MergeDocs runs.
            PdfCi.AggiungiPdf(Pdf.StreamPdf());


            #endregion
        }
        #endregion
    }
}
