/*
 * Writes the fixed-width telematic 770 file for the income year in AnnoRedditi, dispatching to a
 * method per declaration year. Each year method picks the companies to include, opens a text file
 * in a per-terminal subfolder on the shared server path, and writes one A header record. It then
 * writes a B record per qualifying company, followed by the section records produced by the
 * FileTelematico* methods. The tot* counters and the file770, nomefile and cfpercipiente fields
 * are shared with those methods and with ChiudiFileTelematico, which runs last before the writer
 * is flushed and closed.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;

using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.DataAccess;

using Libreria;

using System.Text;
using System.IO;
using GestioneAnagrafica.Model;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Picks the generator by income year; the method name carries the following year, so
        /// AnnoRedditi 2012 runs CreaFile2013 and 2024 runs CreaFile2025.
        /// </summary>
        public void CreaFile()
        {
            switch (AnnoRedditi)
            {
                case 2012:
                    CreaFile2013();
                    break;
                case 2013:
                    CreaFile2014();
                    break;
                case 2014:
                    CreaFile2015();
                    break;
                case 2015:
                    CreaFile2016();
                    break;
                case 2016:
                    CreaFile2017();
                    break;
                case 2017:
                    CreaFile2018();
                    break;
                case 2018:
                    CreaFile2019();
                    break;
                case 2019:
                    CreaFile2020();
                    break;
                case 2020:
                    CreaFile2021();
                    break;
                case 2021:
                    CreaFile2022();
                    break;
                case 2022:
                    CreaFile2023();
                    break;
                case 2023:
                    CreaFile2024();
                    break;
                case 2024:
                    CreaFile2025();
                    break;
                // Any year outside 2012–2024 falls here and returns without creating a folder or a
                // file, leaving nomefile and file770 as they were.
                default: break;
            }
        }

        /// <summary>
        /// Builds the file for AnnoRedditi 2012. Its sections are LD2013, LA2013 and SS2013, plus
        /// the SV, ST, SX and SY writers that every year shares.
        /// </summary>
        public void CreaFile2013()
        {
            // Starts from every company in AziendeFile. A set AziendaFile narrows the list to the
            // company with its Id.
            var lista = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                lista = new ObservableCollection<Aziende>(
                    lista.Where(x => x.Id == AziendaFile.Id));

            // A saved selection replaces the whole list, including any AziendaFile narrowing. Ids
            // in the selection with no match in AziendeFile are skipped without notice.
            if (SelezioneAnagraficaFile != null)
            {
                lista = new ObservableCollection<Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    var aziende = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (aziende != null) lista.Add(aziende);
                }
            }

            // Each terminal writes into bridator own subfolder of the shared folder, so two
            // workstations producing the same year do not overwrite each other's file.
            var percorso = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\770\" +
                                            Libreria.InfoGlobali.NomeTerminale + @"\";

            // Creates the terminal subfolder on first use, so the StreamWriter below does not fail
            // on a missing directory.
            if (!System.IO.Directory.Exists(percorso))
                System.IO.Directory.CreateDirectory(percorso);

            // The name is "770" plus the declaration year. For example, AnnoRedditi 2012 gives
            // "7702013.txt", and with AziendaFile code 25 it gives "77020130025.txt".
            nomefile = percorso + @"770" + (AnnoRedditi + 1).ToString();

            // The code suffix depends only on AziendaFile, so a run driven by a selection still
            // gets the plain year name unless AziendaFile is also set.
            if (AziendaFile != null)
                nomefile += AziendaFile.Codice.ToString("0000");

            nomefile += ".txt";


            // StreamWriter(path) creates the file or overwrites an existing one, so a new run on
            // the same terminal replaces the previous file of that year and company.
            file770 = new System.IO.StreamWriter(nomefile);

            // These counters are fields shared with the record writers and ChiudiFileTelematico.
            // Zeroing them before the first record stops a second run on the same instance from
            // starting with the previous run's totals.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;


            // The header record is built in a fixed order: the letter A, a 14-position filler, the
            // five-character code, the supplier type, the supplier's fiscal code padded to 16, a
            // 483-position filler and eight zeros.
            var record = new StringBuilder("A" + filler(14) + "77S13");
            // The supplier is StudioFornitore when one is set; otherwise the current studio's type
            // and fiscal code are used.
            if (StudioFornitore != null)
            {
                record.Append(StudioFornitore.TipoFornitore);
                record.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                record.Append(StudioCorrente.TipoFornitore);
                record.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }

            record.Append(filler(483));
            record.Append("00000000");

            // The header is written before the loop, so the file holds an A record even when no
            // company qualifies.
            scrivirecord(file770, record);

            #region -----Ciclo principale delle aziende
            // Companies are written in order of RagionprineVane, so record order does not depend
            // on how the list was built.
            foreach (var azi in lista.OrderBy(x => x.RagionprineVane))
            {
                var frontespizio = provider.GetFrontespizio(azi.Id, AnnoRedditi);
                // A company with no LA or LD count and no section flag set to true produces no
                // records at all. Null counts count as zero here.
                if (FunzioniNumeriche.IsNullOrZero(frontespizio.NumeroLA) && FunzioniNumeriche.IsNullOrZero(frontespizio.NumeroLD) && frontespizio.swQuadroSS != true && frontespizio.swQuadroST != true
     && frontespizio.swQuadroSV != true && frontespizio.swQuadroSX != true && frontespizio.swQuadroSY != true)
                {
                    file770.Flush();
                    continue;
                }

                // Anagraphic data for the record itself comes from provider.DatiAnagraficiAzienda
                // further down.
                var datiazienda = provider.GetDatiAnagraficiAzienda(azi.Id, annoredditi);
                StringaStampa = "Creazione record di testata del volume";

                StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                // Null fiscal codes are turned into empty strings so that PadRight can lay out 16
                // blank positions instead of throwing.
                if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;

                // B record layout: the letter B, the company fiscal code padded to 16, eight
                // digits "00000001", a 48-position filler and the software fiscal code padded to
                // 16. Then come four correction flags, each "1" only when its flag is true.
                record = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                record.Append("00000001");
                record.Append(filler(48));
                record.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                record.Append("1");
                record.Append(frontespizio.swCorrettivaTermini == true ? "1" : "0");
                record.Append(frontespizio.swIntegrativaParziale == true ? "1" : "0");
                record.Append(frontespizio.swIntegrativa == true ? "1" : "0");
                record.Append("0");
                // The provider returns the company's anagraphic block already formatted, and it is
                // appended as is.
                record.Append(provider.DatiAnagraficiAzienda(azi.Id, AnnoRedditi));
                // Sezione must have a value, since Nullable.Value throws InvalidOperationException
                // on null. The LD and LA counts follow as eight-digit zero-padded numbers, with
                // null counted as 0.
                record.Append(frontespizio.Sezione.Value.ToString("0"));
                record.Append(FunzioniNumeriche.ToInt(frontespizio.NumeroLD).ToString("00000000"));
                record.Append(FunzioniNumeriche.ToInt(frontespizio.NumeroLA).ToString("00000000"));
                // When the company has LD or LA entries and the SS flag was never set, the flag is
                // set to true on the loaded frontespizio. An explicit false is left unchanged.
                if ((frontespizio.NumeroLD > 0 || frontespizio.NumeroLA > 0) && !frontespizio.swQuadroSS.HasValue) frontespizio.swQuadroSS = true;
                record.Append(frontespizio.swQuadroSS == true ? "1" : "0");
                record.Append(frontespizio.swQuadroST == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSV == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSX == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSY == true ? "1" : "0");
                record.Append(frontespizio.swOrdinario == true ? "1" : "0");
                // The second-subject code and the five auditor slots get the same null-to-empty
                // treatment. Each slot writes its 16-position code, its subject digit (or "0" when
                // unset), and "1" only when a code is present.
                if (frontespizio.CodiceFiscaleAltroSoggetto == null) frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
                record.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                record.Append("00000000000000000000000");   //riduzione con psudonimizzazione
                record.Append("000000000000000000000");     //aliquote IVA e riduzione gestioni professionali
                record.Append(frontespizio.swFirmaDichiarazione == true ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore1 == null) frontespizio.CodiceFiscaleRevisore1 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore1.HasValue ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore2 == null) frontespizio.CodiceFiscaleRevisore2 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore2.HasValue ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore3 == null) frontespizio.CodiceFiscaleRevisore3 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore3.HasValue ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore4 == null) frontespizio.CodiceFiscaleRevisore4 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore4.HasValue ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore5 == null) frontespizio.CodiceFiscaleRevisore5 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore5.HasValue ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "0" : "1");
                // After the auditors come 209 blanks, "00" and 214 blanks, followed by the
                // representative block from the provider.
                record.Append(string.Empty.PadRight(209));
                record.Append("00");
                record.Append(string.Empty.PadRight(214));
                record.Append(provider.DatiRappresentante(azi.Id, AnnoRedditi));
                // A single flag fills two positions: "11" when set, "00" otherwise.
                record.Append(frontespizio.swAvvisoIntermediario == true ? "11" : "00");
                record.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));

                // Without an IdCaf the CAF data stays empty and the postcode stays "00000". With
                // one, GetDatiCaf supplies both through its out parameters.
                var cafrichiesta = string.Empty;
                var capCAF = "00000";
                if (frontespizio.IdCaf != null)
                    provider.GetDatiCaf(frontespizio.IdCaf.Value, out cafrichiesta, out capCAF);

                record.Append(capCAF);
                record.Append(frontespizio.ImpegnoATrasmettere.HasValue ? frontespizio.ImpegnoATrasmettere.Value.ToString() : "0");
                record.Append(frontespizio.DataImpegno.HasValue ? frontespizio.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
                record.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0");
                var fax = false;
                // The CAF code fills 27 positions in one of two layouts. A 16-character code goes
                // first and is followed by 11 zeros. Any other code goes after 11 blanks and is
                // padded to 11.
                if (string.IsNullOrEmpty(cafrichiesta))
                {
                    record.Append(string.Empty.PadRight(16));
                    record.Append("00000000000");
                }
                else
                {
                    if (cafrichiesta.Length == 16)
                        record.Append(cafrichiesta.PadRight(16) + "00000000000");
                    else
                        record.Append(string.Empty.PadRight(11) + cafrichiesta.PadRight(11));
                    fax = true;
                }

                // A null professional code becomes 16 blanks. The CAF signature flag closes the B
                // record.
                if (frontespizio.CodiceFiscaleProfessionistaVisto == null) frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                else fax = true;
                record.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
                record.Append(frontespizio.swFirmaCaf == true ? "1" : "0");
                scrivirecord(file770, record);
                // Tracks whether LD or LA records were written, so that the SS section can be
                // forced even when swQuadroSS is false.
                var boollavdip = false;
                #region -----Quadro SV
                // Sections are written in a fixed order: SV, ST, SX, LD, LA, SY, SS. Before each
                // writer, cfpercipiente is cleared so it starts without a recipient code left over
                // from the previous section or company.
                if (frontespizio.swQuadroSV == true)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSV(azi, file770);
                }
                #endregion
                #region -----Quadro ST
                if (frontespizio.swQuadroST == true)
                {
                    StringaStampa = "Creazione record di tipo E del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoST(azi, file770);
                }
                #endregion
                #region -----Quadro SX
                if (frontespizio.swQuadroSX == true)
                {
                    StringaStampa = "Creazione record di tipo F del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSX(azi, file770);
                }
                #endregion
                #region -----Quadro LD
                // LD and LA are driven by their counts, not by a flag. A null or zero count skips
                // the section.
                if ((frontespizio.NumeroLD ?? 0) > 0)
                {
                    boollavdip = true;
                    cfpercipiente = string.Empty;
                    FileTelematicoLD2013(azi, file770);
                }
                #endregion
                #region -----Quadro LA
                if ((frontespizio.NumeroLA ?? 0) > 0)
                {
                    boollavdip = true;
                    StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoLA2013(azi, file770);
                }
                #endregion
                #region -----Quadro SY
                if (frontespizio.swQuadroSY == true)
                {
                    StringaStampa = "Creazione record di tipo I del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY(azi, file770);
                }
                #endregion
                #region -----Quadro SS
                // The non-short-circuit OR means SS is written when the flag is true or when LD or
                // LA ran. For example, NumeroLD 3 with swQuadroSS explicitly false still produces
                // SS records, even though the B record says "0".
                if ((frontespizio.swQuadroSS ?? false) | boollavdip)
                {
                    StringaStampa = "Creazione record di tipo J del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSS2013(azi, file770);
                }
                #endregion
                // Flushing after each company pushes its records to the share before the next
                // company is read.
                file770.Flush();
            }
            #endregion

            // ChiudiFileTelematico runs while the writer is still open, so it can append its
            // closing content before the flush and close.
            ChiudiFileTelematico(file770);
            file770.Flush();
            file770.Close();

        }

        /// <summary>
        /// Builds the file for AnnoRedditi 2013 with the same flow as CreaFile2013. The differences
        /// are the header code, a provider check per company, an SS flag that also needs SS totals,
        /// and the LD2014, LA2014 and SS2014 writers.
        /// </summary>
        public void CreaFile2014()
        {
            // Same company selection as the 2012 year: AziendaFile narrows the list, and a saved
            // selection replaces it.
            var lista = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                lista = new ObservableCollection<Aziende>(
                    lista.Where(x => x.Id == AziendaFile.Id));

            if (SelezioneAnagraficaFile != null)
            {
                lista = new ObservableCollection<Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    var aziende = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (aziende != null) lista.Add(aziende);
                }
            }

            // Same per-terminal folder. The name "770" + 2014, plus the optional four-digit
            // company code, overwrites any earlier file of that name.
            var percorso = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\770\" +
                                            Libreria.InfoGlobali.NomeTerminale + @"\";

            if (!System.IO.Directory.Exists(percorso))
                System.IO.Directory.CreateDirectory(percorso);

            nomefile = percorso + @"770" + (AnnoRedditi + 1).ToString();

            if (AziendaFile != null)
                nomefile += AziendaFile.Codice.ToString("0000");

            nomefile += ".txt";


            file770 = new System.IO.StreamWriter(nomefile);

            // Shared counters are zeroed before the header for the same reason as in CreaFile2013.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;

            // The header has the same layout as the 2012 year, with only the five-character code
            // changed.
            var record = new StringBuilder("A" + filler(14) + "77S14");
            if (StudioFornitore != null)
            {
                record.Append(StudioFornitore.TipoFornitore);
                record.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                record.Append(StudioCorrente.TipoFornitore);
                record.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }

            record.Append(filler(483));
            record.Append("00000000");

            scrivirecord(file770, record);

            #region -----Ciclo principale delle aziende
            // Companies are processed in RagionprineVane order, one B record and its sections
            // each.
            foreach (var azi in lista.OrderBy(x => x.RagionprineVane))
            {
                var frontespizio = provider.GetFrontespizio(azi.Id, AnnoRedditi);
                // Same skip test as in CreaFile2013. Here the writer is not flushed before moving
                // on.
                if (FunzioniNumeriche.IsNullOrZero(frontespizio.NumeroLA) && FunzioniNumeriche.IsNullOrZero(frontespizio.NumeroLD) && frontespizio.swQuadroSS != true && frontespizio.swQuadroST != true
     && frontespizio.swQuadroSV != true && frontespizio.swQuadroSX != true && frontespizio.swQuadroSY != true)
                {
                    continue;
                }

                var msg = new StringBuilder();
                // When the provider refuses the company, bridator message is shown and the company is
                // left out; the header record is already written, so the file still contains the
                // other companies.
                if (!provider.CanCreateFile(azi.Id, out msg))
                {
                    System.Windows.MessageBox.Show(msg.ToString());
                    file770.Flush();
                    continue;
                }

                // From here on the B record matches CreaFile2013, except for the SS flag and the
                // two fields before the 207 blanks.
                var datiazienda = provider.GetDatiAnagraficiAzienda(azi.Id, annoredditi);
                StringaStampa = "Creazione record di testata del volume";

                StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;

                record = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                record.Append("00000001");
                record.Append(filler(48));
                record.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                record.Append("1");
                record.Append(frontespizio.swCorrettivaTermini == true ? "1" : "0");
                record.Append(frontespizio.swIntegrativaParziale == true ? "1" : "0");
                record.Append(frontespizio.swIntegrativa == true ? "1" : "0");
                record.Append("0");
                record.Append(provider.DatiAnagraficiAzienda(azi.Id, AnnoRedditi));
                record.Append(frontespizio.Sezione.Value.ToString("0"));
                record.Append(FunzioniNumeriche.ToInt(frontespizio.NumeroLD).ToString("00000000"));
                record.Append(FunzioniNumeriche.ToInt(frontespizio.NumeroLA).ToString("00000000"));
                // SS counts only when the flag is true and provider.getTotaliSS, called with the
                // literal year 2013, returns true. LD or LA counts no longer switch SS on.
                var ddd = frontespizio.swQuadroSS == true && provider.getTotaliSS(azi.Id, 2013);
                if (!ddd) Console.WriteLine("xxx");
                // The same ddd value drives both the B record flag and the SS section below, so
                // the header flag and the presence of SS records always agree.
                record.Append(ddd == true ? "1" : "0");
                record.Append(frontespizio.swQuadroST == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSV == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSX == true ? "1" : "0");
                record.Append(frontespizio.swQuadroSY == true ? "1" : "0");
                record.Append(frontespizio.swOrdinario == true ? "1" : "0");
                if (frontespizio.CodiceFiscaleAltroSoggetto == null) frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
                record.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                record.Append("00000000000000000000000");   //riduzione con psudonimizzazione
                record.Append("000000000000000000000");     //aliquote IVA e riduzione gestioni professionali
                record.Append(frontespizio.swFirmaDichiarazione == true ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore1 == null) frontespizio.CodiceFiscaleRevisore1 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore1.HasValue ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore2 == null) frontespizio.CodiceFiscaleRevisore2 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore2.HasValue ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore3 == null) frontespizio.CodiceFiscaleRevisore3 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore3.HasValue ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore4 == null) frontespizio.CodiceFiscaleRevisore4 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore4.HasValue ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "0" : "1");
                if (frontespizio.CodiceFiscaleRevisore5 == null) frontespizio.CodiceFiscaleRevisore5 = string.Empty;
                record.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                record.Append(frontespizio.SoggettoRevisore5.HasValue ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
                record.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "0" : "1");
                // Two fields take positions from the old blank area: "2"/"0" for ST transmission
                // and "1"/"0" for attestation. The blank run shrinks from 209 to 207, so the
                // record keeps the 2012 length.
                record.Append(frontespizio.swTrasmissioneST == true ? "2" : "0");
                record.Append(frontespizio.swAttestazione == true ? "1" : "0");
                record.Append(string.Empty.PadRight(207));
                record.Append("00");
                record.Append(string.Empty.PadRight(214));
                record.Append(provider.DatiRappresentante(azi.Id, AnnoRedditi));
                record.Append(frontespizio.swAvvisoIntermediario == true ? "11" : "00");
                record.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));

                // CAF handling is the same as in CreaFile2013: the default postcode is "00000",
                // and the code takes one of two 27-position layouts depending on whether it has 16
                // characters.
                var cafrichiesta = string.Empty;
                var capCAF = "00000";
                if (frontespizio.IdCaf != null)
                    provider.GetDatiCaf(frontespizio.IdCaf.Value, out cafrichiesta, out capCAF);

                record.Append(capCAF);
                record.Append(frontespizio.ImpegnoATrasmettere.HasValue ? frontespizio.ImpegnoATrasmettere.Value.ToString() : "0");
                record.Append(frontespizio.DataImpegno.HasValue ? frontespizio.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
                record.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0");
                var fax = false;
                if (string.IsNullOrEmpty(cafrichiesta))
                {
                    record.Append(string.Empty.PadRight(16));
                    record.Append("00000000000");
                }
                else
                {
                    if (cafrichiesta.Length == 16)
                        record.Append(cafrichiesta.PadRight(16) + "00000000000");
                    else
                        record.Append(string.Empty.PadRight(11) + cafrichiesta.PadRight(11));
                    fax = true;
                }

                if (frontespizio.CodiceFiscaleProfessionistaVisto == null) frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                else fax = true;
                record.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
                record.Append(frontespizio.swFirmaCaf == true ? "1" : "0");
                scrivirecord(file770, record);
                #region -----Quadro SV
                // Same section order as the 2012 year: cfpercipiente is cleared before each writer
                // runs.
                if (frontespizio.swQuadroSV == true)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSV(azi, file770);
                }
                #endregion
                #region -----Quadro ST
                if (frontespizio.swQuadroST == true)
                {
                    StringaStampa = "Creazione record di tipo E del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoST(azi, file770);
                }
                #endregion
                #region -----Quadro SX
                if (frontespizio.swQuadroSX == true)
                {
                    StringaStampa = "Creazione record di tipo F del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSX(azi, file770);
                }
                #endregion
                #region -----Quadro LD
                // LD and LA depend only on their counts. They no longer feed the SS decision.
                if ((frontespizio.NumeroLD ?? 0) > 0)
                {
                    cfpercipiente = string.Empty;
                    FileTelematicoLD2014(azi, file770);
                }
                #endregion
                #region -----Quadro LA
                if ((frontespizio.NumeroLA ?? 0) > 0)
                {
                    StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoLA2014(azi, file770);
                }
                #endregion
                #region -----Quadro SY
                if (frontespizio.swQuadroSY == true)
                {
                    StringaStampa = "Creazione record di tipo I del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY(azi, file770);
                }
                #endregion
                #region -----Quadro SS
                // SS records are written only when ddd is true, unlike in CreaFile2013, where LD
                // or LA could force them.
                if (ddd)
                {
                    StringaStampa = "Creazione record di tipo J del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSS2014(azi, file770);
                }
                #endregion
                // Each company's records are flushed before the next company is read.
                file770.Flush();
            }
            #endregion

            // The closing step runs on the open writer, and only then is the file flushed and
            // closed.
            ChiudiFileTelematico(file770);
            file770.Flush();
            file770.Close();

        }
    }
}
