/*
 * Builds the annual withholding-agent telematic file as fixed-width text records. creafile2022
 * chooses the companies, opens a StreamWriter and writes one A record. For each company that has a
 * section flag set and passes provider validation, it writes a B record and then that company's
 * section records. It finishes by writing the closing records and closing the writer. Section
 * writers share the recorddati builder and the cfpercipiente field: in FileTelematicoCULA2022
 * intestarigocu starts each record, a run of infofloppy calls supplies its fields, and
 * scrivirecord writes recorddati to the open writer. The writer and the nine tot counters are
 * reset at the start of each build, so two builds on one instance must not overlap.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using DichiarazioniAnnuali.Model;
using System.Windows;
using DichiarazioniAnnuali.DataAccess;
using System.IO;
using System.Data;
using LibreriaPDF;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.BusinessLogic;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region DATI

        /// <summary>
        /// Source of every read in this file: company and payee personal data, section headers and
        /// details, validation results, and the pieces of the B record that it returns as
        /// ready-made strings.
        /// </summary>
        DichiarazioniAnnualiProvider provider;
        /// <summary>
        /// Kept separately from the AnnoRedditi property. FileTelematicoCULA2022 passes this field,
        /// not the property, as the year argument to getUltimoLD, so the two must agree for the
        /// progressive base to match the year being filed.
        /// </summary>
        private int annoredditi;
 
        #endregion

        #region PROPRIETa'

        /// <summary>
        /// Only its Codice is read. "R" makes the CU pass use each header's own Id and send no
        /// ProgressivoEntratel. "A" with a selection suppresses the H detail records, leaving only
        /// D records.
        /// </summary>
        public GestioneTabelle.Tabelle TipoRettificaCU { get; set; }

        /// <summary>
        /// Income year passed to every provider query. The service code and the file-name year are
        /// both derived from it by adding one, so it must have at least three digits for the
        /// Substring(2) call in creafile2022.
        /// </summary>
        public int AnnoRedditi { get; set; }
        public Aziende AziendaStampa { get; set; }
        /// <summary>
        /// Progress text overwritten before each group of records; after a build it holds the
        /// message for the last group started.
        /// </summary>
        public string StringaStampa { get; set; }

        /// <summary>
        /// When set, its SelezioniAnagraficheDettaglio ids choose the companies and its Descrizione
        /// is passed to the file-name builder.
        /// </summary>
        public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }

        /// <summary>
        /// When set and no SelezioneAnagraficaFile is given, restricts the build to this company by
        /// Id. Its Codice also goes into the generated file name.
        /// </summary>
        public Aziende AziendaFile { get; set; }

        public Studio StudioCorrente { get; set; }

        /// <summary>
        /// Takes precedence over StudioCorrente for the supplier type and tax code in the A record.
        /// StudioCorrente is read only when this is null, so at least one of the two must be set.
        /// </summary>
        public Studio StudioFornitore { get; set; }

      

        /// <summary>
        /// Master list of companies. creafile2022 copies it first and resolves selection ids
        /// against it, so it must be non-null before a build starts.
        /// </summary>
        public ObservableCollection<Aziende> AziendeFile { get; set; }

        /// <summary>
        /// Writer for the file being built. It is created in creafile2022 and closed at the end of
        /// the same call.
        /// </summary>
        StreamWriter file770 = null;

      

        /// <summary>
        /// Path of the most recently built file, either generated or taken from nomefiletemp.
        /// </summary>
        string nomefile;

        /// <summary>
        /// These totals are set back to zero at the start of every creafile2022 run, so a second
        /// build on the same instance does not inherit values from the first.
        /// </summary>
        int  totb = 0;
        int  totd = 0;
        int  tote = 0;
        int  totf = 0;
        int  totg = 0;
        int  toth = 0;
        int  toti = 0;
        int  totj = 0;
        int  totc = 0;
      
        /// <summary>
        /// Writes, for one company, a D record per selected header followed by bridator H detail
        /// records, in Progressivo order.
        /// </summary>
        private void FileTelematicoCULA2022(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
        {

            ObservableCollection<Latestata770> testatemodelloLA = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> dettagliomodelloLA = new ObservableCollection<Ladettaglio770>();
            // The empty collections created above are replaced by the out parameters. Details are
            // linked to their header through IdTestata.
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out testatemodelloLA, out dettagliomodelloLA);

            ObservableCollection<int?> idestintolav = new ObservableCollection<int?>((from x in dettagliomodelloLA
                                                                                      select x.IdEstinto).Distinct());

            // Base number for this section. Each header's record progressive is this base plus its
            // own Progressivo; for example, a base of 12 and Progressivo 3 give 15.
            int proggen = provider.getUltimoLD(azienda.Id, annoredditi);

            // Headers are processed in Progressivo order, so the progressives written to the file
            // rise in step.
            foreach (Latestata770 testata in testatemodelloLA.OrderBy(x => x.Progressivo))
            {
                // With no selection every header is written. With a selection, only headers that
                // have an InfoCud entry with a matching IdTestata are written.
                if (idla == null || (idla != null && idla.FirstOrDefault(x => x.IdTestata == testata.Id) != null))
                {
                    // The same value is passed twice to the D record writer and is reused as the
                    // progressive for every H record of this header, which ties the detail rows to
                    // their D record.
                    decimal? progr = proggen + testata.Progressivo;

                    PercipienteStampa person = provider.GetDatiAnagraficiPercipiente(testata.IdAnagrafica, AnnoRedditi);
                    // Company data is reloaded for each header and passed to the D record writer.
                    AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
                    StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + person.RagionprineVane;


                    // When a selection is passed and the correction type is not "R", categories
                    // are read from the matching selection entry and bridator ProgressivoEntratel is
                    // forwarded. With no selection or type "R", the header's own Id is used and no
                    // ProgressivoEntratel is passed.
                    if ((idla != null) && (TipoRettificaCU.Codice != "R"))
                    {
                        // The filter above guarantees a match here, so idcud is never null in this
                        // branch.
                        InfoCud idcud = idla.FirstOrDefault(x => x.IdTestata == testata.Id);
                        person.CategorieParticolari = provider.GetCategorieParticolari(idcud.IdTestata);
                        FileTelematicoCURigoD2018(azienda, person, null, (int)progr, aziendastampa, (int)progr, datafirmasostituto, idcud.ProgressivoEntratel);
                    }
                    else
                    {
                        person.CategorieParticolari = provider.GetCategorieParticolari(testata.Id);
                        FileTelematicoCURigoD2018(azienda, person, null, (int)progr, aziendastampa, (int)progr, datafirmasostituto, null);
                    }

                    // H records are written unless a selection is passed and the correction type
                    // is "A".
                    if ((idla == null) || ((idla != null) && (TipoRettificaCU.Codice != "A")))
                    {
                        // Only this header's detail rows are used, in Rigo order, and each
                        // produces exactly one H record.
                        foreach (Ladettaglio770 dettaglio in dettagliomodelloLA.Where(x => x.IdTestata == testata.Id).OrderBy(x => x.Rigo))
                        {

                            StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + person.RagionprineVane;
                            // Starts an H record for this company, row and progressive. The
                            // infofloppy calls that follow, up to scrivirecord, all belong to that
                            // single record.
                            intestarigocu("H", azienda.CodiceFiscale, dettaglio.Rigo, (int)progr);

                            // Each call passes the module "AU", the company tax code, the
                            // progressive, module number 1, a field number, a format code and the
                            // value. Field numbers rise but skip some values, and the order
                            // follows those numbers.
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 1, "AN", dettaglio.Causale);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 2, "DA", dettaglio.Anno);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 3, "CB", dettaglio.swAnticipazione);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 4, "VP", dettaglio.AmmontareLordo);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 5, "VP", dettaglio.SommeNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 6, "VP", dettaglio.Codice);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 7, "VP", dettaglio.AltreNonSoggette);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 8, "VP", dettaglio.Imponibile);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 9, "VP", dettaglio.RitenuteAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 10, "VP", dettaglio.RitenuteImposta);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 11, "VP", dettaglio.RitenuteSospese);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 12, "VP", dettaglio.AddizionaleRegionaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 13, "VP", dettaglio.AddizionaleRegionaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 14, "VP", dettaglio.AddizionaleRegionaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 15, "VP", dettaglio.AddizionaleComunaleAcconto);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 16, "VP", dettaglio.AddizionaleComunaleImposta);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 17, "VP", dettaglio.AddizionaleComunaleSospesa);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 18, "VP", dettaglio.ImponibileAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 19, "VP", dettaglio.RitenuteAnniPrecedenti);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 20, "VP", dettaglio.SpeseRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 21, "VP", dettaglio.RitenuteRimborsate);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 22, "VP", dettaglio.SommeRestituite);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 29, "CN", dettaglio.CodiceFiscaleEnte);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 30, "AN", dettaglio.DenominazioneEnte);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 32, "AN", dettaglio.CodiceAzienda);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 33, "AN", dettaglio.Categoria);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 34, "VN", dettaglio.ContributiPrevidenzialiSoggetto);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 35, "VN", dettaglio.ContributiPrevidenzialiPercipiente);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 36, "CB", dettaglio.swAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 37, "VN", dettaglio.ImportoAltriContributi);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 38, "VN", dettaglio.ContributiDovuti);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 39, "VN", dettaglio.ContributiVersati);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 41, "VP", dettaglio.SommePreFallimento);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 42, "VP", dettaglio.SommeCuratore);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 52, "CF", dettaglio.CodiceFiscaleAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 53, "VP", dettaglio.ImponibileAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 54, "VP", dettaglio.RitenuteAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 55, "VP", dettaglio.RitenuteImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 56, "VP", dettaglio.RitenuteSospeseAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 57, "VP", dettaglio.AddizionaleRegionaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 58, "VP", dettaglio.AddizionaleRegionaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 59, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 60, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 61, "VP", dettaglio.AddizionaleComunaleImpostaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 62, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 71, "CF", dettaglio.CodiceFiscale1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 72, "CF", dettaglio.CodiceFiscale2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 73, "CF", dettaglio.CodiceFiscale3);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 101, "CF", dettaglio.CodiceFiscaleDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 102, "VP", dettaglio.SommeDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 103, "VP", dettaglio.RitenuteDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 104, "VP", dettaglio.NonTassateDebitore1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 105, "CF", dettaglio.CodiceFiscaleDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 106, "VP", dettaglio.SommeDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 107, "VP", dettaglio.RitenuteDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 108, "VP", dettaglio.NonTassateDebitore2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 131, "VP", dettaglio.EsproprioSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 132, "VP", dettaglio.EsproprioRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 133, "VP", dettaglio.InteressiSomme1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 134, "VP", dettaglio.InteressiRitenute1);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 135, "VP", dettaglio.EsproprioSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 136, "VP", dettaglio.EsproprioRitenute2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 137, "VP", dettaglio.InteressiSomme2);
                            infofloppy("AU", azienda.CodiceFiscale, (int)progr, 1, 138, "VP", dettaglio.InteressiRitenute2);
                            // Writes the shared recorddati builder filled by the calls above;
                            // moving this call out of the loop would merge or lose detail rows.
                            scrivirecord(file770, recorddati);
                        }
                    }
                   
                    
                }
            }
        }

        /// <summary>
        /// crea il file telematico del 770
        /// </summary>
        public void CreaFile2022()
        {
            // A null name makes creafile2022 generate the file name from the service code, the
            // company and the year.
            creafile2022(null);
        }

        /// <summary>
        /// Reset to empty before each section writer is called for a company, so nothing carries
        /// over between sections or companies.
        /// </summary>
        string cfpercipiente = string.Empty;

        /// <summary>
        /// Shared record buffer that the section helpers fill and scrivirecord writes.
        /// </summary>
        StringBuilder recorddati;

        /// <summary>
        /// Builds the whole file: one A record, then for each selected company a B record and bridator
        /// section records, then the closing records. A non-empty nomefiletemp overrides the
        /// generated file name.
        /// </summary>
        private void creafile2022(string nomefiletemp)
        {

            // Company selection: all companies, narrowed to AziendaFile when set. When
            // SelezioneAnagraficaFile is set it replaces that result entirely, keeping bridator order
            // and silently dropping ids not in AziendeFile.
            ObservableCollection<Aziende> Aziendecomodo = new ObservableCollection<Aziende>(AziendeFile);

            // The result can be empty if AziendaFile's Id is not in AziendeFile. In that case no
            // company sections are written, but the A record and the closing records still are.
            if (AziendaFile != null)
                Aziendecomodo = new ObservableCollection<Aziende>(Aziendecomodo.Where(x => x.Id == AziendaFile.Id));

            if (SelezioneAnagraficaFile != null)
            {
                Aziendecomodo = new ObservableCollection<Aziende>();
                // Ids are added as they come, so an id listed twice puts the same company in the
                // list twice and its sections are written twice.
                foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
                {
                    Aziende cinque = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                    if (cinque != null)
                        Aziendecomodo.Add(cinque);
                }
            }

            //trasmettitore
            string codiceservizio = "770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();

            string descrizionestudio = null;
            if (SelezioneAnagraficaFile != null)
                descrizionestudio = SelezioneAnagraficaFile.Descrizione;

            if (string.IsNullOrEmpty(nomefiletemp))
                nomefile = Entratel.NomeFileTelematici(codiceservizio, AziendaFile == null ? null : (int?)AziendaFile.Codice, AnnoRedditi + 1, null, null, descrizionestudio);
            else
                nomefile = nomefiletemp;

            // StreamWriter with a path creates the file or overwrites an existing one.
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

            // Starts the A record: the letter A, 14 filler characters, then the service code.
            StringBuilder rectrasmgen = new StringBuilder("A" + filler(14) + codiceservizio);

            if (StudioFornitore != null)
            {
                rectrasmgen.Append(StudioFornitore.TipoFornitore);
                // PadRight only widens a value and never cuts it, so a tax code longer than 16
                // characters would shift every later field in the record.
                rectrasmgen.Append(StudioFornitore.CodiceFiscale.PadRight(16));
            }
            else
            {
                rectrasmgen.Append(StudioCorrente.TipoFornitore);
                rectrasmgen.Append(StudioCorrente.CodiceFiscale.PadRight(16));
            }

            // Filler and a run of eight zeros close the A record, which is written before any
            // company is processed.
            rectrasmgen.Append(filler(483));
            rectrasmgen.Append("00000000");

            scrivirecord(file770, rectrasmgen);

            // Companies are written in RagionprineVane order regardless of selection order.
            foreach (var azienda in (from x in Aziendecomodo
                                     orderby x.RagionprineVane
                                     select x))
            {
                Frontespizio770 frontespiziomodello = provider.GetFrontespizio(azienda.Id, AnnoRedditi);
                // A company is skipped entirely, with no B record, unless at least one of the four
                // section flags is true or NonTrasmissioneQuadri has a value.
                if ((frontespiziomodello.swQuadroST == true) || (frontespiziomodello.swQuadroSV == true) || (frontespiziomodello.swQuadroSX == true) || (frontespiziomodello.swQuadroSY == true) || frontespiziomodello.NonTrasmissioneQuadri != null)
                {


                    StringBuilder errori = new StringBuilder();
                    // When the company fails validation bridator errors are shown and it is skipped;
                    // what is already written stays in the file and the loop continues with the
                    // next company.
                    if (provider.CanCreateFile(azienda.Id, out errori) == false)
                    {
                        // The dialog blocks until it is closed. The flush writes out the records
                        // produced so far before this company is skipped.
                        MessageBox.Show(errori.ToString());
                        file770.Flush();
                        continue;
                    }

                    // Loaded for each company that passes validation.
                    AziendaStampa aziendastampa = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);

                    StringaStampa = "Creazione record di testata del volume";


                    StringaStampa = "Creazione record tipo B " + azienda.RagionprineVane;

                    // Nulls are turned into empty strings before PadRight so each field still
                    // takes bridator full width; these assignments also change the loaded frontespiece
                    // and company objects.
                    if (azienda.CodiceFiscale == null) azienda.CodiceFiscale = string.Empty;
                    // Starts the B record with the company tax code padded to 16 characters and a
                    // fixed module counter of eight characters.
                    StringBuilder b = new StringBuilder("B" + azienda.CodiceFiscale.PadRight(16));
                    b.Append("00000001");
                    b.Append(filler(48));
                    // Adds the program's own tax code, padded to 16 characters.
                    b.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
                    b.Append("1");
                    // Corrective or integrative filings carry the previous submission's identifier
                    // (17 characters) and progressive (6 characters). Otherwise, zero strings of
                    // the same widths keep every later field at the same offset.
                    if ((frontespiziomodello.swCorrettivaTermini == true) || (frontespiziomodello.swIntegrativa == true))
                    {
                        if (frontespiziomodello.IdentificativoInvio == null) frontespiziomodello.IdentificativoInvio = string.Empty;
                        b.Append(frontespiziomodello.IdentificativoInvio.PadRight(17));
                        if (frontespiziomodello.ProgressivoInvio == null) frontespiziomodello.ProgressivoInvio = string.Empty;
                        b.Append(frontespiziomodello.ProgressivoInvio.PadRight(6));
                    }
                    else
                    {
                        b.Append("00000000000000000");
                        b.Append("000000");
                    }
                    // The two flags are written in the order corrective first, then integrative.
                    b.Append((frontespiziomodello.swCorrettivaTermini == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swIntegrativa == true) ? "1" : "0");
                    // The provider returns these company and representative blocks as ready-made
                    // strings.
                    b.Append(provider.DatiAnagraficiAzienda2018(azienda.Id, AnnoRedditi, frontespiziomodello.EventiEccezionali));
                    b.Append(provider.DatiRappresentante(azienda.Id, AnnoRedditi));
                    b.Append(string.Empty.PadRight(14));
                    // An unset TipologiaInvio is written as "1".
                    b.Append((frontespiziomodello.TipologiaInvio == null) ? "1" : frontespiziomodello.TipologiaInvio.Value.ToString());
                    b.Append("0000000000");

                    // The four section flags are written in the order ST, SV, SX, SY; the section
                    // records below use the same flags.
                    b.Append((frontespiziomodello.swQuadroST == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swQuadroSV == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swQuadroSX == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swQuadroSY == true) ? "1" : "0");

                    // Queried once. The result sets this B record flag and later decides whether
                    // the J section is written, so the flag and the section always agree.
                    bool esistess = provider.EsisteSS(azienda.Id, AnnoRedditi);

                    if (esistess) b.Append("1"); else b.Append("0");

                    b.Append("0");
                    b.Append((frontespiziomodello.swDipendente == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swAutonomo == true) ? "1" : "0");
                    b.Append("000");

                    // Null is replaced by empty so that PadRight still produces the full 16
                    // characters. This also changes the frontespiece object that was loaded.
                    if (frontespiziomodello.CodiceFiscaleAltroSoggetto == null) frontespiziomodello.CodiceFiscaleAltroSoggetto = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleAltroSoggetto.PadRight(16));
                    // Each of the two other-party blocks writes a tax code followed by six flags
                    // in the same order.
                    b.Append((frontespiziomodello.swSostitutoGestioneSeparata1 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLD == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLA == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataCapitali == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLocazioni == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataAltre == true) ? "1" : "0");

                    if (frontespiziomodello.CodiceFiscaleAltroSoggetto2 == null) frontespiziomodello.CodiceFiscaleAltroSoggetto2 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleAltroSoggetto2.PadRight(16));
                    b.Append((frontespiziomodello.swSostitutoGestioneSeparata2 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLD2 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLA2 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataCapitali2 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataLocazioni2 == true) ? "1" : "0");
                    b.Append((frontespiziomodello.swSeparataAltre2 == true) ? "1" : "0");


                    b.Append((frontespiziomodello.swIncaricatoGestioneSeparata == true) ? "1" : "0");
                    // An unset value is written as "0"; otherwise its value is written with
                    // ToString().
                    b.Append((frontespiziomodello.NonTrasmissioneQuadri == null) ? "0" : frontespiziomodello.NonTrasmissioneQuadri.Value.ToString());
                    b.Append((frontespiziomodello.swFirmaDichiarazione == true) ? "1" : "0");

                    // There are five auditor blocks, each a 16-character tax code, a digit for the
                    // subject type (0 when unset) and a flag that is "1" only when the tax code is
                    // non-empty.
                    if (frontespiziomodello.CodiceFiscaleRevisore1 == null) frontespiziomodello.CodiceFiscaleRevisore1 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleRevisore1.PadRight(16));
                    b.Append((frontespiziomodello.SoggettoRevisore1 == null) ? "0" : frontespiziomodello.SoggettoRevisore1.Value.ToString("0"));
                    // The null check above has already turned null into empty, so this tests only
                    // for an empty code.
                    b.Append(!string.IsNullOrEmpty(frontespiziomodello.CodiceFiscaleRevisore1) ? "1" : "0");

                    if (frontespiziomodello.CodiceFiscaleRevisore2 == null) frontespiziomodello.CodiceFiscaleRevisore2 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleRevisore2.PadRight(16));
                    b.Append((frontespiziomodello.SoggettoRevisore2 == null) ? "0" : frontespiziomodello.SoggettoRevisore2.Value.ToString("0"));
                    b.Append(!string.IsNullOrEmpty(frontespiziomodello.CodiceFiscaleRevisore2) ? "1" : "0");

                    if (frontespiziomodello.CodiceFiscaleRevisore3 == null) frontespiziomodello.CodiceFiscaleRevisore3 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleRevisore3.PadRight(16));
                    b.Append((frontespiziomodello.SoggettoRevisore3 == null) ? "0" : frontespiziomodello.SoggettoRevisore3.Value.ToString("0"));
                    b.Append(!string.IsNullOrEmpty(frontespiziomodello.CodiceFiscaleRevisore3) ? "1" : "0");

                    if (frontespiziomodello.CodiceFiscaleRevisore4 == null) frontespiziomodello.CodiceFiscaleRevisore4 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleRevisore4.PadRight(16));
                    b.Append((frontespiziomodello.SoggettoRevisore4 == null) ? "0" : frontespiziomodello.SoggettoRevisore4.Value.ToString("0"));
                    b.Append(!string.IsNullOrEmpty(frontespiziomodello.CodiceFiscaleRevisore4) ? "1" : "0");

                    if (frontespiziomodello.CodiceFiscaleRevisore5 == null) frontespiziomodello.CodiceFiscaleRevisore5 = string.Empty;
                    b.Append(frontespiziomodello.CodiceFiscaleRevisore5.PadRight(16));
                    b.Append((frontespiziomodello.SoggettoRevisore5 == null) ? "0" : frontespiziomodello.SoggettoRevisore5.Value.ToString("0"));
                    b.Append(!string.IsNullOrEmpty(frontespiziomodello.CodiceFiscaleRevisore5) ? "1" : "0");
                    b.Append((frontespiziomodello.swAttestazione == true) ? "1" : "0");
                    // Blank fields of fixed widths fill the unused sections of the B record; their
                    // widths set the offset of the intermediary fields that follow.
                    b.Append(string.Empty.PadRight(123));
                    b.Append(string.Empty.PadRight(24));
                    b.Append(string.Empty.PadRight(20));
                    b.Append(string.Empty.PadRight(40));
                    b.Append("00");
                    b.Append(string.Empty.PadRight(4));
                    b.Append(string.Empty.PadRight(5));
                    b.Append(string.Empty.PadRight(15));
                    b.Append(string.Empty.PadRight(35));
                    b.Append(string.Empty.PadRight(10));
                    b.Append(string.Empty.PadRight(35));
                    b.Append(string.Empty.PadRight(24));
                    b.Append(string.Empty.PadRight(3));
                    b.Append(string.Empty.PadRight(83));
                    // Both characters are "1" when the intermediary notice flag is set, and "00"
                    // otherwise.
                    b.Append(((frontespiziomodello.swAvvisoIntermediario == true) ? "11" : "00"));
                    b.Append(frontespiziomodello.CodiceFiscaleIntermediario.PadRight(16));

                    // Defaults used when the company has no CAF; GetDatiCaf overwrites both when
                    // IdCaf is set.
                    string codicecaf = string.Empty;
                    string numeroiscrizione = "00000";


                    if (frontespiziomodello.IdCaf != null)
                        provider.GetDatiCaf(frontespiziomodello.IdCaf.Value, out codicecaf, out numeroiscrizione);

                    b.Append(string.Empty.PadRight(5));

                    b.Append(frontespiziomodello.ImpegnoATrasmettere == null ? "0" : frontespiziomodello.ImpegnoATrasmettere.Value.ToString());
                    // An unset date is written as eight zeros; otherwise it is formatted as day,
                    // month and four-digit year.
                    b.Append(frontespiziomodello.DataImpegno == null ? "00000000" : frontespiziomodello.DataImpegno.Value.ToString("ddMMyyyy"));
                    b.Append((frontespiziomodello.swFirmaIntermediario == true) ? "1" : "0");

                    bool haiposizioniCaf = false;

                    if (string.IsNullOrEmpty(codicecaf))
                    {
                        b.Append(string.Empty.PadRight(16));
                        b.Append("00000000000");
                    }
                    else
                    {
                        // A 16-character CAF code fills the 16-character slot, followed by 11
                        // zeros. Any other length leaves that slot blank and goes into the
                        // 11-character slot; for example, an 11-character code gives 16 spaces
                        // followed by the code.
                        if (codicecaf.Length == 16)
                            b.Append(codicecaf.PadRight(16) + "00000000000");
                        else
                            b.Append(string.Empty.PadRight(16) + codicecaf.PadRight(11));

                        haiposizioniCaf = true;
                    }

                    // Null becomes empty so the 16-character field is still written.
                    if (frontespiziomodello.CodiceFiscaleProfessionistaVisto == null) frontespiziomodello.CodiceFiscaleProfessionistaVisto = string.Empty;
                    else
                        haiposizioniCaf = true;

                    b.Append(frontespiziomodello.CodiceFiscaleProfessionistaVisto.PadRight(16));
                    b.Append((frontespiziomodello.swFirmaCaf == true) ? "1" : "0");

                    // The B record is written before any section record for this company.
                    scrivirecord(file770, b);

                    // Section writers run in the fixed order D, then I, then J, each after
                    // cfpercipiente has been cleared.
                    if ((frontespiziomodello.swQuadroSV == true) || (frontespiziomodello.swQuadroST == true) || (frontespiziomodello.swQuadroSX == true))
                    {

                        StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane;
                        cfpercipiente = string.Empty;
                        // D records are written when ST, SV or SX is flagged; SY alone does not
                        // trigger them.
                        FileTelematicoRigoD2022(azienda, file770, frontespiziomodello.EventiEccezionali);
                    }

                    if (frontespiziomodello.swQuadroSY == true)
                    {
                        StringaStampa = "Creazione record di tipo I del volume " + azienda.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSY2022(azienda, file770);

                    }
                    if (esistess)
                    {
                        StringaStampa = "Creazione record di tipo J del volume " + azienda.RagionprineVane;
                        cfpercipiente = string.Empty;
                        FileTelematicoSS2022(azienda, file770);
                    }
                    

                    // Flushing after each company keeps the output on disk up to date as the loop
                    // moves on.
                    file770.Flush();
                }
            }

            // The closing records are written after every company, including when no company
            // produced any section.
            ChiudiFileTelematico2022(file770);
            file770.Flush();

            // Close releases the file. An exception earlier in this method would leave the writer
            // open in the file770 field.
            file770.Close();
        }




        #endregion




    }
}
