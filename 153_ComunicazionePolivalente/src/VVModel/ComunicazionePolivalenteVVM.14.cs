/*
 * Writes the fixed-width telematic filing for the current company and year as a text file on the
 * server share. InizioCreaTelematico is a BackgroundWorker DoWork handler. It picks the folder,
 * file name and extension from ModelloTelematico, finds the matching Spesometro, and for a
 * blacklist filing may ask the user to confirm. It then writes records A and B, then C, D and E
 * unless TipoTelematico is "A", then Z, all through one StreamWriter. Each Scrivi method builds
 * its line in the shared RigoTelematico field and hands it to ScriviTelematico, which closes the
 * line and clears the field. The C, D and E row counters are reset before writing and are read
 * back by the Z record.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        #region Metodi e Funzioni
        #region CreaTelematico
        /// <summary>
        /// Runs on the BackgroundWorker thread and builds the path, checks the data, then writes
        /// every record in sequence. Returning early leaves no new file; after a user refusal
        /// swAbilita is set to true first.
        /// </summary>
        private void InizioCreaTelematico(object sender, DoWorkEventArgs e)
        {
            string cdDati;
            string cartella;
            string cdNomeUnico;

            // cdNomeUnico and cdDati stay empty when ModelloTelematico is none of U, A, B or S. In
            // that case the file name reduces to just the dot and the folder is the database
            // folder itself.
            cdNomeUnico = string.Empty;
            // UNC path on the shared folder of the configured server. Every filing for the current
            // database lands under bridator Telematici folder.
            cartella = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + @Libreria.InfoGlobali.DatabaseCorrente + @"\";

            cdDati = string.Empty;

            // The database folder is created here before any subfolder, so the CreateDirectory
            // calls inside the switch only ever add the last level.
            if (!Directory.Exists(cartella))
                Directory.CreateDirectory(cartella);

            switch (ModelloTelematico)
            {
                // U and A share the same folder, name pattern and extension. They differ only
                // later, in the two-character code written to record B. Example: company code 12
                // and year 2011 give "00122011A00" with extension A21.
                case "U":
                case "A":
                    cartella += "POLIVALENTE";
                    if (!Directory.Exists(cartella))
                        Directory.CreateDirectory(cartella);

                    cdNomeUnico = AziendaCorrente.Codice.ToString("0000");
                    cdNomeUnico += AnnoTelematico.ToString("0000") + "A00";
                    cdDati = "A21";
                    break;
                // The blacklist uses the same yearly name as U and A, but with its own folder and
                // the BL extension, so the two filings for one year never collide.
                case "B":
                    cartella += "BLACKLIST";
                    if (!Directory.Exists(cartella))
                        Directory.CreateDirectory(cartella);

                    cdNomeUnico = AziendaCorrente.Codice.ToString("0000");
                    cdNomeUnico += AnnoTelematico.ToString("0000") + "A00";
                    cdDati = "BL";
                    break;
                // San Marino files are monthly, so the month replaces A00. Example: company 12,
                // year 2011, month 3 gives "00122011M03.SM".
                case "S":
                    cartella += "SANMARINO";
                    if (!Directory.Exists(cartella))
                        Directory.CreateDirectory(cartella);

                    cdNomeUnico = AziendaCorrente.Codice.ToString("0000");
                    cdNomeUnico += AnnoTelematico.ToString("0000") + "M" + MeseTelematico.ToString("00");
                    cdDati = "SM";
                    break;
            }

            SpesometroCorrente = new Spesometro();
            // For U, A and B the year and type identify the Spesometro. San Marino also matches
            // Periodo against the two-digit month, so March looks for "03".
            if (ModelloTelematico != "S")
                SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoTelematico && x.TipoSpesometro == ModelloTelematico);
            else
                SpesometroCorrente = ListaSpesometro.FirstOrDefault(x => x.Anno == AnnoTelematico && x.Periodo == MeseTelematico.ToString("00") && x.TipoSpesometro == ModelloTelematico);

            // Only the blacklist has the amount check. Active and passive totals are each compared
            // with 10000 separately, and each can end the run on its own.
            if (ModelloTelematico == "B")
            {
                decimal totaleBL;

                // Enumerable.Sum over nullable decimals skips nulls and returns 0 for an empty
                // list, so Value here holds a number. Active total = amounts plus sale amounts
                // minus credit notes. Example: 8000 + 1000 - 500 = 8500, which triggers the
                // prompt.
                totaleBL = SpesometroCorrente.ListaQuadroBL.Sum(x => x.AttiveImporto).Value;
                totaleBL += SpesometroCorrente.ListaQuadroBL.Sum(x => x.AttiveCessioneImporto).Value;
                totaleBL -= SpesometroCorrente.ListaQuadroBL.Sum(x => x.AttiveNoteImporto).Value;

                // A total of exactly 0 skips the question and so does any total of 10000 or more.
                // Only a nonzero amount under the limit asks. The dialog defaults to No.
                if (totaleBL < 10000 && totaleBL != 0)
                {
                    if (MessageBox.Show("Limite operazioni attive < 10.000€. Invio non obbligatorio. Continuo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        // The user declined, so swAbilita is restored and the method leaves before
                        // any folder content or file is written.
                        swAbilita = true;
                        return;
                    }
                }

                // Passive total is checked the same way, on bridator own: amounts plus non-VAT-subject
                // amounts minus credit notes.
                totaleBL = SpesometroCorrente.ListaQuadroBL.Sum(x => x.PassiveImporto).Value;
                totaleBL += SpesometroCorrente.ListaQuadroBL.Sum(x => x.PassiveNonSoggettoIva).Value;
                totaleBL -= SpesometroCorrente.ListaQuadroBL.Sum(x => x.PassiveNoteImporto).Value;

                // Same rule as the active side: a passive total of 0, or of at least 10000,
                // continues silently.
                if (totaleBL < 10000 && totaleBL != 0)
                {
                    if (MessageBox.Show("Limite operazioni passive < 10.000€. Invio non obbligatorio. Continuo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    {
                        swAbilita = true;
                        return;
                    }
                }
            }


            // The module count returned here drives the loops in ScriviRecC and ScriviRecD. It is
            // obtained before the output file is touched.
            int numeroModuli = AssegnazioneModuli();

            // cartella already ends with the model subfolder without a trailing separator, hence
            // the explicit backslash before the unique name.
            FileTelematico = cartella + "\\" + cdNomeUnico + "." + cdDati;

            // First throws InvalidOperationException if no study in ListaStudi has the
            // Spesometro's IdStudio. The study supplies the tax code in records A and B.
            Studio studio = ListaStudi.First(x => x.Id == SpesometroCorrente.IdStudio);           

            // An existing file from an earlier run is deleted first. A lock by another program
            // surfaces as IOException: the user is told and the method returns with the old file
            // left in place.
            if (File.Exists(FileTelematico))
            {
                try
                {
                    File.Delete(FileTelematico);
                }
                catch (IOException )
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // RigoTelematico is the shared line buffer. It starts empty so record A does not
            // inherit text from a previous run.
            RigoTelematico = string.Empty;
                                    
            StreamWriter sw = null; 
            sw = new StreamWriter(FileTelematico);

            // The counters start at zero for each file. ScriviRecZ reads NumeroRighiC,
            // NumeroRighiD and NumeroRighiE at the end, so resetting them here keeps its totals
            // limited to this file.
            NumeroRighiB = 0;
            NumeroRighiC = 0;
            NumeroRighiD = 0;
            NumeroRighiE = 0;

            ScriviRecA(sw, studio);
            ScriviRecB(sw, studio);
            // With TipoTelematico "A" only records A, B and Z are written, which matches the
            // zero-filled model flags that ScriviRecB writes in that case.
            if (TipoTelematico != "A")
            {
                ScriviRecC(sw, numeroModuli);
                ScriviRecD(sw, numeroModuli);
                ScriviRecE(sw);
            }
            ScriviRecZ(sw);

            // Closing flushes the buffered lines to disk. An exception thrown by any Scrivi method
            // before this point leaves the writer unclosed.
            sw.Close();

        }

        /// <summary>
        /// Header record built from the supplier type and the study's tax code, with the rest blank
        /// or zero.
        /// </summary>
        private void ScriviRecA(StreamWriter sw, Studio studio)
        {
            // The widths passed for record A are 1, 14, 5, 2, 16, 483, 4, 4, 100, 1068 and 200.
            // They add up to 1897, and ScriviTelematico's closing "A" makes 1898.
            RigoTelematico = "A" + Libreria.FunzioniStringhe.PadLeft("", 14) + "NSP00";
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(TipoFornitore, 2);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(studio.CodiceFiscale.ToUpper(),16);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 483);
            RigoTelematico += "0000";
            RigoTelematico += "0000";
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 100);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 1068); // spazi vuoti
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 200); // spazi vuoti

            ScriviTelematico(sw);
        }

        /// <summary>
        /// Shared line terminator for records A, B and Z. Every line it writes ends with "A" and is
        /// passed to PadRight with width 1898. It then clears RigoTelematico, so each Scrivi method
        /// must assign, not append to, the buffer's first field.
        /// </summary>
        private void ScriviTelematico(StreamWriter sw)
        {
            RigoTelematico += "A";
            sw.WriteLine(Libreria.FunzioniStringhe.PadRight(RigoTelematico, 1898));
            RigoTelematico = string.Empty;
        }

        /// <summary>
        /// Record B carries the filing's identity: the company tax code, the filing type flags, the
        /// protocols for non-ordinary filings and the per-quadro flags. It also holds the company's
        /// personal or corporate data, the representative block and the intermediary block.
        /// </summary>
        private void ScriviRecB(StreamWriter sww, Studio studio)
        {
            RigoTelematico = "B";
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale.ToUpper(), 16);
            RigoTelematico += "00000001";
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 3);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 25);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 20);
            // The 89 characters up to this field are identical to the head of record E, which
            // repeats it.
            RigoTelematico += Libreria.FunzioniStringhe.PadRight("01234567890", 16);
            // These three one-character flags follow TipoTelematico. "O" gives 100, "S" gives 010,
            // "A" gives 001, and any other value gives 000.
            if (TipoTelematico == "O")
                RigoTelematico += "1";
            else
                RigoTelematico += "0";

            if (TipoTelematico == "S")
                RigoTelematico += "1";
            else
                RigoTelematico += "0";

            if (TipoTelematico == "A")
                RigoTelematico += "1";
            else
                RigoTelematico += "0";


            // Protocol numbers of 17 and 6 characters are written only when TipoTelematico is not
            // "O". An ordinary filing gets zeros of the same widths, so later fields keep their
            // offsets.
            if (TipoTelematico != "O")
            {
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(ProtocolloComunicazione, 17);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(ProtocolloDocumento, 6);
            }
            else
            {
                RigoTelematico += "00000000000000000";
                RigoTelematico += "000000";
            }

            // Two characters from the Spesometro type: U and B give "10", A and S give "01". Any
            // other type appends nothing here, and then every later field in the line starts two
            // positions earlier.
            if (TipoTelematico != "A")
            {
                if (SpesometroCorrente.TipoSpesometro == "U")
                    RigoTelematico += "10";

                if (SpesometroCorrente.TipoSpesometro == "A")
                    RigoTelematico += "01";

                if (SpesometroCorrente.TipoSpesometro == "B")
                    RigoTelematico += "10";

                if (SpesometroCorrente.TipoSpesometro == "S")
                    RigoTelematico += "01";
            }
            else
            {
                RigoTelematico += "00";
            }


            // Twelve flags in fixed order: FA, SA, BL, FE, FR, NE, NR, DF, FN, SE, TU, TA.
            // Comparing with true makes a null flag write "0".
            if (TipoTelematico != "A")
            {
                if (SpesometroCorrente.swModelloFA == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloSA == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloBL == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloFE == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloFR == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloNE == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloNR == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloDF == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloFN == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloSE == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloTU == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
                if (SpesometroCorrente.swModelloTA == true)
                    RigoTelematico += "1";
                else
                    RigoTelematico += "0";
            }
            else
            {
                RigoTelematico += "000000000000";
            }

            // The company's registry record supplies phone, fax, email and either personal or
            // corporate identity.
            Anagrafica anagraficaazienda = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            RigoTelematico += Libreria.FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(AttivitaCorrente.Atecofin2007, 6);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.NumeroTelefono1, 12);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.NumeroFax, 12);
            // An empty or null email is written as a blank field of 50, so the field keeps its
            // width.
            if(!string.IsNullOrEmpty(anagraficaazienda.IndirizzoEmail))
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.IndirizzoEmail.ToUpper(), 50);
            else
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 50);
            // controlla se persona fisica
            if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
            {
                // FirstOrDefault returns null when no municipality has the birthplace code. The
                // Descrizione read below then throws, stopping the worker.
                Comuni comunenascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);

                RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.Cognome.ToUpper(), 24);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.Nome.ToUpper(), 20);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(anagraficaazienda.Sesso.ToUpper(), 1);
                // Dates are written as ddMMyyyy. Example: 5 July 1980 becomes "05071980". A
                // missing or zero date becomes eight zeros.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(anagraficaazienda.DataNascita))
                    RigoTelematico += anagraficaazienda.DataNascita.Value.Day.ToString("00") + anagraficaazienda.DataNascita.Value.Month.ToString("00") + anagraficaazienda.DataNascita.Value.Year.ToString("0000");
                else
                    RigoTelematico += "00000000";
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(comunenascita.Descrizione.ToUpper(), 40);
                // A birthplace code starting with "Z" writes "EE" instead of the municipality's
                // CodiceAuto.
                if(anagraficaazienda.LuogoNascita.StartsWith("Z"))
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("EE", 2);
                else
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(comunenascita.CodiceAuto.ToUpper(), 2);

                // Natural persons leave the 60-wide name field blank. Other entities fill it,
                // below, after blank personal fields of the same widths, 24+20+1+8+40+2.
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 60);
            }
            else
            {
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 24);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 20);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 1);
                RigoTelematico += "00000000";
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 40);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 2);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane.ToUpper(), 60);
            }
            // The period field after the year holds SpesometroCorrente.Periodo only for San
            // Marino, for example "03". Every other type gets two blank positions.
            RigoTelematico += AnnoTelematico.ToString("0000");
            if (SpesometroCorrente.TipoSpesometro != "S")
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 2);
            else
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(SpesometroCorrente.Periodo, 2);

            // The representative block is written only when LeggiRappresentante returns a record
            // and the supplier type is not "01". Otherwise the else branch writes the same 189
            // positions as blanks and zeros.
            Aziendecarichprinevani rappresentante = provider.LeggiRappresentante();

            if (rappresentante != null && TipoFornitore != "01")
            {
                Comuni comunenascitarappresentante = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == rappresentante.AnagraficaRappresentante.LuogoNascita);

                if (!string.IsNullOrEmpty(rappresentante.AnagraficaRappresentante.CodiceFiscale))
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.AnagraficaRappresentante.CodiceFiscale.ToUpper(), 16);
                else
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 16);
                // Carica formatted "00" gives two digits for values 0 to 99, e.g. 7 becomes "07".
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.Carica.ToString("00"),2);
                // Appointment start and end dates use the same ddMMyyyy rule as the birth date,
                // with zeros for a missing or zero date.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(rappresentante.DataNomina))
                    RigoTelematico += rappresentante.DataNomina.Value.Day.ToString("00") + rappresentante.DataNomina.Value.Month.ToString("00") + rappresentante.DataNomina.Value.Year.ToString("0000");
                else
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("00000000", 8);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(rappresentante.DataFineNomina))
                    RigoTelematico += rappresentante.DataFineNomina.Value.Day.ToString("00") + rappresentante.DataFineNomina.Value.Month.ToString("00") + rappresentante.DataFineNomina.Value.Year.ToString("0000");
                else
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("00000000", 8);

                // controlla se persona fisica
                if (GestioneAnagrafica.Varie.PersonaFisica(rappresentante.AnagraficaRappresentante.TipoSoggetto))
                {                   
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.AnagraficaRappresentante.Cognome.ToUpper(), 24);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.AnagraficaRappresentante.Nome.ToUpper(), 20);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.AnagraficaRappresentante.Sesso.ToUpper(), 1);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(rappresentante.AnagraficaRappresentante.DataNascita))
                        RigoTelematico += rappresentante.AnagraficaRappresentante.DataNascita.Value.Day.ToString("00") + rappresentante.AnagraficaRappresentante.DataNascita.Value.Month.ToString("00") + rappresentante.AnagraficaRappresentante.DataNascita.Value.Year.ToString("0000");
                    else
                        RigoTelematico += "00000000";
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(comunenascitarappresentante.Descrizione.ToUpper(), 40);
                    if (rappresentante.AnagraficaRappresentante.LuogoNascita.StartsWith("Z"))
                        RigoTelematico += Libreria.FunzioniStringhe.PadRight("EE", 2);
                    else
                        RigoTelematico += Libreria.FunzioniStringhe.PadRight(comunenascitarappresentante.CodiceAuto, 2);

                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 60);
                }
                else
                {
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 24);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 20);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 1);
                    RigoTelematico += "00000000";
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 40);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 2);
                    RigoTelematico += Libreria.FunzioniStringhe.PadRight(rappresentante.AnagraficaRappresentante.RagionprineVane.ToUpper(), 60);
                }
            }
            else
            {
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 16);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("00", 2);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("00000000", 8);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("00000000", 8);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 24);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 20);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 1);
                RigoTelematico += "00000000";
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 40);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 2);
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 60);
            }

            // Intermediary block of 31 positions. Supplier type "01" writes it blank and zeroed.
            // Otherwise it holds the study's tax code and "00000". The commitment digit is 1 when
            // ImpegnoTrasmettere is "S" and 2 for anything else, followed by a space and the
            // commitment date.
            if (TipoFornitore == "01")
            {
                RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 16);
                RigoTelematico += "00000";
                RigoTelematico += "0";
                RigoTelematico += " ";
                RigoTelematico += "00000000";
            }
            else
            {
                RigoTelematico += Libreria.FunzioniStringhe.PadRight(studio.CodiceFiscale.ToUpper(), 16);
                RigoTelematico += "00000";
                if (SpesometroCorrente.ImpegnoTrasmettere == "S")
                    RigoTelematico += "1";
                else
                    RigoTelematico += "2";
                RigoTelematico += " ";
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.DataImpegno))
                    RigoTelematico += SpesometroCorrente.DataImpegno.Value.Day.ToString("00") + SpesometroCorrente.DataImpegno.Value.Month.ToString("00") + SpesometroCorrente.DataImpegno.Value.Year.ToString("0000");
                else
                    RigoTelematico += "00000000";
            }

            // The trailing filler widths 1258, 20 and 18 bring the widths passed for record B to
            // 1897, with full-width values in every field, before the closing "A".
            RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 1258);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 20);
            RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 18);

            ScriviTelematico(sww);
        }
        /// <summary>
        /// For each module from 1 to numeromoduli this writes the C-type quadri FA, SA and BL for
        /// that module number.
        /// </summary>
        private void ScriviRecC(StreamWriter sw, int numeromoduli)
        {
            for (int i = 1; i <= numeromoduli; i++)
            {
                // Formatting with "######" drops leading zeros, so module 3 records "Crea modulo -
                // record C3" as the current step.
                ErroriElaborazioni = "Crea modulo - record C" + i.ToString("######");
                // RighiRecord is reset per module. CreaFineTelematico is called only if
                // RighiRecord is nonzero after the three quadro calls.
                RighiRecord = 0;
                CreaQuadroFA(sw, i, "C");

                CreaQuadroSA(sw, i, "C");

                CreaQuadroBL(sw, i, "C");

                if (RighiRecord != 0)
                    CreaFineTelematico(sw);
            }
        }

        /// <summary>
        /// Writes the D-type quadri FE, FR, NE, NR, DF, FN, SE and TU for each module in the same
        /// order. Like ScriviRecC, it closes a module only when RighiRecord is nonzero.
        /// </summary>
        private void ScriviRecD(StreamWriter sw, int numeromoduli)
        {
            for (int i = 1; i <= numeromoduli; i++)
            {
                RighiRecord = 0;
                ErroriElaborazioni = "Crea modulo - record D" + i.ToString("######");

                CreaQuadroFE(sw, i, "D");

                CreaQuadroFR(sw, i, "D");

                CreaQuadroNE(sw, i, "D");

                CreaQuadroNR(sw, i, "D");

                CreaQuadroDF(sw, i, "D");

                CreaQuadroFN(sw, i, "D");

                CreaQuadroSE(sw, i, "D");

                CreaQuadroTU(sw, i, "D");
                if(RighiRecord != 0)
                    CreaFineTelematico(sw);
            }
        }

        /// <summary>
        /// Totals record. Bridator header matches record B, and it holds one TA field per nonzero
        /// counter, keyed by quadro, row and column.
        /// </summary>
        private void ScriviRecE(StreamWriter sw)
        {
            RigoTelematico = "E";
            RigoTelematico += Libreria.FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale.ToUpper(), 16);
            RigoTelematico += "00000001";
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 3);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 25);
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 20);
            // Record E calls PadLeft on this 16-wide field where record B calls PadRight on the
            // same value.
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("01234567890", 16);

            
            // The "################" format gives no leading zeros, so 42 rows become "42". A null
            // or zero counter writes nothing for that cell.
            if(!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA.Value.ToString("################"), 1,"E","TA",1,1,"D");
            
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA.Value.ToString("################"), 1, "E", "TA", 2, 1, "D");

            // BL uses three columns of TA row 3. FE and FR use two columns each of rows 4 and 5.
            // Every other quadro has a single column 1, on rows 1, 2 and 6 to 11.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiBlackListQuadroBL))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiBlackListQuadroBL.Value.ToString("################"), 1, "E", "TA", 3, 1, "D");

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiNRQuadroBL))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiNRQuadroBL.Value.ToString("################"), 1, "E", "TA", 3, 2, "D");

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiANRQuadroBL))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiANRQuadroBL.Value.ToString("################"), 1, "E", "TA", 3,3, "D");

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE.Value.ToString("################"), 1,"E","TA",4,1,"D");

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFE))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFE.Value.ToString("################"), 1, "E", "TA", 4, 2, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroFattureQuadroFR))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroFattureQuadroFR.Value.ToString("################"), 1, "E", "TA", 5, 1, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFR))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFR.Value.ToString("################"), 1, "E", "TA", 5, 2, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE.Value.ToString("################"), 1, "E", "TA", 6, 1, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroNoteQuadroNR))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroNoteQuadroNR.Value.ToString("################"), 1, "E", "TA", 7, 1, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF.Value.ToString("################"), 1, "E", "TA", 8, 1, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiQuadroFN))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiQuadroFN.Value.ToString("################"), 1, "E", "TA", 9, 1, "D"); 

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroRighiQuadroSE))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroRighiQuadroSE.Value.ToString("################"), 1, "E", "TA", 10, 1, "D");

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SpesometroCorrente.QuadroTA.NumeroClientiQuadroTU))
                Componirigo(sw, SpesometroCorrente.QuadroTA.NumeroClientiQuadroTU.Value.ToString("################"), 1, "E", "TA", 11,1, "D"); 

            // CreaFineTelematico runs whether or not any TA counter was written, so record E is
            // always closed.
            CreaFineTelematico(sw);
        }

        /// <summary>
        /// Trailer record with the record counts. The 1846-wide filler brings the passed widths to
        /// 1897, and ScriviTelematico adds the final "A".
        /// </summary>
        private void ScriviRecZ(StreamWriter sw)
        {
            RigoTelematico = "Z" + Libreria.FunzioniStringhe.PadLeft("", 14);
            // This count is written as the fixed value 1. The counters that follow are zero-padded
            // to nine digits, so 12 C records become "000000012".
            RigoTelematico += "000000001";
            RigoTelematico += NumeroRighiC.ToString("000000000");
            RigoTelematico += NumeroRighiD.ToString("000000000");
            RigoTelematico += NumeroRighiE.ToString("000000000");
            RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 1846); // spazi vuoti

            ScriviTelematico(sw);
        }
        #endregion CreaTelematico
        #endregion Metodi
    }
}
