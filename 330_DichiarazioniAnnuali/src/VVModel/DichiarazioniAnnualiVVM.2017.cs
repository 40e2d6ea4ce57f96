using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
public partial class DichiarazioniAnnualiVVM
{
    /// <summary>
    /// Loads the company's LA headers and detail rows. For each header it writes one D record
    /// through FileTelematicoCURigoD and, unless the rectification type is "A", one H record per
    /// detail row. The file770 parameter shadows the field of the same name, so every write here
    /// goes to the writer passed in.
    /// </summary>
    private void FileTelematicoCULA2017(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770,
        DateTime? datafirmasostituto, ObservableCollection<DichiarazioniAnnuali.Model.InfoCud> idla)
    {
        ObservableCollection<DichiarazioniAnnuali.Model.Latestata770> larighe;
        ObservableCollection<DichiarazioniAnnuali.Model.Ladettaglio770> ladettagli;
        provider.GetDatiStampaLA(azienda, AnnoRedditi, out larighe, out ladettagli);

        var errLd = new ObservableCollection<int?>(ladettagli.Select(x => x.IdEstinto).Distinct());

        // Record numbers continue after the last number already used for the company, so each
        // header's number is this base plus bridator Progressivo. For example, a base of 40 and
        // Progressivo 3 give 43.
        int valorebase = provider.getUltimoLD(azienda.Id, annoredditi);

        // Headers are walked in Progressivo order, so the record numbers built from the base come
        // out ascending.
        foreach (DichiarazioniAnnuali.Model.Latestata770 thisla in larighe.OrderBy(x => x.Progressivo))
        {
            // A null idla exports every header. A non-null idla limits the export to headers whose
            // Id matches some InfoCud.IdTestata.
            if (idla != null && idla.FirstOrDefault(x => x.IdTestata == thisla.Id) == null)
                continue;
            // The same number is passed twice to FileTelematicoCURigoD and is reused for every H
            // record of this header, which ties the D record and its H records together.
            int valore = valorebase + thisla.Progressivo;
            DichiarazioniAnnuali.Model.PercipienteStampa perc =
                provider.GetDatiAnagraficiPercipiente(thisla.IdAnagrafica, AnnoRedditi);
            DichiarazioniAnnuali.Model.AziendaStampa sostituto =
                provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);
            StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " +
                            perc.RagionprineVane;
            // When idla is given and the rectification code is not "R", the matching InfoCud
            // supplies the categories and its ProgressivoEntratel. icp cannot be null here,
            // because headers without a match were already skipped. In every other case the header
            // Id is used and null is passed for the Entratel progressive. TipoRettificaCU must be
            // set whenever idla is non-null.
            if (idla != null && TipoRettificaCU.Codice != "R")
            {
                DichiarazioniAnnuali.Model.InfoCud icp =
                    idla.FirstOrDefault(x => x.IdTestata == thisla.Id);
                perc.CategorieParticolari = provider.GetCategorieParticolari(icp.IdTestata);
                FileTelematicoCURigoD(azienda, perc, null, valore, sostituto, valore, datafirmasostituto,
                    icp.ProgressivoEntratel);
            }
            else
            {
                perc.CategorieParticolari = provider.GetCategorieParticolari(thisla.Id);
                FileTelematicoCURigoD(azienda, perc, null, valore, sostituto, valore, datafirmasostituto, null);
            }

            // With an idla list and rectification code "A", only the D record is written and the H
            // records are skipped.
            if (idla != null && TipoRettificaCU.Codice == "A")
                continue;
            // Only the detail rows of this header are used, in ascending Rigo order.
            foreach (DichiarazioniAnnuali.Model.Ladettaglio770 l in ladettagli.Where(x => x.IdTestata == thisla.Id)
                         .OrderBy(x => x.Rigo))
            {
                StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " +
                                perc.RagionprineVane;
                // intestarigocu starts the H record for this row. Each infofloppy call then passes
                // a column number, a type code and a detail value. Column numbers are not
                // contiguous: for example, 22 to 28 and 43 to 51 get no call.
                intestarigocu("H", azienda.CodiceFiscale, l.Rigo, valore);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 1, "AN", l.Causale);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 2, "DA", l.Anno);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 3, "CB", l.swAnticipazione);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 4, "VP", l.AmmontareLordo);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 5, "VP", l.SommeNonSoggette);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 6, "VP", l.Codice);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 7, "VP", l.AltreNonSoggette);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 8, "VP", l.Imponibile);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 9, "VP", l.RitenuteAcconto);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 10, "VP", l.RitenuteImposta);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 11, "VP", l.RitenuteSospese);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 12, "VP", l.AddizionaleRegionaleAcconto);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 13, "VP", l.AddizionaleRegionaleImposta);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 14, "VP", l.AddizionaleRegionaleSospesa);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 15, "VP", l.AddizionaleComunaleAcconto);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 16, "VP", l.AddizionaleComunaleImposta);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 17, "VP", l.AddizionaleComunaleSospesa);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 18, "VP", l.ImponibileAnniPrecedenti);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 19, "VP", l.RitenuteAnniPrecedenti);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 20, "VP", l.SpeseRimborsate);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 21, "VP", l.RitenuteRimborsate);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 29, "CN", l.CodiceFiscaleEnte);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 30, "AN", l.DenominazioneEnte);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 32, "AN", l.CodiceAzienda);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 33, "AN", l.Categoria);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 34, "VN", l.ContributiPrevidenzialiSoggetto);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 35, "VN", l.ContributiPrevidenzialiPercipiente);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 36, "CB", l.swAltriContributi);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 37, "VN", l.ImportoAltriContributi);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 38, "VN", l.ContributiDovuti);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 39, "VN", l.ContributiVersati);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 41, "VP", l.SommePreFallimento);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 42, "VP", l.SommeCuratore);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 52, "CF", l.CodiceFiscaleAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 53, "VP", l.ImponibileAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 54, "VP", l.RitenuteAccontoAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 55, "VP", l.RitenuteImpostaAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 56, "VP", l.RitenuteSospeseAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 57, "VP", l.AddizionaleRegionaleAccontoAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 58, "VP", l.AddizionaleRegionaleImpostaAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 59, "VP", l.AddizionaleRegionaleSospesaAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 60, "VP", l.AddizionaleComunaleAccontoAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 61, "VP", l.AddizionaleComunaleImpostaAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 62, "VP", l.AddizionaleComunaleSospesaAltro);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 71, "CF", l.CodiceFiscale1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 72, "CF", l.CodiceFiscale2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 73, "CF", l.CodiceFiscale3);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 101, "CF", l.CodiceFiscaleDebitore1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 102, "VP", l.SommeDebitore1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 103, "VP", l.RitenuteDebitore1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 104, "VP", l.swNonOperateDebitore1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 105, "CF", l.CodiceFiscaleDebitore2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 106, "VP", l.SommeDebitore2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 107, "VP", l.RitenuteDebitore2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 108, "VP", l.swNonOperateDebitore2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 131, "VP", l.EsproprioSomme1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 132, "VP", l.EsproprioRitenute1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 133, "VP", l.InteressiSomme1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 134, "VP", l.InteressiRitenute1);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 135, "VP", l.EsproprioSomme2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 136, "VP", l.EsproprioRitenute2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 137, "VP", l.InteressiSomme2);
                infofloppy("AU", azienda.CodiceFiscale, valore, 1, 138, "VP", l.InteressiRitenute2);
                // The H record is written once per detail row, after all of bridator fields have been
                // set.
                scrivirecord(file770, recorddati);
            }
        }
    }

    public void CreaFile2017()
    {
        // The starting set is every company in AziendeFile.
        ObservableCollection<GestioneAnagrafica.Model.Aziende> soggetti = new(AziendeFile);
        // A single chosen company narrows the set to that one entry.
        if (AziendaFile != null)
            soggetti = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(
                soggetti.Where(x => x.Id == AziendaFile.Id));
        // An anagraphic selection takes precedence over the single-company filter. The set is
        // rebuilt from the selection's ids, and ids with no matching company in AziendeFile are
        // dropped.
        if (SelezioneAnagraficaFile != null)
        {
            soggetti = new ObservableCollection<GestioneAnagrafica.Model.Aziende>();
            foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
            {
                GestioneAnagrafica.Model.Aziende a =
                    AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                if (a != null)
                    soggetti.Add(a);
            }
        }

        // The name prefix is "770" followed by the last two digits of the income year plus one.
        // For example, AnnoRedditi 2016 gives "16", then 17, then "77017", and the year argument
        // is 2017.
        nomefile = Libreria.Entratel.NomeFileTelematici("770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1),
            AziendaFile?.Codice, AnnoRedditi + 1, null, null, SelezioneAnagraficaFile?.Descrizione);
        // StreamWriter(path) creates the file, or overwrites an existing file with that name.
        file770 = new StreamWriter(nomefile);

        // The counters are class fields shared across calls, so they are cleared before any record
        // of the new file is written.
        totb = 0;
        totd = 0;
        tote = 0;
        totf = 0;
        totg = 0;
        toth = 0;
        toti = 0;
        totj = 0;
        totc = 0;

        // The A record starts with its type letter, a filler and the literal "77017".
        StringBuilder testata = new StringBuilder("A" + filler(14) + "77017");
        // Supplier data comes from StudioFornitore when it is set, otherwise from StudioCorrente,
        // which must then be non-null. The fiscal code is padded to 16 characters.
        if (StudioFornitore != null)
        {
            testata.Append(StudioFornitore.TipoFornitore);
            testata.Append(StudioFornitore.CodiceFiscale.PadRight(16));
        }
        else
        {
            testata.Append(StudioCorrente.TipoFornitore);
            testata.Append(StudioCorrente.CodiceFiscale.PadRight(16));
        }

        testata.Append(filler(483));
        testata.Append("00000000");
        scrivirecord(file770, testata);
        // Companies are processed in alphabetical order of RagionprineVane, whatever order the
        // selection gave.
        foreach (GestioneAnagrafica.Model.Aziende sost in soggetti.OrderBy(x => x.RagionprineVane))
        {
            DichiarazioniAnnuali.Model.Frontespizio770 pf770 = provider.GetFrontespizio(sost.Id, AnnoRedditi);
            // A company is written only if at least one of ST, SV, SX or SY is true, or
            // NonTrasmissioneQuadri has a value. For these nullable flags, "!= true" treats null
            // the same as false.
            if (pf770.swQuadroST != true && pf770.swQuadroSV != true && pf770.swQuadroSX != true &&
                pf770.swQuadroSY != true && pf770.NonTrasmissioneQuadri == null)
                continue;
            StringBuilder errori = new StringBuilder();
            // When validation fails bridator messages are shown and the company is left out, while the
            // rest of the file keeps going.
            if (!provider.CanCreateFile(sost.Id, out errori))
            {
                MessageBox.Show(errori.ToString());
                // What has been written so far is pushed to disk before the next company is
                // processed.
                file770.Flush();
                continue;
            }

            DichiarazioniAnnuali.Model.AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(sost.Id, annoredditi);

            StringaStampa = "Creazione record di testata del volume";
            StringaStampa = "Creazione record tipo B " + sost.RagionprineVane;
            // A null fiscal code is replaced with an empty string, and the change is stored back
            // on the company, so PadRight(16) below always has a string to work on.
            sost.CodiceFiscale ??= string.Empty;

            // The B record opens with its type letter, the company fiscal code in a 16-character
            // slot and the fixed "00000001".
            StringBuilder frontespizio = new StringBuilder("B" + sost.CodiceFiscale.PadRight(16));
            frontespizio.Append("00000001");
            frontespizio.Append(filler(48));
            frontespizio.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
            frontespizio.Append("1");
            // An empty or null TipologiaSostituto is written as "1".
            frontespizio.Append(string.IsNullOrEmpty(pf770.TipologiaSostituto) ? "1" : pf770.TipologiaSostituto);
            // Nullable boolean flags are written as "1" only when true, so both false and null
            // give "0". The same rule applies to every swXxx field below.
            frontespizio.Append(pf770.swCorrettivaTermini == true ? "1" : "0");
            frontespizio.Append(" ");
            frontespizio.Append(pf770.swIntegrativa == true ? "1" : "0");
            // The company's anagraphic block comes from the provider, together with the
            // exceptional-events value.
            frontespizio.Append(provider.DatiAnagraficiAzienda2016(sost.Id, AnnoRedditi, pf770.EventiEccezionali));
            frontespizio.Append(provider.DatiRappresentante(sost.Id, AnnoRedditi));
            frontespizio.Append(string.Empty.PadRight(62));
            frontespizio.Append("0000000000");
            // Quadro flags are written in the order ST, SV, SX, SY.
            frontespizio.Append(pf770.swQuadroST == true ? "1" : "0");
            frontespizio.Append(pf770.swQuadroSV == true ? "1" : "0");
            frontespizio.Append(pf770.swQuadroSX == true ? "1" : "0");
            frontespizio.Append(pf770.swQuadroSY == true ? "1" : "0");
            frontespizio.Append("00");
            frontespizio.Append(pf770.swSeparataLD == true ? "1" : "0");
            frontespizio.Append(pf770.swSeparataLA == true ? "1" : "0");
            frontespizio.Append(pf770.swSeparataAltre == true ? "1" : "0");
            frontespizio.Append(pf770.swFirmaDichiarazione == true ? "1" : "0");
            // Each of the five auditors takes three fields: the fiscal code padded to 16, the
            // subject code or "0", and a presence flag that is "1" when the fiscal code is
            // non-empty. A null code is turned into an empty string and stored back on pf770.
            // Format "0" writes the subject code as a whole number, so 2 gives "2", and a value of
            // 10 or more takes two characters.
            pf770.CodiceFiscaleRevisore1 ??= string.Empty;
            frontespizio.Append(pf770.CodiceFiscaleRevisore1.PadRight(16));
            frontespizio.Append(pf770.SoggettoRevisore1 != null ? pf770.SoggettoRevisore1.Value.ToString("0") : "0");
            frontespizio.Append(!string.IsNullOrEmpty(pf770.CodiceFiscaleRevisore1) ? "1" : "0");

            pf770.CodiceFiscaleRevisore2 ??= string.Empty;
            frontespizio.Append(pf770.CodiceFiscaleRevisore2.PadRight(16));
            frontespizio.Append(pf770.SoggettoRevisore2 != null ? pf770.SoggettoRevisore2.Value.ToString("0") : "0");
            frontespizio.Append(!string.IsNullOrEmpty(pf770.CodiceFiscaleRevisore2) ? "1" : "0");

            pf770.CodiceFiscaleRevisore3 ??= string.Empty;
            frontespizio.Append(pf770.CodiceFiscaleRevisore3.PadRight(16));
            frontespizio.Append(pf770.SoggettoRevisore3 != null ? pf770.SoggettoRevisore3.Value.ToString("0") : "0");
            frontespizio.Append(!string.IsNullOrEmpty(pf770.CodiceFiscaleRevisore3) ? "1" : "0");

            pf770.CodiceFiscaleRevisore4 ??= string.Empty;
            frontespizio.Append(pf770.CodiceFiscaleRevisore4.PadRight(16));
            frontespizio.Append(pf770.SoggettoRevisore4 != null ? pf770.SoggettoRevisore4.Value.ToString("0") : "0");
            frontespizio.Append(!string.IsNullOrEmpty(pf770.CodiceFiscaleRevisore4) ? "1" : "0");

            pf770.CodiceFiscaleRevisore5 ??= string.Empty;
            frontespizio.Append(pf770.CodiceFiscaleRevisore5.PadRight(16));
            frontespizio.Append(pf770.SoggettoRevisore5 != null ? pf770.SoggettoRevisore5.Value.ToString("0") : "0");
            frontespizio.Append(!string.IsNullOrEmpty(pf770.CodiceFiscaleRevisore5) ? "1" : "0");

            // NonTrasmissioneQuadri is written with ToString, so bridator width depends on the value.
            frontespizio.Append(pf770.NonTrasmissioneQuadri != null ? pf770.NonTrasmissioneQuadri.ToString() : "0");
            frontespizio.Append(pf770.swAttestazione == true ? "1" : "0");
            // A long run of blank fields and a "00" pair fill the part of the layout this program
            // leaves empty.
            frontespizio.Append(string.Empty.PadRight(123));
            frontespizio.Append(string.Empty.PadRight(24));
            frontespizio.Append(string.Empty.PadRight(20));
            frontespizio.Append(string.Empty.PadRight(40));
            frontespizio.Append("00");
            frontespizio.Append(string.Empty.PadRight(4));
            frontespizio.Append(string.Empty.PadRight(5));
            frontespizio.Append(string.Empty.PadRight(15));
            frontespizio.Append(string.Empty.PadRight(35));
            frontespizio.Append(string.Empty.PadRight(10));
            frontespizio.Append(string.Empty.PadRight(35));
            frontespizio.Append(string.Empty.PadRight(24));
            frontespizio.Append(string.Empty.PadRight(3));
            frontespizio.Append(string.Empty.PadRight(83));

            // A single flag value fills two characters, "11" or "00".
            frontespizio.Append(pf770.swAvvisoIntermediario == true ? "11" : "00");
            frontespizio.Append(pf770.CodiceFiscaleIntermediario.PadRight(16));
            // With no CAF, the defaults are kept: an empty registration and "00000". When IdCaf is
            // set, GetDatiCaf supplies both values through its out parameters.
            string iscrcaf = string.Empty;
            string cm = "00000";

            if (pf770.IdCaf != null)
                provider.GetDatiCaf((int)pf770.IdCaf, out iscrcaf, out cm);
            frontespizio.Append(cm);
            // Like NonTrasmissioneQuadri, this value is written with ToString, so its width
            // follows the value.
            frontespizio.Append(pf770.ImpegnoATrasmettere != null
                ? pf770.ImpegnoATrasmettere.Value.ToString()
                : "0");
            // The commitment date uses day, month and year, so 5 March 2017 becomes "05032017". A
            // missing date gives eight zeros.
            frontespizio.Append(pf770.DataImpegno != null ? ((DateTime)pf770.DataImpegno).ToString("ddMMyyyy") : "00000000");
            frontespizio.Append(pf770.swFirmaIntermediario == true ? "1" : "0");

            bool professionista = false;
            // The CAF registration goes in one of two slots. A value of exactly 16 characters
            // fills the 16-character slot, and the 11-character slot gets zeros. Any other
            // non-empty value leaves the first slot blank and is padded into the 11-character
            // slot.
            if (string.IsNullOrEmpty(iscrcaf))
            {
                frontespizio.Append(string.Empty.PadRight(16));
                frontespizio.Append("00000000000");
            }
            else
            {
                if (iscrcaf.Length == 16) frontespizio.Append(iscrcaf.PadRight(16) + "00000000000");
                else frontespizio.Append(string.Empty.PadRight(16) + iscrcaf.PadRight(11));

                professionista = true;
            }

            // A null professional visa code is written as 16 blanks.
            if (pf770.CodiceFiscaleProfessionistaVisto == null)
                pf770.CodiceFiscaleProfessionistaVisto = string.Empty;
            else
                professionista = true;
            frontespizio.Append(pf770.CodiceFiscaleProfessionistaVisto.PadRight(16));
            frontespizio.Append(pf770.swFirmaCaf == true ? "1" : "0");

            scrivirecord(file770, frontespizio);

            // The D records cover ST, SV and SX together. cfpercipiente is cleared before each
            // call, so nothing from the previous company carries over.
            if (pf770.swQuadroSV == true || pf770.swQuadroST == true || pf770.swQuadroSX == true)
            {
                StringaStampa = "Creazione record di tipo D del volume " + sost.RagionprineVane;
                cfpercipiente = string.Empty;
                FileTelematicoRigoD2017(sost, file770, pf770.EventiEccezionali);
            }

            if (pf770.swQuadroSY == true)
            {
                StringaStampa = "Creazione record di tipo I del volume " + sost.RagionprineVane;
                cfpercipiente = string.Empty;
                FileTelematicoSY(sost, file770);
            }

            // Each finished company is flushed before the next one starts.
            file770.Flush();
        }

        // The closing step runs while the writer is still open. Only after it returns is the file
        // flushed and closed.
        ChiudiFileTelematico2017(file770);
        file770.Flush();
        file770.Close();
    }
}
}
