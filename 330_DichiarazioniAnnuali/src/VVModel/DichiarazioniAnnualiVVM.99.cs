/*
 * Builds one merged PDF of the 2022 summary certification forms, for a single chosen company or
 * for all of them. It picks and sorts the companies and loads every employee record, detail row
 * and annotation once through the provider. For each company it then appends, in order, the
 * employee form pages, optional 8 per mille pages and self-employment pages to a single MergePdf.
 * Each employee detail row becomes a cover page (for row 1) plus a five-page ClonePdf filled box
 * by box, with extra annotation pages when the notes run past one page. The nomefile field names
 * the output and StringaStampa reports progress; the switch fields swCULD, swOriginaleCUD,
 * swCopiaCUD, swCopiaDatoreCUD, sw8PermilleCUD and swCULA choose which parts are produced.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;


namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns the merge that holds every appended document, or null when a file name was
        /// passed and the provider found no employee records. With a blank name the shared nomefile
        /// field keeps its earlier value, and the merge is still built and returned even when it
        /// stays empty.
        /// </summary>
        private LibreriaPDF.MergePdf StampaCUSintetica2022(string nomefilePDF)
        {
            // Only a non-blank argument overwrites the shared field. A null or whitespace name
            // leaves nomefile as it was, so the merge at the MergePdf constructor below writes to
            // the previous target.
            if (!string.IsNullOrWhiteSpace(nomefilePDF)) nomefile = nomefilePDF;
            // The year is fixed here and used both on the cover pages and to build the template
            // names "CUSINTETICA2022" and "8PERMILLE2022". Moving this code to another year means
            // changing this value and the matching templates together.
            int anno = 2022;
            // These three collections are replaced by the out arguments of GetDatiStampa before
            // they are read. The initial empty instances only give the variables a value.
            ObservableCollection<Ldtestata770> progressiviSelezionati = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> righiProgressiviSelezionati = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> anomalieRigoNoteAnnotazioni = new ObservableCollection<Annotazioni770>();
            #region Ottenimento Aziende
            ObservableCollection<Aziende> aziendeDaStampare = null;
            // With a company chosen, the list is narrowed to the entries whose Id matches it. If
            // that company is not in ListaAziende, the list is empty and the loop below adds
            // nothing, so the caller gets an empty merge.
            if (AziendaStampa != null)
            {
                aziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende.Where(k => k.Id == AziendaStampa.Id));
            }
            else aziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende);
            // Code "C" sorts companies by Id. Every other code, including an unexpected one, sorts
            // by RagionprineVane. This order decides the order of companies in the merged file.
            if (OrdineStampaAziende.Codice == "C")
                aziendeDaStampare = new ObservableCollection<Aziende>(aziendeDaStampare.OrderBy(k => k.Id));
            else
                aziendeDaStampare = new ObservableCollection<Aziende>(aziendeDaStampare.OrderBy(k => k.RagionprineVane));
            #endregion
            StringaStampa = "Caricamento dati...";
            // Loads all selected employee records, their detail rows and their annotations in one
            // call, using the chosen company, activity, employee and income year. The loops below
            // only filter these in-memory collections by company and record Id.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out progressiviSelezionati, out righiProgressiviSelezionati, out anomalieRigoNoteAnnotazioni);
            // An early null return happens only when a file name was passed in. Callers that pass
            // a name must handle null. Callers that pass a blank name always receive a MergePdf.
            if (progressiviSelezionati.Count() == 0 && !string.IsNullOrWhiteSpace(nomefilePDF)) return null;
            // Every page built below is appended to this single object in the order the loops run.
            // That order is the page order of the output.
            LibreriaPDF.MergePdf merge = new LibreriaPDF.MergePdf(nomefile);
            // Reset to zero for each employee record and incremented for each page added. It is
            // not read anywhere in this method.
            int mese;
            foreach (Aziende aziendadastampare in aziendeDaStampare)
            {
                // Both the cached employee data and the last printed Id are reset for each
                // company. Because of this, the first record of every company always triggers a
                // fresh lookup, unless its IdAnagrafica equals 0.
                PercipienteStampa anagraficadatj = new PercipienteStampa();
                int ultimoidanagraficastampato = 0;
                // The employer data is loaded once per company and reused for every cover page and
                // 8 per mille form of that company.
                AziendaStampa anagraficadatore = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // The employee section runs only when there is at least one copy to print on the
                // summary form, or when the 8 per mille form is requested on bridator own. With only
                // the 8 per mille flag on, the copy passes add no pages.
                if ((swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD)) || sw8PermilleCUD)
                {
                    // Sorting by IdAnagrafica groups all records of the same person together. The
                    // check below then fetches that person's data only when the Id changes.
                    // Example: records for persons 7, 7 and 9 cause two lookups, not three.
                    foreach (Ldtestata770 progressivo in progressiviSelezionati.Where(k => k.IdAzienda == aziendadastampare.Id).OrderBy(k => k.IdAnagrafica))
                    {
                        mese = 0;
                        // A new Id means a different person, so the cached PercipienteStampa is
                        // refreshed. Records for the same person reuse the object loaded for the
                        // previous record.
                        if (progressivo.IdAnagrafica != ultimoidanagraficastampato)
                        {
                            ultimoidanagraficastampato = (int)progressivo.IdAnagrafica;
                            anagraficadatj = provider.GetDatiAnagraficiPercipiente((int)progressivo.IdAnagrafica, AnnoRedditi);
                        }
                        // Three passes over the same rows: 0 for the employee's original, 1 for
                        // the plain copy, 2 for the employer's copy. Pages are grouped by copy
                        // type, not by row. Example: with the original and employer copy selected
                        // and rows 1 and 2, the order is original row 1 (with cover), original row
                        // 2, employer row 1 (with cover), employer row 2.
                        for (int dafargystampa = 0; dafargystampa < 3; dafargystampa++)
                        {
                            // Only rows of the current record are printed, ordered by Riga. The
                            // cover page depends on the separate Rigo value being 1, so a record
                            // with no row where Rigo is 1 gets no cover in any pass.
                            foreach (Lddettaglio770 rigo in righiProgressiviSelezionati.Where(k => k.IdProgressivi770 == progressivo.Id).OrderBy(k => k.Riga))
                            {
                                string tipo = string.Empty;
                                bool swdastampare = false;
                                // When the switch for the current pass is off, swdastampare stays
                                // false and the row is skipped for that pass. A pass with all its
                                // rows skipped adds nothing.
                                switch(dafargystampa)
                                {
                                    case 0: if (swOriginaleCUD) 
                                        {
                                            swdastampare = true;
                                            // The label goes only to the cover page through
                                            // AnagraficaCU2022. The form pages below carry no copy
                                            // label, so the copies differ only on their cover.
                                            tipo = $"  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1: if (swCopiaCUD)
                                        {
                                            tipo = $"                        COPIA";
                                            swdastampare = true;
                                        }
                                        break;
                                    case 2: if (swCopiaDatoreCUD)
                                        {
                                            tipo = $"COPIA PER IL DATORE DI LAVORO";
                                            swdastampare = true;
                                        }
                                        break;
                                }
                                if (swdastampare)
                                {
                                    // The progress text shows company, surname, name and copy
                                    // label. It is updated once per row and pass, before that
                                    // row's pages are built.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + anagraficadatj.Cognome + " " + anagraficadatj.Nome + " " + tipo;
                                    // The cover page is appended before the row's form pages. That
                                    // is why the merge receives the cover first for row 1 of each
                                    // copy type.
                                    if (rigo.Rigo == 1)
                                    {
                                        merge.AggiungiPdf(AnagraficaCU2022(tipo, anno, anagraficadatore, progressivo, anagraficadatj));
                                        mese++;
                                    }
                                    // A new document is created for each row and each copy. All
                                    // five of its pages are filled before it is streamed into the
                                    // merge at the end of this block.
                                    ClonePdf stampacu = new ClonePdf("CUSINTETICA" + anno.ToString());
                                    stampacu.SpostamentoX = 4;
                                    stampacu.AggiuntiTesto(16, 3, anagraficadatj.CodiceFiscale);
                                    stampacu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The first argument is the column and the second the line.
                                    // The number passed to formattavalore is set per box and
                                    // changes between sections, for example 10 on this line and 8
                                    // further down.
                                    stampacu.AggiuntiTesto(18, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    stampacu.AggiuntiTesto(32, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    stampacu.AggiuntiTesto(46, 9, formattavalore(rigo.RedditiPensione, 10));
                                    stampacu.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    stampacu.AggiuntiTesto(18, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    // The day counts use a narrower width (3) than the amounts on
                                    // the same line (10).
                                    stampacu.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    stampacu.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // The day, month and year are separated by spaces so that each
                                    // part lands in bridator own group of boxes. A null date prints
                                    // nothing.
                                    if (rigo.DataInizioRapportoLavoro != null) stampacu.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro != null) stampacu.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // This and the following call pass single-character fields:
                                    // the in-force flag goes through formattavalore with no width,
                                    // and swPeriodiParticolari is written as stored.
                                    stampacu.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    stampacu.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    stampacu.AggiuntiTesto(18, 16, formattavalore(rigo.RedditiInFranchi, 10));
                                    stampacu.AggiuntiTesto(18, 19, formattavalore(rigo.RitenuteIrpef, 8));
                                    stampacu.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleRegionale, 8));
                                    stampacu.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    stampacu.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    stampacu.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    stampacu.AggiuntiTesto(18, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    stampacu.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    stampacu.AggiuntiTesto(50, 22, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 8));
                                    stampacu.AggiuntiTesto(60, 22, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 8));
                                    stampacu.AggiuntiTesto(19, 25, formattavalore(rigo.Integrativo730, 1));
                                    stampacu.AggiuntiTesto(25, 25, formattavalore(rigo.sw730Rettificativo, 1));
                                    stampacu.AggiuntiTesto(31, 25, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(41, 25, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(51, 25, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(60, 25, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(17, 28, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(26, 28, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(35, 28, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(45, 28, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(17, 31, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    stampacu.AggiuntiTesto(26, 31, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    stampacu.AggiuntiTesto(35, 31, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    stampacu.AggiuntiTesto(45, 31, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    stampacu.AggiuntiTesto(55, 31, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    stampacu.AggiuntiTesto(16, 33, formattavalore(rigo.AccontiSospesi, 8));
                                    stampacu.AggiuntiTesto(26, 33, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    stampacu.AggiuntiTesto(35, 33, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                    stampacu.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(28, 36, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(39, 36, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(49, 36, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));
                                    stampacu.AggiuntiTesto(17, 39, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(28, 39, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(39, 39, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(49, 39, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    stampacu.AggiuntiTesto(18, 42, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    stampacu.AggiuntiTesto(32, 42, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    stampacu.AggiuntiTesto(46, 42, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    stampacu.AggiuntiTesto(60, 42, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    stampacu.AggiuntiTesto(18, 44, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    stampacu.AggiuntiTesto(32, 44, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    stampacu.AggiuntiTesto(46, 44, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    stampacu.AggiuntiTesto(60, 44, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                    stampacu.AggiuntiTesto(16, 46, formattavalore(rigo.CodiceOnere1, 1));
                                    stampacu.AggiuntiTesto(21, 46, formattavalore(rigo.ImportoOnere1, 8));
                                    stampacu.AggiuntiTesto(31, 46, formattavalore(rigo.CodiceOnere2, 1));
                                    stampacu.AggiuntiTesto(36, 46, formattavalore(rigo.ImportoOnere2, 8));
                                    stampacu.AggiuntiTesto(46, 46, formattavalore(rigo.CodiceOnere3, 1));
                                    stampacu.AggiuntiTesto(51, 46, formattavalore(rigo.ImportoOnere3, 8));
                                    stampacu.AggiuntiTesto(16, 48, formattavalore(rigo.CodiceOnere4, 1));
                                    stampacu.AggiuntiTesto(21, 48, formattavalore(rigo.ImportoOnere4, 8));
                                    stampacu.AggiuntiTesto(31, 48, formattavalore(rigo.CodiceOnere5, 1));
                                    stampacu.AggiuntiTesto(36, 48, formattavalore(rigo.ImportoOnere5, 8));
                                    stampacu.AggiuntiTesto(46, 48, formattavalore(rigo.CodiceOnere6, 1));
                                    stampacu.AggiuntiTesto(51, 48, formattavalore(rigo.ImportoOnere6, 8));
                                    stampacu.AggiuntiTesto(18, 50, formattavalore(rigo.ImpostaLorda, 8));
                                    stampacu.AggiuntiTesto(32, 50, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    stampacu.AggiuntiTesto(46, 50, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    stampacu.AggiuntiTesto(60, 50, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    stampacu.AggiuntiTesto(18, 52, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    stampacu.AggiuntiTesto(32, 52, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    stampacu.AggiuntiTesto(46, 52, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    stampacu.AggiuntiTesto(60, 52, formattavalore(rigo.UlterioreDetrazioneDL32020, 8));
                                    stampacu.AggiuntiTesto(18, 54, formattavalore(rigo.DetrazioniOneri, 8));
                                    stampacu.AggiuntiTesto(32, 54, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    stampacu.AggiuntiTesto(46, 54, formattavalore(rigo.CreditoPerCanoni, 8));
                                    stampacu.AggiuntiTesto(60, 54, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    stampacu.AggiuntiTesto(18, 56, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    stampacu.AggiuntiTesto(32, 56, formattavalore(rigo.TotaleDetrazioni, 8));
                                    stampacu.AggiuntiTesto(46, 56, formattavalore(rigo.ImpostaNetta, 8));
                                    stampacu.AggiuntiTesto(60, 56, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    stampacu.AggiuntiTesto(18, 58, formattavalore(rigo.CodiceEstero, 8));
                                    stampacu.AggiuntiTesto(32, 58, formattavalore(rigo.AnnoRedditoEstero, 8));
                                    stampacu.AggiuntiTesto(46, 58, formattavalore(rigo.RedditoEstero, 8));
                                    stampacu.AggiuntiTesto(60, 58, formattavalore(rigo.ImpostaEstero, 8));
                                    stampacu.AggiuntiTesto(18, 61, formattavalore(rigo.CreditoApeUtilizzato, 8));
                                    stampacu.AggiuntiTesto(32, 61, formattavalore(rigo.CreditoApeRimborsato, 8));
                                    stampacu.AggiuntiTesto(45, 61, formattavalore(rigo.CompensoCompartoSicurezza, 8));
                                    stampacu.AggiuntiTesto(54, 61, formattavalore(rigo.DetrazioneCompartoSicurezza, 8));
                                    stampacu.AggiuntiTesto(62, 61, formattavalore(rigo.DetrazioneNoCompartoSicurezza, 8));
                                    stampacu.AggiuntiTesto(16, 64, formattavalore(rigo.CodiceTrattamento, 1));
                                    stampacu.AggiuntiTesto(20, 64, formattavalore(rigo.TrattamentoErogato, 8));
                                    stampacu.AggiuntiTesto(32, 64, formattavalore(rigo.TrattamentoNonErogato, 8));
                                    #region seconda pagina
                                    // The counter grows by one for each new page, here and before
                                    // each later page.
                                    mese++;
                                    // The new page starts empty, so the header pair is written
                                    // again right after it.
                                    stampacu.NuovaPagina();
                                    stampacu.AggiuntiTesto(16, 3, anagraficadatj.CodiceFiscale);
                                    stampacu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    stampacu.AggiuntiTesto(16, 7, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    stampacu.AggiuntiTesto(20, 7, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    stampacu.AggiuntiTesto(35, 7, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    stampacu.AggiuntiTesto(49, 7, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    // The fund entry date is passed with no width, like the
                                    // boolean boxes, unlike the numeric boxes on the same line.
                                    stampacu.AggiuntiTesto(61, 7, formattavalore(rigo.DataIscrizioneFondo));
                                    stampacu.AggiuntiTesto(18, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 8));
                                    stampacu.AggiuntiTesto(30, 11, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    stampacu.AggiuntiTesto(43, 11, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    stampacu.AggiuntiTesto(57, 11, formattavalore(rigo.Differenziale, 8));
                                    stampacu.AggiuntiTesto(68, 11, formattavalore(rigo.AnniResidui, 4));
                                    stampacu.AggiuntiTesto(18, 14, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    stampacu.AggiuntiTesto(30, 14, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    stampacu.AggiuntiTesto(43, 14, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    stampacu.AggiuntiTesto(18, 17, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    stampacu.AggiuntiTesto(30, 17, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    stampacu.AggiuntiTesto(34, 17, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    stampacu.AggiuntiTesto(44, 17, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    stampacu.AggiuntiTesto(48, 17, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    stampacu.AggiuntiTesto(58, 17, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    stampacu.AggiuntiTesto(63, 17, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    stampacu.AggiuntiTesto(18, 20, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    stampacu.AggiuntiTesto(30, 20, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    stampacu.AggiuntiTesto(43, 20, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    stampacu.AggiuntiTesto(56, 20, formattavalore(rigo.AssicurazioniSanitarie));
                                    stampacu.AggiuntiTesto(16, 24, formattavalore(rigo.ContrTrattPensFrontalieri, 6));
                                    stampacu.AggiuntiTesto(25, 24, formattavalore(rigo.RedditiFrontalieriTD, 6));
                                    stampacu.AggiuntiTesto(32, 24, formattavalore(rigo.CampionePensioneOrfani, 6));
                                    // The exempt income codes are written as stored, without
                                    // formattavalore. The amounts beside them are formatted with
                                    // width 6.
                                    stampacu.AggiuntiTesto(41, 24, rigo.RedditiEsentiCodice);
                                    stampacu.AggiuntiTesto(45, 24, formattavalore(rigo.RedditiEsenti, 6));
                                    stampacu.AggiuntiTesto(51, 24, rigo.RedditiEsentiCodice2);
                                    stampacu.AggiuntiTesto(55, 24, formattavalore(rigo.RedditiEsenti2, 6));
                                    stampacu.AggiuntiTesto(63, 24, formattavalore(rigo.IrpefPost2802AnnoPrec, 6));
                                    stampacu.AggiuntiTesto(16, 27, formattavalore(rigo.IrpefDaVersare, 8));
                                    stampacu.AggiuntiTesto(28, 27, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    // CasiParticolari is written raw at column 32, one column
                                    // before the amount at 33.
                                    stampacu.AggiuntiTesto(32, 27, rigo.CasiParticolari);
                                    stampacu.AggiuntiTesto(33, 27, formattavalore(rigo.ErogazioneNatura, 8));
                                    stampacu.AggiuntiTesto(46, 27, formattavalore(rigo.ClausolaSalvaguardiaSostReddito));
                                    stampacu.AggiuntiTesto(53, 27, formattavalore(rigo.ClausolaSalvaguardiaRedditoPercepito, 6));
                                    stampacu.AggiuntiTesto(63, 27, formattavalore(rigo.ClausolaSalvaguardiaRedditoContrattuale, 6));
                                    stampacu.AggiuntiTesto(17, 30, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    stampacu.AggiuntiTesto(32, 30, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    stampacu.AggiuntiTesto(48, 30, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    stampacu.AggiuntiTesto(17, 33, formattavalore(rigo.LSUQuotaEsente, 8));
                                    stampacu.AggiuntiTesto(31, 33, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    stampacu.AggiuntiTesto(45, 33, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    stampacu.AggiuntiTesto(59, 33, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    stampacu.AggiuntiTesto(17, 35, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    stampacu.AggiuntiTesto(31, 35, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                    stampacu.AggiuntiTesto(18, 38, formattavalore(rigo.TassSeparataCompensiDetrazioni, 6));
                                    stampacu.AggiuntiTesto(32, 38, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 6));
                                    stampacu.AggiuntiTesto(46, 38, formattavalore(rigo.TassSeparataRitenute, 6));
                                    stampacu.AggiuntiTesto(60, 38, formattavalore(rigo.TassSeparataRitenuteSospese, 6));
                                    stampacu.AggiuntiTesto(18, 41, formattavalore(rigo.TassSeparataSicurezza, 6));
                                    stampacu.AggiuntiTesto(28, 41, formattavalore(rigo.TassSeparataSicurezzaDetrazioni, 6));
                                    stampacu.AggiuntiTesto(17, 45, formattavalore(rigo.RedditoCompresoPunto1, 6));
                                    stampacu.AggiuntiTesto(29, 45, formattavalore(rigo.RedditoCompresoPunto2, 6));
                                    stampacu.AggiuntiTesto(40, 45, formattavalore(rigo.RedditoCompresoPunto3, 6));
                                    stampacu.AggiuntiTesto(51, 45, formattavalore(rigo.RedditoCompresoPunto4, 6));
                                    stampacu.AggiuntiTesto(62, 45, formattavalore(rigo.RedditoCompresoPunto5, 6));
                                    stampacu.AggiuntiTesto(18, 47, rigo.CodiceFiscaleAltro);
                                    stampacu.AggiuntiTesto(51, 47, formattavalore(rigo.RedditoConguagliato, 6));
                                    stampacu.AggiuntiTesto(62, 47, formattavalore(rigo.RedditoConguagliato2, 6));
                                    stampacu.AggiuntiTesto(17, 49, formattavalore(rigo.RedditoConguagliato3, 6));
                                    stampacu.AggiuntiTesto(29, 49, formattavalore(rigo.RedditoConguagliato4, 6));
                                    stampacu.AggiuntiTesto(40, 49, formattavalore(rigo.RedditoConguagliato5, 6));
                                    stampacu.AggiuntiTesto(51, 49, formattavalore(rigo.RitenuteAltro, 6));
                                    stampacu.AggiuntiTesto(17, 51, formattavalore(rigo.AddizionaleRegionaleAltro, 6));
                                    stampacu.AggiuntiTesto(29, 51, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 6));
                                    stampacu.AggiuntiTesto(40, 51, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 6));
                                    stampacu.AggiuntiTesto(18, 54, formattavalore(rigo.LSUQuotaEsenteAltro, 6));
                                    stampacu.AggiuntiTesto(32, 54, formattavalore(rigo.LSUQuotaImponibileAltro, 6));
                                    stampacu.AggiuntiTesto(46, 54, formattavalore(rigo.LSURitenuteIrpefAltro, 6));
                                    stampacu.AggiuntiTesto(60, 54, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 6));
                                    stampacu.AggiuntiTesto(17, 57, formattavalore(rigo.PremiCodice, 2));
                                    stampacu.AggiuntiTesto(22, 57, formattavalore(rigo.PremiAssoggettati, 8));
                                    stampacu.AggiuntiTesto(32, 57, formattavalore(rigo.PremiBenefit, 8));
                                    stampacu.AggiuntiTesto(42, 57, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    stampacu.AggiuntiTesto(52, 57, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    stampacu.AggiuntiTesto(62, 57, formattavalore(rigo.ImpostaSostitutiva, 8));
                                    stampacu.AggiuntiTesto(17, 59, formattavalore(rigo.ImpostaSostitutivaSospesa, 6));
                                    stampacu.AggiuntiTesto(27, 59, formattavalore(rigo.PremiTassazioneOrdinaria, 6));
                                    stampacu.AggiuntiTesto(37, 59, formattavalore(rigo.PremiBenefitArticolo51, 6));
                                    stampacu.AggiuntiTesto(47, 59, formattavalore(rigo.PremiBenefitNatura, 6));
                                    stampacu.AggiuntiTesto(61, 59, formattavalore(rigo.PremiBenefitLaurea, 6));
                                    stampacu.AggiuntiTesto(17, 62, formattavalore(rigo.PremiCodice2, 2));
                                    stampacu.AggiuntiTesto(22, 62, formattavalore(rigo.PremiAssoggettati2, 8));
                                    stampacu.AggiuntiTesto(32, 62, formattavalore(rigo.PremiBenefit2, 8));
                                    stampacu.AggiuntiTesto(42, 62, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    stampacu.AggiuntiTesto(52, 62, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    stampacu.AggiuntiTesto(62, 62, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    stampacu.AggiuntiTesto(17, 64, formattavalore(rigo.ImpostaSostitutivaSospesa2, 6));
                                    stampacu.AggiuntiTesto(27, 64, formattavalore(rigo.PremiTassazioneOrdinaria2, 6));
                                    stampacu.AggiuntiTesto(37, 64, formattavalore(rigo.PremiBenefit2Articolo51, 6));
                                    stampacu.AggiuntiTesto(47, 64, formattavalore(rigo.PremiBenefit2Natura, 6));
                                    stampacu.AggiuntiTesto(61, 64, formattavalore(rigo.PremiBenefit2Laurea, 6));
                                    // The last line of page two holds the four transfer and
                                    // prior-year bonus amounts, all with width 8.
                                    stampacu.AggiuntiTesto(16, 68, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    stampacu.AggiuntiTesto(29, 68, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    stampacu.AggiuntiTesto(44, 68, formattavalore(rigo.PremiBenefitFormePensAP, 8));
                                    stampacu.AggiuntiTesto(59, 68, formattavalore(rigo.PremiBenefitCtrAssistAP, 8));
                                    #endregion
                                    #region terza pagina
                                    // Page three holds the dependants grid and reimbursement data,
                                    // with the same header as the other pages.
                                    mese++;
                                    stampacu.NuovaPagina();
                                    stampacu.AggiuntiTesto(16, 3, anagraficadatj.CodiceFiscale);
                                    stampacu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    stampacu.AggiuntiTesto(17, 7, formattavalore(rigo.FamiliariswConiuge));
                                    stampacu.AggiuntiTesto(33, 7, rigo.FamiliariConiugeCodiceFiscale);
                                    stampacu.AggiuntiTesto(54, 7, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    stampacu.AggiuntiTesto(17, 8, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    stampacu.AggiuntiTesto(27, 8, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    stampacu.AggiuntiTesto(33, 8, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    stampacu.AggiuntiTesto(54, 8, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    stampacu.AggiuntiTesto(59, 8, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                    stampacu.AggiuntiTesto(63, 8, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    stampacu.AggiuntiTesto(69, 8, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                                    stampacu.AggiuntiTesto(17, 9, formattavalore(rigo.FamiliariAltroswFiglio));
                                    stampacu.AggiuntiTesto(22, 9, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    stampacu.AggiuntiTesto(27, 9, formattavalore(rigo.FamiliariAltroswDisabile));
                                    stampacu.AggiuntiTesto(33, 9, rigo.FamiliariAltroCodiceFiscale);
                                    stampacu.AggiuntiTesto(54, 9, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    stampacu.AggiuntiTesto(59, 9, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                    stampacu.AggiuntiTesto(63, 9,  formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    stampacu.AggiuntiTesto(69, 9, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    for (int id = 4; id < 10; id++)
                                    {
                                        // Family members 4 to 9 are read by property name. The
                                        // loop fills rows 10 to 15: id 4 gives 9 + 1 = 10 and id 9
                                        // gives 9 + 6 = 15. Renaming any of these properties makes
                                        // GetProperty return null, and the call then throws. A
                                        // property whose type differs from the cast yields null,
                                        // so bridator box prints as an empty value.
                                        stampacu.AggiuntiTesto(17, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + id).GetValue(rigo, null) as bool?));
                                        stampacu.AggiuntiTesto(22, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + id).GetValue(rigo, null) as bool?));
                                        stampacu.AggiuntiTesto(27, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + id).GetValue(rigo, null) as bool?));
                                        stampacu.AggiuntiTesto(33, 9 + (id - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + id).GetValue(rigo, null) as string);
                                        stampacu.AggiuntiTesto(54, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + id).GetValue(rigo, null) as int?, 2));
                                        stampacu.AggiuntiTesto(59, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + id).GetValue(rigo, null) as int?, 2));
                                        stampacu.AggiuntiTesto(63, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + id).GetValue(rigo, null) as decimal?, 3));
                                        stampacu.AggiuntiTesto(69, 9 + (id - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + id).GetValue(rigo, null) as bool?));
                                    }
                                    stampacu.AggiuntiTesto(49, 16, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    stampacu.AggiuntiTesto(17, 19, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    stampacu.AggiuntiTesto(29, 19, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    stampacu.AggiuntiTesto(38, 19, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    stampacu.AggiuntiTesto(45, 19, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    // The reimbursement fiscal code is written as stored. The
                                    // employee flag beside it goes through formattavalore with no
                                    // width.
                                    stampacu.AggiuntiTesto(17, 21, rigo.RimborsiBeniCodiceFiscale);
                                    stampacu.AggiuntiTesto(45, 21, formattavalore(rigo.RimborsiBeniswDipendente));
                                    #endregion
                                    #region quarta pagina
                                    // Page four holds the pension, INPDAP, other bodies, INAIL and
                                    // TFR sections.
                                    mese++;
                                    stampacu.NuovaPagina();
                                    stampacu.AggiuntiTesto(16, 3, anagraficadatj.CodiceFiscale);
                                    stampacu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The company registration number is written raw. The INPS and
                                    // other-body flags follow as single boxes before the three
                                    // amounts of width 10.
                                    stampacu.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    stampacu.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    stampacu.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    stampacu.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    stampacu.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    stampacu.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    stampacu.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    stampacu.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    stampacu.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    stampacu.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    stampacu.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    stampacu.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    stampacu.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    stampacu.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    stampacu.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    stampacu.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    stampacu.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    stampacu.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    stampacu.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                    // The INPDAP fiscal code and identifier are written as stored.
                                    // The fund flags that follow use width 1, except the pension
                                    // fund with width 4 and the reference year with width 4.
                                    stampacu.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    stampacu.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    stampacu.AggiuntiTesto(45, 14, formattavalore(rigo.NoiPaDichiarante));
                                    stampacu.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    stampacu.AggiuntiTesto(53, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    stampacu.AggiuntiTesto(58, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    stampacu.AggiuntiTesto(60, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    stampacu.AggiuntiTesto(62, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    stampacu.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    stampacu.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    stampacu.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    stampacu.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    stampacu.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    stampacu.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    stampacu.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    stampacu.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    stampacu.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    stampacu.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileTFRUltElem, 10));
                                    stampacu.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiTFRUltElem, 10));
                                    stampacu.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    stampacu.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    stampacu.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    stampacu.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    stampacu.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                    stampacu.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    stampacu.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    stampacu.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    stampacu.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                    stampacu.AggiuntiTesto(16, 29, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                    stampacu.AggiuntiTesto(19, 29, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                    stampacu.AggiuntiTesto(21, 29, formattavalore(rigo.INPDAPUniemens02));
                                    stampacu.AggiuntiTesto(23, 29, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                    stampacu.AggiuntiTesto(24, 29, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                    stampacu.AggiuntiTesto(26, 29, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                    stampacu.AggiuntiTesto(28, 29, formattavalore(rigo.INPDAPUniemens06));
                                    stampacu.AggiuntiTesto(30, 29, formattavalore(rigo.INPDAPUniemens07));
                                    stampacu.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPUniemens08));
                                    stampacu.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                    stampacu.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                    stampacu.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPUniemens11));
                                    stampacu.AggiuntiTesto(39, 29, formattavalore(rigo.INPDAPUniemens12));
                                    stampacu.AggiuntiTesto(38, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                    // The reporting-period months on this line start at column 16
                                    // and have no "all months" box before them.
                                    stampacu.AggiuntiTesto(16, 32, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    stampacu.AggiuntiTesto(18, 32, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    stampacu.AggiuntiTesto(20, 32, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    stampacu.AggiuntiTesto(22, 32, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    stampacu.AggiuntiTesto(23, 32, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    stampacu.AggiuntiTesto(25, 32, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    stampacu.AggiuntiTesto(27, 32, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    stampacu.AggiuntiTesto(29, 32, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    stampacu.AggiuntiTesto(30, 32, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    stampacu.AggiuntiTesto(32, 32, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    stampacu.AggiuntiTesto(34, 32, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    stampacu.AggiuntiTesto(36, 32, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                    stampacu.AggiuntiTesto(38, 32, rigo.INPDAPCodiceFiscaleConguaglio);
                                    stampacu.AggiuntiTesto(17, 35, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    stampacu.AggiuntiTesto(27, 35, rigo.CodiceFiscalePerDenuncia);
                                    // The fiscal code for the report sits at column 27, and the
                                    // twelve pay-period months follow from column 41 on the same
                                    // line.
                                    stampacu.AggiuntiTesto(41, 35, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    stampacu.AggiuntiTesto(43, 35, formattavalore(rigo.PeriodiRetributiviDenuncia02));
                                    stampacu.AggiuntiTesto(45, 35, formattavalore(rigo.PeriodiRetributiviDenuncia03), -1, 0, false);
                                    stampacu.AggiuntiTesto(47, 35, formattavalore(rigo.PeriodiRetributiviDenuncia04), -2, 0, false);
                                    stampacu.AggiuntiTesto(48, 35, formattavalore(rigo.PeriodiRetributiviDenuncia05), 2, 0, false);
                                    stampacu.AggiuntiTesto(50, 35, formattavalore(rigo.PeriodiRetributiviDenuncia06));
                                    stampacu.AggiuntiTesto(52, 35, formattavalore(rigo.PeriodiRetributiviDenuncia07));
                                    stampacu.AggiuntiTesto(54, 35, formattavalore(rigo.PeriodiRetributiviDenuncia08));
                                    stampacu.AggiuntiTesto(56, 35, formattavalore(rigo.PeriodiRetributiviDenuncia09), -2, 0, false);
                                    stampacu.AggiuntiTesto(57, 35, formattavalore(rigo.PeriodiRetributiviDenuncia10), 2, 0, false);
                                    stampacu.AggiuntiTesto(59, 35, formattavalore(rigo.PeriodiRetributiviDenuncia11));
                                    stampacu.AggiuntiTesto(61, 35, formattavalore(rigo.PeriodiRetributiviDenuncia12));
                                    // The collaborator amounts use a grid of four columns at 16,
                                    // 30, 45 and 57 with width 10.
                                    stampacu.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    stampacu.AggiuntiTesto(30, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    stampacu.AggiuntiTesto(45, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    stampacu.AggiuntiTesto(57, 38, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    stampacu.AggiuntiTesto(16, 41, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    // For months 01 to 03 this row uses -4, -2 and -4 instead of
                                    // the 1, none and -1 used on the other month rows.
                                    stampacu.AggiuntiTesto(19, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), -4, 0, false);
                                    stampacu.AggiuntiTesto(21, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -2, 0, false);
                                    stampacu.AggiuntiTesto(23, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -4, 0, false);
                                    stampacu.AggiuntiTesto(24, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    stampacu.AggiuntiTesto(26, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    stampacu.AggiuntiTesto(28, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    stampacu.AggiuntiTesto(30, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    stampacu.AggiuntiTesto(31, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    stampacu.AggiuntiTesto(33, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    stampacu.AggiuntiTesto(35, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    stampacu.AggiuntiTesto(37, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    stampacu.AggiuntiTesto(39, 41, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    stampacu.AggiuntiTesto(42, 41, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    stampacu.AggiuntiTesto(48, 41, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // The other bodies' identifiers are written as stored. Only
                                    // the amounts and the flag go through formattavalore.
                                    stampacu.AggiuntiTesto(16, 48, rigo.AltriEntiCodiceFiscale);
                                    stampacu.AggiuntiTesto(31, 48, rigo.AltriEntiDenominazione);
                                    stampacu.AggiuntiTesto(17, 50, rigo.AltriEntiCodiceAzienda);
                                    stampacu.AggiuntiTesto(29, 50, rigo.AltriEntiCategoria);
                                    stampacu.AggiuntiTesto(37, 50, formattavalore(rigo.AltriEntiImponibile, 8));
                                    stampacu.AggiuntiTesto(49, 50, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    stampacu.AggiuntiTesto(17, 52, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    stampacu.AggiuntiTesto(29, 52, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    stampacu.AggiuntiTesto(43, 52, formattavalore(rigo.AltriEntiswAltriContributi));
                                    stampacu.AggiuntiTesto(48, 52, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                    // The INAIL qualification takes one column and the PAT value
                                    // begins right after it at column 18. The PAT is passed to
                                    // scrivalternato with 11.
                                    stampacu.AggiuntiTesto(17, 56, rigo.INAILQualifica);
                                    stampacu.AggiuntiTesto(18, 56, scrivalternato(rigo.INAILPAT, 11));
                                    // Only day and month of the INAIL dates are printed, each as
                                    // two digits. Example: 5 March prints "05" at column 42 and
                                    // "03" at column 45. The year is not written, and a null date
                                    // leaves both boxes empty.
                                    if (rigo.INAILDataInizio != null)
                                    {
                                        stampacu.AggiuntiTesto(42, 56, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        stampacu.AggiuntiTesto(45, 56, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine != null)
                                    {
                                        stampacu.AggiuntiTesto(51, 56, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        stampacu.AggiuntiTesto(54, 56, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    stampacu.AggiuntiTesto(61, 56, rigo.INAILCodiceComune);
                                    stampacu.AggiuntiTesto(69, 56, formattavalore(rigo.INAILPersonaleViaggiante));
                                    stampacu.AggiuntiTesto(18, 61, formattavalore(rigo.TFRSommeAnno, 6));
                                    stampacu.AggiuntiTesto(29, 61, formattavalore(rigo.TFRAccontiAnno, 6));
                                    stampacu.AggiuntiTesto(40, 61, formattavalore(rigo.TFRDetrazioniAnno, 6));
                                    stampacu.AggiuntiTesto(50, 61, formattavalore(rigo.TFRRitenuteAnno, 6));
                                    stampacu.AggiuntiTesto(60, 61, formattavalore(rigo.TFRRitenuteSospeseAnno, 6));
                                    stampacu.AggiuntiTesto(18, 63, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 6));
                                    stampacu.AggiuntiTesto(29, 63, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 6));
                                    stampacu.AggiuntiTesto(40, 63, formattavalore(rigo.TFRQuoteSpettanti2122, 6));
                                    stampacu.AggiuntiTesto(50, 63, formattavalore(rigo.TFRAccantonamentoAl2000, 6));
                                    stampacu.AggiuntiTesto(60, 63, formattavalore(rigo.TFRAccantonamentoDal2001, 6));
                                    stampacu.AggiuntiTesto(18, 65, formattavalore(rigo.TFRVersatoAlFondoAl2000, 6));
                                    stampacu.AggiuntiTesto(29, 65, formattavalore(rigo.TFRVersatoAlFondoDal2001, 6));
                                    stampacu.AggiuntiTesto(40, 65, formattavalore(rigo.TFRVersatoAlFondoDal2007, 6));
                                    stampacu.AggiuntiTesto(50, 65, formattavalore(rigo.ImpostaSostitutivaSaldo, 6));
                                    #endregion
                                    #region quinta pagina
                                    // Page five is the notes page. Every row gets it with the
                                    // header, but only row 1 has notes written on it.
                                    mese++;
                                    stampacu.NuovaPagina();
                                    stampacu.AggiuntiTesto(16, 3, anagraficadatj.CodiceFiscale);
                                    stampacu.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Only row 1 prints notes, so each record's annotations appear
                                    // once per copy type and not on every row.
                                    if (rigo.Rigo == 1)
                                    {
                                        int r = 7;
                                        // Annotations are matched to the row by Progressivo.
                                        // PreparaNoteCUD turns the matched set into the lines to
                                        // print. With no matching notes the page keeps only its
                                        // header.
                                        foreach (String nota in PreparaNoteCUD(new ObservableCollection<Annotazioni770>(anomalieRigoNoteAnnotazioni.Where(k => k.Progressivo == rigo.Progressivo))))
                                        {
                                            // scrivo
                                            stampacu.AggiuntiTesto(16, r, nota);
                                            // incremento r, se arrivo a fine pagina cambio pagina.
                                            if (r == 64)
                                            {
                                                stampacu.AggiuntiTesto(16, 65, new string(' ', 47) + "SEGUE...");
                                                mese++;
                                                // The full page is streamed into the merge before
                                                // the variable is replaced, so the earlier pages of
                                                // this row keep their place ahead of the
                                                // continuation pages.
                                                merge.AggiungiPdf(stampacu.StreamPdf());
                                                r = 7;
                                                // The continuation page uses bridator own template, so
                                                // the fiscal code sits at column 29 instead of 16.
                                                // Only the last such page is flushed by the merge
                                                // call after this region.
                                                stampacu = new ClonePdf("ANNOTAZIONI");
                                                stampacu.AggiuntiTesto(29, 3, anagraficadatj.CodiceFiscale);
                                            }
                                            r++;
                                        }
                                    }
                                    #endregion
                                    // The row's finished document is appended after the cover page
                                    // (row 1 only) and after any annotation pages already pushed.
                                    // Its content is the last continuation page if there was a
                                    // break, or else all five form pages.
                                    mese++;
                                    merge.AggiungiPdf(stampacu.StreamPdf());
                                }
                            }
                        }
                        // The 8 per mille form is added once per employee record, after all copy
                        // passes for that record. A person with several records gets one form per
                        // record. It uses the person data cached for that record.
                        if (sw8PermilleCUD)
                        {
                            StringaStampa = aziendadastampare.RagionprineVane + " | " + anagraficadatj.Cognome + " " + anagraficadatj.Nome + " 8 per Mille";
                            ClonePdf stampacu = new ClonePdf("8PERMILLE" + anno.ToString());
                            stampacu.AggiuntiTesto(15, 14, anagraficadatore.CodiceFiscale);
                            stampacu.AggiuntiTesto(15, 20, anagraficadatj.CodiceFiscale);
                            stampacu.AggiuntiTesto(15, 24, anagraficadatj.Cognome);
                            stampacu.AggiuntiTesto(40, 24, anagraficadatj.Nome);
                            stampacu.AggiuntiTesto(68, 24, anagraficadatj.Sesso);
                            // The birth date is expected as three space-separated parts, written
                            // in turn at columns 15, 19 and 23. A value with fewer than three
                            // parts makes the indexing throw and stops the whole print.
                            string[] data = anagraficadatj.DataNascita.Split(' ');
                            stampacu.AggiuntiTesto(15, 28, data[0]);
                            stampacu.AggiuntiTesto(19, 28, data[1]);
                            stampacu.AggiuntiTesto(23, 28, data[2]);
                            stampacu.AggiuntiTesto(29, 28, anagraficadatj.ComuneNascita);
                            stampacu.AggiuntiTesto(66, 28, anagraficadatj.ProvinciaNascita);
                            merge.AggiungiPdf(stampacu.StreamPdf());
                        }
                    }
                }
                // The self-employment section does not depend on swCULD. It runs for each company
                // after its employee section, so within a company the employee pages always come
                // first.
                if (swCULA)
                {
                    ObservableCollection<Latestata770> progressivila = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> righilavoroautonomo = new ObservableCollection<Ladettaglio770>();
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // The data is fetched again for every company, with the same selection as at
                    // the start. It is then narrowed to the current company by IdAzienda below.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out progressivila, out righilavoroautonomo);
                    // A null or empty result skips this section for the company. Records are
                    // sorted by IdAnagrafica, like the employee records.
                    if (progressivila != null && progressivila.Count > 0)
                        foreach (Latestata770 progressivola in progressivila.Where(k => k.IdAzienda == aziendadastampare.Id)
                                                                         .OrderBy(k => k.IdAnagrafica))
                        {
                            // The person data is fetched for every record here, with no caching by
                            // Id. The CategorieParticolari are attached to it before any page of
                            // that record is printed.
                            anagraficadatj = provider.GetDatiAnagraficiPercipiente((int)progressivola.IdAnagrafica, AnnoRedditi);
                            anagraficadatj.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                            foreach (Ladettaglio770 rigolavoroautonomo in righilavoroautonomo.Where(k => k.IdProgressivi770 == progressivola.Id).OrderBy(k => k.Riga))
                            {
                                // The cover page has no copy label and no employee record. Only
                                // one version is printed, because there are no original or copy
                                // passes in this section.
                                if (rigolavoroautonomo.Rigo == 1) merge.AggiungiPdf(AnagraficaCU2022(string.Empty, anno, anagraficadatore, null, anagraficadatj));
                                // Each row of a self-employment record adds bridator own pages right
                                // after the cover page.
                                merge.AggiungiPdf(StampaCULA2022(anagraficadatj, rigolavoroautonomo, true).StreamPdf());
                            }
                        }
                }
            }
            // The caller receives all appended documents in company order. Within each company,
            // every employee record's pages and 8 per mille forms come before the self-employment
            // pages.
            return merge;
        }
    }
}
