/*
 * Exports a declaration's data and hands it to an external converter program. CaricaTabControl
 * reads the program and archive drive letters from the current user's registry and sets the flags
 * for the chosen model. PassaggioGarlaLor checks the firm's relationship with the studio, clears
 * swCalcolo and starts a BackgroundWorker. On the worker thread, InizioPassaggioGarlaLor empties
 * the GarlaLor folder of the selected tab's files and calls that tab's calculation methods. When
 * the worker completes, FinePassaggioGarlaLor starts TRA<model><year>.EXE with the drives, the
 * folder and the flags as arguments, waits for it to exit and sets swCalcolo back to true. The
 * drive letters, flags and NomeDirectory carry values from one step to the next.
 */
using Microsoft.EntityFrameworkCore;
using DichiarazioneRedditi.DataAccess;
using DichiarazioneRedditi.Model;
using Libreria;
using Controlli;
using System;
using System.ComponentModel;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.IO.Compression;
using static Libreria.Regedit;
using System.Diagnostics;

namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sets the drive letters and model flags that the converter arguments are later built
        /// from. Both drives start as "I" and change only when the registry value exists, and only
        /// its first character is kept. Example: modello "740" with Esercizio 2019 reads key
        /// SOFTWARE\AutoSetupInfo\740-2020, and a ProgramPath of "D:\Prog" gives DiscoProgramma
        /// "D".
        /// </summary>
        internal void CaricaTabControl(string modello)
        {
            DiscoProgramma = "I";
            DiscoArchivi = "I";
            // The key uses the year after Esercizio, while the converter executable name in
            // FinePassaggioGarlaLor uses Esercizio itself.
            string chiave = "SOFTWARE\\AutoSetupInfo\\" + modello + "-" + (Esercizio + 1).ToString("0000");
            object ritorno = Regedit.LeggiChiave(TipoRegistro.CurrentUser, chiave, "ArchiviPath");
            if (ritorno != null)
                DiscoArchivi = ritorno.ToString().Substring(0, 1);
            ritorno = Regedit.LeggiChiave(TipoRegistro.CurrentUser, chiave, "ProgramPath");
            if (ritorno != null)
                DiscoProgramma = ritorno.ToString().Substring(0, 1);
            // A modello that matches no case leaves every flag as it was; only the drive letters
            // above are set.
            switch (modello)
            {
                // swIvaAnagrafica decides whether the IVA export calls PassaggioIvaAnagrafica.
                // swIvaAcconti, swIvaProspetti and swIvaSommaVHVTVA13VL each become a 0/1 argument
                // of the IVA converter.
                case "IVA":
                    //ESERCIZIO IVA
                    swIvaAnagrafica = false;
                    swIvaAcconti = true;
                    swIvaProspetti = true;
                    swIvaSommaVHVTVA13VL = false;
                    swIvaAccontoVH = false;
                    swIvaVL8 = false;
                    swVP = true;
                    break;
                // "VOCI" sets no switches of bridator own and only selects the "STS" income model.
                case "VOCI":
                    ModelloRedditi = "STS";
                    break;
                case "740":
                    //ESERCIZIO 740
                    QuadroRedditi = "F";
                    // swCreditiRf becomes the 0/1 credit argument of the 740, 750 and 760
                    // converters.
                    swCreditiRf = true;
                    // swIrap makes the export run one more calculation call even when
                    // QuadroRedditi is not "IRAP". 740 starts with it off, while 750 and 760 start
                    // with it on.
                    swIrap = false;
                    SezioneIrap = "I";
                    break;
                case "750":
                    //ESERCIZIO 750
                    QuadroRedditi = "F";
                    swCreditiRf = true;
                    swIrap = true;
                    SezioneIrap = "I";
                    // This is passed to the 750 converter as bridator own argument, just before the
                    // credit flag.
                    Prospetto750 = "0";
                    break;
                case "760":
                    //ESERCIZIO 760
                    QuadroRedditi = "F";
                    swCreditiRf = true;
                    swIrap = true;
                    SezioneIrap = "I";
                    // Like Prospetto750, this value goes to the 760 converter just before the
                    // credit flag.
                    Prospetto760 = "2";
                    break;
                case "STS":
                    // The STS converter arguments use none of the flags set in the other cases.
                    TipoReddito = "I";
                    //ESERCIZIO STS
                    break;
            }
        }

        /// <summary>
        /// Runs the export on a background thread unless the firm's relationship with the studio
        /// ended in a year before Esercizio. Example: with Esercizio 2019, an end date in 2018
        /// stops with a message. An end in 2019 or later, or a value that
        /// FunzioniNumeriche.IsNullOrZero accepts, lets the export go ahead.
        /// </summary>
        internal void PassaggioGarlaLor()
        {
            // The && stops the DateTime cast from running when IsNullOrZero is true.
            if (!FunzioniNumeriche.IsNullOrZero(AziendaCorrente.StudioFineRapporto) && ((DateTime)AziendaCorrente.StudioFineRapporto).Year < Esercizio)
            {
                _ = MessageBox.Show("Rapporto con studio interrotto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // This stays false while the export and the converter run, and FinePassaggioGarlaLor
            // sets it back to true.
            swCalcolo = false;
            // Both handlers are attached before RunWorkerAsync, so the completion handler is in
            // place by the time the work ends.
            BackgroundWorker backgroundWorker = new BackgroundWorker();
            backgroundWorker.DoWork += new DoWorkEventHandler(InizioPassaggioGarlaLor);
            backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FinePassaggioGarlaLor);
            backgroundWorker.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the worker thread. It reloads ListaAttivita and clears CalcoloPassaggio. Then,
        /// for the tab in NumeroTabControl (0 IVA, 1 740, 2 750, 3 760, 4 STS), it makes sure the
        /// GarlaLor folder exists, deletes that model's output files so that no file from an
        /// earlier run stays beside the new output, and calls the model's calculation methods.
        /// </summary>
        private void InizioPassaggioGarlaLor(object sender, DoWorkEventArgs e)
        {
            ListaAttivita = provider.CaricaAttivita();
            CalcoloPassaggio = string.Empty;
            // Runs before every branch builds NomeDirectory from Environment.CurrentDirectory.
            Varie.RiposizionaDirectory();
            // For any other NumeroTabControl value nothing happens here, and FinePassaggioGarlaLor
            // starts no converter either.
            switch (NumeroTabControl)
            {
                case 0:
                    //IVA
                    NomeDirectory = Environment.CurrentDirectory + "\\GarlaLor";
                    if (!Directory.Exists(NomeDirectory))
                        Directory.CreateDirectory(NomeDirectory);
                    if (File.Exists(NomeDirectory + "\\\\ANAGRA"))
                        File.Delete(NomeDirectory + "\\\\ANAGRA");
                    if (File.Exists(NomeDirectory + "\\\\IVADAT"))
                        File.Delete(NomeDirectory + "\\\\IVADAT");
                    if (File.Exists(NomeDirectory + "\\\\IVA_AE"))
                        File.Delete(NomeDirectory + "\\\\IVA_AE");
                    if (File.Exists(NomeDirectory + "\\\\IVA_VP"))
                        File.Delete(NomeDirectory + "\\\\IVA_VP");
                    // Only the IVA tab uses swIvaAnagrafica; CalcoloDatiModiva runs in either
                    // case.
                    if (swIvaAnagrafica)
                        PassaggioIvaAnagrafica();
                    CalcoloDatiModiva();
                    break;
                case 1:
                    //740
                    NomeDirectory = Environment.CurrentDirectory + "\\GarlaLor";
                    if (!Directory.Exists(NomeDirectory))
                        Directory.CreateDirectory(NomeDirectory);
                    if (File.Exists(NomeDirectory + "\\\\740-ANA"))
                        File.Delete(NomeDirectory + "\\\\740-ANA");
                    if (File.Exists(NomeDirectory + "\\\\740-E"))
                        File.Delete(NomeDirectory + "\\\\740-E");
                    if (File.Exists(NomeDirectory + "\\\\740-F"))
                        File.Delete(NomeDirectory + "\\\\740-F");
                    if (File.Exists(NomeDirectory + "\\\\740-G"))
                        File.Delete(NomeDirectory + "\\\\740-G");
                    if (File.Exists(NomeDirectory + "\\\\740-IRAP"))
                        File.Delete(NomeDirectory + "\\\\740-IRAP");
                    if (File.Exists(NomeDirectory + "\\\\740-EC"))
                        File.Delete(NomeDirectory + "\\\\740-EC");
                    // Unless the section is "IRAP", the section in QuadroRedditi is calculated
                    // first and "EC" after it. Example: QuadroRedditi "F" with swIrap false gives
                    // the calls "F" then "EC". QuadroRedditi "IRAP" skips this block and gets a
                    // single call with "IRAP" below.
                    if (QuadroRedditi != "IRAP")
                    {
                        CalcoloDati740(QuadroRedditi);
                        CalcoloDati740("EC");
                    }
                    if (QuadroRedditi == "IRAP" || swIrap)
                        CalcoloDati740(QuadroRedditi);
                    break;
                case 2:
                    //750
                    NomeDirectory = Environment.CurrentDirectory + "\\GarlaLor";
                    if (!Directory.Exists(NomeDirectory))
                        Directory.CreateDirectory(NomeDirectory);
                    if (File.Exists(NomeDirectory + "\\\\750-ANA"))
                        File.Delete(NomeDirectory + "\\\\750-ANA");
                    if (File.Exists(NomeDirectory + "\\\\750-E"))
                        File.Delete(NomeDirectory + "\\\\750-E");
                    if (File.Exists(NomeDirectory + "\\\\750-F"))
                        File.Delete(NomeDirectory + "\\\\750-F");
                    if (File.Exists(NomeDirectory + "\\\\750-G"))
                        File.Delete(NomeDirectory + "\\\\750-G");
                    if (File.Exists(NomeDirectory + "\\\\750-IRAP"))
                        File.Delete(NomeDirectory + "\\\\750-IRAP");
                    if (File.Exists(NomeDirectory + "\\\\750-EC"))
                        File.Delete(NomeDirectory + "\\\\750-EC");
                    // Same order as the 740 branch, using CalcoloDati750.
                    if (QuadroRedditi != "IRAP")
                    {
                        CalcoloDati750(QuadroRedditi);
                        CalcoloDati750("EC");
                    }
                    if (QuadroRedditi == "IRAP" || swIrap)
                        CalcoloDati750(QuadroRedditi);
                    break;
                case 3:
                    //760
                    NomeDirectory = Environment.CurrentDirectory + "\\GarlaLor";
                    if (!Directory.Exists(NomeDirectory))
                        Directory.CreateDirectory(NomeDirectory);
                    if (File.Exists(NomeDirectory + "\\\\760-ANA"))
                        File.Delete(NomeDirectory + "\\\\760-ANA");
                    if (File.Exists(NomeDirectory + "\\\\RE-ENTI"))
                        File.Delete(NomeDirectory + "\\\\RE-ENTI");
                    if (File.Exists(NomeDirectory + "\\\\RF-QUA"))
                        File.Delete(NomeDirectory + "\\\\RF-QUA");
                    if (File.Exists(NomeDirectory + "\\\\RG-ENTI"))
                        File.Delete(NomeDirectory + "\\\\RG-ENTI");
                    if (File.Exists(NomeDirectory + "\\\\IC-SOC"))
                        File.Delete(NomeDirectory + "\\\\IC-SOC");
                    if (File.Exists(NomeDirectory + "\\\\IC2-SOC"))
                        File.Delete(NomeDirectory + "\\\\IC2-SOC");
                    if (File.Exists(NomeDirectory + "\\\\IE-ENTI"))
                        File.Delete(NomeDirectory + "\\\\IE-ENTI");
                    if (File.Exists(NomeDirectory + "\\\\EC-SOC"))
                        File.Delete(NomeDirectory + "\\\\EC-SOC");
                    if (File.Exists(NomeDirectory + "\\\\EC-ENTI"))
                        File.Delete(NomeDirectory + "\\\\EC-ENTI");
                    if (QuadroRedditi != "IRAP")
                    {
                        CalcoloDati760(QuadroRedditi);
                        // For 760 the closing section depends on QuadroRedditi: "760F" uses "ECS"
                        // and any other value uses "ECE".
                        if (QuadroRedditi == "760F")
                            CalcoloDati760("ECS");
                        else
                            CalcoloDati760("ECE");
                    }
                    // The IRAP part splits the same way: "760F" calculates "IC" and then "IC2",
                    // and any other section calculates "IE". Example: QuadroRedditi "IRAP" skips
                    // the block above and calculates only "IE".
                    if (QuadroRedditi == "IRAP" || swIrap)
                    {
                        if (QuadroRedditi == "760F")
                        {
                            CalcoloDati760("IC");
                            CalcoloDati760("IC2");
                        }
                        else
                        {
                            CalcoloDati760("IE");
                        }
                    }
                    break;
                case 4:
                    //STS
                    NomeDirectory = Environment.CurrentDirectory + "\\GarlaLor";
                    if (!Directory.Exists(NomeDirectory))
                        Directory.CreateDirectory(NomeDirectory);
                    if (File.Exists(NomeDirectory + "\\\\STS-CONT"))
                        File.Delete(NomeDirectory + "\\\\STS-CONT");
                    // STS has one output file to clear and one calculation.
                    CalcoloDatiSTS();
                    break;
            }
        }
        /// <summary>
        /// Handles RunWorkerCompleted. An exception from the export is rethrown here, so the line
        /// that restores swCalcolo is not reached. In debug mode no converter runs and swCalcolo is
        /// set back at once. Otherwise the converter for NumeroTabControl is started from
        /// Eseguibili\GarlaLor under the current directory, and the handler waits for it to exit.
        /// </summary>
        private void FinePassaggioGarlaLor(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
                throw e.Error;

            if (!InfoGlobali.ModalitaDebug)
            {
                Process processo = new Process();
                // Runs again before Environment.CurrentDirectory is used for the executable path
                // and for ital.bat.
                Varie.RiposizionaDirectory();

                switch (NumeroTabControl)
                {
                    // The executable name joins the model and the four-digit Esercizio. Example:
                    // Esercizio 2019 starts Eseguibili\GarlaLor\TRAIVA2019.EXE.
                    case 0:
                        //IVA
                        processo.EnableRaisingEvents = false;
                        if (InfoGlobali.ModalitaDebug)
                            processo.StartInfo.FileName = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor\TRAIVA" + Esercizio.ToString("0000") + @".EXE";
                        else
                            processo.StartInfo.FileName = Environment.CurrentDirectory + @"\Eseguibili\GarlaLor\TRAIVA" + Esercizio.ToString("0000") + @".EXE";
                        //PASSO I PARAMETRI
                        processo.StartInfo.Arguments = DiscoProgramma + @":\ ";
                        // Arguments are separated by spaces in a fixed order: program drive root,
                        // archive drive root, NomeDirectory, GruppoLavoro, then 0/1 flags and a
                        // fixed "1 0". Example: drives D and E, Esercizio 2016 and all three flags
                        // true give "D:\ E:\ <folder> <group> 1 1 1 1 0". From 2017 the acconti
                        // flag is left out, so the same flags give "D:\ E:\ <folder> <group> 1 1 1
                        // 0".
                        processo.StartInfo.Arguments += DiscoArchivi + @":\ ";
                        processo.StartInfo.Arguments += NomeDirectory + " ";
                        processo.StartInfo.Arguments += GruppoLavoro + " ";
                        if (Esercizio < 2017)
                        {
                            if (swIvaAcconti)
                                processo.StartInfo.Arguments += "1 ";
                            else
                                processo.StartInfo.Arguments += "0 ";
                        }
                        if (swIvaProspetti)
                            processo.StartInfo.Arguments += "1 ";
                        else
                            processo.StartInfo.Arguments += "0 ";
                        if (swIvaSommaVHVTVA13VL)
                            processo.StartInfo.Arguments += "1 ";
                        else
                            processo.StartInfo.Arguments += "0 ";
                        processo.StartInfo.Arguments += "1 0";
                        // Writes the full command line to ital.bat in the current directory and
                        // closes the file before the converter starts.
                        StreamWriter sw = new StreamWriter("ital.bat");
                        sw.WriteLine(processo.StartInfo.FileName + @" " + processo.StartInfo.Arguments);
                        sw.Close();
                        processo.Start();
                        // WaitForExit holds this handler, and so the reset of swCalcolo, until the
                        // converter ends.
                        processo.WaitForExit();
                        break;
                    case 1:
                        //740
                        processo.EnableRaisingEvents = false;
                        if (InfoGlobali.ModalitaDebug)
                            processo.StartInfo.FileName = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor\TRA740" + Esercizio.ToString("0000") + @".EXE";
                        else
                            processo.StartInfo.FileName = Environment.CurrentDirectory + @"\Eseguibili\GarlaLor\TRA740" + Esercizio.ToString("0000") + @".EXE";
                        //PASSO I PARAMETRI
                        processo.StartInfo.Arguments = DiscoProgramma + @":\ ";
                        processo.StartInfo.Arguments += DiscoArchivi + @":\ ";
                        processo.StartInfo.Arguments += NomeDirectory + " ";
                        processo.StartInfo.Arguments += GruppoLavoro + " ";
                        // After the drives, folder and group, the 740 converter gets the credit
                        // flag from swCreditiRf, then a fixed "1" and "0". Example: with
                        // swCreditiRf true the tail reads "<group> 1 1 0".
                        if (swCreditiRf)
                            processo.StartInfo.Arguments += "1 ";
                        else
                            processo.StartInfo.Arguments += "0 ";
                        processo.StartInfo.Arguments += "1 ";
                        processo.StartInfo.Arguments += "0";
                        processo.Start();
                        processo.WaitForExit();
                        break;
                    case 2:
                        //750
                        processo.EnableRaisingEvents = false;
                        if (InfoGlobali.ModalitaDebug)
                            processo.StartInfo.FileName = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor\TRA750" + Esercizio.ToString("0000") + @".EXE";
                        else
                            processo.StartInfo.FileName = Environment.CurrentDirectory + @"\Eseguibili\GarlaLor\TRA750" + Esercizio.ToString("0000") + @".EXE";
                        //PASSO I PARAMETRI
                        processo.StartInfo.Arguments = DiscoProgramma + @":\ ";
                        processo.StartInfo.Arguments += DiscoArchivi + @":\ ";
                        processo.StartInfo.Arguments += NomeDirectory + " ";
                        processo.StartInfo.Arguments += GruppoLavoro + " ";
                        // 750 puts Prospetto750 between the group and the credit flag.
                        // CaricaTabControl sets it to "0", so with swCreditiRf true the tail reads
                        // "0 1 1 0".
                        processo.StartInfo.Arguments += Prospetto750 + " ";
                        if (swCreditiRf)
                            processo.StartInfo.Arguments += "1 ";
                        else
                            processo.StartInfo.Arguments += "0 ";
                        processo.StartInfo.Arguments += "1 ";
                        processo.StartInfo.Arguments += "0";
                        processo.Start();
                        processo.WaitForExit();
                        break;
                    case 3:
                        //760
                        processo.EnableRaisingEvents = false;
                        if (InfoGlobali.ModalitaDebug)
                            processo.StartInfo.FileName = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor\TRA760" + Esercizio.ToString("0000") + @".EXE";
                        else
                            processo.StartInfo.FileName = Environment.CurrentDirectory + @"\Eseguibili\GarlaLor\TRA760" + Esercizio.ToString("0000") + @".EXE";
                        //PASSO I PARAMETRI
                        processo.StartInfo.Arguments = DiscoProgramma + @":\ ";
                        processo.StartInfo.Arguments += DiscoArchivi + @":\ ";
                        processo.StartInfo.Arguments += NomeDirectory + " ";
                        processo.StartInfo.Arguments += GruppoLavoro + " ";
                        // Prospetto760, which CaricaTabControl sets to "2", gives a tail of "2 1 1
                        // 0" when swCreditiRf is true.
                        processo.StartInfo.Arguments += Prospetto760 + " ";
                        if (swCreditiRf)
                            processo.StartInfo.Arguments += "1 ";
                        else
                            processo.StartInfo.Arguments += "0 ";
                        processo.StartInfo.Arguments += "1 ";
                        processo.StartInfo.Arguments += "0";
                        processo.Start();
                        processo.WaitForExit();
                        break;
                    case 4:
                        //STS
                        processo.EnableRaisingEvents = false;
                        if (InfoGlobali.ModalitaDebug)
                            processo.StartInfo.FileName = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor\TRASTS" + Esercizio.ToString("0000") + @".EXE";
                        else
                            processo.StartInfo.FileName = Environment.CurrentDirectory + @"\Eseguibili\GarlaLor\TRASTS" + Esercizio.ToString("0000") + @".EXE";
                        //PASSO I PARAMETRI
                        processo.StartInfo.Arguments = DiscoProgramma + @":\ ";
                        processo.StartInfo.Arguments += DiscoArchivi + @":\ ";
                        processo.StartInfo.Arguments += NomeDirectory + " ";
                        processo.StartInfo.Arguments += GruppoLavoro + " ";
                        // STS passes no flags and ends with a single fixed "1".
                        processo.StartInfo.Arguments += "1";
                        processo.Start();
                        processo.WaitForExit();
                        break;
                }
            }
            // Reached only when no exception was rethrown above; it ends the run that
            // PassaggioGarlaLor started by clearing this flag.
            swCalcolo = true;
        }
    }
}
