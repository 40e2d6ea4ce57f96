/*
 * Builds the CU telematic submission file and writes the SY and SS sections of the 770 file, both
 * as fixed-width text lines on a StreamWriter. CreaFileCU2024 picks the companies, names and opens
 * the file, and writes one "A" header. For each company that passes its checks it writes a "B"
 * record and then calls the C, D and H section writers, before ChiudiFileTelematicoCU adds the
 * closing records. The writers share instance fields: file770, nomefile, cfpercipiente, the tot*
 * counters and the recorddati buffer. The SY and SS methods follow a fixed order per record:
 * intestarigo opens it, infofloppy adds each field, and scrivirecord writes recorddati to the
 * stream.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.Win32;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// For each SY module of the company and year, writes one "I" record. Fields are given as
        /// quadro, company fiscal code, module number, row, column, a format code and the value.
        /// The module number comes from Progressivo, so the data's progressive numbering decides
        /// which module each row lands in.
        /// </summary>
        private void FileTelematicoSY2023(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> listasy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadrosy in listasy)
            {
                int posiz = (int)quadrosy.Progressivo.Value;
                intestarigo("I", azienda.CodiceFiscale, posiz);
                // Form rows are not an even shift of the field groups. Rows 2–6 take groups
                // SY007–SY011, rows 7–11 take SY002–SY006, and rows 12–15 take SY012–SY015. For
                // example, SY009004 goes to row 4, column 4, and SY003002 goes to row 8, column 2.
                // Keep this mapping when adding fields.
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 1, "CF", quadrosy.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 2, "VP", quadrosy.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 3, "NP", quadrosy.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 4, "VP", quadrosy.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 5, "NP", quadrosy.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 6, "VP", quadrosy.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 7, "NP", quadrosy.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 8, "VP", quadrosy.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 9, "NP", quadrosy.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 10, "VP", quadrosy.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 2, 11, "NP", quadrosy.SY007011);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 1, "CF", quadrosy.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 2, "VP", quadrosy.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 3, "NP", quadrosy.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 4, "VP", quadrosy.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 5, "NP", quadrosy.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 6, "VP", quadrosy.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 7, "NP", quadrosy.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 8, "VP", quadrosy.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 9, "NP", quadrosy.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 10, "VP", quadrosy.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 3, 11, "NP", quadrosy.SY008011);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 1, "CF", quadrosy.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 2, "VP", quadrosy.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 3, "NP", quadrosy.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 4, "VP", quadrosy.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 5, "NP", quadrosy.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 6, "VP", quadrosy.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 7, "NP", quadrosy.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 8, "VP", quadrosy.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 9, "NP", quadrosy.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 10, "VP", quadrosy.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 4, 11, "NP", quadrosy.SY009011);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 1, "CF", quadrosy.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 2, "VP", quadrosy.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 3, "NP", quadrosy.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 4, "VP", quadrosy.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 5, "NP", quadrosy.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 6, "VP", quadrosy.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 7, "NP", quadrosy.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 8, "VP", quadrosy.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 9, "NP", quadrosy.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 10, "VP", quadrosy.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 5, 11, "NP", quadrosy.SY010011);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 1, "CF", quadrosy.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 2, "VP", quadrosy.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 3, "NP", quadrosy.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 4, "VP", quadrosy.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 5, "NP", quadrosy.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 6, "VP", quadrosy.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 7, "NP", quadrosy.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 8, "VP", quadrosy.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 9, "NP", quadrosy.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 10, "VP", quadrosy.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 6, 11, "NP", quadrosy.SY011011);
                // Rows 7 to 11 each have three columns. The first two are written with the same
                // format code and the third with a different one, unlike the eleven-column rows
                // above.
                infofloppy("SY", azienda.CodiceFiscale, posiz, 7, 1, "CF", quadrosy.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 7, 2, "CF", quadrosy.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 7, 3, "VP", quadrosy.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 8, 1, "CF", quadrosy.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 8, 2, "CF", quadrosy.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 8, 3, "VP", quadrosy.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 9, 1, "CF", quadrosy.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 9, 2, "CF", quadrosy.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 9, 3, "VP", quadrosy.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 10, 1, "CF", quadrosy.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 10, 2, "CF", quadrosy.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 10, 3, "VP", quadrosy.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 11, 1, "CF", quadrosy.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 11, 2, "CF", quadrosy.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 11, 3, "VP", quadrosy.SY006003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 12, 1, "CF", quadrosy.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 12, 2, "VP", quadrosy.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 12, 3, "VP", quadrosy.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 13, 1, "CF", quadrosy.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 13, 2, "VP", quadrosy.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 13, 3, "VP", quadrosy.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 14, 1, "CF", quadrosy.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 14, 2, "VP", quadrosy.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 14, 3, "VP", quadrosy.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 15, 1, "CF", quadrosy.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 15, 2, "VP", quadrosy.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, posiz, 15, 3, "VP", quadrosy.SY015003);
                // The foreign entries are written only into module 1. Other modules get just the
                // fixed rows 2–15, and every foreign entry ends up in the first "I" record.
                if (posiz == 1)
                {
                    // Each foreign entry gets its own row starting at 16, so the third entry (ind
                    // 2) is written on row 18. The row number keeps rising with however many
                    // entries the provider returns.
                    int ind = 0;
                    ObservableCollection<Quadrosyesteri> listasyesteri = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (Quadrosyesteri quadrosyest in listasyesteri)
                    {
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 1, "AN", quadrosyest.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 2, "AN", quadrosyest.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 3, "AN", quadrosyest.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 4, "DT", quadrosyest.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 5, "AN", quadrosyest.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 6, "AN", quadrosyest.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 7, "AN", quadrosyest.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 8, "N3", quadrosyest.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 9, "AN", quadrosyest.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 10, "VP", quadrosyest.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 11, "VP", quadrosyest.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 12, "VP", quadrosyest.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 13, "VP", quadrosyest.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 14, "VP", quadrosyest.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, posiz, 16 + ind, 15, "VP", quadrosyest.SY016015);
                        ind++;
                    }
                }
                // Written once per module, after the fixed rows and, for module 1, the foreign
                // rows have all been added.
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Writes one "J" record per SY module, holding only row 10 of quadro SS. Its two columns
        /// are totals that the provider works out for the company and year.
        /// </summary>
        private void FileTelematicoSS2023(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> listasy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadrosy in listasy)
            {
                int posiz = (int)quadrosy.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, posiz);
                // Both totals start as null and are filled by reference. Any total the provider
                // leaves unset is passed to infofloppy as null.
                decimal? totriga5 = null;
                decimal? totriga6 = null;
                // The totals depend only on the company and year, not on the current module, so
                // every "J" record for a company gets the same two values.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref totriga5, ref totriga6);
                infofloppy("SS", azienda.CodiceFiscale, posiz, 10, 1, "VP", totriga5);
                infofloppy("SS", azienda.CodiceFiscale, posiz, 10, 2, "VP", totriga6);
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Writes the whole submission file: one "A" header, then for each chosen company with at
        /// least one LD or LA certification a "B" frontispiece followed by bridator C, D and H records,
        /// then the closing records. A non-null idld or idla means a correction run limited to
        /// those certifications; both null means a full submission.
        /// </summary>
        public void CreaFileCU2024(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
        {
            // The company list starts as a copy of AziendeFile. It is then narrowed to the single
            // AziendaFile if one is set.
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.Id == AziendaFile.Id));
            // A saved selection replaces the list completely, dropping the single-company filter
            // above. Selected ids with no match in AziendeFile are skipped without notice.
            if (SelezioneAnagraficaFile != null)
            {
                listaaziende = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende azie = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azie != null)
                        listaaziende.Add(azie);
                }
            }
            // The owner name is "CUR" plus the year after AnnoRedditi, taken from its last two
            // digits. For AnnoRedditi 2023, Substring(2) gives "23", which becomes 24, so the name
            // is "CUR24".
            string nomeproprietario = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            // This is null when no single company is chosen, and it goes into the file name.
            int? prog = AziendaFile?.Codice;
            string tiporettifica = null;
            if(idla!=null || idld!=null)
            {
                // A correction run stops here, before any file is created, if no correction type
                // is picked. Codes "A" and "S" map to their own labels, and any other code, "R"
                // included, is labelled INTEGRAZIONE.
                if(TipoRettificaCU==null)
                {
                    MessageBox.Show("Indicare il tipo di rettifica");
                    return;
                }
                tiporettifica = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A") tiporettifica = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S") tiporettifica = "SOSTITUZIONE";
            }
            // A saved selection replaces the correction label with bridator own description. This value
            // is only used to build the file name.
            if (SelezioneAnagraficaFile != null)
                tiporettifica = SelezioneAnagraficaFile.Descrizione;
            nomefile = Entratel.NomeFileTelematici(nomeproprietario, prog, AnnoRedditi + 1, null, null, tiporettifica);
            // The file path and writer are kept in fields so the section writers and
            // ChiudiFileTelematicoCU write into the same stream.
            file770 = new StreamWriter(nomefile);
            // These counters are instance fields, so they are set to zero here before this run
            // writes anything.
            totb = totd = tote = totf = totg = toth = toti = totj = totc = 0;
            // record di testa file internet
            StringBuilder stringarecord = new StringBuilder("A" + filler(14) + nomeproprietario);
            // StudioFornitore, when set, takes the place of the current studio as supplier.
            // PadRight only widens, so a code longer than 16 characters would not be cut.
            if (StudioFornitore != null)
            {
                stringarecord.Append(StudioFornitore.TipoFornitore)
                    .Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                stringarecord.Append(StudioCorrente.TipoFornitore)
                    .Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }

            stringarecord.Append(filler(483))
                .Append("        ");
            scrivirecord(file770, stringarecord);
            // Companies are written in order of RagionprineVane, whatever order the selection
            // above produced.
            foreach (Aziende azi in listaaziende.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                FrontespizioCU frcu = provider.GetFrontespizioCU(azi.Id, AnnoRedditi);
                // A company whose LA and LD counts are both null or zero gets no records at all.
                // This check uses the frontispiece counts even in a correction run.
                if (!FunzioniNumeriche.IsNullOrZero<int?>(frcu.NumeroLA) || !FunzioniNumeriche.IsNullOrZero<int?>(frcu.NumeroLD))
                {
                    StringBuilder errori = new StringBuilder();
                    // If the checks fail, the errors are shown and this company is skipped. The
                    // loop goes on, so the file is still finished without it.
                    if (!provider.CanCreateFile(azi.Id, out errori))
                    {
                        MessageBox.Show(errori.ToString());
                    }
                    else
                    {
                        AziendaStampa stampa = provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                        StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                        // record tipo B
                        if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;
                        stringarecord = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                        stringarecord.Append("00000001");
                        stringarecord.Append(filler(48));
                        stringarecord.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        stringarecord.Append(" ");
                        // Two flags follow, annulment and then substitution. Code "A" gives "10",
                        // "S" gives "01", other correction codes give "00", and a full submission
                        // writes "00".
                        if (idla != null || idld != null)
                        {
                            stringarecord.Append(TipoRettificaCU.Codice == "A" ? "1" : "0");
                            stringarecord.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
                        }
                        else
                            stringarecord.Append("00");
                        stringarecord.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id, AnnoRedditi, frcu.EventiEccezionali));
                        stringarecord.Append(string.Empty.PadRight(18));
                        int numrecord;
                        // In a correction run the count is the number of certifications passed in.
                        // With idld holding 3 entries and idla null, it writes "00000003".
                        // Otherwise it adds the frontispiece LD and LA counts.
                        if (idld != null || idla != null)
                            numrecord = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0);
                        else
                            numrecord = frcu.NumeroLD.ToInt() + frcu.NumeroLA.ToInt();
                        stringarecord.Append(numrecord.ToString("00000000"));

                        // The CT flag is forced to "0" for a correction other than "R". This
                        // matches the condition for writing the C records below, so the flag is
                        // "1" only when those records follow.
                        if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R")
                            stringarecord.Append("0");
                        else
                            stringarecord.Append(frcu.swCT == true ? "1" : "0");
                        stringarecord.Append("1");

                        // The intermediary fiscal code is padded without a null check, unlike the
                        // company code above, so it must be set.
                        stringarecord.Append(frcu.CodiceFiscaleIntermediario.PadRight(16));
                        if (frcu.ImpegnoATrasmettere.HasValue)
                            stringarecord.Append(frcu.ImpegnoATrasmettere.Value.ToString("0"));
                        else
                            stringarecord.Append("0");

                        // With no date, eight zeros are written so the fields after it stay in
                        // position.
                        if (frcu.DataImpegno.HasValue)
                            stringarecord.Append(frcu.DataImpegno.Value.ToString("ddMMyyyy"));
                        else
                            stringarecord.Append("00000000");
                        stringarecord.Append(frcu.swFirmaIntermediario == true ? "1" : "0");
                        stringarecord.Append(" ");
                        // The filler blocks are fixed widths that keep the B record at its set
                        // length. Changing one shifts every field after it.
                        stringarecord.Append(filler(40));
                        stringarecord.Append(filler(2));
                        stringarecord.Append(filler(5));
                        stringarecord.Append(filler(35));
                        stringarecord.Append(filler(6));
                        stringarecord.Append("0");
                        stringarecord.Append(filler(11));
                        stringarecord.Append(filler(16));
                        scrivirecord(file770, stringarecord);

                        //ct
                        if (frcu.swCT == true && ((idld == null && idla == null) || TipoRettificaCU.Codice == "R"))
                        {
                            StringaStampa = "Creazione record di tipo C del volume " + azi.RagionprineVane;
                            FileTelematicoCT(frcu, file770);
                        }
                        //record tipo D quadro CU LD
                        if (frcu.NumeroLD > 0)
                        {
                            StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                            // cfpercipiente is shared with the quadro writers and is set to empty
                            // before each of them runs.
                            cfpercipiente = string.Empty;
                            // The signature date and the LD selection are passed on. The writer
                            // receives idld unchanged, null included.
                            FileTelematicoCULD2024(azi, file770, frcu.DataFirmaSostituto, idld);
                        }
                        //record tipo H quadro CU LA
                        if (frcu.NumeroLA > 0)
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULA2024(azi, file770, frcu.DataFirmaSostituto, idla);
                        }
                    }
                    // Each company that has certifications is flushed once its records, or its
                    // error, are handled.
                    file770.Flush();
                }
            }
            // The closing records are written after all companies, and only then is the stream
            // flushed and closed.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }
    }
}
