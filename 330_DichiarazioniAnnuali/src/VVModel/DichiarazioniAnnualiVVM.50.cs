/*
 * Writes the fixed-width 770 telematic file. creafile2025 picks the companies from AziendeFile,
 * narrowed to AziendaFile or replaced by a saved SelezioneAnagraficaFile, and opens the output
 * file. It writes one A record, then for each company that passes the checks a B cover record and
 * its section records, and finally the closing part from ChiudiFileTelematico2025. The writer,
 * file name, record counters and cfpercipiente are instance fields shared with the other
 * record-writing methods, so the counters are zeroed before the first record and the writer is
 * closed only after the closing part. FileTelematicoCULA2025 separately writes D and H records for
 * LA headers, optionally limited to the headers listed in an InfoCud collection.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes, for each LA header of the company in the income year, one D record followed by
        /// one H record per detail row of that header. When idla is null, every header is written
        /// with full detail. When idla is given, only the headers it lists are written, and
        /// TipoRettificaCU decides whether the Entratel progressive is passed on and whether H
        /// records follow.
        /// </summary>
        void FileTelematicoCULA2025(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            ObservableCollection<Latestata770> idlatestata;
            ObservableCollection<Ladettaglio770> idladettaglio;
            // Both collections come back through out parameters in one provider call. Headers and
            // detail rows are later matched through IdTestata.
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out idlatestata, out idladettaglio);

            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(idladettaglio.Select(x => x.IdEstinto).Distinct());
            // The offset from getUltimoLD is added to each header's Progressivo, so LA modules are
            // numbered after the value it returns.
            int intProg = provider.getUltimoLD(azienda.Id, annoredditi);
            // Headers are processed in ascending Progressivo, so D records and their H rows come
            // out in module order whatever order the provider returned.
            foreach (Latestata770 laTestata in idlatestata.OrderBy(x => x.Progressivo))
            {
                // With a non-null idla, any header whose Id is not an IdTestata in idla produces
                // no records at all.
                if (idla != null && idla.FirstOrDefault(x => x.IdTestata == laTestata.Id) == null)
                    continue;

                // Module number shared by this header's D record and all its H records. For
                // example, if getUltimoLD returns 12 and Progressivo is 3, prog is 15.
                int prog = intProg + laTestata.Progressivo;
                PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(laTestata.IdAnagrafica, AnnoRedditi);
                AziendaStampa aziendadatistampa = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                // StringaStampa only carries the progress text, naming the company and the
                // recipient being written.
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                // The InfoCud entry always exists here, because the check above already skipped
                // headers missing from idla. Bridator ProgressivoEntratel is passed on unless the
                // correction code is "R". With "R", or with no idla, null is passed instead.
                if (idla != null && TipoRettificaCU.Codice != "R")
                {
                    InfoCud infocud = idla.FirstOrDefault(x => x.IdTestata == laTestata.Id);
                    // infocud.IdTestata equals laTestata.Id because of the lookup above, so both
                    // branches load categories for the same header.
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(infocud.IdTestata);
                    // prog is passed twice, once in each position the D-record writer takes it, so
                    // both carry the same module number.
                    FileTelematicoCURigoD2018(azienda, percipiente, null, prog, aziendadatistampa, prog, datafirmasostituto, infocud.ProgressivoEntratel);
                }
                else
                {
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(laTestata.Id);
                    FileTelematicoCURigoD2018(azienda, percipiente, null, prog, aziendadatistampa, prog, datafirmasostituto, null);
                }
                // Short-circuit evaluation means TipoRettificaCU is read only when idla is not
                // null. With idla present and code "A", only the D record is written for each
                // header.
                if (idla == null || TipoRettificaCU.Codice != "A")
                {
                    // Only this header's detail rows are taken, in ascending Rigo. A header with
                    // no detail rows gets its D record and nothing else.
                    foreach (Ladettaglio770 ldettaglio in idladettaglio.Where(x => x.IdTestata == laTestata.Id).OrderBy(x => x.Rigo))
                    {
                        StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                        // Each detail row opens its own H line, identified by the company code,
                        // the row's Rigo and the module number, before its fields are set.
                        intestarigocu("H", azienda.CodiceFiscale, ldettaglio.Rigo, prog);
                        // The fifth argument rises from 1 to 138 with gaps, and the calls follow
                        // that order. A new field belongs at its place in the sequence.
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 1, "AN", ldettaglio.Causale);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 2, "DA", ldettaglio.Anno);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 3, "CB", ldettaglio.swAnticipazione);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 4, "VP", ldettaglio.AmmontareLordo);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 5, "VP", ldettaglio.SommeNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 6, "VP", ldettaglio.Codice);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 7, "VP", ldettaglio.AltreNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 8, "VP", ldettaglio.Imponibile);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 9, "VP", ldettaglio.RitenuteAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 10, "VP", ldettaglio.RitenuteImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 11, "VP", ldettaglio.RitenuteSospese);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 12, "VP", ldettaglio.AddizionaleRegionaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 13, "VP", ldettaglio.AddizionaleRegionaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 14, "VP", ldettaglio.AddizionaleRegionaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 15, "VP", ldettaglio.AddizionaleComunaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 16, "VP", ldettaglio.AddizionaleComunaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 17, "VP", ldettaglio.AddizionaleComunaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 18, "VP", ldettaglio.ImponibileAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 19, "VP", ldettaglio.RitenuteAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 20, "VP", ldettaglio.SpeseRimborsate);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 21, "VP", ldettaglio.RitenuteRimborsate);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 22, "VP", ldettaglio.SommeRestituite);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 29, "CN", ldettaglio.CodiceFiscaleEnte);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 30, "AN", ldettaglio.DenominazioneEnte);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 31, "AN", ldettaglio.TipoRapporto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 32, "AN", ldettaglio.CodiceAzienda);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 33, "AN", ldettaglio.Categoria);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 34, "VN", ldettaglio.ContributiPrevidenzialiSoggetto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 35, "VN", ldettaglio.ContributiPrevidenzialiPercipiente);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 36, "CB", ldettaglio.swAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 37, "VN", ldettaglio.ImportoAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 38, "VN", ldettaglio.ContributiDovuti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 39, "VN", ldettaglio.ContributiVersati);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 41, "VP", ldettaglio.SommePreFallimento);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 42, "VP", ldettaglio.SommeCuratore);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 52, "CF", ldettaglio.CodiceFiscaleAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 53, "VP", ldettaglio.ImponibileAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 54, "VP", ldettaglio.RitenuteAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 55, "VP", ldettaglio.RitenuteImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 56, "VP", ldettaglio.RitenuteSospeseAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 57, "VP", ldettaglio.AddizionaleRegionaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 58, "VP", ldettaglio.AddizionaleRegionaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 59, "VP", ldettaglio.AddizionaleRegionaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 60, "VP", ldettaglio.AddizionaleComunaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 61, "VP", ldettaglio.AddizionaleComunaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 62, "VP", ldettaglio.AddizionaleComunaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 71, "CF", ldettaglio.CodiceFiscale1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 72, "CF", ldettaglio.CodiceFiscale2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 73, "CF", ldettaglio.CodiceFiscale3);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 101, "CF", ldettaglio.CodiceFiscaleDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 102, "VP", ldettaglio.SommeDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 103, "VP", ldettaglio.RitenuteDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 104, "VP", ldettaglio.NonTassateDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 105, "CF", ldettaglio.CodiceFiscaleDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 106, "VP", ldettaglio.SommeDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 107, "VP", ldettaglio.RitenuteDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 108, "VP", ldettaglio.NonTassateDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 131, "VP", ldettaglio.EsproprioSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 132, "VP", ldettaglio.EsproprioRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 133, "VP", ldettaglio.InteressiSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 134, "VP", ldettaglio.InteressiRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 135, "VP", ldettaglio.EsproprioSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 136, "VP", ldettaglio.EsproprioRitenute2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 137, "VP", ldettaglio.InteressiSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 138, "VP", ldettaglio.InteressiRitenute2);
                        // One write per detail row, after all its fields are set. The line written
                        // is whatever the shared recorddati holds at this point.
                        scrivirecord(file770, recorddati);
                    }
                }
            }
        }
        /// <summary>
        /// Public entry point. Passing null makes creafile2025 build the file name itself rather
        /// than use a given path.
        /// </summary>
        public void CreaFile2025()
        {
            creafile2025(null);
        }

        /// <summary>
        /// Builds the whole file. It writes one A record, then a B record and bridator section records
        /// for each eligible company, then the closing part written by ChiudiFileTelematico2025. A
        /// non-empty nomefiletemp replaces the generated file name.
        /// </summary>
        void creafile2025(string nomefiletemp)
        {
            // Working copy of AziendeFile. Narrowing it below never changes the source collection.
            ObservableCollection<Aziende> aziendefile = new ObservableCollection<Aziende>(AziendeFile);

            // When a single company is chosen, the list keeps only the entry with its Id. It is
            // empty if AziendeFile does not contain it.
            if (AziendaFile != null)
                aziendefile = new ObservableCollection<Aziende>(aziendefile.Where(x => x.Id == AziendaFile.Id));

            // A saved selection replaces any earlier narrowing completely. The list is rebuilt
            // from AziendeFile, not from the narrowed list. Ids with no matching company are
            // silently skipped. The order of the selection does not matter, because companies are
            // sorted by RagionprineVane before writing.
            if (SelezioneAnagraficaFile != null)
            {
                aziendefile = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azi != null)
                        aziendefile.Add(azi);
                }
            }

            // Nomenclatura del file 770
            string nomefile770 = "770";
            // determino l'anno
            nomefile770 += (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1);

            // The company code goes into the generated file name only when a single company is
            // chosen. With a saved selection, its Descrizione is passed instead.
            int? codiceazienda = null;
            if (AziendaFile != null)
                codiceazienda = (int)AziendaFile.Codice;

            string descrizione = null;
            if (SelezioneAnagraficaFile != null)
                descrizione = SelezioneAnagraficaFile.Descrizione;

            // At this point nomefile770 is "770" plus the two-digit year after AnnoRedditi. For
            // example, 2024 gives "24" + 1, so "77025". The same string also goes into the A
            // record. A null or empty nomefiletemp produces a generated name; any other value is
            // used as the path unchanged.
            if (string.IsNullOrEmpty(nomefiletemp))
                nomefile = Libreria.Entratel.NomeFileTelematici(nomefile770, codiceazienda, AnnoRedditi + 1, null, null, descrizione);
            else nomefile = nomefiletemp;

            // StreamWriter on a path overwrites an existing file. The writer stays in the shared
            // file770 field and is handed to every section writer until the final Close.
            file770 = new StreamWriter(nomefile);

            // Every record counter is zeroed before the first record, so totals from an earlier
            // run on the same instance do not carry into this file.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;

            // Record di tipo A - Testata generale del sostituto d'imposta
            StringBuilder sb = new StringBuilder("A" + filler(14) + nomefile770);
            // Codice fiscale del responsabile
            if (StudioFornitore != null)
            {
                // The supplier study is preferred when set, otherwise the current study is used.
                // PadRight(16) fills a shorter code to 16 characters but never shortens a longer
                // one.
                sb.Append(StudioFornitore.TipoFornitore);
                sb.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                sb.Append(StudioCorrente.TipoFornitore);
                sb.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            sb.Append(filler(483));
            sb.Append("00000000");

            // The A record is written once, before any company, and even when no company ends up
            // being written.
            scrivirecord(file770, sb);

            // Companies are written in RagionprineVane order, whatever the order of the list or
            // the saved selection.
            foreach (Aziende azfile in aziendefile.OrderBy(x => x.RagionprineVane))
            {
                Frontespizio770 frontespizio770 = provider.GetFrontespizio(azfile.Id, AnnoRedditi);
                // A company is skipped unless at least one of ST, SV, SX or SY is flagged, or
                // NonTrasmissioneQuadri has a value. Null flags count as false. A company whose
                // only data is the SS section is also skipped here.
                if (!frontespizio770.swQuadroST.GetValueOrDefault() && !frontespizio770.swQuadroSV.GetValueOrDefault() && !frontespizio770.swQuadroSX.GetValueOrDefault() && !frontespizio770.swQuadroSY.GetValueOrDefault() && frontespizio770.NonTrasmissioneQuadri == null)
                    continue;

                StringBuilder sberr = new StringBuilder();
                // When the provider reports the company cannot be written, its messages are shown
                // and the company is skipped with no B record. Earlier records are flushed and the
                // loop goes on with the next company.
                if (!provider.CanCreateFile(azfile.Id, out sberr))
                {
                    MessageBox.Show(sberr.ToString());
                    file770.Flush();
                    continue;
                }

                AziendaStampa aziendadatistampa = provider.GetDatiAnagraficiAzienda(azfile.Id, AnnoRedditi);

                // Record di tipo A (Frontespizio)
                StringaStampa = "Creazione record di testata del volume";

                // Record di tipo B (Testata del volume)
                StringaStampa = "Creazione record tipo B " + azfile.RagionprineVane;
                // A null fiscal code becomes empty so PadRight still yields 16 spaces. The change
                // is made on the company object itself. The null-to-empty steps on frontespizio770
                // below work the same way.
                if (azfile.CodiceFiscale == null)
                    azfile.CodiceFiscale = string.Empty;

                // The B record starts with "B" and the company's fiscal code in a 16-character
                // slot. The fixed blocks that follow keep later fields at their positions.
                sb = new StringBuilder("B" + azfile.CodiceFiscale.PadRight(16));

                sb.Append("00000001");
                sb.Append(filler(48));
                sb.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                sb.Append("1");
                // The previous transmission's identifier (17 characters) and progressive (6
                // characters) are written only for a corrective or supplementary return. Otherwise
                // both slots are filled with zeros of the same widths.
                if (frontespizio770.swCorrettivaTermini.GetValueOrDefault() || frontespizio770.swIntegrativa.GetValueOrDefault())
                {
                    if (frontespizio770.IdentificativoInvio == null)
                        frontespizio770.IdentificativoInvio = string.Empty;
                    sb.Append(frontespizio770.IdentificativoInvio.PadRight(17));
                    if (frontespizio770.ProgressivoInvio == null)
                        frontespizio770.ProgressivoInvio = string.Empty;
                    sb.Append(frontespizio770.ProgressivoInvio.PadRight(6));
                }
                else
                {
                    sb.Append("00000000000000000");
                    sb.Append("000000");
                }

                sb.Append(frontespizio770.swCorrettivaTermini.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swIntegrativa.GetValueOrDefault() ? "1" : "0");

                // The provider returns the company's personal-data block ready to append, built
                // with the EventiEccezionali value from the cover page.
                sb.Append(provider.DatiAnagraficiAzienda2018(azfile.Id, AnnoRedditi, frontespizio770.EventiEccezionali));

                sb.Append(provider.DatiRappresentante(azfile.Id, AnnoRedditi));

                sb.Append(string.Empty.PadRight(14));

                // A null TipologiaInvio is written as "1". Otherwise its value's ToString is
                // appended.
                sb.Append(frontespizio770.TipologiaInvio == null ? "1" : frontespizio770.TipologiaInvio.Value.ToString());

                sb.Append("0000000000");

                // The four section flags are written in the order ST, SV, SX, SY, each as one "1"
                // or "0" character.
                sb.Append(frontespizio770.swQuadroST.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swQuadroSV.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swQuadroSX.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swQuadroSY.GetValueOrDefault() ? "1" : "0");
                // Whether SS exists comes from the provider, not from a cover-page flag. The same
                // value later decides whether SS records are written, so the flag and the section
                // always agree.
                bool esisteSS = provider.EsisteSS(azfile.Id, AnnoRedditi);
                if (esisteSS)
                    sb.Append("1");
                else
                    sb.Append("0");

                // Attenzione per il momento la procedura non gestisce il quadro SS in dichiarazioni unificate
                sb.Append("0");
                // A null flag and a false flag both give "0".
                sb.Append(frontespizio770.swDipendente == null ? "0" : frontespizio770.swDipendente.Value ? "1" : "0");
                sb.Append(frontespizio770.swAutonomo == null ? "0" : frontespizio770.swAutonomo.Value ? "1" : "0");
                sb.Append("000");
                if (frontespizio770.CodiceFiscaleAltroSoggetto == null)
                    frontespizio770.CodiceFiscaleAltroSoggetto = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleAltroSoggetto.PadRight(16));
                sb.Append(frontespizio770.swSostitutoGestioneSeparata1.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLD.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLA.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataCapitali.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLocazioni.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataAltre.GetValueOrDefault() ? "1" : "0");
                if (frontespizio770.CodiceFiscaleAltroSoggetto2 == null)
                    frontespizio770.CodiceFiscaleAltroSoggetto2 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleAltroSoggetto2.PadRight(16));
                sb.Append(frontespizio770.swSostitutoGestioneSeparata2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLD2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLA2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataCapitali2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataLocazioni2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swSeparataAltre2.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.swIncaricatoGestioneSeparata.GetValueOrDefault() ? "1" : "0");
                sb.Append(frontespizio770.NonTrasmissioneQuadri == null ? "0" : frontespizio770.NonTrasmissioneQuadri.Value.ToString());
                sb.Append(frontespizio770.swFirmaDichiarazione.GetValueOrDefault() ? "1" : "0");
                // Each of the five auditors takes a 16-character fiscal code, one digit for the
                // subject type (0 when null), and "1" when a code is present. Because null was
                // turned into empty just before, the presence check reflects the original value.
                if (frontespizio770.CodiceFiscaleRevisore1 == null)
                    frontespizio770.CodiceFiscaleRevisore1 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleRevisore1.PadRight(16));
                sb.Append(frontespizio770.SoggettoRevisore1 == null ? "0" : frontespizio770.SoggettoRevisore1.Value.ToString("0"));
                sb.Append(!string.IsNullOrEmpty(frontespizio770.CodiceFiscaleRevisore1) ? "1" : "0");
                if (frontespizio770.CodiceFiscaleRevisore2 == null)
                    frontespizio770.CodiceFiscaleRevisore2 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleRevisore2.PadRight(16));
                sb.Append(frontespizio770.SoggettoRevisore2 == null ? "0" : frontespizio770.SoggettoRevisore2.Value.ToString("0"));
                sb.Append(!string.IsNullOrEmpty(frontespizio770.CodiceFiscaleRevisore2) ? "1" : "0");
                if (frontespizio770.CodiceFiscaleRevisore3 == null)
                    frontespizio770.CodiceFiscaleRevisore3 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleRevisore3.PadRight(16));
                sb.Append(frontespizio770.SoggettoRevisore3 == null ? "0" : frontespizio770.SoggettoRevisore3.Value.ToString("0"));
                sb.Append(!string.IsNullOrEmpty(frontespizio770.CodiceFiscaleRevisore3) ? "1" : "0");
                if (frontespizio770.CodiceFiscaleRevisore4 == null)
                    frontespizio770.CodiceFiscaleRevisore4 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleRevisore4.PadRight(16));
                sb.Append(frontespizio770.SoggettoRevisore4 == null ? "0" : frontespizio770.SoggettoRevisore4.Value.ToString("0"));
                sb.Append(!string.IsNullOrEmpty(frontespizio770.CodiceFiscaleRevisore4) ? "1" : "0");
                if (frontespizio770.CodiceFiscaleRevisore5 == null)
                    frontespizio770.CodiceFiscaleRevisore5 = string.Empty;
                sb.Append(frontespizio770.CodiceFiscaleRevisore5.PadRight(16));
                sb.Append(frontespizio770.SoggettoRevisore5 == null ? "0" : frontespizio770.SoggettoRevisore5.Value.ToString("0"));
                sb.Append(!string.IsNullOrEmpty(frontespizio770.CodiceFiscaleRevisore5) ? "1" : "0");
                sb.Append(frontespizio770.swAttestazione.GetValueOrDefault() ? "1" : "0");
                sb.Append(string.Empty.PadRight(123));
                sb.Append(string.Empty.PadRight(24));
                sb.Append(string.Empty.PadRight(20));
                sb.Append(string.Empty.PadRight(40));
                sb.Append("00");
                sb.Append(string.Empty.PadRight(4));
                sb.Append(string.Empty.PadRight(5));
                sb.Append(string.Empty.PadRight(15));
                sb.Append(string.Empty.PadRight(35));
                sb.Append(string.Empty.PadRight(10));
                sb.Append(string.Empty.PadRight(35));
                sb.Append(string.Empty.PadRight(24));
                sb.Append(string.Empty.PadRight(3));
                sb.Append(string.Empty.PadRight(83));
                // Two characters: "11" when the intermediary notice is flagged, otherwise "00".
                sb.Append(frontespizio770.swAvvisoIntermediario.GetValueOrDefault() ? "11" : "00");
                sb.Append((frontespizio770.CodiceFiscaleIntermediario ?? string.Empty).PadRight(16));
                // The defaults stand when no CAF is linked. GetDatiCaf fills them only when IdCaf
                // has a value.
                string idcodicefiscale = string.Empty;
                string progrcaf = "00000";
                if (frontespizio770.IdCaf != null)
                    provider.GetDatiCaf(frontespizio770.IdCaf.Value, out idcodicefiscale, out progrcaf);
                sb.Append(string.Empty.PadRight(5));
                sb.Append(frontespizio770.ImpegnoATrasmettere == null ? "0" : frontespizio770.ImpegnoATrasmettere.Value.ToString());
                // The commitment date is written as day, month and four-digit year with no
                // separators, eight characters. When it is absent, eight zeros are written.
                sb.Append(frontespizio770.DataImpegno == null ? "00000000" : frontespizio770.DataImpegno.Value.ToString("ddMMyyyy"));
                sb.Append(frontespizio770.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");
                bool professionista = false;
                // The CAF code fills one of two slots. A 16-character code goes in the
                // 16-character slot, with zeros in the 11-character one. Any other length goes in
                // the 11-character slot after 16 spaces. With no code, the slots hold spaces and
                // zeros.
                if (string.IsNullOrEmpty(idcodicefiscale))
                {
                    sb.Append(string.Empty.PadRight(16));
                    sb.Append("00000000000");
                }
                else
                {
                    if (idcodicefiscale.Length == 16)
                        sb.Append(idcodicefiscale.PadRight(16) + "00000000000");
                    else
                        sb.Append(string.Empty.PadRight(16) + idcodicefiscale.PadRight(11));
                    professionista = true;
                }
                if (frontespizio770.CodiceFiscaleProfessionistaVisto == null)
                    frontespizio770.CodiceFiscaleProfessionistaVisto = string.Empty;
                else
                    professionista = true;
                sb.Append(frontespizio770.CodiceFiscaleProfessionistaVisto.PadRight(16));
                sb.Append(frontespizio770.swFirmaCaf.GetValueOrDefault() ? "1" : "0");

                // The cover-page (B) record is complete and is written before bridator section records.
                scrivirecord(file770, sb);

                // Quadri
                if (frontespizio770.swQuadroSV.GetValueOrDefault() || frontespizio770.swQuadroST.GetValueOrDefault() || frontespizio770.swQuadroSX.GetValueOrDefault())
                {
                    // Any of SV, ST or SX leads to the D records. cfpercipiente is cleared before
                    // each section call so a value left by the previous section or company does
                    // not carry over.
                    StringaStampa = "Creazione record di tipo D del volume " + azfile.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoRigoD2025(azfile, file770, frontespizio770.EventiEccezionali);
                }

                // The SY section is written only when its cover-page flag is set, after the D
                // records.
                if (frontespizio770.swQuadroSY.GetValueOrDefault())
                {
                    StringaStampa = "Creazione record di tipo I del volume " + azfile.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY2025(azfile, file770);
                }

                // SS records follow the other sections, driven by the provider result used in the
                // B record.
                if (esisteSS)
                {
                    StringaStampa = "Creazione record di tipo J del volume " + azfile.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSS2025(azfile, file770);
                }

                // Each company's records are flushed before the next company starts.
                file770.Flush();
            }

            // The closing part is written only after all companies. The writer is flushed and
            // closed last, releasing the file.
            ChiudiFileTelematico2025(file770);
            file770.Flush();
            file770.Close();
        }
    }
}
