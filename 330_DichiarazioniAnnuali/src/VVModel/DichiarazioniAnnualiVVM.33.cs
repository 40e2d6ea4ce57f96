/*
 * Builds an annual telematic file as fixed-width text records written to a StreamWriter.
 * CreaFileCU2021 picks the employers and opens the file under the name from
 * Entratel.NomeFileTelematici. It then writes one A record and, for each employer, a B record plus
 * C, D and H sections chosen from its front-page data, and ends with ChiudiFileTelematicoCU before
 * closing. The SY and SS writers go through the SY subjects one at a time: intestarigo and
 * infofloppy take the field values, and scrivirecord writes the shared recorddati buffer once per
 * subject. All the methods read AnnoRedditi and provider, so these must be set before any call.
 */
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Libreria;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.DataAccess;
using System.IO;
using System.Collections.ObjectModel;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using ControlliTelematici.ViewModel.Precompila;



namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        private void FileTelematicoSY2020(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770)
        {
            // The list comes from provider for this employer and year. When it is empty the loop
            // never runs and nothing is written.
            ObservableCollection<Quadrosy> quadrosy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy qrsy in quadrosy)
            {
                // Progressivo must hold a value, because Value on a null nullable throws
                // InvalidOperationException. The number is used both in every field call and in
                // the first-subject test below.
                int numsoggetto = qrsy.Progressivo.Value;
                intestarigo("I", azienda.CodiceFiscale, numsoggetto);
                // Rows 2 to 6 read property groups SY007 to SY011, so each property number is the
                // row plus 5: row 2 reads SY007xxx and row 6 reads SY011xxx. Each of these rows
                // has 11 columns: column 1 is CF, even columns are VP and odd columns after the
                // first are NP.
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 1, "CF", qrsy.SY007001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 2, "VP", qrsy.SY007002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 3, "NP", qrsy.SY007003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 4, "VP", qrsy.SY007004);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 5, "NP", qrsy.SY007005);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 6, "VP", qrsy.SY007006);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 7, "NP", qrsy.SY007007);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 8, "VP", qrsy.SY007008);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 9, "NP", qrsy.SY007009);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 10, "VP", qrsy.SY007010);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 2, 11, "NP", qrsy.SY007011);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 1, "CF", qrsy.SY008001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 2, "VP", qrsy.SY008002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 3, "NP", qrsy.SY008003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 4, "VP", qrsy.SY008004);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 5, "NP", qrsy.SY008005);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 6, "VP", qrsy.SY008006);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 7, "NP", qrsy.SY008007);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 8, "VP", qrsy.SY008008);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 9, "NP", qrsy.SY008009);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 10, "VP", qrsy.SY008010);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 3, 11, "NP", qrsy.SY008011);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 1, "CF", qrsy.SY009001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 2, "VP", qrsy.SY009002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 3, "NP", qrsy.SY009003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 4, "VP", qrsy.SY009004);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 5, "NP", qrsy.SY009005);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 6, "VP", qrsy.SY009006);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 7, "NP", qrsy.SY009007);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 8, "VP", qrsy.SY009008);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 9, "NP", qrsy.SY009009);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 10, "VP", qrsy.SY009010);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 4, 11, "NP", qrsy.SY009011);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 1, "CF", qrsy.SY010001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 2, "VP", qrsy.SY010002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 3, "NP", qrsy.SY010003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 4, "VP", qrsy.SY010004);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 5, "NP", qrsy.SY010005);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 6, "VP", qrsy.SY010006);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 7, "NP", qrsy.SY010007);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 8, "VP", qrsy.SY010008);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 9, "NP", qrsy.SY010009);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 10, "VP", qrsy.SY010010);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 5, 11, "NP", qrsy.SY010011);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 1, "CF", qrsy.SY011001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 2, "VP", qrsy.SY011002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 3, "NP", qrsy.SY011003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 4, "VP", qrsy.SY011004);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 5, "NP", qrsy.SY011005);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 6, "VP", qrsy.SY011006);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 7, "NP", qrsy.SY011007);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 8, "VP", qrsy.SY011008);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 9, "NP", qrsy.SY011009);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 10, "VP", qrsy.SY011010);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 6, 11, "NP", qrsy.SY011011);
                // Rows 7 to 11 read groups SY002 to SY006, so each property number is the row
                // minus 5. Each row has three columns: two CF values, then one VP.
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 7, 1, "CF", qrsy.SY002001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 7, 2, "CF", qrsy.SY002002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 7, 3, "VP", qrsy.SY002003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 8, 1, "CF", qrsy.SY003001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 8, 2, "CF", qrsy.SY003002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 8, 3, "VP", qrsy.SY003003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 9, 1, "CF", qrsy.SY004001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 9, 2, "CF", qrsy.SY004002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 9, 3, "VP", qrsy.SY004003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 10, 1, "CF", qrsy.SY005001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 10, 2, "CF", qrsy.SY005002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 10, 3, "VP", qrsy.SY005003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 11, 1, "CF", qrsy.SY006001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 11, 2, "CF", qrsy.SY006002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 11, 3, "VP", qrsy.SY006003);
                // Rows 12 to 15 read the groups with matching numbers, SY012 to SY015. Each row
                // has one CF column followed by two VP columns.
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 12, 1, "CF", qrsy.SY012001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 12, 2, "VP", qrsy.SY012002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 12, 3, "VP", qrsy.SY012003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 13, 1, "CF", qrsy.SY013001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 13, 2, "VP", qrsy.SY013002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 13, 3, "VP", qrsy.SY013003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 14, 1, "CF", qrsy.SY014001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 14, 2, "VP", qrsy.SY014002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 14, 3, "VP", qrsy.SY014003);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 15, 1, "CF", qrsy.SY015001);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 15, 2, "VP", qrsy.SY015002);
                infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 15, 3, "VP", qrsy.SY015003);
                // The foreign-party rows are written only for the first SY subject, so they appear
                // once per employer; each foreign entry takes bridator own row starting at 16, so three
                // entries fill rows 16, 17 and 18.
                if (numsoggetto == 1) //per il momento lo metto ampre al primo soggetto
                {
                    int k = 0;
                    // The foreign list is fetched by employer and year only, not by subject. If it
                    // is empty, no row from 16 onward is added.
                    ObservableCollection<Quadrosyesteri> quadroEstero = provider.GetQuadriSYEstero(azienda.Id, AnnoRedditi);
                    foreach (Quadrosyesteri qrsyest in quadroEstero)
                    {
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 1, "AN", qrsyest.SY016001);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 2, "AN", qrsyest.SY016002);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 3, "AN", qrsyest.SY016003);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 4, "DT", qrsyest.SY016004);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 5, "AN", qrsyest.SY016005);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 6, "AN", qrsyest.SY016006);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 7, "AN", qrsyest.SY016007);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 8, "N3", qrsyest.SY016008);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 9, "AN", qrsyest.SY016009);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 10, "VP", qrsyest.SY016010);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 11, "VP", qrsyest.SY016011);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 12, "VP", qrsyest.SY016012);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 13, "VP", qrsyest.SY016013);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 14, "VP", qrsyest.SY016014);
                        infofloppy("SY", azienda.CodiceFiscale, numsoggetto, 16 + k, 15, "VP", qrsyest.SY016015);
                        // The counter moves each entry down one row, so a fourth entry would use
                        // row 19. The loop sets no upper limit on how many rows it adds.
                        k += 1;
                    }
                }
                // The record is written once per subject, after all its fields, including any
                // foreign rows when the subject is number 1.
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Writes one J record for each SY subject of the employer. Each record holds two totals in
        /// row 10 of quadro SS: va in column 1 and vb in column 2.
        /// </summary>
        private void FileTelematicoSS2020(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosy> quadrosy = provider.GetQuadriSY(azienda.Id, AnnoRedditi);
            foreach (Quadrosy qrsy in quadrosy)
            {
                int numsoggetto = qrsy.Progressivo.Value;
                intestarigo("J", azienda.CodiceFiscale, numsoggetto);
                // Both values are set back to null on every pass before being passed by ref. If
                // the provider leaves one unassigned, it reaches infofloppy as null instead of
                // keeping the previous subject's value.
                decimal? va = null;
                decimal? vb = null;
                // The call gets the same employer and year arguments on every pass, so nothing in
                // it depends on the current subject.
                provider.CalcolaTotaliSY(azienda.Id, annoredditi, ref va, ref vb);
                infofloppy("SS", azienda.CodiceFiscale, numsoggetto, 10, 1, "VP", va);
                infofloppy("SS", azienda.CodiceFiscale, numsoggetto, 10, 2, "VP", vb);
                scrivirecord(file770, recorddati);
            }
        }
        /// <summary>
        /// Builds the whole CU file: one A header, then for each selected employer a B record
        /// followed by bridator C, D and H records, and finally the closing records. When idld or idla
        /// is given the file is a correction limited to those entries.
        /// </summary>
        public void CreaFileCU2021(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
    {
      // The list is a new collection built from AziendeFile, so the filtering below never changes
      // the source collection.
      ObservableCollection<GestioneAnagrafica.Model.Aziende> aziende = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(AziendeFile);
      GestioneAnagrafica.Model.Aziende azi;
      // When one employer is chosen, the list narrows to the entry with its Id. If there is no
      // match the list is empty, and only the A record and the closing records are written.
      if (AziendaFile != null)
        aziende = new ObservableCollection<Aziende>(aziende.Where(x => x.Id == AziendaFile.Id));
      // A selection replaces the list completely, overriding the single-employer filter above. Ids
      // not found in AziendeFile are skipped, and an id that appears twice adds the same employer
      // twice.
      if (SelezioneAnagraficaFile != null)
      {
        aziende = new ObservableCollection<Aziende>();
        foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
        {
          azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
          if (azi != null) aziende.Add(azi);
        }
      }
      // The file type is "CUR" followed by the last two digits of the year plus one. For example,
      // AnnoRedditi 2020 gives "20", then 21, so the type is "CUR21".
      string tip = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
      int? numero;
      // numero stays null unless a single employer is chosen. In that case it is the employer's
      // Codice cast to int.
      if (AziendaFile == null)
        numero = null;
      else
        numero = (int)AziendaFile.Codice;
      string voce = null;
      // Correction mode starts as soon as either list is non-null, even when the list is empty. If
      // TipoRettificaCU is missing, the method shows a message and returns before any file is
      // created. A code other than A or S keeps the INTEGRAZIONE label.
      if (idla != null || idld != null)
      {
        if (TipoRettificaCU == null)
        {
          MessageBox.Show("Indicare il tipo di rettifica");
          return;
        }
        voce = "INTEGRAZIONE";
        if (TipoRettificaCU.Codice == "A") voce = "ANNULLAMENTO";
        if (TipoRettificaCU.Codice == "S") voce = "SOSTITUZIONE";
      }
      // When a selection is active, its description replaces voce, even in correction mode.
      if (SelezioneAnagraficaFile != null) voce = SelezioneAnagraficaFile.Descrizione;
      nomefile = Entratel.NomeFileTelematici(tip, numero, AnnoRedditi + 1, null, null, voce);
      // StreamWriter(path) overwrites any existing file at nomefile instead of appending to it.
      file770 = new StreamWriter (nomefile);
      // The record counters are fields, so they are reset here before any record is written.
      totb = totd = tote = totf = totg = toth = toti = totj = totc=0;
      // The A record is "A", 14 filler characters, the file type, the supplier type and tax code,
      // 483 filler characters and 8 spaces.
      StringBuilder recordAA = new StringBuilder("A" + filler(14) + tip);
      // The supplier is StudioFornitore when it is set, otherwise the current studio. PadRight
      // only lengthens the tax code to 16 characters and never cuts a longer one.
      if (StudioFornitore != null)
      {
        recordAA.Append(StudioFornitore.TipoFornitore);
        recordAA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
      }
      else
      {
        recordAA.Append(StudioCorrente.TipoFornitore);
        recordAA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
      }
      recordAA.Append(filler(483));
      recordAA.Append("        ");
      scrivirecord(file770, recordAA);
      // Employers are processed in order of RagionprineVane, so their records always follow that
      // order in the file.
      foreach (GestioneAnagrafica.Model.Aziende azi2 in aziende.OrderBy(x => x.RagionprineVane))
      {
        StringaStampa = "Creazione record di testata del volume";
        DichiarazioniAnnuali.Model.FrontespizioCU cap = provider.GetFrontespizioCU(azi2.Id, AnnoRedditi);
        // An employer whose LA and LD counts are both null or zero gets no records at all.
        if (cap.NumeroLA.IsNullOrZero() == false || cap.NumeroLD.IsNullOrZero() == false)
        {
          StringBuilder errore = new StringBuilder();
          // When the check fails, its message is shown and only this employer is skipped. The loop
          // goes on with the next employer.
          if (provider.CanCreateFile(azi2.Id, out errore) == false)
          {
            MessageBox.Show(errore.ToString());
          }
          else
          {
            DichiarazioniAnnuali.Model.AziendaStampa azicom = provider.GetDatiAnagraficiAzienda(azi2.Id, AnnoRedditi);
            StringaStampa = "Creazione record tipo B " + azi2.RagionprineVane;
            // A null tax code is replaced with an empty string on the model object itself. The B
            // record then starts with "B" followed by 16 spaces.
            if (azi2.CodiceFiscale == null) azi2.CodiceFiscale = string.Empty;
            recordAA = new StringBuilder("B" + azi2.CodiceFiscale.PadRight(16));
            recordAA.Append("00000001");
            recordAA.Append(filler (48));
            recordAA.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
            recordAA.Append(" ");
            // In correction mode the two flags are "10" for code A and "01" for code S. Any other
            // code, and any non-correction run, gives "00".
            if (idla != null || idld != null)
            {
              recordAA.Append(TipoRettificaCU.Codice == "A" ? "1": "0");
              recordAA.Append(TipoRettificaCU.Codice == "S" ? "1" : "0");
            }
            else
            {
              recordAA.Append("00");
            }
            recordAA.Append(provider.DatiAnagraficiAziendaCU2017 (azi2.Id,AnnoRedditi,cap.EventiEccezionali));
            recordAA.Append(string.Empty.PadRight(18));
            int nume;
            // In correction mode the count is the number of entries in the lists passed in.
            // Otherwise it is the sum of the stored counts: for example, 3 LD and 2 LA give
            // "00000005".
            if (idld != null || idla != null )
              nume = (idld != null ? idld.Count : 0) + (idla != null ? idla.Count: 0) ;
            else
              nume = cap.NumeroLD.ToInt() + cap.NumeroLA.ToInt();
            recordAA.Append (nume.ToString("00000000"));
            // The CT flag is forced to "0" in any correction whose code is not R. Otherwise it
            // reflects swCT, with null read as false. This is the same condition that decides
            // below whether the C section is written.
            if ((idld != null || idla != null )&& TipoRettificaCU.Codice != "R")
              recordAA.Append("0");
            else
              recordAA.Append(cap.swCT.GetValueOrDefault() ? "1" : "0");
            recordAA.Append("1");
            // CodiceFiscaleIntermediario must be non-null here, because PadRight is called on it
            // directly.
            recordAA.Append(cap.CodiceFiscaleIntermediario.PadRight(16));
            if (cap.ImpegnoATrasmettere.HasValue)
              recordAA.Append(cap.ImpegnoATrasmettere.Value.ToString("0"));
            else
              recordAA.Append("0");
            // The date is written as ddMMyyyy, so 5 March 2021 becomes "05032021". With no date
            // the field is eight zeros.
            if (cap.DataImpegno.HasValue)
              recordAA.Append(cap.DataImpegno.Value.ToString("ddMMyyyy"));
            else
              recordAA.Append("00000000");
            recordAA.Append(cap.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");
            scrivirecord(file770, recordAA);

            // This test is the same as the B-record CT flag above, so the flag is "1" exactly when
            // a C section follows.
            if (cap.swCT.GetValueOrDefault() && ((idld == null && idla == null) || TipoRettificaCU.Codice == "R"))
            {
              StringaStampa = "Creazione record di tipo C del volume " + azi2.RagionprineVane;
              FileTelematicoCT(cap, file770);
            }
            // A null NumeroLD compares as false, so the D section is skipped. The same holds for
            // NumeroLA and the H section below.
            if (cap.NumeroLD > 0)
            {
              StringaStampa = "Creazione record di tipo D del volume " + azi2.RagionprineVane;
              // cfpercipiente is cleared before each section. This keeps a value left by a
              // previous employer or section from carrying over into the next one.
              cfpercipiente = string.Empty;
              FileTelematicoCULD2021(azi2, file770, cap.DataFirmaSostituto, idld);
            }
            if (cap.NumeroLA > 0)
            {
              StringaStampa = "Creazione record di tipo H del volume " + azi2.RagionprineVane;
              cfpercipiente = string.Empty;
              FileTelematicoCULA2021(azi2, file770, cap.DataFirmaSostituto, idla);
            }
          }
          // The writer is flushed after each employer that passed the count test, including one
          // skipped because its file check failed.
          file770.Flush();
        }
      }
      // The closing records come after all employers. The writer is then flushed and closed, which
      // releases the file.
      ChiudiFileTelematicoCU(file770);
      file770.Flush();
      file770.Close();
    }


  }
}
