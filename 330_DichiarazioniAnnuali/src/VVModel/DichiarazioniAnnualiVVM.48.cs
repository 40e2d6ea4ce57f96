/*
 * Builds a fixed-layout telematic CU file for a set of companies and an income year, and also
 * writes the SY and SS sections of a return. CreaFileCU2025 chooses the companies and derives the
 * file name. It then opens a StreamWriter, writes one A header record, and for each eligible
 * company writes a B record followed by optional C, D and H sections produced by other methods,
 * and finally passes the writer to ChiudiFileTelematicoCU before closing it. The SY and SS writers
 * call intestarigo with a record letter, then infofloppy once per field, then scrivirecord with
 * recorddati. The writer, the tot counters and cfpercipiente are instance fields that
 * CreaFileCU2025 sets or resets before the section writers run.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Stampa;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

#nullable disable

namespace DichiarazioniAnnuali.VVModel
{
    /// <summary>
    /// Public properties hold the choices that drive file creation (year, company filter, saved
    /// selection, correction type, supplier studio). Private fields hold the open writer and the
    /// per-file counters.
    /// </summary>
    public class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Variabili
        /// <summary>
        /// Data access used for the SY quadri, the SY totals, the CU front page, the company data
        /// and the pre-check that decides whether a company's file can be created.
        /// </summary>
        private DichiarazioniAnnualiProvider provider;
        /// <summary>
        /// Passed to CalcolaTotaliSY by the SS writer. It is separate from the AnnoRedditi
        /// property, and nothing here assigns it.
        /// </summary>
        private int annoredditi;
        /// <summary>
        /// Writer for the file being built. CreaFileCU2025 replaces it with a new StreamWriter on
        /// every run and closes it at the end. The SY and SS methods receive a writer as a
        /// parameter with the same name.
        /// </summary>
        private StreamWriter file770;

        /// <summary>
        /// Full path returned by Entratel.NomeFileTelematici and used to open file770.
        /// </summary>
        private string nomefile;
        /// <summary>
        /// The tot counters are set to zero at the start of each CreaFileCU2025 run. Because they
        /// are instance fields, counts from an earlier file would otherwise remain.
        /// </summary>
        private int totb;
        private int totd;
        private int tote;
        private int totf;
        private int totg;
        private int toth;
        private int toti;
        private int totj;
        private int totc;

        /// <summary>
        /// Cleared to an empty string before the D section and again before the H section of each
        /// company, so no value left by an earlier call reaches the next one.
        /// </summary>
        private string cfpercipiente;
        /// <summary>
        /// Passed to scrivirecord by the SY and SS writers once all infofloppy calls for a quadro
        /// are done.
        /// </summary>
        private StringBuilder recorddati;

        #endregion

        #region Proprietà

        /// <summary>
        /// Correction type. Only its Codice is read: "A" and "S" set the two correction flags in
        /// the B record, and "R" keeps the C section and its flag active during a correction.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle TipoRettificaCU { get; set; }

        /// <summary>
        /// Income year. The file name uses AnnoRedditi + 1, and the table code uses its last two
        /// digits + 1.
        /// </summary>
        public int AnnoRedditi { get; set; }

        public Aziende AziendaStampa { get; set; }

        public string StringaStampa { get; set; }

        /// <summary>
        /// When set, it replaces the company list with the ids in its detail collection and
        /// supplies the description passed to the file-name builder.
        /// </summary>
        public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }

        /// <summary>
        /// When set, it restricts the file to the single company with this Id and supplies the
        /// Codice used in the file name. A SelezioneAnagraficaFile replaces that restriction.
        /// </summary>
        public Aziende AziendaFile { get; set; }

        public Studio StudioCorrente { get; set; }

        /// <summary>
        /// Preferred over StudioCorrente as the supplier written into the A record.
        /// </summary>
        public Studio StudioFornitore { get; set; }

        /// <summary>
        /// Elenco delle aziende per cui si fa il file
        /// </summary>
        public ObservableCollection<Aziende> AziendeFile { get; set; }


        #endregion

        #region Metodi

        /// <summary>
        /// Emits one "I" record per SY quadro of the company. Each record is identified by the
        /// quadro's Progressivo, which must have a value because .Value is read directly.
        /// </summary>
        private void FileTelematicoSY2024(Aziende azienda, StreamWriter file770)
        {

            // Fetched once for the company and AnnoRedditi. If the collection is empty, nothing is
            // written.
            ObservableCollection<Quadrosy> listaquadrisy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (var quadro in listaquadrisy)
            {
                // The progressive is passed both to intestarigo and to every infofloppy call,
                // tying each field to its own record.
                int progtrasmissione = quadro.Progressivo.Value;

                // Must come before the infofloppy calls so that the fields that follow belong to a
                // record opened with type "I".
                intestarigo("I", azienda.CodiceFiscale, progtrasmissione);

                // Rows 2 to 6 take eleven columns each from the SY007 to SY011 fields, so the
                // field block number is five higher than the row (SY007 goes to row 2, SY011 to
                // row 6). The format code alternates after the first column.
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 1, "CF", quadro.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 2, "VP", quadro.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 3, "NP", quadro.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 4, "VP", quadro.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 5, "NP", quadro.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 6, "VP", quadro.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 7, "NP", quadro.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 8, "VP", quadro.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 9, "NP", quadro.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 10, "VP", quadro.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 2, 11, "NP", quadro.SY007011);
                
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 1, "CF", quadro.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 2, "VP", quadro.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 3, "NP", quadro.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 4, "VP", quadro.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 5, "NP", quadro.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 6, "VP", quadro.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 7, "NP", quadro.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 8, "VP", quadro.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 9, "NP", quadro.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 10, "VP", quadro.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 3, 11, "NP", quadro.SY008011);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 1, "CF", quadro.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 2, "VP", quadro.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 3, "NP", quadro.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 4, "VP", quadro.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 5, "NP", quadro.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 6, "VP", quadro.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 7, "NP", quadro.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 8, "VP", quadro.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 9, "NP", quadro.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 10, "VP", quadro.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 4, 11, "NP", quadro.SY009011);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 1, "CF", quadro.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 2, "VP", quadro.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 3, "NP", quadro.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 4, "VP", quadro.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 5, "NP", quadro.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 6, "VP", quadro.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 7, "NP", quadro.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 8, "VP", quadro.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 9, "NP", quadro.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 10, "VP", quadro.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 5, 11, "NP", quadro.SY010011);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 1, "CF", quadro.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 2, "VP", quadro.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 3, "NP", quadro.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 4, "VP", quadro.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 5, "NP", quadro.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 6, "VP", quadro.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 7, "NP", quadro.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 8, "VP", quadro.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 9, "NP", quadro.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 10, "VP", quadro.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 6, 11, "NP", quadro.SY011011);


                // Rows 7 to 11 take three columns each from SY002 to SY006. Here the block number
                // is five lower than the row (SY002 goes to row 7).
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 7, 1, "CF", quadro.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 7, 2, "CF", quadro.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 7, 3, "VP", quadro.SY002003);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 8, 1, "CF", quadro.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 8, 2, "CF", quadro.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 8, 3, "VP", quadro.SY003003);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 9, 1, "CF", quadro.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 9, 2, "CF", quadro.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 9, 3, "VP", quadro.SY004003);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 10, 1, "CF", quadro.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 10, 2, "CF", quadro.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 10, 3, "VP", quadro.SY005003);


                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 11, 1, "CF", quadro.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 11, 2, "CF", quadro.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 11, 3, "VP", quadro.SY006003);


                // Rows 12 to 15 map directly to blocks SY012 to SY015, with a code column followed
                // by two amount columns.
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 12, 1, "CF", quadro.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 12, 2, "VP", quadro.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 12, 3, "VP", quadro.SY012003);


                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 13, 1, "CF", quadro.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 13, 2, "VP", quadro.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 13, 3, "VP", quadro.SY013003);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 14, 1, "CF", quadro.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 14, 2, "VP", quadro.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 14, 3, "VP", quadro.SY014003);

                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 15, 1, "CF", quadro.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 15, 2, "VP", quadro.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 15, 3, "VP", quadro.SY015003);

               
                // Foreign detail rows are added only to the record whose progressive is 1. Other
                // progressives get none.
                if (progtrasmissione == 1)
                { 
                    // Zero-based index of the foreign entry. It offsets the row number from 16, so
                    // the third entry (progdetsy 2) goes to row 18.
                    int progdetsy = 0;
                    // Fetched per company and year, not per quadro, so every foreign entry for the
                    // company goes into the progressive-1 record.
                    ObservableCollection<Quadrosyesteri> listaquadrisyesteri = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (var quadroestero in listaquadrisyesteri)
                    {
                        // Each foreign entry fills fifteen columns of one row, using text, date,
                        // N3 and amount format codes.
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 1, "AN", quadroestero.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 2, "AN", quadroestero.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 3, "AN", quadroestero.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 4, "DT", quadroestero.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 5, "AN", quadroestero.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 6, "AN", quadroestero.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 7, "AN", quadroestero.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 8, "N3", quadroestero.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 9, "AN", quadroestero.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 10, "VP", quadroestero.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 11, "VP", quadroestero.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 12, "VP", quadroestero.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 13, "VP", quadroestero.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 14, "VP", quadroestero.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, progtrasmissione, 16 + progdetsy, 15, "VP", quadroestero.SY016015);

                        // The increment gives the next foreign entry the next row number.
                        progdetsy += 1;
                    }

                }

                // Writes the record for this quadro before the loop moves on, so each progressivo
                // produces bridator own record.
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Emits one "J" record per SY quadro, carrying two totals computed by the provider.
        /// </summary>
        private void FileTelematicoSS2024(Aziende azienda, StreamWriter file770)
        {

            // The same SY quadri query as the SY writer. The count of J records therefore follows
            // the count of SY quadri, and an empty list writes nothing.
            ObservableCollection<Quadrosy> listaquadrisy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (var quadro in listaquadrisy)
            {
                // Progressive of the quadro, read with .Value, so it must not be null.
                int progtrasmissione = quadro.Progressivo.Value;

                intestarigo("J", azienda.CodiceFiscale, progtrasmissione);

                // Both totals start as null and are filled through the ref parameters of
                // CalcolaTotaliSY.
                decimal? ritenuta = null;
                decimal? contributi = null;
                // The call receives the company id and the annoredditi field, not the quadro. It
                // runs again on every iteration and supplies row 10 of the record.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref ritenuta, ref contributi);

                // Column 1 of row 10 takes the withholding total and column 2 the contributions
                // total, both as amounts.
                infofloppy("SS", azienda.CodiceFiscale, progtrasmissione, 10, 1, "VP", ritenuta);
                infofloppy("SS", azienda.CodiceFiscale, progtrasmissione, 10, 2, "VP", contributi);

                scrivirecord(file770, recorddati);
            }

        }

        /// <param name="idld">Elementi che devono andare nel missing dati</param>
        /// <param name="idla">Elemenyti che devono andar nel tipo H</param>
        public void CreaFileCU2025(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
        {

            // The default scope is a copy of every company in AziendeFile.
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>(AziendeFile);
            // A single selected company narrows the copy to its Id. If that Id is not in
            // AziendeFile, the list becomes empty.
            if (AziendaFile != null)
                listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.Id == AziendaFile.Id));

            // A saved selection overrides both steps above and rebuilds the list from its ids,
            // keeping the order of the ids.
            if (SelezioneAnagraficaFile != null)
            {
                listaaziende = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    // Ids with no match in AziendeFile are skipped. An id listed twice would add
                    // the same company twice.
                    Aziende azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azi != null)
                        listaaziende.Add(azi);
                }
            }


            // Table code: "CUR" followed by the last two digits of AnnoRedditi plus one. For
            // example 2024 gives "24", then 25, then "CUR25".
            string tabellaminis = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            // Protocol code for the file name, null unless a single company is chosen.
            int? protsoggetto = AziendaFile == null ? null : (int?)AziendaFile.Codice;
            string descrsel = null;
            // Any non-null correction list means a correction file. It needs a correction type,
            // and without one the method returns before any file is opened.
            if (idla != null || idld != null)
            {
                if (TipoRettificaCU == null)
                {
                    MessageBox.Show("Indicare il tipo di rettifica");
                    return;
                }
                // Default correction description. Code "A" replaces it with ANNULLAMENTO and "S"
                // with SOSTITUZIONE; any other code, "R" included, keeps INTEGRAZIONE.
                descrsel = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A")
                    descrsel = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S")
                    descrsel = "SOSTITUZIONE";
            }
            // A saved selection's description overrides the correction description in the file
            // name.
            if (SelezioneAnagraficaFile != null)
                descrsel = SelezioneAnagraficaFile.Descrizione;




            // Passes the table code, protocol, AnnoRedditi + 1 and the description to the shared
            // file-name builder. The result is kept in nomefile.
            nomefile = Entratel.NomeFileTelematici(tabellaminis, protsoggetto, AnnoRedditi + 1, null, null, descrsel);


            // Overwrites the field, so the writer of any previous run is no longer referenced
            // here.
            file770 = new StreamWriter(nomefile);

            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;

            // Header record A: "A", filler of 14, the table code, then the supplier type and its
            // tax code padded to 16.
            StringBuilder recordc = new StringBuilder("A" + filler(14) + tabellaminis);
            if (StudioFornitore != null)
            {
                recordc.Append(StudioFornitore.TipoFornitore);
                recordc.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recordc.Append(StudioCorrente.TipoFornitore);
                recordc.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            // Filler of 483 plus eight spaces closes the A record after the supplier data.
            recordc.Append(filler(483));
            recordc.Append("        ");

            scrivirecord(file770, recordc);

            // Companies are processed in RagionprineVane order, which sets the order of their
            // sections in the file.
            foreach (var azi in listaaziende.OrderBy(x => x.RagionprineVane))
            {
                // StringaStampa is set to a status text at each stage, naming the company once one
                // is being processed.
                StringaStampa = "Creazione record di testata del volume";
                FrontespizioCU wf = provider.GetFrontespizioCU(azi.Id, AnnoRedditi);
                // A company is written only if its front page reports at least one LA or LD item.
                // Otherwise it is skipped and adds no records.
                if (!wf.NumeroLA.IsNullOrZero() || !wf.NumeroLD.IsNullOrZero())
                {
                    StringBuilder messaggio = new StringBuilder();
                    // When the pre-check fails, its message is shown and the company adds no
                    // records, but the loop continues with the next company.
                    if (!provider.CanCreateFile(azi.Id, out messaggio))
                    {
                        MessageBox.Show(messaggio.ToString());
                    }
                    else
                    {
                        AziendaStampa dAzi = provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                        StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                        // A null tax code is replaced on the shared Aziende object, so PadRight
                        // yields 16 spaces instead of failing.
                        if (azi.CodiceFiscale == null)
                            azi.CodiceFiscale = string.Empty;
                        // Record B: "B", the company tax code padded to 16, then "00000001" and
                        // filler of 48.
                        recordc = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                        recordc.Append("00000001");
                        recordc.Append(filler(48));
                        // The program's own tax code is padded to 16 and followed by one space.
                        recordc.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        recordc.Append(" ");
                        // Two correction flags follow. "A" gives "10", "S" gives "01", and any
                        // other code gives "00". A non-correction file always writes "00".
                        if (idla != null || idld != null)
                        {
                            recordc.Append(TipoRettificaCU.Codice == "A" ? "1" : "0");
                            recordc.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
                        }
                        else
                        {
                            recordc.Append("00");
                        }

                        // The company data string is produced by the provider from the company,
                        // the year and the front page's EventiEccezionali value, and is followed
                        // by 18 spaces.
                        recordc.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id, AnnoRedditi, wf.EventiEccezionali));
                        recordc.Append(string.Empty.PadRight(18));
                        int numeromaxtrasmissioni;
                        // The communication count is eight digits. In a correction it is the size
                        // of the two lists, with null counting as 0, so 3 D items and 2 H items
                        // give "00000005". Otherwise it is NumeroLD + NumeroLA from the front
                        // page.
                        if (idld != null || idla != null)
                            numeromaxtrasmissioni = (idld == null ? 0 : idld.Count) + (idla == null ? 0 : idla.Count);
                        else
                            numeromaxtrasmissioni = wf.NumeroLD.ToInt() + wf.NumeroLA.ToInt();
                        recordc.Append(numeromaxtrasmissioni.ToString("00000000"));

                        // The C-section flag is forced to "0" in a correction unless the code is
                        // "R". Otherwise it follows swCT. The same condition later decides whether
                        // FileTelematicoCT runs, keeping the flag and the content in step.
                        if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R")
                            recordc.Append("0");
                        else
                            recordc.Append(wf.swCT == true ? "1" : "0");
                        // A fixed "1" precedes the intermediary's tax code, which is padded to 16.
                        recordc.Append("1");
                        recordc.Append(wf.CodiceFiscaleIntermediario.PadRight(16));

                        // Commitment type formatted with the "0" pattern. A missing value writes
                        // "0".
                        if (wf.ImpegnoATrasmettere.HasValue)
                            recordc.Append(wf.ImpegnoATrasmettere.Value.ToString("0"));
                        else
                            recordc.Append("0");
                        // The commitment date is written as ddMMyyyy. A missing date writes eight
                        // zeros so the field width stays the same.
                        if (wf.DataImpegno.HasValue)
                            recordc.Append(wf.DataImpegno.Value.ToString("ddMMyyyy"));
                        else
                            recordc.Append("00000000");
                        // The intermediary signature flag is "1" only when swFirmaIntermediario is
                        // true. Null counts as "0".
                        recordc.Append(wf.swFirmaIntermediario == true ? "1" : "0");
                        recordc.Append(" ");
                        recordc.Append(filler(40));
                        recordc.Append(filler(2));
                        recordc.Append(filler(5));
                        recordc.Append(filler(35));
                        recordc.Append(filler(6));
                        recordc.Append("0");
                        recordc.Append(filler(11));
                        recordc.Append(filler(16));


                        // The B record is written before any of the company's C, D or H sections,
                        // so it heads them in the file.
                        scrivirecord(file770, recordc);

                        // The C section runs only when swCT is true and the file is either not a
                        // correction or a correction with code "R".
                        if (wf.swCT.GetValueOrDefault() && ((idld == null && idla == null) || TipoRettificaCU.Codice == "R"))
                        {
                            StringaStampa = "Creazione record di tipo C del volume " + azi.RagionprineVane;
                            FileTelematicoCT(wf, file770);
                        }

                        // The D section runs when NumeroLD is positive and receives the sostituto
                        // signing date and the D correction list, which is null outside
                        // corrections.
                        if (wf.NumeroLD.HasValue && wf.NumeroLD > 0)
                        {
                            StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULD2025(azi, file770, wf.DataFirmaSostituto, idld);
                        }

                        // The H section follows the D section under the same rule, using NumeroLA
                        // and the H correction list.
                        if (wf.NumeroLA.HasValue && wf.NumeroLA > 0)
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULA2025(azi, file770, wf.DataFirmaSostituto, idla);
                        }
                    }
                    // The writer is flushed after every company that had LA or LD items, including
                    // companies rejected by the pre-check.
                    file770.Flush();
                }
            }

            // The closing records are written through the same open writer, so this call must come
            // before Close.
            ChiudiFileTelematicoCU(file770);

            // The final flush and close release the file. No record can be written to file770
            // after this point.
            file770.Flush();
            file770.Close();

        }

        #endregion
    }
}
