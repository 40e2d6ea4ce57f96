/*
 * Builds a fixed-width CU telematic file. CreaFileCU2022 chooses the companies, names and opens
 * the output, writes an A header, then for each company with LD or LA counts writes a B record and
 * its C, D and H sections before a closing step. The SY and SS writers each call intestarigo, then
 * infofloppy calls keyed by quadro, row, column and format code, then pass the shared recorddati
 * buffer to scrivirecord. State shared between these steps lives in instance fields: the writer,
 * the file name, the tot counters, cfpercipiente and the record buffer. A run counts as a
 * correction when either InfoCud collection is non-null, and TipoRettificaCU then drives the file
 * label, the B record flags and the C section.
 */
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows;
using System.Collections.ObjectModel;
using System.Linq;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Data source for every quadro, frontespizio and total read below; it must be set before
        /// any writer here runs.
        /// </summary>
        private DichiarazioniAnnualiProvider provider;
        /// <summary>
        /// Lower-case year field, distinct from the AnnoRedditi property; FileTelematicoSS2021
        /// passes this one to CalcolaTotaliSY, while every other read here uses the property.
        /// </summary>
        private int annoredditi;        
        /// <summary>
        /// Output writer opened by CreaFileCU2022; the SY and SS writers take a parameter of the
        /// same name that hides this field.
        /// </summary>
        private StreamWriter file770;
        /// <summary>
        /// Full file name returned by NomeFileTelematici; CreaFileCU2022 also has a local of the
        /// same name that holds only the CURnn prefix.
        /// </summary>
        private string nomefile;
        /// <summary>
        /// Running counters, one per record letter; CreaFileCU2022 sets all nine to zero at the
        /// start of every file.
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
        /// Cleared to empty before the D section and again before the H section of every company.
        /// </summary>
        private string cfpercipiente;
        /// <summary>
        /// Buffer passed to scrivirecord by the SY and SS writers after their intestarigo and
        /// infofloppy calls.
        /// </summary>
        private StringBuilder recorddati;

        /// <summary>
        /// Needed only in a correction run: Codice A gives the ANNULLAMENTO label, S gives
        /// SOSTITUZIONE, any other gives INTEGRAZIONE, and R also keeps the C section.
        /// </summary>
        public Tabelle TipoRettificaCU { get; set; }
        public int AnnoRedditi { get; set; }
        public Aziende AziendaStampa { get; set; }
        /// <summary>
        /// Progress text, updated before each section of the file is written.
        /// </summary>
        public string StringaStampa { get; set; }
        /// <summary>
        /// When set, its list of ids decides the companies and its description replaces the file
        /// label, overriding both AziendaFile and any correction label.
        /// </summary>
        public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }
        /// <summary>
        /// Restricts the run to the company with its Id when no selection is set; its Codice goes
        /// into the file name even when a selection is set.
        /// </summary>
        public Aziende AziendaFile { get; set; }
        public Studio StudioCorrente { get; set; }
        /// <summary>
        /// Supplier written into the A record when set; otherwise StudioCorrente is used, which
        /// must then be non-null.
        /// </summary>
        public Studio StudioFornitore { get; set; }
        /// <summary>
        /// Pool of companies the run draws from; it must be non-null because it is copied
        /// unconditionally.
        /// </summary>
        public ObservableCollection<Aziende> AziendeFile { get; set; }


        private void FileTelematicoSY2021(Aziende azienda,
            StreamWriter file770)
        {
            ObservableCollection<Quadrosy> c =
                provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadro in c)
            {
                int progr = quadro.Progressivo.Value;
                intestarigo("I", azienda.CodiceFiscale, progr);
                // Rows 2 to 6 each take 11 fields: column 1 is CF, even columns are VP, and odd
                // columns from 3 are NP. Row 2 reads the SY007 properties and row 6 reads SY011,
                // so row and property digits differ by five here.
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 1, "CF",
                    quadro.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 2, "VP",
                    quadro.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 3, "NP",
                    quadro.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 4, "VP",
                    quadro.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 5, "NP",
                    quadro.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 6, "VP",
                    quadro.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 7, "NP",
                    quadro.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 8, "VP",
                    quadro.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 9, "NP",
                    quadro.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 10, "VP",
                    quadro.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, progr, 2, 11, "NP",
                    quadro.SY007011);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 1, "CF",
                    quadro.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 2, "VP",
                    quadro.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 3, "NP",
                    quadro.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 4, "VP",
                    quadro.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 5, "NP",
                    quadro.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 6, "VP",
                    quadro.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 7, "NP",
                    quadro.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 8, "VP",
                    quadro.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 9, "NP",
                    quadro.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 10, "VP",
                    quadro.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, progr, 3, 11, "NP",
                    quadro.SY008011);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 1, "CF",
                    quadro.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 2, "VP",
                    quadro.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 3, "NP",
                    quadro.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 4, "VP",
                    quadro.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 5, "NP",
                    quadro.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 6, "VP",
                    quadro.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 7, "NP",
                    quadro.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 8, "VP",
                    quadro.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 9, "NP",
                    quadro.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 10, "VP",
                    quadro.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, progr, 4, 11, "NP",
                    quadro.SY009011);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 1, "CF",
                    quadro.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 2, "VP",
                    quadro.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 3, "NP",
                    quadro.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 4, "VP",
                    quadro.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 5, "NP",
                    quadro.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 6, "VP",
                    quadro.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 7, "NP",
                    quadro.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 8, "VP",
                    quadro.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 9, "NP",
                    quadro.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 10, "VP",
                    quadro.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, progr, 5, 11, "NP",
                    quadro.SY010011);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 1, "CF",
                    quadro.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 2, "VP",
                    quadro.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 3, "NP",
                    quadro.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 4, "VP",
                    quadro.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 5, "NP",
                    quadro.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 6, "VP",
                    quadro.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 7, "NP",
                    quadro.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 8, "VP",
                    quadro.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 9, "NP",
                    quadro.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 10, "VP",
                    quadro.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, progr, 6, 11, "NP",
                    quadro.SY011011);
                // Rows 7 to 11 switch to a CF, CF, VP layout and read SY002 to SY006, so row 7
                // maps to SY002 rather than to the SY007 used by row 2.
                infofloppy("SY", azienda.CodiceFiscale, progr, 7, 1, "CF",
                    quadro.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 7, 2, "CF",
                    quadro.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 7, 3, "VP",
                    quadro.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 8, 1, "CF",
                    quadro.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 8, 2, "CF",
                    quadro.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 8, 3, "VP",
                    quadro.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 9, 1, "CF",
                    quadro.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 9, 2, "CF",
                    quadro.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 9, 3, "VP",
                    quadro.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 10, 1, "CF",
                    quadro.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 10, 2, "CF",
                    quadro.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 10, 3, "VP",
                    quadro.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 11, 1, "CF",
                    quadro.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 11, 2, "CF",
                    quadro.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 11, 3, "VP",
                    quadro.SY006003);
                // Rows 12 to 15 use CF, VP, VP, and here the row number matches the property
                // digits; for example, row 12 reads SY012001 to SY012003.
                infofloppy("SY", azienda.CodiceFiscale, progr, 12, 1, "CF",
                    quadro.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 12, 2, "VP",
                    quadro.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 12, 3, "VP",
                    quadro.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 13, 1, "CF",
                    quadro.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 13, 2, "VP",
                    quadro.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 13, 3, "VP",
                    quadro.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 14, 1, "CF",
                    quadro.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 14, 2, "VP",
                    quadro.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 14, 3, "VP",
                    quadro.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, progr, 15, 1, "CF",
                    quadro.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, progr, 15, 2, "VP",
                    quadro.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, progr, 15, 3, "VP",
                    quadro.SY015003);
                // Foreign entities are added only to the quadro with progressivo 1, so when a
                // company has several quadri they never repeat on later records.
                if (progr == 1)
                {
                    int i = 0;
                    ObservableCollection<Quadrosyesteri> k =
                        provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    // Each foreign entity takes bridator own row, starting at 16. For example, three
                    // entities fill rows 16, 17 and 18.
                    foreach (Quadrosyesteri el in k)
                    {
                        // Each entity row has 15 fields: AN text in most columns, DT at column 4,
                        // N3 at column 8 and VP values in columns 10 to 15.
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            1, "AN", el.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            2, "AN", el.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            3, "AN", el.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            4, "DT", el.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            5, "AN", el.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            6, "AN", el.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            7, "AN", el.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            8, "N3", el.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            9, "AN", el.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            10, "VP", el.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            11, "VP", el.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            12, "VP", el.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            13, "VP", el.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            14, "VP", el.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, progr, 16 + i,
                            15, "VP", el.SY016015);
                        i++;
                    }
                }

                // The record is written only after all of bridator fields have been appended.
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Writes one J record per SY quadro found for the company, each carrying SS row 10,
        /// columns 1 and 2, from CalcolaTotaliSY. The totals call takes the company id and the
        /// annoredditi field, not the current quadro, so every pass of the loop repeats it with the
        /// same arguments.
        /// </summary>
        private void FileTelematicoSS2021(Aziende azienda,
            StreamWriter file770)
        {
            ObservableCollection<Quadrosy> c =
                provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy quadro in c)
            {
                int progr = quadro.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, progr);
                // Both amounts start null and are filled by reference; whatever the provider
                // leaves in them, including null, is what infofloppy receives.
                decimal? importo1 = null;
                decimal? importo2 = null;
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref importo1,
                    ref importo2);
                infofloppy("SS", azienda.CodiceFiscale, progr, 10, 1, "VP",
                    importo1);
                infofloppy("SS", azienda.CodiceFiscale, progr, 10, 2, "VP",
                    importo2);
                scrivirecord(file770, recorddati);
            }
        }

        /// <summary>
        /// Builds the whole CU file. idld and idla list the entries of a correction; if either is
        /// non-null the run is a correction, otherwise record counts come from each company's
        /// frontespizio. The company list is chosen first, then the file is named and opened, the
        /// totals reset, the A header written, the per-company sections written and the file
        /// closed.
        /// </summary>
        public void CreaFileCU2022(ObservableCollection<InfoCud> idld,
            ObservableCollection<InfoCud> idla)
        {
            // Starts from a copy of the pool, so the filtering below never changes AziendeFile.
            ObservableCollection<Aziende> az =
                new ObservableCollection<Aziende>(AziendeFile);
            // A single company narrows the copy to the entry with the matching Id; if none
            // matches, the list is empty and only the header comes before the closing step.
            if (AziendaFile != null)
                az = new ObservableCollection<Aziende>(az.Where
                    (x => x.Id == AziendaFile.Id));
            // A selection rebuilds the list from scratch and discards the AziendaFile filter. Ids
            // with no match in AziendeFile are skipped, and their order does not matter because
            // companies are sorted later.
            if (SelezioneAnagraficaFile != null)
            {
                az = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile
                    .SelezioniAnagraficheDettaglio)
                {
                    Aziende azienda = AziendeFile.FirstOrDefault(x =>
                        x.Id == idazienda);
                    if (azienda != null) az.Add(azienda);
                }
            }

            // The prefix is CUR plus the year after AnnoRedditi in two digits. The range [2..]
            // drops the first two characters, so 2021 gives "21", adding one gives 22, and the
            // prefix is CUR22.
            string nomefile = "CUR" +
                              (int.Parse(AnnoRedditi.ToString()[2..]) + 1);
            // Null when no single company is chosen; it is passed through to the file name
            // builder.
            int? codempresa = AziendaFile?.Codice;
            string desfile = null;
            // The correction check comes before the writer is opened, so a missing TipoRettificaCU
            // shows a message and returns without creating any file.
            if (idla != null || idld != null)
            {
                if (TipoRettificaCU == null)
                {
                    MessageBox.Show("Indicare il tipo di rettifica");
                    return;
                }

                // The label defaults to integration and is replaced only for codes A and S, so R
                // and any other code both yield INTEGRAZIONE.
                desfile = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A") desfile = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S") desfile = "SOSTITUZIONE";
            }

            // A selection's description replaces any correction label in the file name.
            if (SelezioneAnagraficaFile != null)
                desfile = SelezioneAnagraficaFile.Descrizione;
            // The field keeps the full name, while the local nomefile stays the short prefix that
            // goes into the A record.
            this.nomefile = Libreria.Entratel.NomeFileTelematici(nomefile,
                codempresa, AnnoRedditi + 1, null, null, desfile);
            // The writer is created with the plain path constructor, which overwrites an existing
            // file of that name.
            file770 = new StreamWriter(this.nomefile);
            // The counters are zeroed after the file is opened and before any record is written,
            // so values from an earlier run on this instance don't carry into this file.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // A header: the letter A, 14 positions from filler, the short prefix such as CUR22,
            // then the supplier type and its fiscal code padded to 16.
            StringBuilder record = new StringBuilder("A" + filler(14) + nomefile);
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

            // The header ends with 483 filler positions followed by eight literal spaces.
            record.Append(filler(483));
            record.Append("        ");
            scrivirecord(file770, record);
            // Companies are processed in order of RagionprineVane, whatever order the selection or
            // pool had.
            foreach (Aziende azi in az.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                // dati is read before the count check and used without a null check, so the
                // provider must return an object for every company.
                FrontespizioCU dati = provider.GetFrontespizioCU(azi.Id,
                    AnnoRedditi);
                // A company with no LD and no LA counts gets no records at all, and bridator file is
                // not flushed separately.
                if (!FunzioniNumeriche.IsNullOrZero(dati.NumeroLA) ||
                    !FunzioniNumeriche.IsNullOrZero(dati.NumeroLD))
                {
                    StringBuilder sb = new StringBuilder();
                    // When CanCreateFile refuses, its message is shown and the company gets no
                    // records, but the run goes on and the file is still flushed below.
                    if (!provider.CanCreateFile(azi.Id, out sb))
                    {
                        MessageBox.Show(sb.ToString());
                    }
                    else
                    {
                        provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                        StringaStampa = "Creazione record tipo B " +
                                        azi.RagionprineVane;
                        // A null fiscal code becomes empty on the shared company object itself, so
                        // PadRight yields 16 spaces instead of throwing.
                        if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;
                        // B record: the letter B, the company fiscal code in 16, a fixed 00000001,
                        // 48 filler positions, then InfoGlobali.CodiceFiscaleZENRELOR padded to 16
                        // and a blank.
                        record = new StringBuilder("B" +
                            azi.CodiceFiscale.PadRight(16));
                        record.Append("00000001");
                        record.Append(filler(48));
                        record.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        record.Append(" ");
                        // Two flags follow. In a correction, code A gives 10, code S gives 01, and
                        // R or any other code gives 00; outside a correction both are 0.
                        if (idla != null || idld != null)
                        {
                            record.Append(TipoRettificaCU.Codice == "A"
                                ? "1"
                                : "0");
                            record.Append(TipoRettificaCU.Codice == "S"
                                ? "1"
                                : "0");
                        }
                        else
                        {
                            record.Append("00");
                        }

                        // The company data block comes from the provider, which also receives the
                        // EventiEccezionali value from the frontespizio.
                        record.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id,
                            AnnoRedditi, dati.EventiEccezionali));
                        record.Append(string.Empty.PadRight(18));
                        // In a correction the total is the size of the lists passed in, with a
                        // null list counting as 0, so idld with 3 items and a null idla give
                        // 00000003. Otherwise it is NumeroLD plus NumeroLA, each converted by
                        // ToInt. The same lists serve every company in the run.
                        int tot;
                        if (idld != null || idla != null)
                            tot = (idld != null ? idld.Count : 0) +
                                  (idla != null ? idla.Count : 0);
                        else tot = Libreria.FunzioniNumeriche.ToInt(dati.NumeroLD) + Libreria.FunzioniNumeriche.ToInt(dati.NumeroLA);
                        record.Append(tot.ToString("00000000"));
                        // The C flag is 0 in a correction other than R; otherwise it is swCT, with
                        // null read as false. This matches the condition for writing the C section
                        // below.
                        if ((idld != null || idla != null) &&
                            TipoRettificaCU.Codice != "R")
                            record.Append("0");
                        else record.Append(dati.swCT.GetValueOrDefault() ? "1" : "0");
                        record.Append("1");

                        // Next come the intermediary fiscal code padded to 16, the commitment
                        // digit (0 when absent), the commitment date as ddMMyyyy or eight zeros,
                        // the signature flag, and then filler with one literal 0 up to the end of
                        // the record.
                        record.Append(dati.CodiceFiscaleIntermediario.PadRight(16));
                        if (dati.ImpegnoATrasmettere.HasValue)
                            record.Append(dati.ImpegnoATrasmettere.Value
                                .ToString("0"));
                        else record.Append("0");
                        if (dati.DataImpegno.HasValue)
                            record.Append(dati.DataImpegno.Value
                                .ToString("ddMMyyyy"));
                        else record.Append("00000000");
                        record.Append(dati.swFirmaIntermediario.GetValueOrDefault()
                            ? "1"
                            : "0");
                        record.Append(" ");
                        record.Append(filler(40));
                        record.Append(filler(2));
                        record.Append(filler(5));
                        record.Append(filler(35));
                        record.Append(filler(6));
                        record.Append("0");
                        record.Append(filler(11));
                        record.Append(filler(16));
                        scrivirecord(file770, record);

                        // The C section is written only when swCT is true and the run is either
                        // ordinary or a correction with code R, the same rule that set the C flag
                        // in the B record.
                        if (dati.swCT.GetValueOrDefault() &&
                            (idld == null && idla == null ||
                             TipoRettificaCU.Codice == "R"))
                        {
                            StringaStampa =
                                "Creazione record di tipo C del volume " +
                                azi.RagionprineVane;
                            FileTelematicoCT(dati, file770);
                        }

                        // NumeroLD is nullable, so a null count compares false and skips the D
                        // section. cfpercipiente is cleared first so the D writer starts from an
                        // empty value rather than one left by an earlier company.
                        if (dati.NumeroLD > 0)
                        {
                            StringaStampa =
                                "Creazione record di tipo D del volume " +
                                azi.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULD2022(azi, file770,
                                dati.DataFirmaSostituto, idld);
                        }

                        // The same rule applies to NumeroLA and the H section, which receives the
                        // correction list idla and the signing date.
                        if (dati.NumeroLA > 0)
                        {
                            StringaStampa =
                                "Creazione record di tipo H del volume " +
                                azi.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoCULA2022(azi, file770,
                                dati.DataFirmaSostituto, idla);
                        }
                    }

                    // Each qualifying company is flushed as soon as it is done, so bridator records
                    // reach the disk before the next company starts.
                    file770.Flush();
                }
            }

            // The closing step runs once after all companies; Flush and then Close release the
            // file.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }
    }
}
