/*
 * Builds records of the annual declaration telematic files: per-module SY data as "I" records, SS
 * totals as "J" records, and a complete CU file made of an "A" header, per-company "B" records,
 * optional "C", "D" and "H" records and a closing step. Each record is built in the same order:
 * intestarigo opens it for a record letter, tax code and module number, infofloppy calls add
 * fields addressed by quadro, row and column with a format code, and scrivirecord writes the
 * shared recorddati buffer to the writer. The CU method opens file770, resets the tot counters
 * before any record, and closes the writer at the end, using provider and AnnoRedditi for every
 * lookup.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM:  ZENRELORModel
    {
        /// <summary>
        /// Writes one "I" record per SY module returned for the company and AnnoRedditi; an empty
        /// list writes nothing. p.Progressivo must have a value, since .Value throws on null, and
        /// that value becomes the module number of every field.
        /// </summary>
        private void FileTelematicoSY2022(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> listaquadri = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (var p in listaquadri)
            {
                int nmod = p.Progressivo.Value;
                // One "I" record is opened per module, and all bridator fields accumulate until the
                // write at the end of the loop.
                intestarigo("I", azienda.CodiceFiscale, nmod);
                // campi comuni 
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 1, "CF", p.SY007001);
                // Rows 2 to 6 take groups SY007 to SY011 in order; each row has 11 columns, a CF
                // code in column 1 and then VP and NP codes alternating, so column 10 is VP and
                // column 11 is NP.
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 2, "VP", p.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 3, "NP", p.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 4, "VP", p.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 5, "NP", p.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 6, "VP", p.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 7, "NP", p.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 8, "VP", p.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 9, "NP", p.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 10, "VP", p.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 2, 11, "NP", p.SY007011);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 1, "CF", p.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 2, "VP", p.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 3, "NP", p.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 4, "VP", p.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 5, "NP", p.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 6, "VP", p.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 7, "NP", p.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 8, "VP", p.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 9, "NP", p.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 10, "VP", p.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 3, 11, "NP", p.SY008011);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 1, "CF", p.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 2, "VP", p.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 3, "NP", p.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 4, "VP", p.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 5, "NP", p.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 6, "VP", p.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 7, "NP", p.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 8, "VP", p.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 9, "NP", p.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 10, "VP", p.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 4, 11, "NP", p.SY009011);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 1, "CF", p.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 2, "VP", p.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 3, "NP", p.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 4, "VP", p.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 5, "NP", p.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 6, "VP", p.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 7, "NP", p.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 8, "VP", p.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 9, "NP", p.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 10, "VP", p.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 5, 11, "NP", p.SY010011);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 1, "CF", p.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 2, "VP", p.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 3, "NP", p.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 4, "VP", p.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 5, "NP", p.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 6, "VP", p.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 7, "NP", p.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 8, "VP", p.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 9, "NP", p.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 10, "VP", p.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 6, 11, "NP", p.SY011011);
                // Rows 7 to 11 take groups SY002 to SY006, so the row number is the group number
                // plus 5 here, while rows 2 to 6 above use the group number minus 5; each of these
                // rows has two CF columns and one VP amount.
                infofloppy("SY", azienda.CodiceFiscale, nmod, 7, 1, "CF", p.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 7, 2, "CF", p.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 7, 3, "VP", p.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 8, 1, "CF", p.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 8, 2, "CF", p.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 8, 3, "VP", p.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 9, 1, "CF", p.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 9, 2, "CF", p.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 9, 3, "VP", p.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 10, 1, "CF", p.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 10, 2, "CF", p.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 10, 3, "VP", p.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 11, 1, "CF", p.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 11, 2, "CF", p.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 11, 3, "VP", p.SY006003);
                // Rows 12 to 15 take groups SY012 to SY015 with matching numbers: a CF column
                // followed by two VP amounts.
                infofloppy("SY", azienda.CodiceFiscale, nmod, 12, 1, "CF", p.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 12, 2, "VP", p.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 12, 3, "VP", p.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 13, 1, "CF", p.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 13, 2, "VP", p.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 13, 3, "VP", p.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 14, 1, "CF", p.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 14, 2, "VP", p.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 14, 3, "VP", p.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 15, 1, "CF", p.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 15, 2, "VP", p.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, nmod, 15, 3, "VP", p.SY015003);
                // campi comuni terminati
                if (nmod == 1)
                {
                    // Only module 1 carries the foreign rows; relativo shifts the row for each
                    // entry from GetQuadriSYEstero, so the first entry fills row 16 and the third
                    // row 18, and the number of rows grows with the list with no upper bound in
                    // this code.
                    int relativo = 0;
                    var listaquadriesteri = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (var y in listaquadriesteri)
                    {
                        // Every foreign row reads the SY016 field group whatever its row number,
                        // with AN, DT and N3 codes for columns 1 to 9 and VP amounts for columns
                        // 10 to 15.
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 1, "AN", y.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 2, "AN", y.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 3, "AN", y.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 4, "DT", y.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 5, "AN", y.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 6, "AN", y.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 7, "AN", y.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 8, "N3", y.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 9, "AN", y.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 10, "VP", y.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 11, "VP", y.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 12, "VP", y.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 13, "VP", y.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 14, "VP", y.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, nmod, 16 + relativo, 15, "VP", y.SY016015);
                        relativo++;
                    }

                }
                // Writes the record for this module, including any foreign rows added above,
                // before the loop moves to the next module.
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Writes one "J" record for each SY module, iterating the same GetQuadriSY list as the SY
        /// method so both record kinds come out with the same module numbers.
        /// </summary>
        private void FileTelematicoSS2022(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> listaquadri = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (var p in listaquadri)
            {
                int nmod = p.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, nmod);
                // campi comuni 
                decimal? saldofavore = null;
                decimal? imposta = null;
                // The totals are requested with the company id and annoredditi only, not the
                // module, so each module's record receives whatever CalcolaTotaliSY returns for
                // those arguments; both values start as null and are filled through ref.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref saldofavore, ref imposta);
                // saldofavore goes to row 10 column 1 and imposta to column 2, both as VP amounts.
                infofloppy("SS", azienda.CodiceFiscale, nmod, 10, 1, "VP", saldofavore);
                infofloppy("SS", azienda.CodiceFiscale, nmod, 10, 2, "VP", imposta);
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Creates the CU file for the selected companies. When idld or idla is non-null the run is
        /// in correction mode: a TipoRettificaCU is then required, the B records carry correction
        /// flags, and the list sizes replace the counts stored in each frontespizio.
        /// </summary>
        public void CreaFileCU2023(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
        {
            // Company set: all of AziendeFile, narrowed to AziendaFile when one is chosen; a
            // selection in SelezioneAnagraficaFile then replaces that set entirely, keeping the
            // ids found in AziendeFile in selection order and skipping unknown ones.
            ObservableCollection<Aziende> azt = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                azt = new ObservableCollection<Aziende>(azt.Where(x => x.Id == AziendaFile.Id));

            if (SelezioneAnagraficaFile != null)
            {
                azt = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azi != null)
                        azt.Add(azi);
                }

            }
            // Base name from the year after AnnoRedditi: for 2022 the substring is "22", plus one
            // gives 23, so nomebase is "CUR23".
            string nomebase = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            int? codfisc = null;
            // Only a single chosen company supplies a numeric code for the file name; otherwise
            // codfisc stays null.
            if (AziendaFile != null)
            {
                codfisc = (int)AziendaFile.Codice;
            }
            string sonorettifiche = null;
            // Correction mode stops here when no correction type is chosen, before the file is
            // opened, so nothing is written.
            if (idla != null || idld != null)
            {
                if (TipoRettificaCU == null)
                {
                    MessageBox.Show("Indicare il tipo di rettifica");
                    return;
                }
                // Code "A" maps to ANNULLAMENTO, "S" to SOSTITUZIONE and any other code to
                // INTEGRAZIONE.
                sonorettifiche = "INTEGRAZIONE";
                if (TipoRettificaCU.Codice == "A") sonorettifiche = "ANNULLAMENTO";
                if (TipoRettificaCU.Codice == "S") sonorettifiche = "SOSTITUZIONE";
            }
            // A saved selection's description takes the place of the correction label in the file
            // name, even in correction mode.
            if (SelezioneAnagraficaFile != null)
                sonorettifiche = SelezioneAnagraficaFile.Descrizione;
            // The file name uses AnnoRedditi + 1, the same year as nomebase; the writer is opened
            // on that path, replacing any existing file.
            nomefile = Entratel.NomeFileTelematici(nomebase, codfisc, AnnoRedditi + 1, null, null, sonorettifiche);
            file770 = new StreamWriter(nomefile);
            // The tot counters are class fields, reset to zero before any record of this file is
            // written so values left from an earlier run start again.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // Header "A": 14 filler characters, the base name, then the supplier type and tax code
            // padded to 16; StudioFornitore is used when set, otherwise StudioCorrente.
            StringBuilder recordtestata = new StringBuilder("A" + filler(14) + nomebase);
            if (StudioFornitore != null)
            {
                recordtestata.Append(StudioFornitore.TipoFornitore);
                recordtestata.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recordtestata.Append(StudioCorrente.TipoFornitore);
                recordtestata.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            // 483 filler characters and 8 spaces complete the fixed-length header.
            recordtestata.Append(filler(483));
            recordtestata.Append("        ");
            scrivirecord(file770, recordtestata);

            // Companies are processed in RagionprineVane order; a company is skipped when its
            // frontespizio has neither LA nor LD certificates.
            foreach (var azi in azt.OrderBy(x => x.RagionprineVane))
            {
                StringaStampa = "Creazione record di testata del volume";
                FrontespizioCU cap = provider.GetFrontespizioCU(azi.Id, AnnoRedditi);
                if (!(cap.NumeroLA.IsNullOrZero()) || !(cap.NumeroLD.IsNullOrZero()))
                {
                    StringBuilder messaggioerrore = new StringBuilder();
                    // A failed CanCreateFile check shows the returned message and writes no
                    // records for this company; the loop continues with the next one.
                    if (!provider.CanCreateFile(azi.Id, out messaggioerrore))
                    {
                        MessageBox.Show(messaggioerrore.ToString());
                    }
                    else
                    {
                        DichiarazioniAnnuali.Model.AziendaStampa creaz = provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                        StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                        if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;
                        // Record "B": a null company tax code is replaced by an empty string,
                        // stored on azi itself, so PadRight yields 16 spaces instead of throwing.
                        StringBuilder record = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                        record.Append("00000001");
                        record.Append(filler(48));
                        record.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        record.Append(" ");
                        // Two flags follow: in correction mode the first is 1 for code "A" and the
                        // second 1 for code "S", so "A" gives "10", "S" gives "01" and any other
                        // code "00"; TipoRettificaCU is non-null here because the method returned
                        // earlier otherwise.
                        if (idla != null || idld != null)
                        {
                            record.Append(TipoRettificaCU.Codice == "A" ? "1" : "0");
                            record.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
                        }
                        else
                        {
                            record.Append("00");
                        }
                        record.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id, AnnoRedditi, cap.EventiEccezionali));
                        record.Append(string.Empty.PadRight(18));
                        int nro;
                        // Certificate count as 8 digits: in correction mode the sizes of the given
                        // lists, a null list counting as 0, so 3 items in idld and a null idla
                        // give "00000003"; otherwise NumeroLD plus NumeroLA from the frontespizio.
                        if (idld != null || idla != null) nro = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0);
                        else nro = cap.NumeroLD.ToInt() + cap.NumeroLA.ToInt();
                        record.Append(nro.ToString("00000000"));
                        // The CT flag is forced to 0 in correction mode unless the code is "R";
                        // otherwise it follows swCT, with null written as 0.
                        if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R") record.Append("0");
                        else
                            record.Append(cap.swCT == true ? "1" : "0");
                        record.Append("1"); // visto di conformità	X(1)
                        record.Append(cap.CodiceFiscaleIntermediario.PadRight(16));
                        // Commitment code as one digit, or 0 when absent; then the commitment date
                        // as ddMMyyyy, or eight zeros when absent.
                        if (cap.ImpegnoATrasmettere != null) record.Append(cap.ImpegnoATrasmettere.Value.ToString("0"));
                        else record.Append("0");
                        if (cap.DataImpegno != null) record.Append(cap.DataImpegno.Value.ToString("ddMMyyyy"));
                        else record.Append("00000000");
                        record.Append(cap.swFirmaIntermediario == true ? "1" : "0");
                        record.Append(" "); // campo X(1)
                        record.Append(filler(40));
                        record.Append(filler(2));
                        record.Append(filler(5));
                        record.Append(filler(35));
                        record.Append(filler(6));
                        record.Append("0");
                        record.Append(filler(11));
                        record.Append(filler(16)); // codice fiscale soggetto a cui e` imputato il deposito telematico
                        scrivirecord(file770, record);

                        //  record intestazione per CT
                        if (cap.swCT == true && !((idld != null || idla != null) && TipoRettificaCU.Codice != "R"))
                        {
                            // The C records are written under the same condition that set the CT
                            // flag to 1 in the B record, keeping the two consistent.
                            StringaStampa = "Creazione record di tipo C del volume " + azi.RagionprineVane;
                            FileTelematicoCT(cap, file770);
                        }
                        // cfpercipiente is cleared before each block of D or H records, and each
                        // block receives the signature date and its own correction list, which is
                        // null outside correction mode.
                        if (cap.NumeroLD > 0)
                        {
                            StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                            cfpercipiente = string.Empty; // alla fine ho bisogno di sapere se quello che elabora il percipiente ha fruito o meno di bonus
                            FileTelematicoCULD2023(azi, file770, cap.DataFirmaSostituto, idld);
                        }
                        if (cap.NumeroLA > 0)
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
                            cfpercipiente = string.Empty; // alla fine ho bisogno di sapere se quello che elabora il percipiente ha fruito o meno di bonus
                            FileTelematicoCULA2023(azi, file770, cap.DataFirmaSostituto, idla);
                        }
                    }
                    // The flush runs after every company that has certificates, whether or not bridator
                    // check succeeded.
                    file770.Flush();
                }
            }
            // After all companies, ChiudiFileTelematicoCU receives the writer for the closing
            // part; the writer is then flushed and closed, so file770 cannot be written to
            // afterwards.
            ChiudiFileTelematicoCU(file770);
            file770.Flush();
            file770.Close();
        }



    }
}
