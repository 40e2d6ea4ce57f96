/*
 * Produces the Intrastat outputs for the chosen company and year. It places summary totals on the
 * PDF form at spots that depend on the form layout and the year, and it writes the telematic text
 * file. CreaFile builds the target path, checks the delegate and the customs section, and removes
 * any old file. It then starts a BackgroundWorker whose PreperaFile writes the header records and
 * then the body sections in a fixed order. DatiAnnuali, ElencoIntra, FileTelematico and
 * StudioCorrente are instance state shared across these steps, and the file name and the ZENT
 * header are both built from DataStampa and NumeroFileStampa.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Intrastat.DataAccess;
using Intrastat.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace Intrastat.VVModel
{
    public partial class IntrastatVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Writes one section total onto the PDF form. The coordinates are picked by three nested
        /// switches (ModelloStampa, then modello "B"/"S", then operazione null/"R") and by whether
        /// AnnoStampa is before 2022.
        /// </summary>
        private void StampaTotali(string modello, string operazione, ClonePdf modellopdf, decimal totale1) 
        {        
            // Only ModelloStampa "A" and "C" have cases, so any other value prints nothing. Within
            // them, an operazione of "C" also falls through every case and prints nothing.
            switch (ModelloStampa) 
            {
                case "A":
                switch (modello)
                {
                    case "B":
                    switch (operazione)
                    {
                        case null:
                        if (AnnoStampa < 2022)
                        {
                            // The format has only "#" placeholders, so the total prints as a whole
                            // number with no separators. A zero total becomes an empty string,
                            // leaving the box blank.
                            modellopdf.AggiuntiTesto(38, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            // From 2022 the six-argument overload is used with different
                            // coordinates. The 2022 cut-off matches the one the header uses for
                            // the transport count.
                            modellopdf.AggiuntiTesto(30, 38, totale1.ToString("##########"), 0, 0, true);
                        }
                        break;
                        case "R":
                        // The sign goes in bridator own box on the form. A negative total still carries
                        // bridator own minus in the formatted number.
                        string x = "+";
                        // Zero counts as positive, so a zero adjustment prints "+" next to an
                        // empty amount.
                        if (totale1 < decimal.Zero)
                            x = "-";

                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(50, 42, x);
                            modellopdf.AggiuntiTesto(66, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(47, 40, x, 0, 3, false);
                            modellopdf.AggiuntiTesto(61, 40, totale1.ToString("##########"), 0, 3, true);
                        }
                        break;
                    }
                    break;
                    case "S":
                    switch (operazione)
                    {
                        case null:
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(38, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(35, 38, totale1.ToString("##########"), 0, -2, true);
                        }
                        break;                    
                        case "R":
                        string x = "+";
                        if (totale1 < decimal.Zero)
                            x = "-";
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(50, 42, x);
                            modellopdf.AggiuntiTesto(66, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(55, 40, totale1.ToString("##########"), true);
                        }
                        break;
                    }
                    break;
                }
                break;
                case "C":
                switch (modello)
                {
                    case "B":
                    switch (operazione)
                    {
                        case null:
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(38, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(47, 35, totale1.ToString("##########"), 0, 4, true);
                        }
                        break;
                        case "R":
                        string x = "+";
                        if (totale1 < decimal.Zero)
                            x = "-";
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(50, 42, x);
                            modellopdf.AggiuntiTesto(66, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(52, 38, x);
                            modellopdf.AggiuntiTesto(67, 38, totale1.ToString("##########"), true);

                        }
                        break;
                    }
                    break;
                    case "S":
                    switch (operazione)
                    {
                        case null:
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(38, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(42, 42, totale1.ToString("##########"), 0, 2, true);
                        }
                        break;
                        case "R":
                        string x = "+";
                        if (totale1 < decimal.Zero)
                            x = "-";
                        if (AnnoStampa < 2022)
                        {
                            modellopdf.AggiuntiTesto(50, 42, x);
                            modellopdf.AggiuntiTesto(66, 42, totale1.ToString("##########"), true);
                        }
                        else
                        {
                            modellopdf.AggiuntiTesto(55, 38, totale1.ToString("##########"), true);
                        }
                        break;
                    }
                    break;
                }
                break;
            }
        }

        /// <summary>
        /// Completion handler for the PDF worker. It rethrows any exception raised inside DoWork so
        /// it is not silently lost, and it opens the file named by NomePdf only when the worker
        /// finished without error.
        /// </summary>
        private void FinePreperaStampa(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
                throw e.Error;
            Libreria.Varie.ProcessStart(NomePdf);
        }

        internal void CreaFile()
        {
            // The target folder is a UNC path on the shared server. For example, company code 7
            // and year 2023 give "...\Telematici\Intra\Azienda 0007\2023".
            string PercorsoFile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Intra";
            PercorsoFile += @"\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + AnnoStampa.ToString("0000");
            string NomeFile = string.Empty;
            string TipoFile = string.Empty;
            // Type "E" names the file from the print date and file number. For example, 5 March
            // with file number 1 gives name "ZENT0305" and type "I01". Any other type uses the
            // fixed name "scambi" with type "CEE".
            if (TipoFileStampa == "E")
            {
                NomeFile = "ZENT" + DataStampa.Month.ToString("00") + DataStampa.Day.ToString("00");
                TipoFile = "I" + NumeroFileStampa.ToString("00");
            }
            else
            {
                NomeFile = "scambi";
                TipoFile = "CEE";
            }
            // A null result from SalvaFile makes the method return at the check below without
            // writing anything.
            FileTelematico = Libreria.Varie.SalvaFile(PercorsoFile, NomeFile, TipoFile);
            // The delegate is looked up from the DatiAnnuali currently loaded, before DatiAnnuali
            // is replaced with the record for AnnoStampa further down. The header later reads
            // StudioCorrente.Id whenever a delegate is set.
            StudioCorrente = provider.GetStudio(DatiAnnuali.IdAnagraficaDelegato);
            if (StudioCorrente == null)
            {                
                MessageBox.Show("Delegato non corretto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FileTelematico == null)
                return;
            // An existing file is deleted up front so the writer starts from an empty file. An
            // IOException here is treated as the file being held open, and creation stops.
            if (File.Exists(FileTelematico))
            {
                try
                {
                    File.Delete(FileTelematico);
                }
                catch (IOException)
                {
                    MessageBox.Show(@"Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'" +
                    "operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Selects the yearly record for AnnoStampa. The customs section, the periods and the
            // flags written in the header all come from this record.
            DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == AnnoStampa);
            if (DatiAnnuali.IntraSezioneDogana.IsNullOrZero())
            {
                MessageBox.Show("Manca seziole doganale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            
            // File writing runs off the UI thread. FinePreperaFile handles completion, including
            // any exception thrown by PreperaFile.
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += PreperaFile;
            bw.RunWorkerCompleted += FinePreperaFile;
            bw.RunWorkerAsync();
        }

        /// <summary>
        /// Writes the whole file on the worker thread. LetturaDati runs before any record is
        /// written, and the header comes before the bodies because it carries counts and totals
        /// over ElencoIntra.
        /// </summary>
        private void PreperaFile(object sender, DoWorkEventArgs e)
        {
            LetturaDati();
            StreamWriter sw = null;
            sw = new StreamWriter(FileTelematico);
            IntestaFileTelematico(sw);
            // Body order: ordinary B, adjusted B, B "C", ordinary S, then adjusted S.
            CreaCorpo(sw, "B", null);
            CreaCorpo(sw, "B", "R");
            CreaCorpo(sw, "B", "C");
            CreaCorpo(sw, "S", null);
            CreaCorpo(sw, "S", "R");
            sw.Close();
        }

        /// <summary>
        /// Builds the header records. An optional ZENT record comes first, then one EUROX record
        /// with the period, the flags, and the counts and totals per section.
        /// </summary>
        private void IntestaFileTelematico(StreamWriter sw)
        {
            MessaggioCreaFile += "Preparazione frontespizio" + Environment.NewLine;
            string Registrazione = string.Empty;
            Anagrafica anag = new Anagrafica();
            string Tipo = string.Empty;
            int Codice;
            // With a delegate set, the party data and the numbering key come from the delegate's
            // studio. Otherwise they come from the current company.
            if (!DatiAnnuali.IdAnagraficaDelegato.IsNullOrZero())
            {
                anag = GestioneAnagraficaProvider.GetAnagrafica(DatiAnnuali.IdAnagraficaDelegato.Value);
                Tipo = "STUDIO";
                Codice = StudioCorrente.Id;
            }
            else
            {
                anag = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                Tipo = "AZIENDA";
                Codice = AziendaCorrente.Codice;
            }

            // NumeroRiferimentoFile is a counter keyed on "INTRA" plus the code and the
            // "STUDIO"/"AZIENDA" type, so delegates and companies number their files separately.
            NumeroRiferimentoFile = Libreria.Varie.GetNumerazione("INTRA", 0, 0, 0, Codice, Tipo, true);            
            if (TipoFileStampa == "E")
            {
                // The "ZENT" record is written only for file type "E". Bridator name part must match
                // the name built in CreaFile.
                Registrazione = "ZENT            ";
                // Rebuilds the same name CreaFile gave the file, for example "ZENT0305.I01", so
                // the two must change together.
                Registrazione += "ZENT" + DataStampa.Month.ToString("00") + DataStampa.Day.ToString("00") + ".I" + NumeroFileStampa.ToString("00");
                Registrazione += FunzioniStringhe.PadLeft("", 12);
                Registrazione += DatiAnnuali.IntraSezioneDogana.Value.ToString("000000");
                Registrazione += FunzioniStringhe.PadLeft("", 4);
                Registrazione += FunzioniStringhe.PadLeft(anag.PartitaIva, 11);
                Registrazione += FunzioniStringhe.PadLeft("", 5);
                Registrazione += "001";
                Registrazione += FunzioniStringhe.PadLeft("", 1);
                // The record count is the ElencoIntra row count plus 2, written as five digits.
                // For example, 10 rows give "00012".
                Registrazione += (ElencoIntra.Count() + 2).ToString("00000");
                ScriviRecord(sw, Registrazione);
            }
            Registrazione = string.Empty;
            Registrazione = "EUROX";
            Registrazione += FunzioniStringhe.PadLeft(anag.PartitaIva, 11);
            Registrazione += NumeroRiferimentoFile.ToString("000000");
            Registrazione += "0";
            Registrazione += "00000";
            Registrazione += ModelloStampa;
            // Only the last two digits of the year are kept: 2023 gives "23".
            Registrazione += (AnnoStampa % 100).ToString("00");
            string PeriodoUtilizzato;
            if (ModelloStampa == "A")
            {
                Registrazione += DatiAnnuali.IntraPeriodoAcquisti;
                PeriodoUtilizzato = DatiAnnuali.IntraPeriodoAcquisti;
            }
            else
            {
                Registrazione += DatiAnnuali.IntraPeriodoVendite;
                PeriodoUtilizzato = DatiAnnuali.IntraPeriodoVendite;
            }
            // Monthly filers write the month. Other periods write MeseStampa / 3 with integer
            // division, so month 6 gives "02", month 12 gives "04" and month 5 gives "01".
            if (PeriodoUtilizzato == "M")
                Registrazione += MeseStampa.ToString("00");
            else
                Registrazione += (MeseStampa / 3).ToString("00");
            Registrazione += FunzioniStringhe.PadLeft(AziendaCorrente.PartitaIva, 11);
            // PeriodoStampa "1" maps to "8" and "2" maps to "9". Any other value, including null,
            // maps to "0".
            switch (PeriodoStampa)
            {
                case "1":
                Registrazione += "8";
                break;
                case "2":
                Registrazione += "9";
                break;
                default:
                Registrazione += "0";
                break;
            }
            // The two nullable flags combine into one digit: first year with cessation gives "9",
            // first year alone "7", cessation alone "8", and neither "0". A null flag compares
            // unequal to true and counts as false.
            if (DatiAnnuali.IntraPrimoAnno == true)
            {
                if (DatiAnnuali.IntraCessazioneVariazioneAttivita == true)
                    Registrazione += "9";
                else
                    Registrazione += "7";
            }
            else
            {
                if (DatiAnnuali.IntraCessazioneVariazioneAttivita == true)
                    Registrazione += "8";
                else
                    Registrazione += "0";
            }
            //codice fiscale soggetto obbligato
            if (!DatiAnnuali.IdAnagraficaDelegato.IsNullOrZero())
                Registrazione += FunzioniStringhe.PadLeft(anag.PartitaIva, 11);
            else
                Registrazione += "00000000000";

            //Totali
            int TotNr1B;
            // Counts and totals for the summary: "1" is the ordinary rows (TipoOperazione null)
            // and "2" is the adjustment rows whose key starts with "+" or "-" after the section
            // letter.
            int TotNr2B;
            int TotNr1S;
            int TotNr2S;
            int TotNrSpeseTrasporto;
            decimal TotValore1B;
            decimal TotValore2B;
            decimal TotValore1S;
            decimal TotValore2S;

            TotNr1B = 0;
            TotNr2B = 0;
            TotNr1S = 0;
            TotNr2S = 0;
            TotNrSpeseTrasporto = 0;
            TotValore1B = 0;
            TotValore2B = 0;
            TotValore1S = 0;
            TotValore2S = 0;

            TotNr1B = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "B" && x.TipoOperazione == null).Count();
            TotNr2B = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B+").Count() + ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B-").Count();
            TotNr1S = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "S" && x.TipoOperazione == null).Count();
            TotNr2S = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S+").Count() + ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S-").Count();
            // The transport count exists only from 2022. Bridator field is appended below only in those
            // years, so the record is five characters longer.
            if (AnnoStampa > 2021)
                TotNrSpeseTrasporto = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "BC").Count();

            // Summing nullable decimals skips null values and returns 0 for no rows, so .Value
            // always has a value here.
            TotValore1B = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "B" && x.TipoOperazione == null).Sum(x => x.Operazione).Value;
            TotValore2B = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B+").Sum(x => x.Operazione).Value + ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "B-").Sum(x => x.Operazione).Value;
            TotValore1S = ElencoIntra.Where(x => x.Chiave.Substring(0, 1) == "S" && x.TipoOperazione == null).Sum(x => x.Operazione).Value;
            TotValore2S = ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S+").Sum(x => x.Operazione).Value + ElencoIntra.Where(x => x.Chiave.Substring(0, 2) == "S-").Sum(x => x.Operazione).Value;

            // Each section adds a five-digit count and a 13-wide amount from ImportoNegativo, in
            // the order ordinary B, adjusted B, ordinary S, adjusted S.
            Registrazione += TotNr1B.ToString("00000");
            Registrazione += FunzioniStringhe.PadLeft(ImportoNegativo(TotValore1B), 13);
            Registrazione += TotNr2B.ToString("00000");
            Registrazione += FunzioniStringhe.PadLeft(ImportoNegativo(TotValore2B), 13);
            Registrazione += TotNr1S.ToString("00000");
            Registrazione += FunzioniStringhe.PadLeft(ImportoNegativo(TotValore1S), 13);
            Registrazione += TotNr2S.ToString("00000");
            Registrazione += FunzioniStringhe.PadLeft(ImportoNegativo(TotValore2S), 13);
            if (AnnoStampa > 2021)
                Registrazione += TotNrSpeseTrasporto.ToString("00000");
            // The EUROX record is written for every file type, whereas ZENT is written only for
            // type "E".
            ScriviRecord(sw, Registrazione);
        }
    }
}
