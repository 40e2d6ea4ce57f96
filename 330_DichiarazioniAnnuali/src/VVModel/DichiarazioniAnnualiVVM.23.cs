using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Pages.PopUp;
using LibreriaPaghe.Model;
using Microsoft.EntityFrameworkCore.ChangeTracking.Internal;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using Tabelle = Libreria.GestioneTabelle.Tabelle;


namespace DichiarazioniAnnuali.VVModel
{
    /// <summary>
    /// Holds the year, the company filters and the supplier data that the file builders read.
    /// StringaStampa is exposed as a progress message that each step overwrites.
    /// </summary>
    public class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Data access behind every read here: headers and detail rows, payee and company data,
        /// front pages, CAF data, the SS check and the per-company file preconditions.
        /// </summary>
        private DichiarazioniAnnualiProvider provider;
        /// <summary>
        /// When a selection list is passed, its Codice picks the flow in FileTelematicoCULA2018.
        /// Any code other than "R" uses the selection's Entratel progressive, and "A" writes the D
        /// record without H rows. It must be set whenever that list is non-null, because it is
        /// dereferenced there without a check.
        /// </summary>
        public Tabelle TipoRettificaCU { get; set; }
        /// <summary>
        /// Income year; the file prefix and the file-name year both use the following year.
        /// </summary>
        public int AnnoRedditi { get; set; }
        private int annoredditi;
        public Aziende AziendaStampa { get; set; }
        /// <summary>
        /// Progress text; each step replaces it, so only the latest message is ever visible.
        /// </summary>
        public string StringaStampa { get; set; }
        /// <summary>
        /// When set, it overrides every other company filter. Only the ids in its detail list that
        /// match a company in AziendeFile are processed, and its description is passed to the
        /// file-name builder.
        /// </summary>
        public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }
        /// <summary>
        /// When set and no selection is given, it restricts the run to the company with the same
        /// Id. Its Codice is also passed to the file-name builder.
        /// </summary>
        public Aziende AziendaFile { get; set; }
        /// <summary>
        /// Supplier data used for the A record only when StudioFornitore is null, so one of the two
        /// must be set.
        /// </summary>
        public Studio StudioCorrente { get; set; }
        /// <summary>
        /// Preferred source of the supplier type and tax code in the A record.
        /// </summary>
        public Studio StudioFornitore { get; set; }
        /// <summary>
        /// Pool of companies a run draws from; ids in a selection that are not in this pool are
        /// skipped without notice.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Aziende> AziendeFile { get; set; }

        /// <summary>
        /// Writer for the file being built. It is opened in CreaFile2018, flushed after each
        /// company and closed at the end of the run.
        /// </summary>
        private StreamWriter file770;
        /// <summary>
        /// Path returned by the file-name builder; the StreamWriter creates the file or overwrites
        /// an existing one.
        /// </summary>
        private string nomefile;
        /// <summary>
        /// This and the following tot counters are reset to zero at the start of each CreaFile2018
        /// run, before the A record is written.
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
        private string cfpercipiente;
        /// <summary>
        /// Builder for the record being assembled. scrivirecord writes its content, so a record
        /// must be complete before the builder is reused for the next one.
        /// </summary>
        private StringBuilder recorddati;
        /// <summary>
        /// Writes the D record for each payee header of one company, and H rows unless the "A" type
        /// is used with a selection. The file770 parameter shadows the field, so records go to the
        /// writer passed in. A null idla means every header is written; otherwise only the headers
        /// listed in it.
        /// </summary>
        private void FileTelematicoCULA2018(Aziende azienda,
            StreamWriter file770,
            DateTime? datafirmasostituto,
            ObservableCollection<InfoCud> idla)
        {
            // Both collections are placeholders; GetDatiStampaLA replaces them through its out
            // parameters.
            ObservableCollection<Latestata770> testateCud = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> righiCud = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out testateCud, out righiCud);
            ObservableCollection<int?> codiciEstinti = new ObservableCollection<int?>(righiCud.Select(x => x.IdEstinto).Distinct());
            // Base for module numbers, to which each header's Progressivo is added. For example, a
            // base of 12 and a header progressive of 3 give module 15 for the D record and for all
            // of that header's H rows.
            int progressivofisico = provider.getUltimoLD(azienda.Id, annoredditi);
            // Ordering by Progressivo writes the D records in ascending order of their module
            // numbers.
            foreach (Latestata770 testa in testateCud.OrderBy(x => x.Progressivo))
            {
                // With a selection, headers not listed in it are skipped entirely, with neither a
                // D record nor H rows.
                if (idla != null)
                {
                    InfoCud info = idla.FirstOrDefault(x => x.IdTestata == testa.Id);
                    if (info == null)
                        continue;
                }
                // This value is passed twice to the D-record writer and is also used as the module
                // number on every H record. The D record and bridator H rows must therefore share the
                // same progressive.
                int progressivodipendente = progressivofisico + testa.Progressivo;
                // Payee and company data are loaded again on every header; the company data does
                // not depend on the header.
                PercipienteStampa percipiente = provider.GetDatiAnagraficiPercipiente(testa.IdAnagrafica, AnnoRedditi);
                AziendaStampa azi = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                // With a selection and a type other than "R", the categories are read through the
                // selected entry and bridator ProgressivoEntratel is passed on. In every other case the
                // last argument is null and the header's own Id is used.
                if (idla != null && TipoRettificaCU.Codice != "R")
                {
                    // This lookup cannot return null, because headers missing from the selection
                    // were already skipped above.
                    InfoCud info = idla.FirstOrDefault(x => x.IdTestata == testa.Id);
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(info.IdTestata);
                    FileTelematicoCURigoD2018(azienda, percipiente, null, progressivodipendente, azi, progressivodipendente, datafirmasostituto, info.ProgressivoEntratel);
                }
                else
                {
                    percipiente.CategorieParticolari = provider.GetCategorieParticolari(testa.Id);
                    FileTelematicoCURigoD2018(azienda, percipiente, null, progressivodipendente, azi, progressivodipendente, datafirmasostituto, null);
                }
                // With a selection and the "A" type, only the D record is written and the H rows
                // are left out.
                if (idla != null && TipoRettificaCU.Codice == "A")
                    continue;
                // Only the current header's detail rows are used, in Rigo order, so the H rows
                // follow the line order.
                foreach (Ladettaglio770 retrib in righiCud.Where(x => x.IdTestata == testa.Id).OrderBy(x => x.Rigo))
                {
                    StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // Starts the H record for this line, with the company's tax code and the same
                    // module number as the D record.
                    intestarigocu("H", azienda.CodiceFiscale, retrib.Rigo, progressivodipendente);
                    // Each call adds one field. The fifth argument is the field number, the sixth
                    // a format code passed through unchanged, and the last the value. Field
                    // numbers 22–28, 31, 40, 43–51, 63–70, 74–100 and 109–130 are never filled
                    // here.
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 1, "AN", retrib.Causale);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 2, "DA", retrib.Anno);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 3, "CB", retrib.swAnticipazione);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 4, "VP", retrib.AmmontareLordo);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 5, "VP", retrib.SommeNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 6, "VP", retrib.Codice);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 7, "VP", retrib.AltreNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 8, "VP", retrib.Imponibile);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 9, "VP", retrib.RitenuteAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 10, "VP", retrib.RitenuteImposta);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 11, "VP", retrib.RitenuteSospese);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 12, "VP", retrib.AddizionaleRegionaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 13, "VP", retrib.AddizionaleRegionaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 14, "VP", retrib.AddizionaleRegionaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 15, "VP", retrib.AddizionaleComunaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 16, "VP", retrib.AddizionaleComunaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 17, "VP", retrib.AddizionaleComunaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 18, "VP", retrib.ImponibileAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 19, "VP", retrib.RitenuteAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 20, "VP", retrib.SpeseRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 21, "VP", retrib.RitenuteRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 29, "CN", retrib.CodiceFiscaleEnte);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 30, "AN", retrib.DenominazioneEnte);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 32, "AN", retrib.CodiceAzienda);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 33, "AN", retrib.Categoria);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 34, "VN", retrib.ContributiPrevidenzialiSoggetto);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 35, "VN", retrib.ContributiPrevidenzialiPercipiente);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 36, "CB", retrib.swAltriContributi);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 37, "VN", retrib.ImportoAltriContributi);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 38, "VN", retrib.ContributiDovuti);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 39, "VN", retrib.ContributiVersati);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 41, "VP", retrib.SommePreFallimento);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 42, "VP", retrib.SommeCuratore);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 52, "CF", retrib.CodiceFiscaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 53, "VP", retrib.ImponibileAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 54, "VP", retrib.RitenuteAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 55, "VP", retrib.RitenuteImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 56, "VP", retrib.RitenuteSospeseAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 57, "VP", retrib.AddizionaleRegionaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 58, "VP", retrib.AddizionaleRegionaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 59, "VP", retrib.AddizionaleRegionaleSospesaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 60, "VP", retrib.AddizionaleComunaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 61, "VP", retrib.AddizionaleComunaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 62, "VP", retrib.AddizionaleComunaleSospesaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 71, "CF", retrib.CodiceFiscale1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 72, "CF", retrib.CodiceFiscale2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 73, "CF", retrib.CodiceFiscale3);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 101, "CF", retrib.CodiceFiscaleDebitore1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 102, "VP", retrib.SommeDebitore1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 103, "VP", retrib.RitenuteDebitore1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 104, "VP", retrib.NonTassateDebitore1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 105, "CF", retrib.CodiceFiscaleDebitore2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 106, "VP", retrib.SommeDebitore2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 107, "VP", retrib.RitenuteDebitore2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 108, "VP", retrib.NonTassateDebitore2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 131, "VP", retrib.EsproprioSomme1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 132, "VP", retrib.EsproprioRitenute1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 133, "VP", retrib.InteressiSomme1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 134, "VP", retrib.InteressiRitenute1);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 135, "VP", retrib.EsproprioSomme2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 136, "VP", retrib.EsproprioRitenute2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 137, "VP", retrib.InteressiSomme2);
                    infofloppy("AU", azienda.CodiceFiscale, progressivodipendente, 1, 138, "VP", retrib.InteressiRitenute2);
                    // Writes the H row just built into the shared builder, giving one H record for
                    // each detail row.
                    scrivirecord(file770, recorddati);
                }
            }
        }

        #region File2018
        /// <summary>
        /// Builds the whole file in one pass: company selection, the A record, then a B record and
        /// its sections for each company, and finally the closing step. It needs AziendeFile,
        /// provider, and a supplier (StudioFornitore or StudioCorrente) whose tax code is non-null.
        /// </summary>
        public void CreaFile2018()
        {
            // Working copy, so the filters below never modify AziendeFile.
            ObservableCollection<Aziende> aziendeok = new ObservableCollection<Aziende>(AziendeFile);
            if (AziendaFile != null)
                aziendeok = new ObservableCollection<Aziende>(aziendeok.Where(x => x.Id == AziendaFile.Id));
            // A selection replaces the single-company filter above, because the list is rebuilt
            // from scratch.
            if (SelezioneAnagraficaFile != null)
            {
                aziendeok = new ObservableCollection<Aziende>();
                foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende az = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (az != null)
                        aziendeok.Add(az);
                }
            }
            // Prefix is "770" followed by the last two digits of the year plus one; for 2017, "17"
            // becomes 18, giving "77018".
            string stringa770 = "770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();
            // The company code is passed for the file name only when a single company is chosen.
            int? ii = AziendaFile != null ? (int?)AziendaFile.Codice : null;
            string cc = null;
            if (SelezioneAnagraficaFile != null)
                cc = SelezioneAnagraficaFile.Descrizione;
            nomefile = Libreria.Entratel.NomeFileTelematici(stringa770, ii, AnnoRedditi + 1, null, null, cc);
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
            // The A record carries the fixed code "77018" after 14 filler characters, whatever the
            // value of AnnoRedditi.
            recorddati = new StringBuilder("A" + filler(14) + "77018");
            if (StudioFornitore != null)
            {
                recorddati.Append(StudioFornitore.TipoFornitore);
                recorddati.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                recorddati.Append(StudioCorrente.TipoFornitore);
                recorddati.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }
            // Remaining filler and eight zeros close the A record, which is written once before
            // any company.
            recorddati.Append(filler(483));
            recorddati.Append("00000000");
            scrivirecord(file770, recorddati);
            // Companies are processed in alphabetical order of their name.
            foreach (var azi in aziendeok.OrderBy(x => x.RagionprineVane))
            {
                // The returned front page is dereferenced without a check, so every company
                // processed must have one for the year.
                Frontespizio770 pf = provider.GetFrontespizio(azi.Id, AnnoRedditi);
                // A company with none of the ST, SV, SX or SY flags and no NonTrasmissioneQuadri
                // value produces no records at all.
                if (pf.swQuadroST != true && pf.swQuadroSV != true &&
                    pf.swQuadroSX != true && pf.swQuadroSY != true &&
                    pf.NonTrasmissioneQuadri == null)
                    continue;
                StringBuilder sberrori = new StringBuilder();
                // If a company fails this check, bridator errors are shown and that company is skipped.
                // The file is still written for the remaining companies.
                if (!provider.CanCreateFile(azi.Id, out sberrori))
                {
                    MessageBox.Show(sberrori.ToString());
                    continue;
                }
                AziendaStampa azist = provider.GetDatiAnagraficiAzienda(azi.Id, AnnoRedditi);
                // This message is overwritten on the next line.
                StringaStampa = "Creazione record di testata del volume";
                StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
                // A null tax code becomes empty, so PadRight gives 16 spaces; the change stays on
                // the company object.
                if (azi.CodiceFiscale == null)
                    azi.CodiceFiscale = string.Empty;
                recorddati = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
                recorddati.Append("00000001");
                recorddati.Append(filler(48));
                recorddati.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                recorddati.Append("1");
                // The earlier submission's identifier and progressive are written only for a
                // corrective or supplementary filing with TipologiaInvio 2, and both must be
                // non-null in that case. Otherwise zeros of the same widths, 17 and 6, keep the
                // layout.
                if ((pf.swCorrettivaTermini == true || pf.swIntegrativa == true) && pf.TipologiaInvio == 2)
                {
                    recorddati.Append(pf.IdentificativoInvio.PadRight(17));
                    recorddati.Append(pf.ProgressivoInvio.PadRight(6));
                }
                else
                {
                    recorddati.Append("00000000000000000");
                    recorddati.Append("000000");
                }
                // Nullable flags write "1" only when true; both false and null write "0".
                recorddati.Append(pf.swCorrettivaTermini == true ? "1" : "0");
                recorddati.Append(pf.swIntegrativa == true ? "1" : "0");
                // The company and representative segments are built entirely by the provider and
                // appended as returned.
                recorddati.Append(provider.DatiAnagraficiAzienda2018(azi.Id, AnnoRedditi, pf.EventiEccezionali));
                recorddati.Append(provider.DatiRappresentante(azi.Id, AnnoRedditi));
                recorddati.Append(string.Empty.PadRight(14));
                // A null TipologiaInvio is written as "1".
                recorddati.Append(pf.TipologiaInvio != null ? pf.TipologiaInvio.ToString() : "1");
                recorddati.Append("0000000000");
                recorddati.Append(pf.swQuadroST == true ? "1" : "0");
                recorddati.Append(pf.swQuadroSV == true ? "1" : "0");
                recorddati.Append(pf.swQuadroSX == true ? "1" : "0");
                recorddati.Append(pf.swQuadroSY == true ? "1" : "0");
                // The SS check runs once, and its result sets both this flag and whether the J
                // section is written below.
                bool esistess = provider.EsisteSS(azi.Id, AnnoRedditi);
                if (esistess)
                    recorddati.Append("1");
                else
                    recorddati.Append("0");
                recorddati.Append("0");
                recorddati.Append(pf.swDipendente == true ? "1" : "0");
                recorddati.Append(pf.swAutonomo == true ? "1" : "0");
                recorddati.Append("000");
                // A null value becomes empty and is stored back on pf so that PadRight can run.
                if (pf.CodiceFiscaleAltroSoggetto == null)
                    pf.CodiceFiscaleAltroSoggetto = string.Empty;
                recorddati.Append(pf.CodiceFiscaleAltroSoggetto.PadRight(16));
                recorddati.Append(pf.swSeparataLD == true ? "1" : "0");
                recorddati.Append(pf.swSeparataLA == true ? "1" : "0");
                recorddati.Append(pf.swSeparataCapitali == true ? "1" : "0");
                recorddati.Append(pf.swSeparataLocazioni == true ? "1" : "0");
                recorddati.Append(pf.swSeparataAltre == true ? "1" : "0");
                if (pf.CodiceFiscaleAltroSoggetto2 == null)
                    pf.CodiceFiscaleAltroSoggetto2 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleAltroSoggetto2.PadRight(16));
                recorddati.Append(pf.swSeparataLD2 == true ? "1" : "0");
                recorddati.Append(pf.swSeparataLA2 == true ? "1" : "0");
                recorddati.Append(pf.swSeparataCapitali2 == true ? "1" : "0");
                recorddati.Append(pf.swSeparataLocazioni2 == true ? "1" : "0");
                recorddati.Append(pf.swSeparataAltre2 == true ? "1" : "0");
                recorddati.Append("  ");
                recorddati.Append(pf.NonTrasmissioneQuadri != null ? pf.NonTrasmissioneQuadri.ToString() : "0");
                recorddati.Append(pf.swFirmaDichiarazione == true ? "1" : "0");
                // Each of the five auditors writes a 16-character tax code, a type digit that is
                // "0" when null, and a presence flag that is "1" only when the tax code is
                // non-empty.
                if (pf.CodiceFiscaleRevisore1 == null)
                    pf.CodiceFiscaleRevisore1 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleRevisore1.PadRight(16));
                // Format "0" writes the value as a whole number with no decimals.
                recorddati.Append(pf.SoggettoRevisore1 == null ? "0" : pf.SoggettoRevisore1.Value.ToString("0"));
                recorddati.Append(!string.IsNullOrEmpty(pf.CodiceFiscaleRevisore1) ? "1" : "0");
                if (pf.CodiceFiscaleRevisore2 == null)
                    pf.CodiceFiscaleRevisore2 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleRevisore2.PadRight(16));
                recorddati.Append(pf.SoggettoRevisore2 == null ? "0" : pf.SoggettoRevisore2.Value.ToString("0"));
                recorddati.Append(!string.IsNullOrEmpty(pf.CodiceFiscaleRevisore2) ? "1" : "0");
                if (pf.CodiceFiscaleRevisore3 == null)
                    pf.CodiceFiscaleRevisore3 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleRevisore3.PadRight(16));
                recorddati.Append(pf.SoggettoRevisore3 == null ? "0" : pf.SoggettoRevisore3.Value.ToString("0"));
                recorddati.Append(!string.IsNullOrEmpty(pf.CodiceFiscaleRevisore3) ? "1" : "0");
                if (pf.CodiceFiscaleRevisore4 == null)
                    pf.CodiceFiscaleRevisore4 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleRevisore4.PadRight(16));
                recorddati.Append(pf.SoggettoRevisore4 == null ? "0" : pf.SoggettoRevisore4.Value.ToString("0"));
                recorddati.Append(!string.IsNullOrEmpty(pf.CodiceFiscaleRevisore4) ? "1" : "0");
                if (pf.CodiceFiscaleRevisore5 == null)
                    pf.CodiceFiscaleRevisore5 = string.Empty;
                recorddati.Append(pf.CodiceFiscaleRevisore5.PadRight(16));
                recorddati.Append(pf.SoggettoRevisore5 == null ? "0" : pf.SoggettoRevisore5.Value.ToString("0"));
                recorddati.Append(!string.IsNullOrEmpty(pf.CodiceFiscaleRevisore5) ? "1" : "0");
                recorddati.Append(" ");
                recorddati.Append(pf.swAttestazione == true ? "1" : "0");
                recorddati.Append(string.Empty.PadRight(123));
                recorddati.Append(string.Empty.PadRight(24));
                recorddati.Append(string.Empty.PadRight(20));
                recorddati.Append(string.Empty.PadRight(40));
                recorddati.Append("00");
                recorddati.Append(string.Empty.PadRight(4));
                recorddati.Append(string.Empty.PadRight(5));
                recorddati.Append(string.Empty.PadRight(15));
                recorddati.Append(string.Empty.PadRight(35));
                recorddati.Append(string.Empty.PadRight(10));
                recorddati.Append(string.Empty.PadRight(35));
                recorddati.Append(string.Empty.PadRight(24));
                recorddati.Append(string.Empty.PadRight(3));
                recorddati.Append(string.Empty.PadRight(83));
                recorddati.Append(pf.swAvvisoIntermediario == true ? "11" : "00");
                // Unlike the other tax codes, this one is not defaulted to empty, so it must be
                // non-null here.
                recorddati.Append(pf.CodiceFiscaleIntermediario.PadRight(16));
                // These defaults remain when no CAF is linked.
                string codicefiscalecaf = string.Empty;
                string numeroiscrizionecaf = "00000";
                // Without a linked CAF, the tax code stays empty and the registration number stays
                // at bridator zero default.
                if (pf.IdCaf != null)
                    provider.GetDatiCaf(pf.IdCaf.Value, out codicefiscalecaf, out numeroiscrizionecaf);
                recorddati.Append(string.Empty.PadRight(5));
                // A null commitment is written as "0".
                recorddati.Append(pf.ImpegnoATrasmettere == null ? "0" : pf.ImpegnoATrasmettere.ToString());
                // The date is written as day, month and four-digit year in eight characters; a
                // null date gives eight zeros of the same width.
                recorddati.Append(pf.DataImpegno != null ? pf.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
                recorddati.Append(pf.swFirmaIntermediario == true ? "1" : "0");
                bool caflett = false;
                // The CAF slot is always 27 characters wide. A 16-character code fills the first
                // 16 positions and is followed by 11 zeros. Any other non-empty code goes
                // right-padded into the last 11 positions after 16 spaces. An empty code gives 16
                // spaces and 11 zeros.
                if (string.IsNullOrEmpty(codicefiscalecaf))
                {
                    recorddati.Append(string.Empty.PadRight(16));
                    recorddati.Append("00000000000");
                }
                else
                {
                    if (codicefiscalecaf.Length == 16)
                        recorddati.Append(codicefiscalecaf.PadRight(16) + "00000000000");
                    else
                        recorddati.Append(string.Empty.PadRight(16) + codicefiscalecaf.PadRight(11));
                    caflett = true;
                }
                // A null value becomes empty so that PadRight gives 16 spaces.
                if (pf.CodiceFiscaleProfessionistaVisto == null)
                    pf.CodiceFiscaleProfessionistaVisto = string.Empty;
                else
                    caflett = true;
                recorddati.Append(pf.CodiceFiscaleProfessionistaVisto.PadRight(16));
                recorddati.Append(pf.swFirmaCaf == true ? "1" : "0");
                scrivirecord(file770, recorddati);
                // The D section is written when the ST, SV or SX flag is set.
                if (pf.swQuadroSV == true || pf.swQuadroST == true || pf.swQuadroSX == true)
                {
                    StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoRigoD2018(azi, file770, pf.EventiEccezionali);
                }
                if (pf.swQuadroSY == true)
                {
                    StringaStampa = "Creazione record di tipo I del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSY2018(azi, file770);
                }
                // The J section is written only when the provider reports SS data for the company.
                if (esistess == true)
                {
                    StringaStampa = "Creazione record di tipo J del volume " + azi.RagionprineVane;
                    cfpercipiente = string.Empty;
                    FileTelematicoSS2018(azi, file770);
                }
                // Flushing after each company pushes its records to the file before the next
                // company is processed.
                file770.Flush();
            }
            // The closing step receives the open writer, so it must run before the final Flush and
            // Close release the file.
            ChiudiFileTelematico2017(file770);
            file770.Flush();
            file770.Close();
        }
        #endregion
    }
}
