using System.IO;
using DichiarazioniAnnuali.Views;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Views;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;
using DichiarazioniAnnuali.Model;
using System.Data;
using DichiarazioniAnnuali.DataAccess;
using Libreria.CRC;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Methods

        /// <summary>
        /// Writes the LA records of one company to the given writer. Headers are visited in
        /// Progressivo order. When idla is null every header is written; otherwise only headers
        /// whose Id appears as an IdTestata in idla are written. For each written header a D record
        /// comes first, then its H records unless a correction of type A skips them.
        /// </summary>
        private void FileTelematicoCULA2024(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {
            // These starting instances are replaced by the out arguments of GetDatiStampaLA on the
            // next line.
            ObservableCollection<Latestata770> listatestata = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> listadettaglio = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out listatestata, out listadettaglio);
            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(listadettaglio.Select(x => x.IdEstinto).Distinct());
            // The last LD number already used by the company for the year. LA numbers are placed
            // after it, so the two sequences do not overlap.
            int ultimold = provider.getUltimoLD(azienda.Id, annoredditi);

            foreach (Latestata770 temp in listatestata.OrderBy(x => x.Progressivo))
            {
                // A null idla means no filter. Otherwise the header must match an entry of idla by
                // IdTestata, or it is skipped entirely with no D and no H records.
                if (idla == null || idla.FirstOrDefault(x => x.IdTestata == temp.Id) != null)
                {
                    // Example: ultimold 12 and Progressivo 3 give 15. The same number identifies
                    // the D record and is passed again to every H field call below, which ties the
                    // H records to their D record.
                    int idfis770 = ultimold + temp.Progressivo;
                    // Percipient and company data are read for the income year. The company data
                    // is only handed to the D record writer.
                    PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(temp.IdAnagrafica, AnnoRedditi);
                    AziendaStampa azi = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // With an idla list and a correction code other than R, the D record receives
                    // the Entratel progressive number of the matching InfoCud entry; otherwise
                    // null is passed. When idla is null, the && stops early and TipoRettificaCU is
                    // never read.
                    if (idla != null && TipoRettificaCU.Codice != "R")
                    {
                        // Cannot be null here, since the outer test already found an entry with
                        // this IdTestata. Its IdTestata equals temp.Id, so both branches load the
                        // same special categories.
                        InfoCud idlatemp = idla.FirstOrDefault(x => x.IdTestata == temp.Id);
                        percipiente.CategorieParticolari = provider.GetCategorieParticolari(idlatemp.IdTestata);
                        FileTelematicoCURigoD2018(azienda, percipiente, null, idfis770, azi, idfis770, datafirmasostituto, idlatemp.ProgressivoEntratel);
                    }
                    else
                    {
                        percipiente.CategorieParticolari = provider.GetCategorieParticolari(temp.Id);
                        FileTelematicoCURigoD2018(azienda, percipiente, null, idfis770, azi, idfis770, datafirmasostituto, null);
                    }

                    // H records are left out only when an idla list is given and the correction
                    // code is A. In that case the header gets its D record alone.
                    if (idla == null || TipoRettificaCU.Codice != "A")
                    {
                        // Only this header's detail rows are taken, in Rigo order, and each
                        // becomes one H record. A header with no detail rows produces just the D
                        // record.
                        foreach (Ladettaglio770 dettaglio in listadettaglio.Where(x => x.IdTestata == temp.Id).OrderBy(x => x.Rigo))
                        {
                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                            // The H record header must be set up before bridator fields, because each
                            // infofloppy call below adds to the current record. scrivirecord then
                            // writes it out.
                            intestarigocu("H", azienda.CodiceFiscale, dettaglio.Rigo, idfis770, null, null);
                            // Each call adds one field to the current H record: section "AU", form
                            // 1, the field number, a type code (AN, DA, CB, VP, CN, CF or VN) and
                            // the value. Field numbers not listed here, such as 23 to 28 or 31,
                            // are never written.
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 1, "AN", dettaglio.Causale);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 2, "DA", dettaglio.Anno);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 3, "CB", dettaglio.swAnticipazione);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 4, "VP", dettaglio.AmmontareLordo);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 5, "VP", dettaglio.SommeNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 6, "VP", dettaglio.Codice);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 7, "VP", dettaglio.AltreNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 8, "VP", dettaglio.Imponibile);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 9, "VP", dettaglio.RitenuteAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 10, "VP", dettaglio.RitenuteImposta);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 11, "VP", dettaglio.RitenuteSospese);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 12, "VP", dettaglio.AddizionaleRegionaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 13, "VP", dettaglio.AddizionaleRegionaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 14, "VP", dettaglio.AddizionaleRegionaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 15, "VP", dettaglio.AddizionaleComunaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 16, "VP", dettaglio.AddizionaleComunaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 17, "VP", dettaglio.AddizionaleComunaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 18, "VP", dettaglio.ImponibileAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 19, "VP", dettaglio.RitenuteAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 20, "VP", dettaglio.SpeseRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 21, "VP", dettaglio.RitenuteRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 22, "VP", dettaglio.SommeRestituite);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 29, "CN", dettaglio.CodiceFiscaleEnte);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 30, "AN", dettaglio.DenominazioneEnte);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 32, "AN", dettaglio.CodiceAzienda);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 33, "AN", dettaglio.Categoria);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 34, "VN", dettaglio.ContributiPrevidenzialiSoggetto);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 35, "VN", dettaglio.ContributiPrevidenzialiPercipiente);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 36, "CB", dettaglio.swAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 37, "VN", dettaglio.ImportoAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 38, "VN", dettaglio.ContributiDovuti);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 39, "VN", dettaglio.ContributiVersati);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 41, "VP", dettaglio.SommePreFallimento);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 42, "VP", dettaglio.SommeCuratore);
                            // Fields 52 to 62 repeat the taxable amount, withholdings and regional
                            // and municipal surcharges for the party whose code is in
                            // CodiceFiscaleAltro.
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 52, "CF", dettaglio.CodiceFiscaleAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 53, "VP", dettaglio.ImponibileAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 54, "VP", dettaglio.RitenuteAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 55, "VP", dettaglio.RitenuteImpostaAltro);
                            // Two debtor blocks of four fields each follow, 101 to 104 and 105 to
                            // 108, each made of a fiscal code, amounts, withholdings and untaxed
                            // amounts.
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 56, "VP", dettaglio.RitenuteSospeseAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 57, "VP", dettaglio.AddizionaleRegionaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 58, "VP", dettaglio.AddizionaleRegionaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 59, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 60, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 61, "VP", dettaglio.AddizionaleComunaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 62, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 71, "CF", dettaglio.CodiceFiscale1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 72, "CF", dettaglio.CodiceFiscale2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 73, "CF", dettaglio.CodiceFiscale3);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 101, "CF", dettaglio.CodiceFiscaleDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 102, "VP", dettaglio.SommeDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 103, "VP", dettaglio.RitenuteDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 104, "VP", dettaglio.NonTassateDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 105, "CF", dettaglio.CodiceFiscaleDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 106, "VP", dettaglio.SommeDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 107, "VP", dettaglio.RitenuteDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 108, "VP", dettaglio.NonTassateDebitore2);
                            // Fields 131 to 138 are two groups of four: expropriation amounts and
                            // withholdings, then interest amounts and withholdings.
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 131, "VP", dettaglio.EsproprioSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 132, "VP", dettaglio.EsproprioRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 133, "VP", dettaglio.InteressiSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 134, "VP", dettaglio.InteressiRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 135, "VP", dettaglio.EsproprioSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 136, "VP", dettaglio.EsproprioRitenute2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 137, "VP", dettaglio.InteressiSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, idfis770, 1, 138, "VP", dettaglio.InteressiRitenute2);
                            // Each detail row ends as bridator own record, written after all of bridator
                            // fields have been added.
                            scrivirecord(file770, recorddati);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Public entry point that builds the file under a generated name. Passing null makes
        /// creafile2024 ask Entratel.NomeFileTelematici for the name.
        /// </summary>
        public void CreaFile2024()
        {
            creafile2024(null);
        }

        /// <summary>
        /// Writes the whole 770 file: the A record, the company records and the closing records. A
        /// null or empty nomefiletemp makes the method generate the file name; any other value is
        /// used as the path as it stands.
        /// </summary>
        private void creafile2024(string nomefiletemp)
        {
            // Starts from a copy of every company in AziendeFile, so the filters below never
            // change the source list.
            ObservableCollection<GestioneAnagrafica.Model.Aziende> aziende =
                new ObservableCollection<GestioneAnagrafica.Model.Aziende>(AziendeFile);
            // A single chosen company narrows the list to that Id. If AziendeFile does not contain
            // it, the list ends up empty and only the A and closing records are written.
            if (AziendaFile != null)
                aziende = new ObservableCollection<GestioneAnagrafica.Model.Aziende>(aziende.Where(x => x.Id == AziendaFile.Id));
            // A saved selection replaces the list completely, overriding the single-company
            // filter. Ids are taken in selection order, ids missing from AziendeFile are skipped,
            // and an id listed twice adds its company twice.
            if (SelezioneAnagraficaFile != null)
            {
                aziende = new ObservableCollection<GestioneAnagrafica.Model.Aziende>();
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    GestioneAnagrafica.Model.Aziende azienda =
                        AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (azienda != null) aziende.Add(azienda);
                }
            }

            string prefisso770 = "770";
            int anno770temp = AnnoRedditi;
            // Keeps the last two digits of the income year and adds one. Example: AnnoRedditi 2023
            // gives "23", then 24, so inizio770 becomes "77024".
            anno770temp = int.Parse(anno770temp.ToString().Substring(2)) + 1;
            string inizio770 = prefisso770 + anno770temp.ToString();
            // Null unless one company was chosen. The generated file name then has no company
            // code.
            int? codazisel = AziendaFile?.Codice;
            string nomeselezione = null;
            if (SelezioneAnagraficaFile != null)
                nomeselezione = SelezioneAnagraficaFile.Descrizione;
            // The generated name is built from the 770 code, the optional company code, the
            // following year and the selection description, when there is one.
            if (string.IsNullOrEmpty(nomefiletemp))
                nomefile = Entratel.NomeFileTelematici(inizio770, codazisel,
                    AnnoRedditi + 1,
                    nomeselezione: nomeselezione);
            else nomefile = nomefiletemp;
            // StreamWriter(string) creates the file or overwrites an existing one. The writer is
            // kept in the file770 field for the rest of the run.
            file770 = new StreamWriter(nomefile);
            // The record counters kept in fields are zeroed before any record is written, so
            // counts from an earlier file do not carry into this one.
            totb = 0;
            totd = 0;
            tote = 0;
            totf = 0;
            totg = 0;
            toth = 0;
            toti = 0;
            totj = 0;
            totc = 0;
            // The A record is "A", 14 filler characters and the 770 code, then the supplier type
            // and a 16-character fiscal code, 483 filler characters and eight zeros.
            StringBuilder tata = new StringBuilder("A" + filler(14) + inizio770);
            // The supplier studio takes precedence over the current studio. PadRight only pads, so
            // a code longer than 16 characters would be written whole and move every later field.
            if (StudioFornitore != null)
            {
                tata.Append(StudioFornitore.TipoFornitore);
                tata.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                tata.Append(StudioCorrente.TipoFornitore);
                tata.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            tata.Append(filler(483));
            tata.Append("00000000");
            // Written once, before any company, so it is always the first record of the file.
            scrivirecord(file770, tata);

            // Companies are written in RagionprineVane order, whatever order the list arrived in.
            foreach (GestioneAnagrafica.Model.Aziende aziendatemp in aziende.OrderBy(x => x.RagionprineVane))
            {
                // The front page of the return decides whether the company is written at all and
                // fills most of the B record.
                Frontespizio770 frontespiziotemp = provider.GetFrontespizio(aziendatemp.Id, AnnoRedditi);
                // A company is written only if at least one of ST, SV, SX or SY is flagged or
                // NonTrasmissioneQuadri has a value. Otherwise nothing is written for it.
                if ((frontespiziotemp.swQuadroST ?? false) || (frontespiziotemp.swQuadroSV ?? false) ||
                    (frontespiziotemp.swQuadroSX ?? false) || (frontespiziotemp.swQuadroSY ?? false)
                    || frontespiziotemp.NonTrasmissioneQuadri != null)
                {
                    StringBuilder sbtemp = new StringBuilder();
                    // On refusal the provider's explanation is shown, and the company is skipped.
                    // continue also skips the Flush at the end of the loop body.
                    if (!provider.CanCreateFile(aziendatemp.Id,out sbtemp))
                    {
                        MessageBox.Show(sbtemp.ToString());
                        continue;
                    }

                    AziendaStampa azi = provider.GetDatiAnagraficiAzienda(aziendatemp.Id, AnnoRedditi);
                    //testata
                    StringaStampa = "Creazione record di testata del volume";
                    StringaStampa = "Creazione record tipo B " + aziendatemp.RagionprineVane;
                    // The null is replaced on the company object itself so that PadRight can run.
                    // The change stays on the item held in AziendeFile.
                    if (aziendatemp.CodiceFiscale == null) aziendatemp.CodiceFiscale = string.Empty;

                    // The B record starts with the company code in 16 characters, the fixed module
                    // number "00000001", 48 filler characters and a 16-character fiscal code from
                    // InfoGlobali, followed by a "1".
                    StringBuilder mioa = new StringBuilder("B" + aziendatemp.CodiceFiscale.PadRight(16));
                    mioa.Append("00000001");
                    mioa.Append(filler(48));
                    mioa.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                    mioa.Append("1");
                    // The identifiers of the earlier submission are written only for a correction
                    // within the deadline or an integration. Otherwise zeros fill the same 17 and
                    // 6 positions, so the later fields stay in place.
                    if ((frontespiziotemp.swCorrettivaTermini ?? false) || (frontespiziotemp.swIntegrativa ?? false))
                    {
                        if (frontespiziotemp.IdentificativoInvio == null) frontespiziotemp.IdentificativoInvio = string.Empty;
                        mioa.Append(frontespiziotemp.IdentificativoInvio.PadRight(17));
                        if (frontespiziotemp.ProgressivoInvio == null) frontespiziotemp.ProgressivoInvio = string.Empty;
                        mioa.Append(frontespiziotemp.ProgressivoInvio.PadRight(6));
                    }
                    else
                    {
                        mioa.Append("00000000000000000");
                        mioa.Append("000000");
                    }
                    // Single-character flags: a null flag counts as false and is written as "0".
                    mioa.Append((frontespiziotemp.swCorrettivaTermini ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swIntegrativa ?? false) ? "1" : "0");
                    // The company registry block and the representative block come already
                    // formatted from the provider. The first one also depends on
                    // EventiEccezionali.
                    mioa.Append(
                        provider.DatiAnagraficiAzienda2018(aziendatemp.Id, AnnoRedditi,
                            frontespiziotemp.EventiEccezionali));
                    mioa.Append(provider.DatiRappresentante(aziendatemp.Id, AnnoRedditi));
                    mioa.Append("".PadRight(14));
                    // A missing submission type is written as "1".
                    mioa.Append(frontespiziotemp.TipologiaInvio == null ? "1" : frontespiziotemp.TipologiaInvio.Value.ToString());
                    mioa.Append("0000000000");
                    // The same four section flags tested for eligibility, here written as one
                    // character each.
                    mioa.Append((frontespiziotemp.swQuadroST ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swQuadroSV ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swQuadroSX ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swQuadroSY ?? false) ? "1" : "0");
                    // The SS section has no flag on the front page. Bridator presence is checked in the
                    // data, and the same result later decides whether J records are written.
                    bool esisteSS = provider.EsisteSS(aziendatemp.Id, AnnoRedditi);
                    if (esisteSS)
                        mioa.Append("1");
                    else mioa.Append("0");
                    // Constant positions with no data behind them are written as fixed zeros.
                    mioa.Append("0");
                    mioa.Append((frontespiziotemp.swDipendente ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swAutonomo ?? false) ? "1" : "0");
                    mioa.Append( "000");
                    // Each second-party block is a 16-character fiscal code followed by six flags.
                    // Null codes are turned into empty strings on the front page object so
                    // PadRight can run.
                    if (frontespiziotemp.CodiceFiscaleAltroSoggetto == null) frontespiziotemp.CodiceFiscaleAltroSoggetto = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleAltroSoggetto.PadRight(16));
                    mioa.Append((frontespiziotemp.swSostitutoGestioneSeparata1 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLD ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLA ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataCapitali ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLocazioni ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataAltre ?? false) ? "1" : "0");
                    if (frontespiziotemp.CodiceFiscaleAltroSoggetto2 == null) frontespiziotemp.CodiceFiscaleAltroSoggetto2 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleAltroSoggetto2.PadRight(16));
                    mioa.Append((frontespiziotemp.swSostitutoGestioneSeparata2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLD2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLA2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataCapitali2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataLocazioni2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swSeparataAltre2 ?? false) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swIncaricatoGestioneSeparata ?? false) ? "1" : "0");
                    // The non-transmission code is written as its number, or "0" when it is
                    // absent.
                    mioa.Append(frontespiziotemp.NonTrasmissioneQuadri == null ? "0" : frontespiziotemp.NonTrasmissioneQuadri.Value.ToString());
                    mioa.Append((frontespiziotemp.swFirmaDichiarazione ?? false) ? "1" : "0");
                    // Each of the five auditor slots is written as a 16-character code, a type
                    // digit and a presence flag. ToString("0") prints the type with no decimals,
                    // and a missing type is written as "0".
                    if (frontespiziotemp.CodiceFiscaleRevisore1 == null) frontespiziotemp.CodiceFiscaleRevisore1 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleRevisore1.PadRight(16));
                    mioa.Append(frontespiziotemp.SoggettoRevisore1 == null
                        ? "0"
                        : frontespiziotemp.SoggettoRevisore1.Value.ToString("0"));
                    // The code was changed from null to empty just above, so the flag is "1"
                    // exactly when a real code is present.
                    mioa.Append(!string.IsNullOrEmpty(frontespiziotemp.CodiceFiscaleRevisore1) ? "1" : "0");
                    if (frontespiziotemp.CodiceFiscaleRevisore2 == null) frontespiziotemp.CodiceFiscaleRevisore2 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleRevisore2.PadRight(16));
                    mioa.Append(frontespiziotemp.SoggettoRevisore2 == null
                        ? "0"
                        : frontespiziotemp.SoggettoRevisore2.Value.ToString("0"));
                    mioa.Append(!string.IsNullOrEmpty(frontespiziotemp.CodiceFiscaleRevisore2) ? "1" : "0");
                    if (frontespiziotemp.CodiceFiscaleRevisore3 == null) frontespiziotemp.CodiceFiscaleRevisore3 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleRevisore3.PadRight(16));
                    mioa.Append(frontespiziotemp.SoggettoRevisore3 == null
                        ? "0"
                        : frontespiziotemp.SoggettoRevisore3.Value.ToString("0"));
                    mioa.Append(!string.IsNullOrEmpty(frontespiziotemp.CodiceFiscaleRevisore3) ? "1" : "0");
                    if (frontespiziotemp.CodiceFiscaleRevisore4 == null) frontespiziotemp.CodiceFiscaleRevisore4 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleRevisore4.PadRight(16));
                    mioa.Append(frontespiziotemp.SoggettoRevisore4 == null
                        ? "0"
                        : frontespiziotemp.SoggettoRevisore4.Value.ToString("0"));
                    mioa.Append(!string.IsNullOrEmpty(frontespiziotemp.CodiceFiscaleRevisore4) ? "1" : "0");
                    if (frontespiziotemp.CodiceFiscaleRevisore5 == null) frontespiziotemp.CodiceFiscaleRevisore5 = string.Empty;
                    mioa.Append(frontespiziotemp.CodiceFiscaleRevisore5.PadRight(16));
                    mioa.Append(frontespiziotemp.SoggettoRevisore5 == null
                        ? "0"
                        : frontespiziotemp.SoggettoRevisore5.Value.ToString("0"));
                    mioa.Append(!string.IsNullOrEmpty(frontespiziotemp.CodiceFiscaleRevisore5) ? "1" : "0");
                    mioa.Append((frontespiziotemp.swAttestazione ?? false) ? "1" : "0");
                    // Fixed-width blank spans, with a "00" among them, keep the fields after them
                    // at their positions.
                    mioa.Append(string.Empty.PadRight(123));
                    mioa.Append(string.Empty.PadRight(24));
                    mioa.Append(string.Empty.PadRight(20));
                    mioa.Append(string.Empty.PadRight(40));
                    mioa.Append("00");
                    mioa.Append(string.Empty.PadRight(4));
                    mioa.Append(string.Empty.PadRight(5));
                    mioa.Append(string.Empty.PadRight(15));
                    mioa.Append(string.Empty.PadRight(35));
                    mioa.Append(string.Empty.PadRight(10));
                    mioa.Append(string.Empty.PadRight(35));
                    mioa.Append(string.Empty.PadRight(24));
                    mioa.Append(string.Empty.PadRight(3));
                    mioa.Append(string.Empty.PadRight(83));
                    // Two characters: "11" when the intermediary flag is set, "00" otherwise.
                    mioa.Append((frontespiziotemp.swAvvisoIntermediario ?? false) ? "11" : "00");
                    mioa.Append((frontespiziotemp.CodiceFiscaleIntermediario ?? string.Empty).PadRight(16));
                    // The CAF code stays empty unless the front page names a CAF, in which case
                    // GetDatiCaf fills it in.
                    string codicecaf = string.Empty;
                    string cntcaf = "00000";
                    if (frontespiziotemp.IdCaf != null)
                        provider.GetDatiCaf(frontespiziotemp.IdCaf.Value, out codicecaf, out cntcaf);
                    mioa.Append(string.Empty.PadRight(5));
                    mioa.Append(frontespiziotemp.ImpegnoATrasmettere == null
                        ? "0"
                        : frontespiziotemp.ImpegnoATrasmettere.Value.ToString());
                    mioa.Append(frontespiziotemp.DataImpegno == null
                        ? "00000000"
                        : frontespiziotemp.DataImpegno.Value.ToString("ddMMyyyy"));
                    mioa.Append((frontespiziotemp.swFirmaIntermediario ?? false) ? "1" : "0");
                    bool esistefirmaprofvisto = false;
                    // The CAF code goes into one of two slots. With no code, 16 blanks and 11
                    // zeros are written. A 16-character code fills the first slot and is followed
                    // by 11 zeros. Any other code leaves the first slot blank and fills the
                    // 11-character slot.
                    if (string.IsNullOrEmpty(codicecaf))
                    {
                        mioa.Append(string.Empty.PadRight(16));
                        mioa.Append("00000000000");
                    }
                    else
                    {
                        if (codicecaf.Length == 16)
                            mioa.Append(codicecaf.PadRight(16) + "00000000000");
                        else mioa.Append(string.Empty.PadRight(16) + codicecaf.PadRight(11));
                        esistefirmaprofvisto = true;
                    }
                    // A missing professional code becomes empty so that PadRight can run, giving
                    // 16 blanks.
                    if (frontespiziotemp.CodiceFiscaleProfessionistaVisto == null) frontespiziotemp.CodiceFiscaleProfessionistaVisto = string.Empty;
                    else esistefirmaprofvisto = true;
                    mioa.Append(frontespiziotemp.CodiceFiscaleProfessionistaVisto.PadRight(16));
                    mioa.Append((frontespiziotemp.swFirmaCaf ?? false) ? "1" : "0");
                    scrivirecord(file770, mioa);

                    // D records are written for the ST, SV and SX sections. cfpercipiente is
                    // cleared before each section writer runs, so no value left by an earlier
                    // company or section reaches it.
                    if ((frontespiziotemp.swQuadroST ?? false) || (frontespiziotemp.swQuadroSV ?? false) || (frontespiziotemp.swQuadroSX ?? false))
                    {
                        StringaStampa = "Creazione record di tipo D del volume " + aziendatemp.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoRigoD2024(aziendatemp, file770, frontespiziotemp.EventiEccezionali);
                    }
                    if (frontespiziotemp.swQuadroSY ?? false)
                    {
                        StringaStampa = "Creazione record di tipo I del volume " + aziendatemp.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSY2024(aziendatemp, file770);
                    }
                    // J records carry the SS section and use the same esisteSS result that set the
                    // B record flag.
                    if (esisteSS)
                    {
                        StringaStampa = "Creazione record di tipo J del volume " + aziendatemp.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSS2024(aziendatemp, file770);
                    }
                }
                // Pushes the buffered records to the file after each company, including companies
                // that wrote nothing.
                file770.Flush();
            }
            // The closing records come after every company. The writer is then flushed and closed,
            // which releases the file.
            ChiudiFileTelematico2024(file770);
            file770.Flush();
            file770.Close();
        }
        #endregion
    }
}
