/*
 * Builds the fixed-layout records of the telematic files for annual declarations: the SY and SS
 * sections written into the 770 stream, and a complete CU file with its opening, per-company and
 * closing records. CreaFileCU2020 chooses the companies, names and opens the file through
 * Entratel.NomeFileTelematici, and writes the A record. For each eligible company it then writes a
 * B record followed by C, D and H records as the frontispiece requires, and finally passes the
 * stream to ChiudiFileTelematicoCU. The SY and SS writers open a record with intestarigo, pass
 * each field to infofloppy as section, fiscal code, progressive, row, column, format and value,
 * then write recorddati through scrivirecord, so field calls must come between those two steps.
 * Class fields such as file770, nomefile, the tot counters, cfpercipiente and StringaStampa are
 * shared between these methods and the writers they call.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using Libreria;
using Model = DichiarazioniAnnuali.Model;
using Anagrafica.DAL;
using Entity = GestioneAnagrafica.Model;
using System.Windows;
using System.Windows.Markup;
using System.Windows.Controls;
using Microsoft.Win32;
using System.IO;
using System.IO.Packaging;
using System.Xaml;
using DichiarazioniAnnuali.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        #region Proprietà
        #region PROIEZIONE
        /// <summary>
        /// Writes one "I" record per SY row stored for the company and AnnoRedditi, each keyed by
        /// that row's own progressive. Rows 2 to 6 take their eleven columns from the SY007 to
        /// SY011 properties, rows 7 to 11 their three columns from SY002 to SY006, and rows 12 to
        /// 15 from SY012 to SY015. For rows 2 to 11 the row number written is therefore not the
        /// digits in the property name. With no SY rows, nothing is written.
        /// </summary>
        private void FileTelematicoSY2019(Entity.Aziende azienda,StreamWriter file770)
        {
            ObservableCollection<Model.Quadrosy> QuadriSY = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Model.Quadrosy rigaSY in QuadriSY)
            {
                // Progressivo is nullable, and reading Value throws InvalidOperationException when
                // it is null, so every stored SY row must carry a progressive.
                int progressivoSY = rigaSY.Progressivo.Value;
                intestarigo("I", azienda.CodiceFiscale, progressivoSY);
                // Each call gives row, then column, then a format code; across the eleven columns
                // of rows 2 to 6 the codes alternate CF, VP, NP, except row 5 column 2, which uses
                // CN.
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 1, "CF", rigaSY.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 2, "VP", rigaSY.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 3, "NP", rigaSY.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 4, "VP", rigaSY.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 5, "NP", rigaSY.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 6, "VP", rigaSY.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 7, "NP", rigaSY.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 8, "VP", rigaSY.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 9, "NP", rigaSY.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 10, "VP", rigaSY.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 2, 11, "NP", rigaSY.SY007011);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 1, "CF", rigaSY.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 2, "VP", rigaSY.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 3, "NP", rigaSY.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 4, "VP", rigaSY.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 5, "NP", rigaSY.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 6, "VP", rigaSY.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 7, "NP", rigaSY.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 8, "VP", rigaSY.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 9, "NP", rigaSY.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 10, "VP", rigaSY.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 3, 11, "NP", rigaSY.SY008011);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 1, "CF", rigaSY.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 2, "VP", rigaSY.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 3, "NP", rigaSY.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 4, "VP", rigaSY.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 5, "NP", rigaSY.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 6, "VP", rigaSY.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 7, "NP", rigaSY.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 8, "VP", rigaSY.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 9, "NP", rigaSY.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 10, "VP", rigaSY.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 4, 11, "NP", rigaSY.SY009011);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 1, "CF", rigaSY.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 2, "CN", rigaSY.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 3, "NP", rigaSY.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 4, "VP", rigaSY.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 5, "NP", rigaSY.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 6, "VP", rigaSY.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 7, "NP", rigaSY.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 8, "VP", rigaSY.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 9, "NP", rigaSY.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 10, "VP", rigaSY.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 5, 11, "NP", rigaSY.SY010011);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 1, "CF", rigaSY.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 2, "VP", rigaSY.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 3, "NP", rigaSY.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 4, "VP", rigaSY.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 5, "NP", rigaSY.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 6, "VP", rigaSY.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 7, "NP", rigaSY.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 8, "VP", rigaSY.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 9, "NP", rigaSY.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 10, "VP", rigaSY.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 6, 11, "NP", rigaSY.SY011011);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 7, 1, "CF", rigaSY.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 7, 2, "CF", rigaSY.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 7, 3, "VP", rigaSY.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 8, 1, "CF", rigaSY.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 8, 2, "CF", rigaSY.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 8, 3, "VP", rigaSY.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 9, 1, "CF", rigaSY.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 9, 2, "CF", rigaSY.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 9, 3, "VP", rigaSY.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 10, 1, "CF", rigaSY.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 10, 2, "CF", rigaSY.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 10, 3, "VP", rigaSY.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 11, 1, "CF", rigaSY.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 11, 2, "CF", rigaSY.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 11, 3, "VP", rigaSY.SY006003);
                // Rows 12 to 15 each hold one CF column followed by two VP columns.
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 12, 1, "CF", rigaSY.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 12, 2, "VP", rigaSY.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 12, 3, "VP", rigaSY.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 13, 1, "CF", rigaSY.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 13, 2, "VP", rigaSY.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 13, 3, "VP", rigaSY.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 14, 1, "CF", rigaSY.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 14, 2, "VP", rigaSY.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 14, 3, "VP", rigaSY.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 15, 1, "CF", rigaSY.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 15, 2, "VP", rigaSY.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 15, 3, "VP", rigaSY.SY015003);
                // Foreign entries are appended only to the module whose progressive is 1; modules
                // with any other progressive get none.
                if (progressivoSY == 1)
                {
                    // Counter that gives each foreign entry its own row: the first goes to row 16,
                    // the second to 17, the third to 18, each with the same fifteen columns.
                    int rigasyesteri = 0;
                    ObservableCollection<DichiarazioniAnnuali.Model.Quadrosyesteri> QuadriSYEsteri = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (Model.Quadrosyesteri rigaSYEstero in QuadriSYEsteri)
                    {
                        // Column 4 uses the DT format and column 8 uses N3; the other descriptive
                        // columns use AN, and columns 10 to 15 use VP.
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 1, "AN", rigaSYEstero.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 2, "AN", rigaSYEstero.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 3, "AN", rigaSYEstero.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 4, "DT", rigaSYEstero.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 5, "AN", rigaSYEstero.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 6, "AN", rigaSYEstero.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 7, "AN", rigaSYEstero.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 8, "N3", rigaSYEstero.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 9, "AN", rigaSYEstero.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 10, "VP", rigaSYEstero.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 11, "VP", rigaSYEstero.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 12, "VP", rigaSYEstero.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 13, "VP", rigaSYEstero.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 14, "VP", rigaSYEstero.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, progressivoSY, 16+rigasyesteri, 15, "VP", rigaSYEstero.SY016015);
                        rigasyesteri++;
                    }
                }
                // Written only after every field of the module, including any foreign rows, has
                // been passed to infofloppy, so one SY module becomes one record.
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Writes one "J" record per SY row, carrying two totals in row 10 of the SS section:
        /// column 1 holds the total of amounts and column 2 the total of foreign amounts, both
        /// computed by provider.CalcolaTotaliSY.
        /// </summary>
        private void FileTelematicoSS2019(Entity.Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Model.Quadrosy> QuadriSY = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Model.Quadrosy rigaSY in QuadriSY)
            {
                int progressivoSY = rigaSY.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, progressivoSY);
                // Both totals start as null and are filled through ref; if the provider leaves one
                // unset, infofloppy receives null for it.
                decimal? totimporti = null;
                decimal? totimportiesteri = null;
                // The call takes only the company and year, not the current row, so every J record
                // of a company carries the same two totals.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref totimporti, ref totimportiesteri);
                infofloppy("SS", azienda.CodiceFiscale, progressivoSY, 10, 1, "VP", totimporti);
                infofloppy("SS", azienda.CodiceFiscale, progressivoSY, 10, 2, "VP", totimportiesteri);
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Writes a complete CU file for the selected companies, using idld and idla as the lists
        /// passed to the D and H writers. When either list is non-null the file is a correction,
        /// and TipoRettificaCU.Codice picks its kind (A, S, R or other), so TipoRettificaCU must be
        /// set in that case. When both are null, counts and flags come from each company's
        /// frontispiece.
        /// </summary>
        public void CreaFileCU2020(ObservableCollection<Model.InfoCud> idld, ObservableCollection<Model.InfoCud> idla)
        {
            // The company list is narrowed in steps: start from every company in AziendeFile, keep
            // only AziendaFile when one is chosen, and let a saved selection replace the list
            // entirely.
            ObservableCollection<Entity.Aziende> Aziende = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                Aziende = new ObservableCollection<Aziende>(Aziende.Where(x => x.Id == AziendaFile.Id));
            // A selection rebuilds the list from its ids, skipping without notice any id not found
            // in AziendeFile; the later OrderBy decides the write order.
            if (SelezioneAnagraficaFile != null)
            {
                Aziende = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Entity.Aziende az = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (az != null)
                        Aziende.Add(az);
                }
            }

            // The file code is "CUR" followed by the year after AnnoRedditi, taken from bridator last
            // digits. For example, 2019 gives "19" + 1 = 20, so the code is "CUR20". AnnoRedditi
            // must have at least three digits.
            string codicefile = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            // The company code reaches the file-naming call only when a single company is chosen;
            // otherwise null is passed.
            int? codinvioprinc = AziendaFile==null?null:(int?)AziendaFile.Codice;

            // Note text for the file name: none for a normal file, "INTEGRAZIONE" for a correction
            // whose code is neither A nor S, "ANNULLAMENTO" for A and "SOSTITUZIONE" for S. A
            // saved selection's description overrides all of these.
            string osservazioni = null;
            if (idla != null || idld != null)
            {
                osservazioni = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A") osservazioni = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S") osservazioni = "SOSTITUZIONE";
            }
            if (SelezioneAnagraficaFile != null)
                osservazioni = SelezioneAnagraficaFile.Descrizione;
            // The year passed is AnnoRedditi + 1, the same year carried in codicefile.
            nomefile = Entratel.NomeFileTelematici(codicefile, codinvioprinc,  AnnoRedditi + 1, null, null, osservazioni);
            // The writer replaces any file already at nomefile and is kept in the shared file770
            // field.
            file770 = new StreamWriter(nomefile);

            // The running totals are fields, so they are zeroed before any record of this file is
            // written, keeping counts from an earlier file out of this one.
            totb = 0; totd = 0; tote = 0; totf = 0;
            totg = 0; toth = 0; toti = 0; totj = 0;
            totc = 0;

           
            // The A record opens the file with "A", 14 filler positions and the file code, then
            // the supplier type and fiscal code padded to 16. StudioFornitore supplies these when
            // present; otherwise the current studio's data is used.
            StringBuilder rigao = new StringBuilder("A" + filler(14)+codicefile);
            if (StudioFornitore != null)
            {
                rigao.Append(StudioFornitore.TipoFornitore);
                rigao.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                rigao.Append(StudioCorrente.TipoFornitore);
                rigao.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            // Trailing filler and eight spaces complete the A record after the supplier block.
            rigao.Append(filler(483));
            rigao.Append("        ");
            scrivirecord(file770, rigao);
            // Companies are written in order of RagionprineVane, and StringaStampa is updated
            // before each step as progress text.
            foreach (Entity.Aziende aziendasel in Aziende.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                Model.FrontespizioCU fronte = provider.GetFrontespizioCU(aziendasel.Id, AnnoRedditi);
                // A company is written only when its frontispiece declares at least one LD or LA
                // certification; any other company is skipped and produces no record.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(fronte.NumeroLA) ||
                    !Libreria.FunzioniNumeriche.IsNullOrZero(fronte.NumeroLD))
                {
                    StringBuilder result = new StringBuilder();
                    // When CanCreateFile rejects a company, its reasons appear in a message box
                    // and the loop moves to the next company, so the file is still produced
                    // without it.
                    if (!provider.CanCreateFile(aziendasel.Id, out result))
                    {
                        System.Windows.MessageBox.Show(result.ToString());
                        file770.Flush();
                        continue;
                    }

                    DichiarazioniAnnuali.Model.AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(aziendasel.Id, AnnoRedditi);
                    // Each company's B record carries progressive 1, written as the eight digits
                    // "00000001".
                    int progressivo = 1;
                    StringaStampa = "Creazione record tipo B " + aziendasel.RagionprineVane;
                    // A missing fiscal code is replaced by an empty string on the entity itself,
                    // so PadRight yields sixteen spaces instead of throwing.
                    if (aziendasel.CodiceFiscale == null)
                        aziendasel.CodiceFiscale = string.Empty;
                    StringBuilder rigaB = new StringBuilder("B" + aziendasel.CodiceFiscale.PadRight(16));
                    rigaB.Append(progressivo.ToString("00000000"));
                    rigaB.Append(filler(48));
                    rigaB.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                    rigaB.Append(" ");
                    // Two one-digit flags give the correction kind: code A gives "10", S gives
                    // "01", and any other correction or a normal file gives "00".
                    if (idla != null || idld != null)
                    {
                        rigaB.Append(TipoRettificaCU.Codice == "A"? "1": "0");
                        rigaB.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");

                    }
                    else
                    {
                        rigaB.Append("00");
                    }
                    rigaB.Append(provider.DatiAnagraficiAziendaCU2017(aziendasel.Id, AnnoRedditi, fronte.EventiEccezionali));
                    rigaB.Append(string.Empty.PadRight(19));
                    // Number of certifications declared. For a correction it is the entries in the
                    // two lists passed in, so 2 in idld and 1 in idla give "00000003"; otherwise
                    // it is NumeroLD plus NumeroLA from the frontispiece, each passed through
                    // ToInt.
                    int sommacu;
                    if (idld != null || idla != null)
                        sommacu = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0);
                    else
                        sommacu = Libreria.FunzioniNumeriche.ToInt(fronte.NumeroLD) + Libreria.FunzioniNumeriche.ToInt(fronte.NumeroLA);
                    rigaB.Append(sommacu.ToString("00000000"));
                    // The CT flag is "1" only when swCT is set and the file is either normal or a
                    // correction with code R. The same condition decides further down whether C
                    // records are written, so the flag always matches their presence.
                    if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R")
                        rigaB.Append("0");
                    else
                        rigaB.Append(fronte.swCT.GetValueOrDefault() ? "1" : "0"); 
                    rigaB.Append("1");
                    // CodiceFiscaleIntermediario must be non-null, since PadRight is called on it
                    // directly and a null here throws NullReferenceException.
                    rigaB.Append(fronte.CodiceFiscaleIntermediario.PadRight(16));
                    // A missing commitment value is written as "0", keeping the one-character
                    // width of the field.
                    if (fronte.ImpegnoATrasmettere.HasValue)
                        rigaB.Append(fronte.ImpegnoATrasmettere.Value.ToString("0"));
                    else
                        rigaB.Append("0");
                    // A missing date is written as eight zeros so that the field keeps bridator width.
                    if (fronte.DataImpegno.HasValue)
                        rigaB.Append(fronte.DataImpegno.Value.ToString("ddMMyyyy"));
                    else
                        rigaB.Append("00000000");
                    // The B record ends with the intermediary signature flag and is written before
                    // any C, D or H record of the same company.
                    rigaB.Append(fronte.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");             
                    scrivirecord(file770, rigaB);

                    if (fronte.swCT.GetValueOrDefault() && (idld ==null && idla==null  || TipoRettificaCU.Codice =="R"))
                    {
                        StringaStampa = "Creazione record di tipo C del volume " + aziendasel.RagionprineVane;
                        FileTelematicoCT(fronte, file770);
                    }
                    // NumeroLD and NumeroLA are compared directly, so a null count compares as
                    // false and writes no D or H records.
                    if (fronte.NumeroLD > 0)
                    {
                        StringaStampa = "Creazione record di tipo D del volume " + aziendasel.RagionprineVane;
                        // cfpercipiente is cleared before each of the D and H writers, so each
                        // starts from an empty value rather than one left by an earlier company or
                        // section.
                        cfpercipiente = string.Empty;
                        FileTelematicoCULD2020(aziendasel, file770, fronte.DataFirmaSostituto, idld);
                    }
                    if (fronte.NumeroLA > 0)
                    {
                        StringaStampa = "Creazione record di tipo H del volume " + aziendasel.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoCULA2020(aziendasel, file770, fronte.DataFirmaSostituto, idla);
                    }

                    // Flushing after each company pushes its records to disk before the next
                    // company is read.
                    file770.Flush();
                }
            }
            // ChiudiFileTelematicoCU receives the still-open stream once every company has been
            // written; only after that call is the stream flushed and closed.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }

        #endregion
        #endregion
    }
}
