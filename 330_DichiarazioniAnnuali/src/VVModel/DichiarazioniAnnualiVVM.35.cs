/*
 * Writes a fixed-width telematic declaration file for annual withholding returns, one record per
 * line, through the StreamWriter kept in file770. creafile2021 picks the companies, names and
 * opens the file, writes a single A record, then visits each company in name order. For each
 * company it validates, writes a B record and hands the same writer to the D, SY and SS section
 * writers, then appends the closing records and closes the file. FileTelematicoCULA2021 writes D
 * and H records for LA headers at positions that start after the last LD number already sent,
 * optionally limited to an InfoCud list. The methods share file770, nomefile, the tot counters,
 * recorddati, cfpercipiente and the StringaStampa progress text, so the file must be opened before
 * any section writer runs.
 */
using Entities;
using GestioneAnagrafica.VM;
using Main;
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.ViewModel;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using Libreria.LibreriaPDF;
using System.Collections.ObjectModel;
using DichiarazioniAnnuali.Model;
using Libreria.ControlliTelematici;
using DichiarazioniAnnuali.ViewModel;
using DichiarazioniAnnuali.DB;
using DichiarazioniAnnuali.DataAccess;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica.DataAccess;
using Libreria.MessageBoxCustomizzato;
using LibreriaPDF;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Versione 2021
        /// </summary>
        /// <param name="azienda"></param>
        /// <param name="file770"></param>
        /// <param name="datafirmasostituto"></param>
        /// <param name="idla"></param>
        private void FileTelematicoCULA2021(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            // Estrapola solo i dettagli della testata in questione
            ObservableCollection<Latestata770> listaintestazioni = new ObservableCollection<Latestata770>();
            // The two new collections only give the out arguments a starting value;
            // GetDatiStampaLA replaces both, and headers and details are matched later through
            // IdTestata.
            ObservableCollection<Ladettaglio770> listadettagli = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out listaintestazioni, out listadettagli);

            ObservableCollection<int?> listaestinti = new ObservableCollection<int?>(listadettagli.Select(x => x.IdEstinto).Distinct());
            // The last LD number already sent is the offset for LA positions, so LA records follow
            // the LD ones. For example, with ultimoldinviato 12, the header with Progressivo 3
            // goes to position 15.
            int ultimoldinviato = provider.getUltimoLD(azienda.Id, annoredditi);
            // Headers are visited in Progressivo order, so positions in the file rise with each
            // header written.
            foreach (var item in listaintestazioni.OrderBy(x => x.Progressivo))
            {
                // A null idla means every header is written; otherwise only headers whose Id
                // matches some InfoCud IdTestata are written.
                if (idla == null || idla.FirstOrDefault(x => x.IdTestata == item.Id) != null)
                {
                    // Aggiunta del n. di progressivo che fa fede alla posizione nel file telematico
                    int posizionenelfile770 = ultimoldinviato + item.Progressivo;

                    // The percipient is loaded once per header and reused for the D record and for
                    // every H progress message.
                    PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                    // The company data depends only on azienda.Id and AnnoRedditi, so each pass
                    // returns the same company.
                    AziendaStampa aziendaeditrice = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                    // StringaStampa carries only the progress text shown to the user; it does not
                    // enter the file.
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                    // The test at the top of the loop guarantees a matching InfoCud whenever idla
                    // is set, so cudoriginale below is not null.
                    if (idla != null && TipoRettificaCU.Codice != "R")
                    {
                        InfoCud cudoriginale = idla.FirstOrDefault(x => x.IdTestata == item.Id);
                        // Gestione delle categorie particolari
                        percipiente.CategorieParticolari = provider.GetCategorieParticolari(cudoriginale.IdTestata);
                        // Outside type R, the D record carries the ProgressivoEntratel of the
                        // original InfoCud, and categories are read by its IdTestata, which equals
                        // item.Id. The position is passed twice, once as each of two arguments.
                        FileTelematicoCURigoD2018(azienda, percipiente, null, posizionenelfile770, aziendaeditrice, posizionenelfile770, datafirmasostituto, cudoriginale.ProgressivoEntratel);
                    }
                    else
                    {
                        // Gestione delle categorie particolari
                        percipiente.CategorieParticolari = provider.GetCategorieParticolari(item.Id);
                        // With no list, or with type R, no Entratel progressive is passed and
                        // categories come straight from the header Id.
                        FileTelematicoCURigoD2018(azienda, percipiente, null, posizionenelfile770, aziendaeditrice, posizionenelfile770, datafirmasostituto, null);
                    }
                    // H records are skipped only when a list is given and the type code is A, so
                    // that case writes D records alone. For example, with idla set and code R, the
                    // D record has no progressive and all H rows follow.
                    if (idla == null || TipoRettificaCU.Codice != "A")
                    {
                        // Stampa record H
                        foreach (Ladettaglio770 item2 in listadettagli.Where(x => x.IdTestata == item.Id).OrderBy(x => x.Rigo))
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                            //intestazione rigo
                            intestarigocu("H",azienda.CodiceFiscale, item2.Rigo, posizionenelfile770);
                            // Each call passes the field number as the fifth argument and a
                            // per-field code as the sixth. The numbers run with gaps, 1 to 21,
                            // then 29, 30, 32 to 39, 41, 42, 52 to 62, 71 to 73, 101 to 108 and
                            // 131 to 138, and this method writes nothing for the missing ones.
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 1, "AN", item2.Causale );
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 2, "DA", item2.Anno);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 3, "CB", item2.swAnticipazione);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 4, "VP", item2.AmmontareLordo);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 5, "VP", item2.SommeNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 6, "VP", item2.Codice);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 7, "VP", item2.AltreNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 8, "VP", item2.Imponibile);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 9, "VP", item2.RitenuteAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 10, "VP", item2.RitenuteImposta);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 11, "VP", item2.RitenuteSospese);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 12, "VP", item2.AddizionaleRegionaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 13, "VP", item2.AddizionaleRegionaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 14, "VP", item2.AddizionaleRegionaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 15, "VP", item2.AddizionaleComunaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 16, "VP", item2.AddizionaleComunaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 17, "VP", item2.AddizionaleComunaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 18, "VP", item2.ImponibileAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 19, "VP", item2.RitenuteAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 20, "VP", item2.SpeseRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 21, "VP", item2.RitenuteRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 29, "CN",item2.CodiceFiscaleEnte);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 30, "AN", item2.DenominazioneEnte);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 32, "AN", item2.CodiceAzienda);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 33, "AN", item2.Categoria);
                            // Fields 34 to 39 use VN and CB codes instead of the VP used by most
                            // amount fields above and below.
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 34, "VN", item2.ContributiPrevidenzialiSoggetto); 
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 35, "VN", item2.ContributiPrevidenzialiPercipiente);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 36, "CB", item2.swAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 37, "VN", item2.ImportoAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 38, "VN", item2.ContributiDovuti);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 39, "VN", item2.ContributiVersati);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 41, "VP", item2.SommePreFallimento);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 42, "VP", item2.SommeCuratore);
                            // Fields 52 to 62 repeat the tax and surcharge amounts of fields 8 to
                            // 17, each paired with the fiscal code in field 52.
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 52, "CF", item2.CodiceFiscaleAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 53, "VP", item2.ImponibileAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 54, "VP", item2.RitenuteAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 55, "VP", item2.RitenuteImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 56, "VP", item2.RitenuteSospeseAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 57, "VP", item2.AddizionaleRegionaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 58, "VP", item2.AddizionaleRegionaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 59, "VP", item2.AddizionaleRegionaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 60, "VP", item2.AddizionaleComunaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 61, "VP", item2.AddizionaleComunaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 62, "VP", item2.AddizionaleComunaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 71, "CF", item2.CodiceFiscale1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 72, "CF", item2.CodiceFiscale2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 73, "CF", item2.CodiceFiscale3);
                            // Fields 101 to 108 hold two debtor groups of four values each, fiscal
                            // code first.
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 101, "CF", item2.CodiceFiscaleDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 102, "VP", item2.SommeDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 103, "VP", item2.RitenuteDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 104, "VP", item2.NonTassateDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 105, "CF", item2.CodiceFiscaleDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 106, "VP", item2.SommeDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 107, "VP", item2.RitenuteDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 108, "VP", item2.NonTassateDebitore2);
                            // Fields 131 to 138 hold two groups of expropriation and interest
                            // amounts, each split into sums and withholdings.
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 131, "VP", item2.EsproprioSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 132, "VP", item2.EsproprioRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 133, "VP", item2.InteressiSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 134, "VP", item2.InteressiRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 135, "VP", item2.EsproprioSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 136, "VP", item2.EsproprioRitenute2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 137, "VP", item2.InteressiSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, posizionenelfile770, 1, 138, "VP", item2.InteressiRitenute2);

                            // scrivirecord is given recorddati, a member that this method never
                            // assigns, after the row header and field calls for that row.
                            scrivirecord(file770, recorddati);

                        }

                    }
                }
            }
        }

        /// <summary>
        /// Passing null makes creafile2021 build the file name from the year, the company or the
        /// group.
        /// </summary>
        public void CreaFile2021()
        {
            creafile2021(null);
        }
        /// <summary>
        /// Builds the whole file: an A record, then a B record and bridator detail records for each
        /// eligible company, then the closing records. A non-empty nomefiletemp overrides the
        /// generated name.
        /// </summary>
        private void creafile2021(string nomefiletemp)
        {
            // The start is every company in AziendeFile, copied into a new collection so later
            // filtering leaves the source alone.
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>(AziendeFile);
            // A single chosen company narrows the list to its Id, giving at most one entry.
            if (AziendaFile != null)
                listaaziende = new ObservableCollection<Aziende>(listaaziende.Where(x => x.Id == AziendaFile.Id));

            // A saved selection takes precedence over AziendaFile: the list is rebuilt from
            // AziendeFile using the selected ids. Ids with no company are skipped, and duplicate
            // ids add the same company twice.
            if (SelezioneAnagraficaFile != null)
            {
                listaaziende = new ObservableCollection<Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azi != null)
                        listaaziende.Add(azi);
                }
            }

            // Per la creazione del file viene creato un unico file telematico per gruppo di aziende
            string nomeexport = "770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();

            // nomeexport above is 770 followed by the last two digits of AnnoRedditi plus one, so
            // 2020 gives 20 + 1 and the name 77021. A two-digit result such as 2099 gives 770100.
            // The name feeds both the file name and the A record.
            int? nomeditta = null;
            if (AziendaFile != null)
                nomeditta = (int)AziendaFile.Codice;
            string descrizionegruppo = null;
            if (SelezioneAnagraficaFile != null)
                descrizionegruppo = SelezioneAnagraficaFile.Descrizione;

            // Only an empty or null nomefiletemp lets Entratel build the name; nomeditta is set
            // only for a single company, and descrizionegruppo only for a selection.
            if (string.IsNullOrEmpty(nomefiletemp))
                nomefile = Entratel.NomeFileTelematici(nomeexport, nomeditta, AnnoRedditi + 1, null, null, descrizionegruppo);
            else
                nomefile = nomefiletemp;

            // StreamWriter with only a path creates the file or overwrites an existing one, and
            // the writer stays in the file770 field for the section writers.
            file770 = new StreamWriter(nomefile);

            // The record counters go back to zero before any record is written, so each new file
            // starts its counts afresh.
            totb = 0; totd = 0; tote = 0; totf = 0; totg = 0; toth = 0; toti = 0; totj = 0; totc = 0;
            // The A record is the letter A, filler(14), nomeexport, the supplier type, the
            // supplier fiscal code padded to 16, filler(483) and eight zeros.
            StringBuilder recordteletrasmissione = new StringBuilder("A" + filler(14) + nomeexport);
            // The supplier chosen in StudioFornitore takes precedence; only when it is null is the
            // current studio written as supplier.
            if (StudioFornitore != null )
            {
                recordteletrasmissione.Append(StudioFornitore.TipoFornitore);
                recordteletrasmissione.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recordteletrasmissione.Append(StudioCorrente.TipoFornitore);
                recordteletrasmissione.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            recordteletrasmissione.Append(filler(483));
            recordteletrasmissione.Append("00000000");
            // The A record is written once, before any company, even if no company is written
            // afterwards.
            scrivirecord(file770, recordteletrasmissione);

            // Per ogni ditta dello studio
            foreach (Aziende azienda in listaaziende.OrderBy(x => x.RagionprineVane))
            {
                // Elaboro il frontespizio della ditta in questione
                Frontespizio770 frontespizio = provider.GetFrontespizio(azienda.Id, AnnoRedditi);

                // Se ha attivato qualche quadro di testata, oppure se ha dichiarazioni di trasmissione
                if ((frontespizio.swQuadroST == true ) || (frontespizio.swQuadroSV == true) || (frontespizio.swQuadroSX == true) || (frontespizio.swQuadroSY == true)
                    || (frontespizio.NonTrasmissioneQuadri != null))
                {
                    // Reaching this point needs at least one of the ST, SV, SX or SY flags to be
                    // true, or NonTrasmissioneQuadri to be set; other companies leave nothing in
                    // the file. The new StringBuilder is replaced by the out argument.
                    StringBuilder errori = new StringBuilder();
                    // A company that fails validation gets a message box listing bridator errors and
                    // writes nothing. The loop then moves on to the next company.
                    if (!provider.CanCreateFile(azienda.Id, out errori))
                    {
                        // MessageBox.Show blocks until dismissed, so several failing companies
                        // show one box after another.
                        System.Windows.MessageBox.Show(errori.ToString());
                        continue;
                    }

                    // Recupero anagrafica ditta creatrice
                    AziendaStampa aziendacreatrice = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);

                    // Recupero anagrafica azienda
                    StringaStampa = "Creazione record di testata del volume";

                    // This replaces the progress text set just above at once.
                    StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;
                    // A null fiscal code is replaced with empty on the company object itself, so
                    // the B record then starts with B and 16 spaces.
                    if (azienda.CodiceFiscale == null)
                        azienda.CodiceFiscale = string.Empty;
                    // Each text field is padded to bridator fixed width. Values longer than the width
                    // are not cut, which would shift every later field.
                    StringBuilder recordtestata = new StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                    // The constant 00000001 follows the fiscal code in every B record.
                    recordtestata.Append("00000001");
                    recordtestata.Append(filler(48));

                    // Codice fiscale titolare dello studio che sta creando il file (è il creatore)
                    recordtestata.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                    recordtestata.Append("1"); // 1 per file nuovo

                    // For a term correction or an integrative return, the earlier send identifier
                    // and progressive are written, padded to 17 and 6. Null values are set to
                    // empty on frontespizio, which gives blanks.
                    if (frontespizio.swCorrettivaTermini == true || frontespizio.swIntegrativa == true)
                    {
                        if (frontespizio.IdentificativoInvio == null)
                            frontespizio.IdentificativoInvio = string.Empty;
                        recordtestata.Append(frontespizio.IdentificativoInvio.PadRight(17));
                        if (frontespizio.ProgressivoInvio == null)
                            frontespizio.ProgressivoInvio = string.Empty;
                        recordtestata.Append(frontespizio.ProgressivoInvio.PadRight(6));
                    }
                    else
                    {
                        // Ordinary returns fill the same 23 characters with zeros.
                        recordtestata.Append("00000000000000000"); // numero identificativo invio da ripetere
                        recordtestata.Append("000000"); // progressivo invio da ripetere
                    }

                    // Dati relativi alla ditta creatrice
                    recordtestata.Append(frontespizio.swCorrettivaTermini == true ? "1" : "0"); // Correttiva termini
                    // Both flags are written as one character each from nullable bools, where null
                    // counts as 0.
                    recordtestata.Append(frontespizio.swIntegrativa == true ? "1" : "0"); //integrativa

                    // Dati anagrafici ditta
                    recordtestata.Append(provider.DatiAnagraficiAzienda2018(azienda.Id, AnnoRedditi, frontespizio.EventiEccezionali));

                    // Dati rappresentante legale
                    recordtestata.Append(provider.DatiRappresentante(azienda.Id, AnnoRedditi));

                    // Company and representative data come as ready strings from the provider and
                    // are appended before this 14-space block.
                    recordtestata.Append(string.Empty.PadRight(14));  // Filler

                    // A null TipologiaInvio defaults to 1; a value of 10 or more would write two
                    // characters and shift the rest of the record.
                    recordtestata.Append(frontespizio.TipologiaInvio == null ? "1" : frontespizio.TipologiaInvio.Value.ToString());   // Tipologia invio 0=No, 1=Fornitore, 2=Ente, 3 = Comunicazioni al sostituto

                    // Campo 235 RAPPRESENTANZA CONTRIBUENTE NON IMPRENDITORE - IN ATTESA DI DPR - Default a 0
                    recordtestata.Append("0000000000");  // 235

                    // Trasmissione quadri
                    recordtestata.Append(frontespizio.swQuadroST == true ? "1" : "0");
                    // The four quadro flags are written in ST, SV, SX, SY order, each as one
                    // character.
                    recordtestata.Append(frontespizio.swQuadroSV == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swQuadroSX == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swQuadroSY == true ? "1" : "0");

                    // Presenza sezioni SS
                    bool dichiarazioneSS = provider.EsisteSS(azienda.Id, AnnoRedditi);
                    // dichiarazioneSS is reused after the B record to decide whether J records are
                    // written.
                    if (dichiarazioneSS == true)
                        recordtestata.Append("1");
                    else
                        recordtestata.Append("0");

                    // Versione FIRMA DIGITALE
                    recordtestata.Append("0");

                    // swDipendente and swAutonomo are written as one character each, with null
                    // giving 0.
                    recordtestata.Append(frontespizio.swDipendente == true ? "1" : "0");

                    recordtestata.Append(frontespizio.swAutonomo == true ? "1" : "0");

                    // Three zero characters follow the two flags.
                    recordtestata.Append("000");

                    //Record gestioni separate
                    if (frontespizio.CodiceFiscaleAltroSoggetto == null)
                        frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
                    // Two separate-management groups follow, each a fiscal code padded to 16 and
                    // six flags; a null code is set to empty first.
                    recordtestata.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                    recordtestata.Append(frontespizio.swSostitutoGestioneSeparata1 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLD == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLA == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataCapitali == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLocazioni == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataAltre == true ? "1" : "0");

                    if (frontespizio.CodiceFiscaleAltroSoggetto2 == null)
                        frontespizio.CodiceFiscaleAltroSoggetto2 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleAltroSoggetto2.PadRight(16));
                    recordtestata.Append(frontespizio.swSostitutoGestioneSeparata2 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLD2 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLA2 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataCapitali2 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataLocazioni2 == true ? "1" : "0");
                    recordtestata.Append(frontespizio.swSeparataAltre2 == true ? "1" : "0");

                    recordtestata.Append(frontespizio.swIncaricatoGestioneSeparata == true ? "1" : "0");

                    // Dichiarazione intermediario
                    recordtestata.Append(frontespizio.NonTrasmissioneQuadri == null ? "0" : frontespizio.NonTrasmissioneQuadri.Value.ToString());
                    // NonTrasmissioneQuadri writes its value, or 0 when null, just before the
                    // declaration signature flag.
                    recordtestata.Append(frontespizio.swFirmaDichiarazione == true ? "1" : "0");
                    // Five reviewer groups follow, each a fiscal code padded to 16, a subject
                    // digit and a presence flag. For example, a null CodiceFiscaleRevisore1
                    // becomes empty and writes 16 spaces, then 0, then 0.
                    if (frontespizio.CodiceFiscaleRevisore1 == null)
                        frontespizio.CodiceFiscaleRevisore1 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                    recordtestata.Append(frontespizio.SoggettoRevisore1 == null ? "0" : frontespizio.SoggettoRevisore1.Value.ToString("0"));
                    // The presence flag is derived from the code itself, so it is 1 exactly when a
                    // reviewer fiscal code was given.
                    recordtestata.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "0" : "1");
                    if (frontespizio.CodiceFiscaleRevisore2 == null)
                        frontespizio.CodiceFiscaleRevisore2 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                    recordtestata.Append(frontespizio.SoggettoRevisore2 == null ? "0" : frontespizio.SoggettoRevisore2.Value.ToString("0"));
                    recordtestata.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "0" : "1");
                    if (frontespizio.CodiceFiscaleRevisore3 == null)
                        frontespizio.CodiceFiscaleRevisore3 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                    recordtestata.Append(frontespizio.SoggettoRevisore3 == null ? "0" : frontespizio.SoggettoRevisore3.Value.ToString("0"));
                    recordtestata.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "0" : "1");
                    if (frontespizio.CodiceFiscaleRevisore4 == null)
                        frontespizio.CodiceFiscaleRevisore4 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                    recordtestata.Append(frontespizio.SoggettoRevisore4 == null ? "0" : frontespizio.SoggettoRevisore4.Value.ToString("0"));
                    recordtestata.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "0" : "1");
                    if (frontespizio.CodiceFiscaleRevisore5 == null)
                        frontespizio.CodiceFiscaleRevisore5 = string.Empty;
                    recordtestata.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                    recordtestata.Append(frontespizio.SoggettoRevisore5 == null ? "0" : frontespizio.SoggettoRevisore5.Value.ToString("0"));
                    recordtestata.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "0" : "1");
                    recordtestata.Append(frontespizio.swAttestazione == true ? "1" : "0");
                    // 123 spaces close the reviewer part before the blocks that are always blank.
                    recordtestata.Append(string.Empty.PadRight(123));

                    // Impegno alla presentazione telematica
                    recordtestata.Append(string.Empty.PadRight(24)); // Protocollo telematico
                    recordtestata.Append(string.Empty.PadRight(20)); // Codice univoco federa

                    recordtestata.Append(string.Empty.PadRight(40)); // Filler

                    // Visti di conformità infrannuali
                    recordtestata.Append("00");  // Natura soggetto
                    // The blank blocks that follow keep their fixed widths; only the labelled ones
                    // carry a comment.
                    recordtestata.Append(string.Empty.PadRight(4));
                    recordtestata.Append(string.Empty.PadRight(5));
                    recordtestata.Append(string.Empty.PadRight(15));
                    recordtestata.Append(string.Empty.PadRight(35));  // Cognome
                    recordtestata.Append(string.Empty.PadRight(10));  // Nome
                    recordtestata.Append(string.Empty.PadRight(35));  // Comune
                    recordtestata.Append(string.Empty.PadRight(24));  // Provincia
                    recordtestata.Append(string.Empty.PadRight(3));   // CAP
                    recordtestata.Append(string.Empty.PadRight(83));  // Filler

                    // Impegno alla presentazione telematica CAF/PROFESSIONISTA
                    // Dati soggetto che ha predisposto la dichiarazione
                    recordtestata.Append(frontespizio.swAvvisoIntermediario == true ? "11" : "00"); // Avviso presenza intermediario
                    recordtestata.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));     // Codice fiscale intermediario

                    // Verifico che sia indicata la ditta alla quale recuperare la partita iva ed il CAF
                    string cafpartitaiva = string.Empty;
                    // Without IdCaf, GetDatiCaf is not called, cafpartitaiva stays empty and the
                    // blank CAF branch below is taken.
                    string caffigli = "00000";
                    if (frontespizio.IdCaf != null)
                        provider.GetDatiCaf(frontespizio.IdCaf.Value, out cafpartitaiva, out caffigli);

                    // These five spaces fill a fixed slot; neither CAF value from the provider is
                    // written here.
                    recordtestata.Append(string.Empty.PadRight(5)); // Filler

                    // A null commitment writes 0, and a null date writes eight zeros; otherwise 5
                    // March 2021 becomes 05032021.
                    recordtestata.Append(frontespizio.ImpegnoATrasmettere == null ? "0" : frontespizio.ImpegnoATrasmettere.Value.ToString()); // IMPEGNO A TRASMETTERE
                    recordtestata.Append(frontespizio.DataImpegno == null ? "00000000" : frontespizio.DataImpegno.Value.ToString("ddMMyyyy")); // DATA IMPEGNO
                    recordtestata.Append(frontespizio.swFirmaIntermediario == true ? "1" : "0"); // FIRMA
                    bool idcaforiginato = false;

                    // The CAF identifier takes 27 characters: a 16-character value goes into the
                    // fiscal code slot followed by 11 zeros, while any other length goes after 16
                    // spaces and is padded to 11.
                    if (string.IsNullOrEmpty(cafpartitaiva))
                    {
                        recordtestata.Append(string.Empty.PadRight(16));      // Codice fiscale Caf
                        recordtestata.Append("00000000000");      // Codice fiscale Caf
                    }
                    else
                    {
                        // For example, an 11-digit VAT number writes 16 spaces followed by the
                        // number.
                        if (cafpartitaiva.Length == 16)
                            recordtestata.Append(cafpartitaiva.PadRight(16) + "00000000000");      // Codice fiscale Caf
                        else
                            recordtestata.Append(string.Empty.PadRight(16) + cafpartitaiva.PadRight(11));
                        idcaforiginato = true;
                    }

                    // A null professional fiscal code is set to empty and written as 16 spaces.
                    if (frontespizio.CodiceFiscaleProfessionistaVisto == null)
                        frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                    else
                        idcaforiginato = true;
                    recordtestata.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));  // Cod. Fiscale del professionista intermediario
                    // The B record ends with the CAF signature flag.
                    recordtestata.Append(frontespizio.swFirmaCaf == true ? "1" : "0");  // Firma

                    // The B record is written before any section record of the same company, so
                    // section records follow their header.
                    scrivirecord(file770, recordtestata);

                    // Se ha selezionato il quadro SV,ST oppure SX stampo i record di tipo d ed h
                    if ((frontespizio.swQuadroSV == true) || (frontespizio.swQuadroST == true) || (frontespizio.swQuadroSX == true))
                    {
                        // Stampo il quadro D-H-I solo se ho richiesto di stamparle
                        StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane;
                        // cfpercipiente is cleared before each section writer, so no percipient
                        // carries over from a previous section or company.
                        cfpercipiente = string.Empty;
                        // EventiEccezionali from the front page is passed to the D writer, which
                        // receives the same StreamWriter.
                        FileTelematicoRigoD2021(azienda, file770, frontespizio.EventiEccezionali);
                    }

                    // Quadro SY, solo se richiesto
                    if (frontespizio.swQuadroSY == true)
                    {
                        StringaStampa = "Creazione record di tipo I del volume " + azienda.RagionprineVane;
                        cfpercipiente = string.Empty;
                        // SY records are written only when the SY flag is true, independently of
                        // ST, SV and SX.
                        FileTelematicoSY2021(azienda, file770);
                    }

                    // Gestione sezioni SS, solo se richiesto
                    if (dichiarazioneSS == true)
                    {
                        StringaStampa = "Creazione record di tipo J del volume " + azienda.RagionprineVane;
                        cfpercipiente = string.Empty;
                        // J records are written only when the provider reported SS data for this
                        // company.
                        FileTelematicoSS2021(azienda, file770);
                    }
                    // Flushing after each company pushes its records to disk before the next
                    // company is handled.
                    file770.Flush();
                }
            }

            // Chiudi file
            ChiudiFileTelematico2021(file770);
            // The closing records are written after every company, then the writer is flushed and
            // closed, which frees the file.
            file770.Flush();
            file770.Close();

        }
    }
}
