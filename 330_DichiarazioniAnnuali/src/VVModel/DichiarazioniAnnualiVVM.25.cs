/*
 * Writes parts of the annual-declaration telematic files as fixed-width text records through a
 * StreamWriter. The SY and SS methods walk the SY sheets stored for one company and year. For each
 * sheet they open a record with intestarigo, place values by row and column with infofloppy, and
 * pass recorddati to scrivirecord. CreaFileCU2019 chooses the companies, names and opens the
 * output file, and writes an A header. For each company it then writes a B record followed by C, D
 * and H sections, and ends with ChiudiFileTelematicoCU. Class fields such as file770, the tot
 * counters and cfpercipiente carry state between these calls, so the order of steps matters.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;

using Libreria;
using Libreria.GestioneTabelle;

using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Emits one "I" record per SY sheet of the company for the year held in AnnoRedditi. An
        /// empty sheet list writes nothing.
        /// </summary>
        private void FileTelematicoSY2018(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> sys = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy sy in sys)
            {
                // The sheet's progressive number is used as the record number for the header and
                // for every field, so all fields below land in the same record.
                int numrecord = sy.Progressivo.Value;
                intestarigo("I", azienda.CodiceFiscale, numrecord);
                // Rows 2 to 6 each take eleven fields, alternating one "CF" field with "VP"/"NP"
                // pairs. Rows 2 to 6 are filled from the SY007 to SY011 groups, so row and
                // property numbers differ: SY007001 goes to row 2, column 1.
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 1, "CF", sy.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 2, "VP", sy.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 3, "NP", sy.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 4, "VP", sy.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 5, "NP", sy.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 6, "VP", sy.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 7, "NP", sy.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 8, "VP", sy.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 9, "NP", sy.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 10, "VP", sy.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 2, 11, "NP", sy.SY007011);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 1, "CF", sy.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 2, "VP", sy.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 3, "NP", sy.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 4, "VP", sy.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 5, "NP", sy.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 6, "VP", sy.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 7, "NP", sy.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 8, "VP", sy.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 9, "NP", sy.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 10, "VP", sy.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 3, 11, "NP", sy.SY008011);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 1, "CF", sy.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 2, "VP", sy.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 3, "NP", sy.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 4, "VP", sy.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 5, "NP", sy.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 6, "VP", sy.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 7, "NP", sy.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 8, "VP", sy.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 9, "NP", sy.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 10, "VP", sy.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 4, 11, "NP", sy.SY009011);


                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 1, "CF", sy.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 2, "VP", sy.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 3, "NP", sy.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 4, "VP", sy.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 5, "NP", sy.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 6, "VP", sy.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 7, "NP", sy.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 8, "VP", sy.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 9, "NP", sy.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 10, "VP", sy.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 5, 11, "NP", sy.SY010011);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 1, "CF", sy.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 2, "VP", sy.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 3, "NP", sy.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 4, "VP", sy.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 5, "NP", sy.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 6, "VP", sy.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 7, "NP", sy.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 8, "VP", sy.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 9, "NP", sy.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 10, "VP", sy.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 6, 11, "NP", sy.SY011011);

                // Rows 7 to 11 take three fields each, from groups SY002 to SY006. For example,
                // SY002001 is written at row 7, column 1.
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 7, 1, "CF", sy.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 7, 2, "CF", sy.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 7, 3, "VP", sy.SY002003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 8, 1, "CF", sy.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 8, 2, "CF", sy.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 8, 3, "VP", sy.SY003003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 9, 1, "CF", sy.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 9, 2, "CF", sy.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 9, 3, "VP", sy.SY004003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 10, 1, "CF", sy.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 10, 2, "CF", sy.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 10, 3, "VP", sy.SY005003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 11, 1, "CF", sy.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 11, 2, "CF", sy.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 11, 3, "VP", sy.SY006003);

                // Rows 12 to 15 take three fields each, from groups SY012 to SY015. Here the group
                // numbers line up with the rows again.
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 12, 1, "CF", sy.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 12, 2, "VP", sy.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 12, 3, "VP", sy.SY012003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 13, 1, "CF", sy.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 13, 2, "VP", sy.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 13, 3, "VP", sy.SY013003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 14, 1, "CF", sy.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 14, 2, "VP", sy.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 14, 3, "VP", sy.SY014003);

                infofloppy("SY", azienda.CodiceFiscale, numrecord, 15, 1, "CF", sy.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 15, 2, "VP", sy.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, numrecord, 15, 3, "VP", sy.SY015003);

                //Stampa Quadro SY Esteri
                if (numrecord == 1)
                {
                    // i moves each foreign entry to bridator own row, 16, 17 and so on. Each entry
                    // fills fifteen fields on that row.
                    int i = 0;
                    // Foreign entries are fetched per company and year, not per sheet. That is why
                    // they are attached only to the sheet whose progressive is 1 and are not
                    // repeated on later sheets.
                    ObservableCollection<Quadrosyesteri> syesteris = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (Quadrosyesteri syesteri in syesteris)
                    {
                        // With three foreign entries, i takes 0, 1 and 2, so the entries fill rows
                        // 16, 17 and 18. Every entry uses the same SY016 properties, only the row
                        // changes.
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 1, "AN", syesteri.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 2, "AN", syesteri.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 3, "AN", syesteri.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 4, "DT", syesteri.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 5, "DT", syesteri.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 6, "DT", syesteri.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 7, "DT", syesteri.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 8, "DT", syesteri.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 9, "DT", syesteri.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 10, "DT", syesteri.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 11, "DT", syesteri.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 12, "DT", syesteri.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 13, "DT", syesteri.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 14, "DT", syesteri.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, numrecord, (16 + i), 15, "DT", syesteri.SY016015);
                        i++;
                    }
                }
                // recorddati is handed over without being changed here, so it is the shared record
                // that intestarigo and the infofloppy calls above build up for this sheet. It must
                // be written before the next sheet's intestarigo starts a new one.
                scrivirecord(file770, recorddati);
            }

        }

        /// <summary>
        /// Emits one "J" record for each SY sheet, carrying the company's totals under the "SS"
        /// code.
        /// </summary>
        private void FileTelematicoSS2018(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> sys = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy sy in sys)
            {
                int numrecord = sy.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, numrecord);
                // Both totals start as null because C# requires ref arguments to be assigned
                // before the call. CalcolaTotaliSY then fills them through those references.
                decimal? erario = null;
                decimal? inps = null;
                // The arguments do not depend on the current sheet. Every J record therefore gets
                // the same two totals, recomputed on each pass.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref erario, ref inps);
                // The two totals go to row 10, in columns 1 and 2 of the SS section.
                infofloppy("SS", azienda.CodiceFiscale, numrecord, 10, 1, "VP", erario);
                infofloppy("SS", azienda.CodiceFiscale, numrecord, 10, 2, "VP", inps);

                scrivirecord(file770, recorddati);
            }

        }


        /// <summary>
        /// Builds the CU telematic file. Passing a non-null idld or idla switches to rectification
        /// mode: the request kind, B record flags and employee count then follow TipoRettificaCU
        /// and the lists instead of the stored front-page data.
        /// </summary>
        public void CreaFileCU2019(ObservableCollection<InfoCud>? idld, ObservableCollection<InfoCud>? idla)
        {
            // Starts from a copy of AziendeFile, so the filtering below never alters the source
            // collection.
            ObservableCollection<Aziende> aziende=new ObservableCollection<Aziende>(AziendeFile);
            
            // A single selected company narrows the list to that id.
            if (AziendaFile != null)
                aziende = new ObservableCollection<Aziende>( aziende.Where(x => x.Id == AziendaFile.Id));
            // An anagraphic selection replaces the list built so far, so it takes precedence over
            // AziendaFile. Ids with no matching company are skipped, and duplicate ids would be
            // added twice.
            if (SelezioneAnagraficaFile != null)
            {
                aziende = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende? azienda = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azienda != null)
                        aziende.Add(azienda);
                }
            }

            // Takes the year digits after the first two and adds one. For example, AnnoRedditi
            // 2018 gives "18", then 19, then "CUR19". The same string also appears in the A
            // record.
            string supporto = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            int? codiceazienda = null;
            // The company code goes into the file name only when a single company is selected.
            // Otherwise it stays null.
            if (AziendaFile != null)
                codiceazienda = (int)AziendaFile.Codice;
            string? descrtiporichiesta = null;

            // Either list marks a rectification. It starts as an integration, and codes "A" and
            // "S" turn it into an annulment or a substitution.
            if (idla != null || idld != null)
            {
                descrtiporichiesta = "INTEGRAZIONE";
                    if (TipoRettificaCU.Codice == "A")
                        descrtiporichiesta = "ANNULLAMENTO";
                    if (TipoRettificaCU.Codice == "S")
                        descrtiporichiesta = "SOSTITUZIONE";
            }

            // When an anagraphic selection is active, its description replaces any request kind
            // chosen above in the file name.
            if (SelezioneAnagraficaFile is not null)
                descrtiporichiesta = SelezioneAnagraficaFile.Descrizione;

            // The file year is the income year plus one, matching the digits in supporto.
            nomefile = Libreria.Entratel.NomeFileTelematici(supporto, codiceazienda, AnnoRedditi + 1, null, null, descrtiporichiesta);
            
            
            // file770 and nomefile are fields, so the writer stays reachable by the helper methods
            // called below.
            file770 = new StreamWriter(nomefile);
            // The totals are fields, so they are zeroed before any record is written. Otherwise
            // values left by an earlier file built on this object would carry over.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // The A header record is "A", 14 filler positions, then supporto. The supplier type
            // and tax code follow. They come from StudioFornitore when it is set, otherwise from
            // the current studio.
            StringBuilder recordA = new StringBuilder("A" + filler(14) + supporto);
            if (StudioFornitore != null)
            {
                recordA.Append(StudioFornitore.TipoFornitore);
                // PadRight only pads, so a tax code longer than 16 characters is not cut and would
                // widen the record.
                recordA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recordA.Append(StudioCorrente.TipoFornitore);
                recordA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            recordA.Append(filler(483));
            recordA.Append("        ");
            scrivirecord(file770, recordA);
            // Companies are processed in order of RagionprineVane, so their records appear in the
            // file in that order.
            foreach (Aziende azi in aziende.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                FrontespizioCU? frontespizio = provider.GetFrontespizioCU(azi.Id, AnnoRedditi);

                // Companies whose LA and LD counts are both null or zero get no records at all.
                if (!(frontespizio.NumeroLA.IsNullOrZero() && frontespizio.NumeroLD.IsNullOrZero()))
                {
                    StringBuilder msgrecordtipoB = new StringBuilder();
                    // When CanCreateFile refuses a company, its message is shown and that
                    // company's records are skipped. The loop then continues with the next
                    // company.
                    if (!provider.CanCreateFile(azi.Id, out msgrecordtipoB))
                    {
                        MessageBox.Show(msgrecordtipoB.ToString());
                    }
                    else
                    {
                    AziendaStampa? aziendaDati = provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                    StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                    // A null tax code is replaced with an empty string on the company object
                    // itself, so that PadRight can run. The B record then starts with 16 blanks.
                    if (azi.CodiceFiscale == null)
                        azi.CodiceFiscale = string.Empty;
                    StringBuilder recordB = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                    // Each company gets bridator own B record, and the progressive number is always
                    // 00000001.
                    recordB.Append("00000001");//N. PROGRESSIVO
                    recordB.Append(filler(48));
                    // After the progressive and 48 filler positions come the program's own tax
                    // code, padded to 16, and one blank.
                    recordB.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                    recordB.Append(" ");
                    // Two one-character flags: the first is "1" only for annulment ("A"), the
                    // second only for substitution ("S"). Outside rectification both are "0".
                    if (idla != null || idld != null)
                    {
                        recordB.Append(TipoRettificaCU.Codice == "A" ? "1" : "0");
                        recordB.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
                    }
                    else
                    {
                        recordB.Append("00");
                    }
                    // Company data comes from the provider as a ready-made string, followed by 19
                    // blanks.
                    recordB.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id, AnnoRedditi, frontespizio.EventiEccezionali));
                    recordB.Append(string.Empty.PadRight(19));
                    int totdipendenti;
                    // In rectification the count is the size of the lists. For example, an idld
                    // with 3 entries and a null idla give 3, written as "00000003". Otherwise the
                    // count is NumeroLD plus NumeroLA from the front page.
                    if (idld != null || idla != null) totdipendenti = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0);
                    else totdipendenti = frontespizio.NumeroLD.ToInt() + frontespizio.NumeroLA.ToInt();
                    recordB.Append(totdipendenti.ToString("00000000"));
                    // This flag is "1" exactly when the C records below are written.
                    // Rectifications other than "R" force "0", and in every other case it follows
                    // swCT.
                    if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R") recordB.Append("0");
                    else recordB.Append(frontespizio.swCT == true ? "1" : "0");
                    recordB.Append("1");//FISSO PER CUD
                    recordB.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
                    // ImpegnoATrasmettere is formatted as a single digit, with "0" when it has no
                    // value. A missing DataImpegno becomes eight zeros instead of a ddMMyyyy date.
                    if (frontespizio.ImpegnoATrasmettere.HasValue) recordB.Append(frontespizio.ImpegnoATrasmettere.Value.ToString("0"));
                    else recordB.Append("0");
                    if (frontespizio.DataImpegno.HasValue) recordB.Append(frontespizio.DataImpegno.Value.ToString("ddMMyyyy"));
                    else recordB.Append("00000000");
                    recordB.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0");
                    scrivirecord(file770, recordB);

                    // This condition mirrors the flag written into the B record, so the flag and
                    // the presence of C records always agree.
                    if (frontespizio.swCT == true && (( idld == null && idla  == null) || TipoRettificaCU.Codice == "R"))
                    {
                        StringaStampa = "Creazione record di tipo C del volume " + azi.RagionprineVane;
                        FileTelematicoCT(frontespizio, file770);
                    }

                    // Whether D and H sections are written depends on the front-page counts, not
                    // on the lists. In rectification, the idld and idla lists are passed on to the
                    // writers.
                    if (frontespizio.NumeroLD > 0)
                    {
                        StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                        // cfpercipiente is a field, and it is cleared before each section so a
                        // value from the previous company or section does not carry over.
                        cfpercipiente = string.Empty;
                        FileTelematicoCULD2019(azi, file770, frontespizio.DataFirmaSostituto,idld);
                    }

                    if (frontespizio.NumeroLA > 0)
                    {
                        StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoCULA2019(azi, file770, frontespizio.DataFirmaSostituto,idla);
                    }
                    }

                    // The writer is flushed after each company with LA or LD records, including
                    // one that CanCreateFile refused.
                    file770.Flush();
                }
            }
           
            // The closing records are written before the final flush. Close then releases the
            // file, so nothing may be written after this point.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }
    }
}
