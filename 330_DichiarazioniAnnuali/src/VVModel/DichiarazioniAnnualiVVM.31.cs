using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using Bonifica_droplet.DataAccess;
using DatiTrasmissioneF24;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneFiscale;
using Libreria;
using Libreria.DataAccess;
using Libreria.GestioneTabelle;
using Libreria.Gradazioni_Background;
using PersonalizzazioniCliente;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes the records of one company's certifications onto a writer the caller has already
        /// opened. Headers are processed in ascending Progressivo order. Each included header
        /// produces one D record and, unless suppressed, one H record per detail row. When idla is
        /// null every header is included. Otherwise only headers whose Id appears as an IdTestata
        /// in idla are included.
        /// </summary>
        private void FileTelematicoCULA2020(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            // These empty collections are replaced by the out arguments of GetDatiStampaLA, so
            // their initial contents are never read.
            ObservableCollection<Latestata770> datila = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> datilad = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out datila, out datilad);
            ObservableCollection<int?> idLaLista_da_eliminare = new ObservableCollection<int?>(datilad.Select(x => x.IdEstinto).Distinct());
            // Fetched once per company and used as the offset for every header's progressive. The
            // numbering therefore continues after the last one already assigned for this company
            // and year.
            int ultimold = provider.getUltimoLD(azienda.Id, annoredditi);

            // Ordering by Progressivo makes the records come out with increasing prog values,
            // because prog is a constant offset plus Progressivo.
            foreach (Latestata770 item in datila.OrderBy(x => x.Progressivo))
            {
                // This filter applies only with a selection list. It also guarantees that the
                // FirstOrDefault lookup inside the next if-branch finds a match, so infola is not
                // null there.
                if (idla != null && idla.FirstOrDefault(x => x.IdTestata == item.Id) == null)
                    continue;
                // Worked example: with ultimold 5 and a header Progressivo of 3, the D record and
                // all its H records use prog 8.
                int prog = ultimold + item.Progressivo;
                // The recipient's data is loaded per header. The company's data is reloaded on
                // each pass even though azienda.Id and AnnoRedditi do not change inside the loop.
                PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                AziendaStampa soggettoerogante = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                // With a selection list and a correction type other than "R", the recipient's
                // categories come from the selected certification and bridator Entratel progressive is
                // passed on. Otherwise they come from the header itself and no progressive is
                // passed.
                if (idla != null && TipoRettificaCU.Codice != "R")
                {
                    // infola was matched on IdTestata == item.Id, so infola.IdTestata equals
                    // item.Id. The two branches pass the same id to GetCategorieParticolari and
                    // differ only in the final argument.
                    InfoCud infola = idla.FirstOrDefault(x => x.IdTestata == item.Id);
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(infola.IdTestata);
                    // prog is passed in two argument positions of the D-record writer, and the
                    // selected entry's ProgressivoEntratel is passed as the last one.
                    FileTelematicoCURigoD2018(azienda, percipiente, null, prog, soggettoerogante, prog, datafirmasostituto, infola.ProgressivoEntratel);
                }
                else
                {
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(item.Id);
                    FileTelematicoCURigoD2018(azienda, percipiente, null, prog, soggettoerogante, prog, datafirmasostituto, null);
                }
                // H records are skipped only when a selection list is given and the correction
                // type code is "A". In that case only the D record is written for the header.
                // TipoRettificaCU is read only when idla is not null, because of short-circuit
                // evaluation.
                if (idla == null || TipoRettificaCU.Codice != "A")
                {
                    // Detail rows belonging to this header are written in ascending Rigo order. A
                    // header with no detail rows produces no H record at all.
                    foreach (Ladettaglio770 dettaglio in datilad.Where(x => x.IdTestata == item.Id).OrderBy(x => x.Rigo))
                    {
                        StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                        // intestarigocu receives the record type, the company's fiscal code, the
                        // detail's Rigo and prog before the field calls for this detail are made.
                        intestarigocu("H", azienda.CodiceFiscale, dettaglio.Rigo, prog);
                        // Each call passes the same prefix, company fiscal code, prog and module
                        // number 1, then a field number, a type code and the detail value. The
                        // field numbers rise but skip values, for example 22 to 28, 31, 40 and 43
                        // to 51, so no value is passed for those numbers here.
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 1, "AN", dettaglio.Causale);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 2, "DA", dettaglio.Anno);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 3, "CB", dettaglio.swAnticipazione);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 4, "VP", dettaglio.AmmontareLordo);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 5, "VP", dettaglio.SommeNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 6, "VP", dettaglio.Codice);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 7, "VP", dettaglio.AltreNonSoggette);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 8, "VP", dettaglio.Imponibile);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 9, "VP", dettaglio.RitenuteAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 10, "VP", dettaglio.RitenuteImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 11, "VP", dettaglio.RitenuteSospese);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 12, "VP", dettaglio.AddizionaleRegionaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 13, "VP", dettaglio.AddizionaleRegionaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 14, "VP", dettaglio.AddizionaleRegionaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 15, "VP", dettaglio.AddizionaleComunaleAcconto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 16, "VP", dettaglio.AddizionaleComunaleImposta);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 17, "VP", dettaglio.AddizionaleComunaleSospesa);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 18, "VP", dettaglio.ImponibileAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 19, "VP", dettaglio.RitenuteAnniPrecedenti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 20, "VP", dettaglio.SpeseRimborsate);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 21, "VP", dettaglio.RitenuteRimborsate);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 29, "CN", dettaglio.CodiceFiscaleEnte);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 30, "AN", dettaglio.DenominazioneEnte);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 32, "AN", dettaglio.CodiceAzienda);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 33, "AN", dettaglio.Categoria);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 34, "VN", dettaglio.ContributiPrevidenzialiSoggetto);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 35, "VN", dettaglio.ContributiPrevidenzialiPercipiente);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 36, "CB", dettaglio.swAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 37, "VN", dettaglio.ImportoAltriContributi);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 38, "VN", dettaglio.ContributiDovuti);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 39, "VN", dettaglio.ContributiVersati);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 41, "VP", dettaglio.SommePreFallimento);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 42, "VP", dettaglio.SommeCuratore);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 52, "CF", dettaglio.CodiceFiscaleAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 53, "VP", dettaglio.ImponibileAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 54, "VP", dettaglio.RitenuteAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 55, "VP", dettaglio.RitenuteImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 56, "VP", dettaglio.RitenuteSospeseAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 57, "VP", dettaglio.AddizionaleRegionaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 58, "VP", dettaglio.AddizionaleRegionaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 59, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 60, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 61, "VP", dettaglio.AddizionaleComunaleImpostaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 62, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 71, "CF", dettaglio.CodiceFiscale1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 72, "CF", dettaglio.CodiceFiscale2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 73, "CF", dettaglio.CodiceFiscale3);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 101, "CF", dettaglio.CodiceFiscaleDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 102, "VP", dettaglio.SommeDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 103, "VP", dettaglio.RitenuteDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 104, "VP", dettaglio.NonTassateDebitore1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 105, "CF", dettaglio.CodiceFiscaleDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 106, "VP", dettaglio.SommeDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 107, "VP", dettaglio.RitenuteDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 108, "VP", dettaglio.NonTassateDebitore2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 131, "VP", dettaglio.EsproprioSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 132, "VP", dettaglio.EsproprioRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 133, "VP", dettaglio.InteressiSomme1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 134, "VP", dettaglio.InteressiRitenute1);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 135, "VP", dettaglio.EsproprioSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 136, "VP", dettaglio.EsproprioRitenute2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 137, "VP", dettaglio.InteressiSomme2);
                        infofloppy("AU", azienda.CodiceFiscale, prog, 1, 138, "VP", dettaglio.InteressiRitenute2);

                        // This writes the class-level recorddati, not a local variable, to file770
                        // once per detail row, after all field calls for that row.
                        scrivirecord(file770, recorddati);
                    }
                }
            }
        }

        /// <summary>
        /// Builds the whole output file for the year in AnnoRedditi. Companies that do not qualify,
        /// or fail the provider's pre-check, are skipped, and the loop goes on with the rest.
        /// </summary>
        public void CreaFile2020()
        {
            // Starts from every company in AziendeFile.
            ObservableCollection<Aziende> listaelaborazioni = new ObservableCollection<Aziende>(AziendeFile);
            // A single chosen company narrows the list to that one id.
            if (AziendaFile != null)
                listaelaborazioni = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(listaelaborazioni.Where(x => x.Id == AziendaFile.Id));
            // A saved selection overrides both earlier choices. Its ids are looked up in
            // AziendeFile, and ids not found there are skipped silently. An id repeated in the
            // selection is added once per occurrence.
            if (SelezioneAnagraficaFile != null)
            {
                listaelaborazioni = new ObservableCollection<Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende az = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (az != null)
                        listaelaborazioni.Add(az);
                }
            }
            // Worked example: AnnoRedditi 2019 gives "2019".Substring(2) = "19", then 19 + 1 = 20,
            // so the identifier is "77020". A year of fewer than three digits would make Substring
            // throw.
            string identificativotelematico = "770";
            int x = AnnoRedditi;
            x = int.Parse(x.ToString().Substring(2)) + 1;
            identificativotelematico += x.ToString();
            int? codiceazienda = null;
            // The company code and the selection description are only passed along to build the
            // file name. Each stays null when its filter is not in use.
            if (AziendaFile != null)
                codiceazienda = AziendaFile.Codice;
            string descrizione = null;
            if (SelezioneAnagraficaFile != null)
                descrizione = SelezioneAnagraficaFile.Descrizione;
            // The file name is built from the identifier, the optional company code, the following
            // year (AnnoRedditi + 1) and the optional selection description.
            nomefile = Entratel.NomeFileTelematici(identificativotelematico, codiceazienda, AnnoRedditi + 1, null, null, descrizione);
            // The writer is stored in the class field file770, which the record writers and the
            // closing routine use. The StreamWriter(path) constructor overwrites an existing file
            // of the same name.
            file770 = new StreamWriter(nomefile);
            // The class-level record counters are zeroed before any record is written, so a second
            // run in the same instance does not carry over the previous file's counts.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // The A record holds "A", 14 filler characters, the fixed "77020", the supplier type
            // and the supplier's fiscal code padded to 16, then 483 filler characters and eight
            // zeros. Note that "77020" here is a literal and is not derived from
            // identificativotelematico.
            StringBuilder rigoA = new StringBuilder("A" + filler(14) + "77020");
            // StudioFornitore takes precedence when set. Otherwise the current studio's data is
            // used. PadRight pads shorter codes but does not cut longer ones.
            if (StudioFornitore != null)
            {
                rigoA.Append(StudioFornitore.TipoFornitore);
                rigoA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                rigoA.Append(StudioCorrente.TipoFornitore);
                rigoA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            rigoA.Append(filler(483));
            rigoA.Append("00000000");
            scrivirecord(file770, rigoA);
            // Companies are processed in alphabetical order of RagionprineVane, whatever order the
            // selection produced.
            foreach (Aziende azienda in listaelaborazioni.OrderBy(x => x.RagionprineVane))
            {
                Frontespizio770 frontespizio = provider.GetFrontespizio(azienda.Id, AnnoRedditi);
                // A company is handled only if at least one of the ST, SV, SX or SY flags is true,
                // or NonTrasmissioneQuadri has a value. Other companies get no records and no
                // flush.
                if (frontespizio.swQuadroST.GetValueOrDefault() || frontespizio.swQuadroSV.GetValueOrDefault() || frontespizio.swQuadroSX.GetValueOrDefault() || frontespizio.swQuadroSY.GetValueOrDefault() || frontespizio.NonTrasmissioneQuadri.HasValue)
                {
                    StringBuilder sberr = new StringBuilder("");
                    // When the pre-check fails, its messages are shown in a message box and the
                    // company gets no records. The file is still flushed and the loop moves on.
                    if (!provider.CanCreateFile(azienda.Id, out sberr))
                    {
                        MessageBox.Show(sberr.ToString());
                    }
                    else
                    {
                        AziendaStampa soggettoerogante = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                        StringaStampa = "Creazione record di testata del volume";
                        StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;
                        // Null fields are replaced with empty strings before PadRight so the
                        // fixed-width layout keeps bridator length. The replacement is written back
                        // onto the entity objects, not onto a copy.
                        if (azienda.CodiceFiscale == null)
                            azienda.CodiceFiscale = string.Empty;
                        // The B record begins with "B", the company fiscal code padded to 16, the
                        // constant "00000001", 48 filler characters,
                        // InfoGlobali.CodiceFiscaleZENRELOR padded to 16 and "1".
                        StringBuilder recorddati = new StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                        recorddati.Append("00000001");
                        recorddati.Append(filler(48));
                        recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                        recorddati.Append("1");
                        // For a corrective or supplementary return, the previous submission's
                        // identifier (17) and progressive (6) are written. Otherwise the same 23
                        // positions are filled with zeros, so the record length is the same on
                        // both paths.
                        if (frontespizio.swCorrettivaTermini.GetValueOrDefault() || frontespizio.swIntegrativa.GetValueOrDefault())
                        {
                            if (frontespizio.IdentificativoInvio == null)
                                frontespizio.IdentificativoInvio = string.Empty;
                            recorddati.Append(frontespizio.IdentificativoInvio.PadRight(17));
                            if (frontespizio.ProgressivoInvio == null)
                                frontespizio.ProgressivoInvio = string.Empty;
                            recorddati.Append(frontespizio.ProgressivoInvio.PadRight(6));
                        }
                        else
                        {
                            recorddati.Append("00000000000000000");
                            recorddati.Append("000000");
                        }
                        recorddati.Append(frontespizio.swCorrettivaTermini.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swIntegrativa.GetValueOrDefault() ? "1" : "0");
                        // The company's registry block and the representative block are built by
                        // the provider and appended as ready-made strings. EventiEccezionali is
                        // passed to the first of them.
                        recorddati.Append(provider.DatiAnagraficiAzienda2018(azienda.Id, AnnoRedditi, frontespizio.EventiEccezionali));
                        recorddati.Append(provider.DatiRappresentante(azienda.Id, AnnoRedditi));
                        recorddati.Append(String.Empty.PadRight(14));
                        // A missing TipologiaInvio is written as "1". A present value is written
                        // with its plain ToString.
                        recorddati.Append(!frontespizio.TipologiaInvio.HasValue ? "1" : frontespizio.TipologiaInvio.Value.ToString());
                        recorddati.Append("0000000000");
                        recorddati.Append(frontespizio.swQuadroST.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swQuadroSV.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swQuadroSX.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swQuadroSY.GetValueOrDefault() ? "1" : "0");
                        // Evaluated once and reused. It sets the flag written here and later
                        // decides whether the J section is produced, so the flag and the section
                        // always agree.
                        bool esisteSS = provider.EsisteSS(azienda.Id, AnnoRedditi);
                        if (esisteSS)
                            recorddati.Append("1");
                        else
                            recorddati.Append("0");
                        recorddati.Append("0");
                        recorddati.Append(frontespizio.swDipendente.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swAutonomo.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append("000");
                        // Each of the two other-subject blocks is a 16-character fiscal code
                        // followed by six one-character flags, and the second block has the same
                        // layout as the first.
                        if (frontespizio.CodiceFiscaleAltroSoggetto == null)
                            frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
                        recorddati.Append(frontespizio.swSostitutoGestioneSeparata1.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLD.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLA.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataCapitali.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLocazioni.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataAltre.GetValueOrDefault() ? "1" : "0");
                        if (frontespizio.CodiceFiscaleAltroSoggetto2 == null)
                            frontespizio.CodiceFiscaleAltroSoggetto2 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleAltroSoggetto2.PadRight(16));
                        recorddati.Append(frontespizio.swSostitutoGestioneSeparata2.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLD2.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLA2.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataCapitali2.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataLocazioni2.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(frontespizio.swSeparataAltre2.GetValueOrDefault() ? "1" : "0");
                        // The last flag is followed by NonTrasmissioneQuadri written with plain
                        // ToString, defaulting to "0", and then the return-signature flag.
                        recorddati.Append(frontespizio.swIncaricatoGestioneSeparata.GetValueOrDefault() ? "1" : "0");
                        recorddati.Append(!frontespizio.NonTrasmissioneQuadri.HasValue ? "0" : frontespizio.NonTrasmissioneQuadri.Value.ToString());
                        recorddati.Append(frontespizio.swFirmaDichiarazione.GetValueOrDefault() ? "1" : "0");
                        // Each of the five auditor blocks is a 16-character fiscal code, a subject
                        // digit (default "0") and a presence flag. The flag is "1" whenever the
                        // code is non-empty, so a code made of spaces still counts as present.
                        if (frontespizio.CodiceFiscaleRevisore1 == null)
                            frontespizio.CodiceFiscaleRevisore1 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
                        recorddati.Append(frontespizio.SoggettoRevisore1.HasValue ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
                        recorddati.Append(!String.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "1" : "0");
                        if (frontespizio.CodiceFiscaleRevisore2 == null)
                            frontespizio.CodiceFiscaleRevisore2 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
                        recorddati.Append(frontespizio.SoggettoRevisore2.HasValue ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
                        recorddati.Append(!String.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "1" : "0");
                        if (frontespizio.CodiceFiscaleRevisore3 == null)
                            frontespizio.CodiceFiscaleRevisore3 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
                        recorddati.Append(frontespizio.SoggettoRevisore3.HasValue ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
                        recorddati.Append(!String.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "1" : "0");
                        if (frontespizio.CodiceFiscaleRevisore4 == null)
                            frontespizio.CodiceFiscaleRevisore4 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
                        recorddati.Append(frontespizio.SoggettoRevisore4.HasValue ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
                        recorddati.Append(!String.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "1" : "0");
                        if (frontespizio.CodiceFiscaleRevisore5 == null)
                            frontespizio.CodiceFiscaleRevisore5 = string.Empty;
                        recorddati.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
                        recorddati.Append(frontespizio.SoggettoRevisore5.HasValue ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
                        recorddati.Append(!String.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "1" : "0");
                        recorddati.Append(frontespizio.swAttestazione.GetValueOrDefault() ? "1" : "0");
                        // Blank fields of fixed widths are kept in place, with a "00" between
                        // them, to preserve the positions of the intermediary section that
                        // follows.
                        recorddati.Append(String.Empty.PadRight(123));
                        recorddati.Append(String.Empty.PadRight(24));
                        recorddati.Append(String.Empty.PadRight(20));
                        recorddati.Append(String.Empty.PadRight(40));
                        recorddati.Append("00");
                        recorddati.Append(String.Empty.PadRight(4));
                        recorddati.Append(String.Empty.PadRight(5));
                        recorddati.Append(String.Empty.PadRight(15));
                        recorddati.Append(String.Empty.PadRight(35));
                        recorddati.Append(String.Empty.PadRight(10));
                        recorddati.Append(String.Empty.PadRight(35));
                        recorddati.Append(String.Empty.PadRight(24));
                        recorddati.Append(String.Empty.PadRight(3));
                        recorddati.Append(String.Empty.PadRight(83));
                        // One flag value is written as two characters, "11" or "00".
                        recorddati.Append(frontespizio.swAvvisoIntermediario.GetValueOrDefault() ? "11" : "00");
                        recorddati.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
                        // The CAF number stays empty unless IdCaf has a value, and in that case
                        // the provider fills it.
                        string numiscrcc = string.Empty;
                        string progiscrcc = "00000";
                        if (frontespizio.IdCaf.HasValue)
                            provider.GetDatiCaf(frontespizio.IdCaf.Value, out numiscrcc, out progiscrcc);
                        recorddati.Append(String.Empty.PadRight(5));
                        recorddati.Append(frontespizio.ImpegnoATrasmettere.HasValue ? frontespizio.ImpegnoATrasmettere.Value.ToString() : "0");
                        // Worked example: a commitment dated 5 March 2020 is written as
                        // "05032020". With no date, eight zeros are written.
                        recorddati.Append(frontespizio.DataImpegno.HasValue ? frontespizio.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
                        recorddati.Append(frontespizio.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");
                        bool haperchi = false;
                        // The CAF number goes into one of two slots. An empty number gives 16
                        // spaces plus 11 zeros. A 16-character number fills the first slot and 11
                        // zeros follow. Any other length leaves 16 spaces and is padded to 11 in
                        // the second slot.
                        if (String.IsNullOrEmpty(numiscrcc))
                        {
                            recorddati.Append(String.Empty.PadRight(16));
                            recorddati.Append("00000000000");
                        }
                        else
                        {
                            if (numiscrcc.Length == 16)
                                recorddati.Append(numiscrcc.PadRight(16) + "00000000000");
                            else
                                recorddati.Append(String.Empty.PadRight(16) + numiscrcc.PadRight(11));
                            haperchi = true;
                        }
                        if (frontespizio.CodiceFiscaleProfessionistaVisto == null)
                            frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
                        else
                            haperchi = true;
                        // The visa professional's fiscal code is padded to 16. The record then
                        // ends with the CAF signature flag.
                        recorddati.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
                        recorddati.Append(frontespizio.swFirmaCaf.GetValueOrDefault() ? "1" : "0");
                        scrivirecord(file770, recorddati);
                        // The D section is written when any of ST, SV or SX is set. The SY flag
                        // alone does not trigger it.
                        if (frontespizio.swQuadroSV.GetValueOrDefault() || frontespizio.swQuadroST.GetValueOrDefault() || frontespizio.swQuadroSX.GetValueOrDefault())
                        {
                            StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane;
                            // The class-level cfpercipiente is cleared before each section writer
                            // is called.
                            cfpercipiente = string.Empty;
                            FileTelematicoRigoD2020(azienda, file770, frontespizio.EventiEccezionali);
                        }
                        if (frontespizio.swQuadroSY.GetValueOrDefault())
                        {
                            StringaStampa = "Creazione record di tipo I del volume " + azienda.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoSY2020(azienda, file770);
                        }
                        if (esisteSS)
                        {
                            StringaStampa = "Creazione record di tipo J del volume " + azienda.RagionprineVane;
                            cfpercipiente = string.Empty;
                            FileTelematicoSS2020(azienda, file770);
                        }
                    }
                    // The writer is flushed once per qualifying company, whether or not its
                    // pre-check passed.
                    file770.Flush();
                }
            }
            // The closing routine runs after all companies. It uses the writer still open at this
            // point, and only then is the writer flushed and closed.
            ChiudiFileTelematico2020(file770);
            file770.Flush();
            file770.Close();
        }
    }
}
