using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Calcoli;
using Libreria.GestioneTabelle;
using Libreria.Tab;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.IO;
using System.Text;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using LibreriaDataAccess;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        #region Metodo Per generazione File Telematico 2016

        /// <summary>
        /// Writes one D record and, where allowed, its H detail records for each LA header of the
        /// company into file770. The method neither opens nor closes the writer. When idla is null,
        /// every header is exported. When idla is given, only the headers it lists are exported,
        /// and the rectification type decides whether a code is passed to the D record and whether
        /// H records are emitted.
        /// </summary>
        private void FileTelematicoCULA2016(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            ObservableCollection<Latestata770> latestata;
            ObservableCollection<Ladettaglio770> ladettaglio;
            // Headers and detail rows come back together through out parameters. Detail rows are
            // later matched to their header by IdTestata.
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out latestata, out ladettaglio);
            ObservableCollection<int?> idestinto = new ObservableCollection<int?>(ladettaglio.Select(x => x.IdEstinto).Distinct());
            // Offset added to every header's Progressivo, so that the progressives in this file
            // continue the numbering that provider.getUltimoLD returns for the company and year.
            int progressivoMancante = provider.getUltimoLD(azienda.Id, annoredditi);
            // Headers are processed in ascending Progressivo, so the absolute progressives appear
            // in increasing order in the file.
            foreach (Latestata770 item in latestata.OrderBy(x => x.Progressivo))
            {
                if (idla != null)
                {
                    // Filtering step: a header with no matching IdTestata in idla is skipped
                    // entirely. This also guarantees that the lookup inside the rectification
                    // branch below finds an entry.
                    if (idla.FirstOrDefault(x => x.IdTestata == item.Id) == null) continue;
                }
                // Example: if getUltimoLD returns 40 and the header's Progressivo is 3, the record
                // progressive is 43. The same value is passed twice to FileTelematicoCURigoD and
                // is used as the progressive of every H row of this header.
                int progressivoAssoluto = progressivoMancante + item.Progressivo;
                PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                // Fetched inside the loop with the same company and year on each iteration, so
                // every header receives the same company data.
                AziendaStampa dominante = provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);
                // Only updates the progress text shown to the user; it does not affect the file
                // contents.
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane +
                    " " + percipiente.RagionprineVane;
                // solo per le rettifiche con sostituzione
                if (idla != null && TipoRettificaCU.Codice != "R")
                {
                    // cerco l'eventuale codice di rettifica entratel
                    InfoCud info = idla.FirstOrDefault(x => x.IdTestata == item.Id);
                    // info cannot be null here, because headers missing from idla were skipped
                    // above. Its ProgressivoEntratel is forwarded as the last argument of the D
                    // record.
                    FileTelematicoCURigoD(azienda, percipiente, null, progressivoAssoluto, dominante,
                        progressivoAssoluto, datafirmasostituto, info.ProgressivoEntratel);
                }
                else
                {
                    // Plain export, or rectification with code "R": no Entratel progressive is
                    // passed to the D record.
                    FileTelematicoCURigoD(azienda, percipiente, null, progressivoAssoluto, dominante,
                        progressivoAssoluto, datafirmasostituto, null);
                }

                // H records are suppressed only when a selection list is given and the
                // rectification code is "A". In that case the D record above is still written, so
                // the header appears without detail rows.
                if (idla == null || TipoRettificaCU.Codice != "A")
                {
                    // Only the detail rows of the current header are taken, ordered by Rigo, so
                    // the rows come out in ascending line order within each D record.
                    foreach (var rigoH in ladettaglio.Where(x => x.IdTestata == item.Id).OrderBy(x => x.Rigo))
                    {
                        StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane +
                            " " + percipiente.RagionprineVane;
                        // Starts the H record for this row. It must run before the infofloppy
                        // calls of the same row, which add its fields.
                        intestarigocu("H", azienda.CodiceFiscale, rigoH.Rigo, progressivoAssoluto, null, null);
                        // Each call adds one field. The fifth argument is the field position and
                        // the sixth is its type code. Keep position, type and value aligned when
                        // editing, because a mismatch writes a value under the wrong field.
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 1, "AN", rigoH.Causale);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 2, "DA", rigoH.Anno);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 3, "CB", rigoH.swAnticipazione);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 4, "VP", rigoH.AmmontareLordo);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 5, "VP", rigoH.SommeNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 6, "VP", rigoH.Codice);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 7, "VP", rigoH.AltreNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 8, "VP", rigoH.Imponibile);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 9, "VP", rigoH.RitenuteAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 10, "VP", rigoH.RitenuteImposta);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 11, "VP", rigoH.RitenuteSospese);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 12, "VP", rigoH.AddizionaleRegionaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 13, "VP", rigoH.AddizionaleRegionaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 14, "VP", rigoH.AddizionaleRegionaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 15, "VP", rigoH.AddizionaleComunaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 16, "VP", rigoH.AddizionaleComunaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 17, "VP", rigoH.AddizionaleComunaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 18, "VP", rigoH.ImponibileAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 19, "VP", rigoH.RitenuteAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 20, "VP", rigoH.SpeseRimborsate);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 21, "VP", rigoH.RitenuteRimborsate);
                        // Positions are not contiguous (for example 22 to 28 and 40 are skipped),
                        // so those positions receive no value from this method.
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 29, "CN", rigoH.CodiceFiscaleEnte);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 30, "AN", rigoH.DenominazioneEnte);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 31, "AN", rigoH.Ente);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 32, "AN", rigoH.CodiceAzienda);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 33, "AN", rigoH.Categoria);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 34, "VN", rigoH.ContributiPrevidenzialiSoggetto);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 35, "VN", rigoH.ContributiPrevidenzialiPercipiente);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 36, "CB", rigoH.swAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 37, "VN", rigoH.ImportoAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 38, "VN", rigoH.ContributiDovuti);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 39, "VN", rigoH.ContributiVersati);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 41, "VP", rigoH.SommePreFallimento);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 42, "VP", rigoH.SommeCuratore);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 52, "CF", rigoH.CodiceFiscaleAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 53, "VP", rigoH.SommePreFallimento);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 54, "VP", rigoH.RitenuteAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 55, "VP", rigoH.RitenuteImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 56, "VP", rigoH.RitenuteSospeseAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 57, "VP", rigoH.AddizionaleRegionaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 58, "VP", rigoH.AddizionaleRegionaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 59, "VP", rigoH.AddizionaleRegionaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 60, "VP", rigoH.AddizionaleComunaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 61, "VP", rigoH.AddizionaleComunaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 62, "VP", rigoH.AddizionaleComunaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 71, "CF", rigoH.CodiceFiscale1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 72, "CF", rigoH.CodiceFiscale2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 101, "CF", rigoH.CodiceFiscaleDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 102, "VP", rigoH.SommeDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 103, "VP", rigoH.RitenuteDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 104, "VP", rigoH.swNonOperateDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 105, "CF", rigoH.CodiceFiscaleDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 106, "VP", rigoH.SommeDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 107, "VP", rigoH.RitenuteDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 108, "VP", rigoH.swNonOperateDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 131, "VP", rigoH.EsproprioSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 132, "VP", rigoH.EsproprioRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 133, "VP", rigoH.InteressiSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 134, "VP", rigoH.InteressiRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 135, "VP", rigoH.EsproprioSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 136, "VP", rigoH.EsproprioRitenute2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 137, "VP", rigoH.InteressiSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, progressivoAssoluto, 1, 138, "VP", rigoH.InteressiRitenute2);
                        // recorddati is an instance member rather than a local. This write must
                        // therefore come after this row's intestarigocu and infofloppy calls and
                        // before the next row's, or rows would mix.
                        scrivirecord(file770, recorddati);
                    }
                }
            }
        }

        /// <summary>
        /// Produces the complete 770 file for the selected companies. It works out the selection,
        /// names and opens the file, resets the control totals, writes record A, writes a B record
        /// plus D/I records per eligible company, then closes the file through
        /// ChiudiFileTelematico2016. The output writer is stored in the file770 field.
        /// </summary>
        public void CreaFile2016()
        {
            // Starts from a copy of all companies available for file creation.
            ObservableCollection<Aziende> aziendeSelezionate = new ObservableCollection<Aziende>(AziendeFile);
            // A single chosen company narrows the selection to the company with the same Id.
            if (AziendaFile != null)
                aziendeSelezionate = new ObservableCollection<Aziende>(aziendeSelezionate.Where(x => x.Id == AziendaFile.Id));
            // A saved selection list overrides the single-company filter: the collection is
            // rebuilt from the selection's detail ids.
            if (SelezioneAnagraficaFile != null)
            {
                aziendeSelezionate = new ObservableCollection<Aziende>();
                // Ids with no matching company are ignored silently. An id listed twice would add
                // the same company twice.
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azi != null)
                        aziendeSelezionate.Add(azi);
                }
            }
            // Each terminal writes to bridator own subfolder of the shared folder, so several
            // workstations do not write to the same path.
            string pathfileserver = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\770\" + InfoGlobali.NomeTerminale + @"\";
            // CreateDirectory also creates any missing parent folders, so the first export from a
            // new terminal still succeeds.
            if (!Directory.Exists(pathfileserver))
                Directory.CreateDirectory(pathfileserver);
            // Crea File
            nomefile = pathfileserver + "770" + (AnnoRedditi + 1).ToString();
            if (AziendaFile != null)
                nomefile += AziendaFile.Codice.ToString("0000");
            if (SelezioneAnagraficaFile != null)
                nomefile += SelezioneAnagraficaFile.Descrizione;
            nomefile += ".txt";
            // This StreamWriter constructor overwrites an existing file with the same name, so
            // re-running an export for the same year and company replaces the earlier file.
            file770 = new StreamWriter(nomefile);
            // inizializza i totali di controllo
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            //crea il record A
            StringBuilder recorda = new StringBuilder("A" + filler(14) + "77S16");
            // When StudioFornitore is set, its type and tax code are used. Otherwise those of the
            // current studio are used.
            if (StudioFornitore != null)
            {
                recorda.Append(StudioFornitore.TipoFornitore);
                // PadRight only pads, so a tax code longer than 16 characters would widen the
                // record and shift every later position.
                recorda.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recorda.Append(StudioCorrente.TipoFornitore);
                recorda.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            // Trailing filler and eight zeros complete the fixed length of record A.
            recorda.Append(filler(483));
            recorda.Append(@"00000000");
            scrivirecord(file770, recorda);

            // Companies are written in name order, which fixes their order in the file.
            foreach (var azienda in aziendeSelezionate.OrderBy(x => x.RagionprineVane))
            {
                // importa dati dal DB
                Frontespizio770 frontespizio = provider.GetFrontespizio(azienda.Id, AnnoRedditi);
                // The flags are nullable, so null counts as not selected. A company with none of
                // the four sections selected produces no records at all.
                if (frontespizio.swQuadroST != true && frontespizio.swQuadroSV != true && frontespizio.swQuadroSX != true &&
                    frontespizio.swQuadroSY != true)
                    continue;
                StringBuilder messaggio = new StringBuilder();
                // When CanCreateFile refuses, its message is shown in a blocking dialog and only
                // this company is skipped; the others are still exported.
                if (!provider.CanCreateFile(azienda.Id, out messaggio))
                {
                    MessageBox.Show(messaggio.ToString());
                    continue;
                }
                AziendaStampa dominante = provider.GetDatiAnagraficiAzienda(azienda.Id, annoredditi);
                StringaStampa = "Creazione record di testata del volume";

                StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;
                // Replacing a null tax code changes the shared company object itself, not only the
                // record.
                if (azienda.CodiceFiscale == null) azienda.CodiceFiscale = string.Empty;
                StringBuilder recordb = new StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                // Fixed telematic progressive for each B record.
                recordb.Append(@"00000001"); //progressivo telematico
                recordb.Append(filler(48));
                recordb.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                recordb.Append("1");
                // The "== true" pattern writes "1" only for a true nullable flag; both false and
                // null give "0".
                recordb.Append(frontespizio.swCorrettivaTermini == true ? "1" : "0");
                recordb.Append(" ");
                recordb.Append(frontespizio.swIntegrativa == true ? "1" : "0");
                recordb.Append(" ");
                // From here on the B record is positional. Each Append must keep bridator width,
                // because fields are found by offset, and changing any padding shifts every later
                // field.
                recordb.Append(provider.DatiAnagraficiAzienda2016(azienda.Id, AnnoRedditi, frontespizio.EventiEccezionali));
                recordb.Append(provider.DatiRappresentante(azienda.Id, AnnoRedditi));
                recordb.Append(@"0");
                recordb.Append(frontespizio.swSeparataLD == true ? "1" : "0");
                recordb.Append(frontespizio.swSeparataLA == true ? "1" : "0");
                recordb.Append(string.Empty.PadLeft(15));
                recordb.Append(frontespizio.swQuadroST == true ? "1" : "0");
                recordb.Append(frontespizio.swQuadroSV == true ? "1" : "0");
                recordb.Append(frontespizio.swQuadroSX == true ? "1" : "0");
                recordb.Append(frontespizio.swQuadroSY == true ? "1" : "0");
                recordb.Append(@"0");
                if (frontespizio.CodiceFiscaleAltroSoggetto == null) frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                recordb.Append(string.Empty.PadLeft(17));
                recordb.Append(string.Empty.PadLeft(6));
                recordb.Append(string.Empty.PadLeft(5));
                recordb.Append(string.Empty.PadLeft(16));
                recordb.Append(frontespizio.swFirmaDichiarazione == true ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore1 == null) frontespizio.CodiceFiscaleRevisore1 = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                // Each of the five auditors takes a 16-character tax code, a one-digit subject
                // code ("0" when missing) and a presence flag.
                recordb.Append(frontespizio.SoggettoRevisore1.HasValue ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
                // The tax code was normalised to empty just above, so this flag is "1" exactly
                // when a tax code is present.
                recordb.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore2 == null) frontespizio.CodiceFiscaleRevisore2 = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                recordb.Append(frontespizio.SoggettoRevisore2.HasValue ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
                recordb.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore3 == null) frontespizio.CodiceFiscaleRevisore3 = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                recordb.Append(frontespizio.SoggettoRevisore3.HasValue ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
                recordb.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore4 == null) frontespizio.CodiceFiscaleRevisore4 = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                recordb.Append(frontespizio.SoggettoRevisore4.HasValue ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
                recordb.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "1" : "0");
                if (frontespizio.CodiceFiscaleRevisore5 == null) frontespizio.CodiceFiscaleRevisore5 = string.Empty;
                recordb.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                recordb.Append(frontespizio.SoggettoRevisore5.HasValue ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
                recordb.Append(!string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "1" : "0");
                recordb.Append(" ");
                recordb.Append(frontespizio.swAttestazione == true ? "1" : "0");
                // Blank and zero blocks keep the positions of the following intermediary fields
                // fixed.
                recordb.Append(string.Empty.PadRight(207));
                recordb.Append(@"00");
                recordb.Append(string.Empty.PadRight(214));
                // One flag value is written twice, giving a two-character field of "11" or "00".
                recordb.Append(frontespizio.swAvvisoIntermediario == true ? "11" : "00");
                recordb.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
                string cfcaf;
                // Defaults used when the front page has no CAF: iban stays "00000" and cfcaf
                // empty. Otherwise provider.GetDatiCaf fills both.
                string iban = "00000";
                if (frontespizio.IdCaf.HasValue)
                    provider.GetDatiCaf(frontespizio.IdCaf.Value, out cfcaf, out iban);
                else
                    cfcaf = string.Empty;
                recordb.Append(iban);
                // Written with the default ToString of the value, or "0" when missing.
                recordb.Append(frontespizio.ImpegnoATrasmettere.HasValue ? frontespizio.ImpegnoATrasmettere.Value.ToString() : "0");
                // Example: 5 March 2016 becomes "05032016". A missing date gives eight zeros so
                // the field width stays the same.
                recordb.Append(frontespizio.DataImpegno.HasValue ? frontespizio.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
                recordb.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0");
                bool cmprofessionista = false;
                // With no CAF, 16 blanks plus 11 zeros are written. A 16-character code fills the
                // first slot and is followed by zeros. Any other length is placed after 11 blanks,
                // padded to 11.
                if (string.IsNullOrEmpty(cfcaf))
                    recordb.Append(string.Empty.PadRight(16) + @"00000000000");
                else
                {
                    if (cfcaf.Length == 16)
                        recordb.Append(cfcaf.PadRight(16) + @"00000000000");
                    else
                        recordb.Append(string.Empty.PadRight(11) + cfcaf.PadRight(11));
                    cmprofessionista = true;
                }
                // A null professional tax code is replaced with empty so the PadRight below can
                // run.
                if (frontespizio.CodiceFiscaleProfessionistaVisto == null) frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                else cmprofessionista = true;
                recordb.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
                recordb.Append(frontespizio.swFirmaCaf == true ? "1" : "0");
                scrivirecord(file770, recordb);

                // Sections ST, SV and SX are all exported through the D-record generator, once per
                // company.
                if (frontespizio.swQuadroSV == true || frontespizio.swQuadroST == true ||
                    frontespizio.swQuadroSX == true)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane;
                    // cfpercipiente is shared state used across records. It is cleared before each
                    // generator so no value from the previous company or section leaks in.
                    cfpercipiente = string.Empty;
                    FileTelematicoRigoD2016(azienda, file770, frontespizio.EventiEccezionali);
                }
                if (frontespizio.swQuadroSY == true)
                {
                    StringaStampa = "Creazione record di tipo I del volume " + azienda.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY(azienda, file770);
                }
                // Pushes the company's records to the file before the next company starts.
                file770.Flush();
            }
            // Closing records are written once, after every company. The final flush and close
            // then release the file on the share.
            ChiudiFileTelematico2016(file770);
            file770.Flush();
            file770.Close();
        }

        #endregion
    }
}
