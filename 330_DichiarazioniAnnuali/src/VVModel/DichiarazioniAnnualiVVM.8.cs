/*
 * Builds the telematic 770 text file for the chosen companies, writing one fixed-width record at a
 * time through scrivirecord. It first narrows the company list, then opens a file in a
 * per-terminal folder under the shared server path and writes a single A header record. Each
 * qualifying company then gets a B frontispiece record, followed by its quadro records in a set
 * order (SV, ST, SX, LD, LA, SY, SS) written by the FileTelematico* methods. Those methods share
 * the file770 writer and the cfpercipiente field with this method. The file is finished with
 * ChiudiFileTelematico and then closed.
 */
using System.ComponentModel.Design;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using Libreria;
using DichiarazioniAnnuali.DataAccess;
using System.Security.Permissions;
using DichiarazioniAnnuali.Model;
using Microsoft.Win32;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Viste;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        public void CreaFile2015()
        {
            // Starts from every company in AziendeFile; a single AziendaFile narrows the list to
            // the company with that Id.
            ObservableCollection<Aziende>? app = new ObservableCollection<Aziende>(AziendeFile!);
            if (AziendaFile != null)
                app = new ObservableCollection<Aziende>(app.Where(x => x.Id == AziendaFile.Id));
            // A saved selection replaces the list entirely, ignoring any AziendaFile filter, and
            // follows the selection's own order. Ids with no matching company are skipped, and an
            // id listed twice adds that company twice.
            if (SelezioneAnagraficaFile != null)
            {
                app = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    var az = AziendeFile!.FirstOrDefault(x => x.Id == idazienda);
                    if (az != null)
                        app.Add(az);
                }
            }
            string path;
            // For example, server S, share D and terminal T give \\S\D\Telematici\770\T\; the
            // folder is created on first use.
            path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\770\" + InfoGlobali.NomeTerminale + @"\";
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);

            // The year in the name is the income year plus one; for example, AnnoRedditi 2014 with
            // company code 12 gives 77020150012.txt. A selection appends its description instead,
            // and if both are set, both parts are appended.
            nomefile = path + "770" + (AnnoRedditi + 1).ToString();
            if (AziendaFile != null)
                nomefile += AziendaFile.Codice.ToString("0000");
            if (SelezioneAnagraficaFile != null)
                nomefile += SelezioneAnagraficaFile.Descrizione;
            nomefile += ".txt";
            // StreamWriter on a plain path replaces any existing file with the same name.
            file770 = new StreamWriter(nomefile);

            // These running totals are class fields; they are zeroed here so that figures from a
            // previous run do not carry into this file.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;

            // The header is built by concatenating fixed-width pieces; PadRight only pads and
            // never truncates, so a fiscal code longer than 16 characters would shift every later
            // field.
            StringBuilder record = new StringBuilder("A" + filler(14) + "77S15");
            // The supplier studio, when set, takes precedence over the current studio for the
            // supplier type and fiscal code.
            if (StudioFornitore != null)
            {
                record.Append(StudioFornitore.TipoFornitore);
                record.Append(StudioFornitore.CodiceFiscale!.PadRight(16));
            }
            else
            {
                record.Append(StudioCorrente.TipoFornitore);
                record.Append(StudioCorrente.CodiceFiscale!.PadRight(16));
            }
            record.Append(filler(483));
            record.Append("00000000");

            scrivirecord(file770, record);

            // Companies are written in order of RagionprineVane.
            foreach (Aziende az in app.OrderBy(x => x.RagionprineVane))
            {
                Frontespizio770 fp = provider.GetFrontespizio(az.Id, AnnoRedditi);
                // A company is written only if it has a non-zero LA or LD count, or at least one
                // of the SS, ST, SV, SX or SY quadro flags set; the others produce no records.
                if ( !fp!.NumeroLA.IsNullOrZero() || !fp.NumeroLD.IsNullOrZero() ||
                    fp.swQuadroSS == true || fp.swQuadroST == true || fp.swQuadroSV == true || fp.swQuadroSX == true || fp.swQuadroSY == true)
                {
                    //percipienti presenti

                    StringBuilder ctrl = new StringBuilder();
                    // When CanCreateFile rejects a company, its messages are shown and the loop
                    // moves to the next company without writing anything for this one.
                    if (!provider.CanCreateFile(az.Id, out ctrl))
                    {
                        MessageBox.Show(ctrl.ToString());
                        file770.Flush();
                        continue;
                    }

                    AziendaStampa? datianag;
                    datianag = provider.GetDatiAnagraficiAzienda(az.Id, annoredditi);


                    StringaStampa = "Creazione record di testata del volume";
                    StringaStampa = "Creazione record tipo B " + az.RagionprineVane;

                    // A null fiscal code is replaced with an empty string on the company object
                    // itself, so padding yields 16 spaces.
                    if (az.CodiceFiscale == null)
                        az.CodiceFiscale = string.Empty;
                    record = new StringBuilder("B" + az.CodiceFiscale!.PadRight(16));
                    record.Append("00000001");
                    record.Append(filler(48));
                    record.Append(InfoGlobali.CodiceFiscaleZENRELOR!.PadRight(16));
                    record.Append("1");
                    record.Append(fp.swCorrettivaTermini == true ? "1" : "0");
                    record.Append(fp.swIntegrativaParziale == true ? "1" : "0");
                    record.Append(fp.swIntegrativa == true ? "1" : "0");
                    record.Append("0");
                    record.Append(provider.DatiAnagraficiAzienda(az.Id, AnnoRedditi));
                    // Sezione is dereferenced without a check, so the frontispiece must have it
                    // set.
                    record.Append(fp.Sezione!.Value.ToString("0"));
                    record.Append(FunzioniNumeriche.ToInt(fp.NumeroLD)!.ToString("00000000"));
                    record.Append(FunzioniNumeriche.ToInt(fp.NumeroLA)!.ToString("00000000"));
                    // The SS flag counts only if getTotaliSS also returns true; the same ss value
                    // drives both this flag and whether J records are written further down.
                    bool ss = fp.swQuadroSS == true && provider.getTotaliSS(az.Id, AnnoRedditi);
                    record.Append(ss ? "1" : "0");
                    record.Append(fp.swQuadroST == true ? "1" : "0");
                    record.Append(fp.swQuadroSV == true ? "1" : "0");
                    record.Append(fp.swQuadroSX == true ? "1" : "0");
                    record.Append(fp.swQuadroSY == true ? "1" : "0");
                    record.Append(fp.swOrdinario == true ? "1" : "0");
                    if (fp.CodiceFiscaleAltroSoggetto == null)
                        fp.CodiceFiscaleAltroSoggetto = string.Empty;
                    record.Append(fp.CodiceFiscaleAltroSoggetto!.PadRight(16));
                    record.Append("00000000000000000000000");
                    record.Append("000000000000000000000");
                    record.Append(fp.swFirmaDichiarazione == true ? "1" : "0");
                    // Each of the five auditor blocks writes a 16-character code, a one-digit
                    // subject type ("0" when absent) and a "1" flag when the code is non-empty.
                    if (fp.CodiceFiscaleRevisore1 == null)
                        fp.CodiceFiscaleRevisore1 = string.Empty;
                    record.Append(fp.CodiceFiscaleRevisore1!.PadRight(16));
                    record.Append(fp.SoggettoRevisore1.HasValue ? fp.SoggettoRevisore1.Value.ToString("0") : "0");
                    record.Append(!string.IsNullOrEmpty(fp.CodiceFiscaleRevisore1) ? "1" : "0");
                    if (fp.CodiceFiscaleRevisore2 == null)
                        fp.CodiceFiscaleRevisore2 = string.Empty;
                    record.Append(fp.CodiceFiscaleRevisore2!.PadRight(16));
                    record.Append(fp.SoggettoRevisore2.HasValue ? fp.SoggettoRevisore2.Value.ToString("0") : "0");
                    record.Append(!string.IsNullOrEmpty(fp.CodiceFiscaleRevisore2) ? "1" : "0");
                    if (fp.CodiceFiscaleRevisore3 == null)
                        fp.CodiceFiscaleRevisore3 = string.Empty;
                    record.Append(fp.CodiceFiscaleRevisore3!.PadRight(16));
                    record.Append(fp.SoggettoRevisore3.HasValue ? fp.SoggettoRevisore3.Value.ToString("0") : "0");
                    record.Append(!string.IsNullOrEmpty(fp.CodiceFiscaleRevisore3) ? "1" : "0");
                    if (fp.CodiceFiscaleRevisore4 == null)
                        fp.CodiceFiscaleRevisore4 = string.Empty;
                    record.Append(fp.CodiceFiscaleRevisore4!.PadRight(16));
                    record.Append(fp.SoggettoRevisore4.HasValue ? fp.SoggettoRevisore4.Value.ToString("0") : "0");
                    record.Append(!string.IsNullOrEmpty(fp.CodiceFiscaleRevisore4) ? "1" : "0");
                    if (fp.CodiceFiscaleRevisore5 == null)
                        fp.CodiceFiscaleRevisore5 = string.Empty;
                    record.Append(fp.CodiceFiscaleRevisore5!.PadRight(16));
                    record.Append(fp.SoggettoRevisore5.HasValue ? fp.SoggettoRevisore5.Value.ToString("0") : "0");
                    record.Append(!string.IsNullOrEmpty(fp.CodiceFiscaleRevisore5) ? "1" : "0");
                    // The ST transmission flag is written as "2" rather than "1" when set.
                    record.Append(fp.swTrasmissioneST == true ? "2" : "0");
                    record.Append(fp.swAttestazione == true ? "1" : "0");
                    record.Append(string.Empty.PadRight(207));
                    record.Append("00");
                    record.Append(string.Empty.PadRight(214));

                    record.Append(provider.DatiRappresentante(az.Id, AnnoRedditi));

                    record.Append(fp.swAvvisoIntermediario == true ? "11" : "00");
                    record.Append(fp.CodiceFiscaleIntermediario!.PadRight(16));


                    // Without a CAF id, the registration number stays "00000" and the CAF code
                    // stays empty; otherwise GetDatiCaf supplies both values.
                    string cfcaf = string.Empty;
                    string numiscrizione = "00000";
                    if (fp.IdCaf != null)
                        provider.GetDatiCaf(fp.IdCaf.Value, out cfcaf, out numiscrizione);
                    record.Append(numiscrizione);
                    record.Append(fp.ImpegnoATrasmettere.HasValue ? fp.ImpegnoATrasmettere.Value.ToString() : "0");
                    record.Append(fp.DataImpegno.HasValue ? fp.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");

                    record.Append(fp.swFirmaIntermediario == true ? "1" : "0");
                    bool firmacaf = false;
                    // The CAF code layout depends on its length: an empty code gives 16 spaces and
                    // eleven zeros, a 16-character code comes first followed by eleven zeros, and
                    // any other length is written after eleven spaces, padded to 11.
                    if (string.IsNullOrEmpty(cfcaf))
                    {
                        record.Append(string.Empty.PadRight(16));
                        record.Append("00000000000");
                    }
                    else
                    {
                        if (cfcaf.Length == 16)
                            record.Append(cfcaf.PadRight(16) + "00000000000");
                        else
                            record.Append(string.Empty.PadRight(11) + cfcaf.PadRight(11));
                        firmacaf = true;
                    }
                    // As with the earlier codes, a null professional code is stored back as empty
                    // so it pads to spaces.
                    if (fp.CodiceFiscaleProfessionistaVisto == null)
                        fp.CodiceFiscaleProfessionistaVisto = string.Empty;
                    else
                        firmacaf = true;
                    record.Append(fp.CodiceFiscaleProfessionistaVisto!.PadRight(16));
                    record.Append(fp.swFirmaCaf == true ? "1" : "0");

                    scrivirecord(file770, record);

                    if (fp.swQuadroSV == true)
                    {
                        //creazione record di quadro D
                        StringaStampa = "Creazione record di tipo D del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSV(az, file770);
                    }
                    if (fp.swQuadroST == true)
                    {
                        //creazione record di quadro E
                        StringaStampa = "Creazione record di tipo E del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoST(az, file770);
                    }
                    if (fp.swQuadroSX == true)
                    {
                        //creazione record di quadro F
                        StringaStampa = "Creazione record di tipo F del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSX(az, file770);
                    }

                    // The LD and LA blocks test for a count above zero rather than a flag.
                    if (fp.NumeroLD != null && fp.NumeroLD > 0)
                    {
                        //record di quadro G
                        cfpercipiente = string.Empty;
                        FileTelematicoLD2015(az, file770);
                    }
                    if (fp.NumeroLA != null && fp.NumeroLA > 0)
                    {
                        //creazione record di quadro H
                        StringaStampa = "Creazione record di tipo H del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoLA2015(az, file770);
                    }
                    if (fp.swQuadroSY == true)
                    {
                        //creazione record di quadro I
                        StringaStampa = "Creazione record di tipo I del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSY(az, file770);
                    }

                    if (ss)
                    {
                        //creazione record di quadro J
                        StringaStampa = "Creazione record di tipo J del volume " + az.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSS2015(az, file770);
                    }

                    // Each completed company is flushed, so its records reach the file before the
                    // next company is processed.
                    file770.Flush();
                }
            }

            // ChiudiFileTelematico runs after every company has been written and before the final
            // flush and close.
            ChiudiFileTelematico(file770);
            file770.Flush();
            file770.Close();

        }
    }
}
