/*
 * Fills cloned PDF templates with the FE, FR, NE, NR, DF and FN rows of the current
 * SpesometroCorrente for one module number, and appends each finished page to PdfCi. The section
 * methods share one pattern: return early when the module has no rows, clone a template, stamp the
 * company codice fiscale and the module number in header row 4, then place each row in a
 * fixed-height block whose top row is derived from the row's position in the module. Each row
 * looks up its client in ListaClientiFornitori and stores it in the shared CliforCorrente field,
 * which is left pointing at the last row's client. FN also loads the full registry record and
 * resolves a comune from RicercaComuneProvider. CreaTelematico checks the year, clears swAbilita
 * and starts the telematic build on a BackgroundWorker, and FineStampaComunicazione is a worker
 * completion handler that rethrows errors or re-enables swAbilita.
 */
using ComunicazionePolivalente.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region stamparighe
        #region FE
        /// <summary>
        /// Prints the FE rows of one module onto a single page of template 06, giving each row a
        /// 7-line block.
        /// </summary>
        void StampaQuadroFE(int modulo)
        {
            #region query
            // When the module has no FE rows, nothing is appended to PdfCi, so no blank page is
            // added for that module.
            if (SpesometroCorrente.ListaQuadroFE.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE06");
            // The company code is uppercased, and it is skipped when null or empty.
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            // The module number is zero-padded to eight digits before StringaAlternata, e.g. 3
            // becomes "00000003".
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            int progressivo = 0;
            int riga = 0;
            foreach (var fe in SpesometroCorrente.ListaQuadroFE.Where(p => p.NumeroModulo == modulo))
            {
                progressivo++;
                // Rows 1, 2 and 3 get riga 6, 13 and 20. The client line sits one row above, at 5,
                // 12 and 19, the ticks at riga+3, and the number and amounts at riga+5, so each
                // row stays inside its 7-line block.
                riga = (progressivo - 1) * 7 + 6;
                #region recupero correntezza cliente
                // First throws when no client has the Id. CliforCorrente is a shared field and is
                // overwritten for every row.
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == fe.IdClifor);
                // Codice is padded to six digits, e.g. 42 becomes "000042 ", followed by the
                // client name.
                te.AggiuntiTesto(19, riga - 1, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);
                #endregion
                // A summary document only gets bridator box ticked. Otherwise the partita IVA is
                // printed, or the codice fiscale when there is no partita IVA.
                if (fe.swDocumentoRiepilogativo == true) te.AggiuntiTesto(18, riga + 3, "X", 0f, 2f, false);
                else
                {
                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva)) te.AggiuntiTesto(19, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5f);
                    else if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) te.AggiuntiTesto(42, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3f);
                }
                // Each tick box gets an X only when its flag compares equal to true.
                if (fe.swIvaNonEsposta == true) te.AggiuntiTesto(25, riga + 3, "X", 0f, 2f, false);
                te.AggiuntiTesto(32, riga + 3, fe.NoleggioLeasing, 0f, 2f, false);
                if (fe.swAutoFattura == true) te.AggiuntiTesto(39, riga + 3, "X", 0f, 2f, false);
                // Dates print only when IsNullOrZero is false. The short date of the current
                // culture has its slashes turned into spaces, e.g. "05/03/2015" becomes "05 03
                // 2015".
                if (!fe.DataDocumento.IsNullOrZero())
                    te.AggiuntiTesto(42, riga + 3, fe.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                if (!fe.DataRegistrazione.IsNullOrZero())
                    te.AggiuntiTesto(59, riga + 3, fe.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));
                te.AggiuntiTesto(18, riga + 5, fe.NumeroFattura);
                // The all-# format rounds to a whole number and gives an empty string for zero, so
                // 1234.56 prints "1235" and a zero amount leaves the field blank.
                te.AggiuntiTesto(54, riga + 5, ((((decimal)fe.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                te.AggiuntiTesto(70, riga + 5, ((((decimal)fe.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);
            }
            // The page is serialised and appended only after every row of the module is placed.
            PdfCi.AggiungiPdf(te.StreamPdf());
        }
        #endregion
        #region FR
        /// <summary>
        /// Prints the FR rows of one module onto template 07, giving each row a 6-line block.
        /// </summary>
        void StampaQuadroFR(int modulo)
        {
            #region query
            if (SpesometroCorrente.ListaQuadroFR.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE07");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            int progressivo = 0;
            int riga = 0;
            foreach (var fr in SpesometroCorrente.ListaQuadroFR.Where(p => p.NumeroModulo == modulo))
            {
                progressivo++;
                // Rows 1, 2 and 3 get riga 7, 13 and 19. The client line goes two rows above, and
                // the ticks and amounts go at riga+3.
                riga = (progressivo - 1) * 6 + 7;
                #region recupero correntezza cliente
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == fr.IdClifor);
                te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);

                #endregion
                // A summary document ticks the box at column 39. Otherwise the partita IVA is
                // printed as it stands, with no codice fiscale alternative.
                if (fr.swDocumentoRiepilogativo == true) te.AggiuntiTesto(39, riga, "X", 0f, 2f, false);
                else te.AggiuntiTesto(19, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5f);

                if (!fr.DataDocumento.IsNullOrZero())
                    te.AggiuntiTesto(43, riga, fr.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                // The registration date is the one date here that passes explicit extra arguments.
                if (!fr.DataRegistrazione.IsNullOrZero())
                    te.AggiuntiTesto(58, riga, fr.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '), 2f, 0f, false);


                if (fr.swIvaNonEsposta == true) te.AggiuntiTesto(20, riga + 3, "X", 3f);
                if (fr.swReverseCharge == true) te.AggiuntiTesto(28, riga + 3, "X", 0f, 2f, false);
                if (fr.swAutoFattura == true) te.AggiuntiTesto(36, riga + 3, "X", 0f, 2f, false);

                // The amounts use the same blank-for-zero whole-number format as FE.
                te.AggiuntiTesto(55, riga + 3, ((((decimal)fr.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                te.AggiuntiTesto(70, riga + 3, ((((decimal)fr.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);
            }
            PdfCi.AggiungiPdf(te.StreamPdf());
        }
        #endregion
        #region NE
        /// <summary>
        /// Prints the NE rows of one module. The first nine rows go on template 08, and a tenth row
        /// switches to template 09.
        /// </summary>
        void StampaQuadroNE(int modulo)
        {
            #region query
            if (SpesometroCorrente.ListaQuadroNE.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE08");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);

            int progressivo = 0;
            int riga = 0;

            foreach (var ne in SpesometroCorrente.ListaQuadroNE.Where(p => p.NumeroModulo == modulo))
            {

                progressivo++;
                // While the counter is below 10, rows go on the current page at riga 7, 14, …, 63
                // for rows 1 to 9.
                if (progressivo != 10)
                {
                    riga = (progressivo - 1) * 7 + 7;
                    #region recupero correntezza cliente
                    CliforCorrente = ListaClientiFornitori.First(p => p.Id == ne.IdClifor);
                    te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);

                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva)) te.AggiuntiTesto(19, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5f);
                    else if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) te.AggiuntiTesto(42, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3f);

                    if (!ne.DataDocumento.IsNullOrZero())
                        te.AggiuntiTesto(19, riga + 2, ne.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                    if (!ne.DataRegistrazione.IsNullOrZero())
                        te.AggiuntiTesto(36, riga + 2, ne.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));
                    te.AggiuntiTesto(53, riga + 2, ne.NumeroDocumento);
                    te.AggiuntiTesto(32, riga + 4, ((((decimal)ne.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                    te.AggiuntiTesto(48, riga + 4, ((((decimal)ne.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);
                    #endregion
                    // The ninth row fills the page, so the page is appended here, before te is
                    // replaced by the next template.
                    if (progressivo == 9) PdfCi.AggiungiPdf(te.StreamPdf());
                }
                else
                {
                    // On the tenth row a template 09 page replaces te, the same header is stamped,
                    // and the row is written at the first block.
                    te = new ClonePdf("COMUNICAZIONEPOLIVALENTE09");
                    if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
                    te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
                    // Resetting the counter to 1 makes the next rows continue at riga 14, 21, … on
                    // this page. Reaching 9 again appends the page, and 10 again starts a fresh 09
                    // page.
                    progressivo = 1;
                    riga = 7;
                    #region recupero correntezza cliente
                    CliforCorrente = ListaClientiFornitori.First(p => p.Id == ne.IdClifor);
                    te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);
                    #endregion
                    if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva)) te.AggiuntiTesto(19, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5f);
                    else if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) te.AggiuntiTesto(42, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3f);

                    if (!ne.DataDocumento.IsNullOrZero())
                        te.AggiuntiTesto(19, riga + 2, ne.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                    if (!ne.DataRegistrazione.IsNullOrZero())
                        te.AggiuntiTesto(36, riga + 2, ne.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));
                    te.AggiuntiTesto(53, riga + 2, ne.NumeroDocumento);
                    te.AggiuntiTesto(32, riga + 4, ((((decimal)ne.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                    te.AggiuntiTesto(48, riga + 4, ((((decimal)ne.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);
                }
            }
            // The page still held in te after the loop is appended here.
            PdfCi.AggiungiPdf(te.StreamPdf());
        }
        #endregion
        #region NR
        /// <summary>
        /// Prints the NR rows of one module onto template 10, giving each row a 5-line block.
        /// </summary>
        void StampaQuadroNR(int modulo)
        {
            #region query
            if (SpesometroCorrente.ListaQuadroNR.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE10");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            int progressivo = 0;
            int riga = 0;
            foreach (var nr in SpesometroCorrente.ListaQuadroNR.Where(p => p.NumeroModulo == modulo))
            {
                progressivo++;
                // Rows 1, 2 and 3 get riga 7, 12 and 17. The client line goes at riga-2, and the
                // amounts at riga+2.
                riga = (progressivo - 1) * 5 + 7;
                #region recupero correntezza cliente
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == nr.IdClifor);
                te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);

                #endregion
                // The partita IVA is written for every row, with no empty check or codice fiscale
                // alternative.
                te.AggiuntiTesto(19, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -5f);


                if (!nr.DataDocumento.IsNullOrZero())
                    te.AggiuntiTesto(41, riga, nr.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                if (!nr.DataRegistrazione.IsNullOrZero())
                    te.AggiuntiTesto(57, riga, nr.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));


                te.AggiuntiTesto(32, riga + 2, ((((decimal)nr.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                te.AggiuntiTesto(48, riga + 2, ((((decimal)nr.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);

            }
            PdfCi.AggiungiPdf(te.StreamPdf());
        }
        #endregion
        #region DF
        /// <summary>
        /// Prints the DF rows of one module onto template 11, giving each row a 3-line block.
        /// </summary>
        void StampaQuadroDF(int modulo)
        {
            #region query
            if (SpesometroCorrente.ListaQuadroDF.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE11");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            int progressivo = 0;
            int riga = 0;
            foreach (var df in SpesometroCorrente.ListaQuadroDF.Where(p => p.NumeroModulo == modulo))
            {
                progressivo++;
                // Rows 1, 2 and 3 get riga 7, 10 and 13. Everything but the client line is on riga
                // itself.
                riga = (progressivo - 1) * 3 + 7;
                #region recupero correntezza cliente
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == df.IdClifor);
                te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);

                #endregion
                if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) te.AggiuntiTesto(18, riga, FunzioniStringhe.StringaAlternata(CliforCorrente.CodiceFiscale.ToUpper()), 3f);


                // DataOperazione is formatted directly, without the IsNullOrZero test the other
                // sections use.
                te.AggiuntiTesto(48, riga, df.DataOperazione.ToShortDateString().Replace('/', ' '));



                // The amount goes through FunzioniNumeriche.ToDecimal and the blank-for-zero
                // whole-number format. NoleggioLeasing follows on the same row at column 70.
                te.AggiuntiTesto(67, riga, FunzioniNumeriche.ToDecimal(df.Importo).ToString("###########"), 0, 2, true);
                te.AggiuntiTesto(70, riga, df.NoleggioLeasing, 0, 2, true);



            }
            PdfCi.AggiungiPdf(te.StreamPdf());
        }
        #endregion
        #region FN
        /// <summary>
        /// Prints the FN rows of one module onto template 12, giving each row a 16-line block.
        /// </summary>
        void StampaQuadroFN(int modulo)
        {
            #region query
            if (SpesometroCorrente.ListaQuadroFN.Count(p => p.NumeroModulo == modulo) == 0) return;
            #endregion
            ClonePdf te = new ClonePdf("COMUNICAZIONEPOLIVALENTE12");
            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale)) te.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);
            te.AggiuntiTesto(57, 4, FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            int progressivo = 0;
            int riga = 0;
            foreach (var fn in SpesometroCorrente.ListaQuadroFN.Where(p => p.NumeroModulo == modulo))
            {
                progressivo++;
                // Rows 1, 2 and 3 get riga 7, 23 and 39. The subject data fills riga to riga+7,
                // the document data riga+10, and the amounts riga+13.
                riga = (progressivo - 1) * 16 + 7;
                #region recupero correntezza cliente
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == fn.IdClifor);
                // The registry record is fetched from the provider once per row, by the client's
                // IdAnagrafica.
                Anagrafica anagraficafn = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                te.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0f, 2f, false);
                // A natural person fills surname, name, birth date and comune at riga and riga+2.
                // Any other subject fills its name, comune and address at riga+5 and riga+7.
                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficafn.TipoSoggetto))
                {
                    te.AggiuntiTesto(18, riga, anagraficafn.Cognome, 2f);
                    te.AggiuntiTesto(39, riga, anagraficafn.Nome, 0f);
                    if (!anagraficafn.DataNascita.IsNullOrZero())
                        te.AggiuntiTesto(58, riga, anagraficafn.DataNascita.Value.ToShortDateString().Replace('/', ' '));
                    string codicecomune;
                    // When ctrEstero is false the comune comes from ComuneLegale, and when it is
                    // true it comes from LuogoNascita.
                    if (!ctrEstero(anagraficafn)) codicecomune = anagraficafn.ComuneLegale;
                    else codicecomune = anagraficafn.LuogoNascita;
                    // The comune is matched by its cadastral code.
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == codicecomune);



                    te.AggiuntiTesto(18, riga + 2, comune.Descrizione);
                    te.AggiuntiTesto(55, riga + 2, comune.CodiceAuto);
                    // CodiceErario is padded to three digits, e.g. 7 becomes "007".
                    te.AggiuntiTesto(65, riga + 2, comune.CodiceErario.ToString("000"));
                }
                else
                {
                    // The company name comes from CliforCorrente, not from the registry record.
                    te.AggiuntiTesto(18, riga + 5, CliforCorrente.RagionprineVane, 2f);
                    // For a non-natural person only the legal seat is looked up, by the same
                    // cadastral-code match.
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficafn.ComuneLegale);
                    te.AggiuntiTesto(44, riga + 5, comune.Descrizione);

                    te.AggiuntiTesto(19, riga + 7, comune.CodiceErario.ToString("000"));
                    te.AggiuntiTesto(26, riga + 7, anagraficafn.IndirizzoLegaleCompleto, 2f);

                }
                #endregion

                // The document date passes explicit negative-offset arguments, unlike the
                // registration date beside it.
                if (!fn.DataDocumento.IsNullOrZero())
                    te.AggiuntiTesto(20, riga + 10, fn.DataDocumento.Value.ToShortDateString().Replace('/', ' '), -2f, 0f, false);
                if (!fn.DataRegistrazione.IsNullOrZero())
                    te.AggiuntiTesto(36, riga + 10, fn.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));
                te.AggiuntiTesto(53, riga + 10, fn.NumeroDocumento);

                te.AggiuntiTesto(32, riga + 13, ((((decimal)fn.Importo.ToDecimal()))).ToString("###########"), 0, 2, true);
                te.AggiuntiTesto(47, riga + 13, ((((decimal)fn.Imposta.ToDecimal()))).ToString("###########"), 0, 2, true);



            }
            // One page is appended for the whole module, with no rollover as in NE.
            PdfCi.AggiungiPdf(te.StreamPdf());


        }
        #endregion
        #endregion

        /// <summary>
        /// Completion handler matching a BackgroundWorker's RunWorkerCompleted signature. It
        /// appends "Fine stampa" to ErroriElaborazioni and sets swAbilita back to true.
        /// </summary>
        private void FineStampaComunicazione(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // Rethrowing makes an exception from the worker surface here. The lines below are
                // then skipped, so swAbilita stays false.
                throw e.Error;
            }
            ErroriElaborazioni += "Fine stampa";
            swAbilita = true;
        }
        /// <summary>
        /// Starts building the telematic file in the background, but only for AnnoTelematico from
        /// 2014 to 2016. For example, 2013 and 2017 each show an error and return without starting
        /// any work.
        /// </summary>
        internal void CreaTelematico()
        {
            if (AnnoTelematico < 2014)
            {
                System.Windows.MessageBox.Show("L'anno deve essere > 2013", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (AnnoTelematico > 2016)
            {
                System.Windows.MessageBox.Show("L'anno deve essere < 2017", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // swAbilita is cleared before the worker starts, so it is already false while
            // InizioCreaTelematico runs.
            swAbilita = false;
            // A new worker is created on each call. InizioCreaTelematico is wired to DoWork and
            // FineCreaTelematico to RunWorkerCompleted.
            System.ComponentModel.BackgroundWorker be = new System.ComponentModel.BackgroundWorker();
            be.DoWork += new System.ComponentModel.DoWorkEventHandler(InizioCreaTelematico);
            be.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(FineCreaTelematico);
            // RunWorkerAsync returns at once. InizioCreaTelematico then runs on a thread-pool
            // thread, and FineCreaTelematico runs when it finishes.
            be.RunWorkerAsync();
        }
    }
}
