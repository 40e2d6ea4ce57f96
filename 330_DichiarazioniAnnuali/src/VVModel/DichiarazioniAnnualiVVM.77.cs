/*
 * Builds one merged PDF of 2018 ordinary CU certifications for the selected companies. LD header
 * records, detail rows and annotations are loaded once before the company loop. Each company then
 * gets, in order, an optional cover and CT page, its LD certifications in up to three labelled
 * copies, and then the LA certifications loaded for that pass. Every LD detail row is written onto
 * an eight-page ClonePdf by placing formatted values at fixed positions. Each piece is appended to
 * a single MergePdf in the order produced, and progress text is pushed to StringaStampa as work
 * proceeds.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Classi;
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.Win32;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using EdizioneVisuale = DichiarazioniAnnuali.Model.EdizioneVisuale;
using Aziende = GestioneAnagrafica.Model.Aziende;
using Documenti = GestioneAnagrafica.Model.Documenti;
using GestioneAnagraficaWindows = GestioneAnagrafica.Classi.GestioneAnagraficaWindows;
using LibreriaPDF;
using System.Windows.Controls;
using ControlliTelematici.Classi;
using ControlliTelematici.Model;
using Libreria.ExtendedCollection;
using LibreriaPaghe.VVModel;
using DichiarazioniAnnuali.Model.Telematico;
using LibreriaPaghe.Model;
using LibreriaPaghe.ListaCollegate;
using GestioneAnagrafica.VVModel;
using LibreriaPaghe.NoLista;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        /// <summary>
        /// Returns the MergePdf created from nomefile, filled with every page produced below. It
        /// reads the print filters (AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi),
        /// the OrdineStampaAziende choice and the sw* option flags from the view model, so those
        /// must be set before the call. If the company selection ends up empty, the company loop
        /// never runs and a merge with no pages added is returned.
        /// </summary>
        private MergePdf StampaCUOrdinaria2018()
        {
            // This local year names the page template (CUORDINARIA2018) and is passed to the
            // cover, company-data and anagrafica calls. The AnnoRedditi property is what goes to
            // the bulk LD load, the LA load and the percipient lookups.
            int annoredditi = 2018;
            // These three collections are the out targets of GetDatiStampa below: LD header
            // records (each with Id, IdAzienda and IdAnagrafica), LD detail rows linked to a
            // header through IdLDT, and annotations.
            ObservableCollection<Ldtestata770> ListaLdt7702 = new ObservableCollection<Ldtestata770>();

            ObservableCollection<Lddettaglio770> ListaLdt7703 = new ObservableCollection<Lddettaglio770>();

            ObservableCollection<Annotazioni770> listaAnnotazioni = new ObservableCollection<Annotazioni770>();
            // Starts as null but is assigned in both branches below, so the company loop always
            // receives a collection.
            ObservableCollection<Aziende>? AziendeDaStampare = null;
            if (AziendaStampa != null)
            {
                // With a company chosen, the list is narrowed to the entry of ListaAziende with
                // the same Id. If no entry matches, the list is empty and the method returns
                // without adding pages. Without a choice, every company in ListaAziende is
                // printed.
                AziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
            }
            else
                AziendeDaStampare = new ObservableCollection<Aziende>(ListaAziende);
            // Codice "C" sorts by ProgressivoAzienda and any other code sorts by RagionprineVane.
            // The sort runs after the filter, so a single selected company is unaffected.
            // OrdineStampaAziende itself must not be null here, because its Codice is read
            // directly.
            if (OrdineStampaAziende.Codice == "C")
                AziendeDaStampare = new ObservableCollection<Aziende>(AziendeDaStampare.OrderBy(x => x.ProgressivoAzienda));
            else
                AziendeDaStampare = new ObservableCollection<Aziende>(AziendeDaStampare.OrderBy(x => x.RagionprineVane));
            // Status text for the user interface. It is overwritten for each printed copy and
            // again when LA data starts loading for a company.
            StringaStampa = "Caricamento dati...";
            // Loads LD headers, detail rows and annotations once for the whole run, filtered by
            // the selected company, activity, employee and year. When AziendaStampa is null the
            // provider receives null, and the IdAzienda filter inside the company loop does the
            // per-company split.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ListaLdt7702, out ListaLdt7703, out listaAnnotazioni);


            // Every page produced below is appended to this single merge in call order, so the
            // nesting of the loops alone decides the page order of the final document.
            MergePdf merge = new MergePdf(nomefile);

            // The VUOTA template is cloned once, and its stream is appended wherever a filler page
            // is needed. That happens after a lone cover-step page and after each certification
            // set when swFronteRetroCUD is on.
            ClonePdf ClonePag = new ClonePdf("VUOTA");
            // Per company the output order is fixed: cover and CT pages, a filler page if needed,
            // the LD certifications, then the LA certifications.
            foreach (var aziendadastampare in AziendeDaStampare)
            {
                // Counts only the pages added by the cover step for this company, and it restarts
                // at zero for each company.
                int contaStampati = 0;
                // When swFrontespizioCU is off, no cover, no CT page and no filler for them are
                // printed, and the counter stays at zero.
                if (swFrontespizioCU == true)
                {
                    // A null result means there is no cover data for this company and year. In
                    // that case neither the cover nor the CT page is printed.
                    var frontespizioCU = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontespizioCU != null)
                    {
                        // This call receives the shared merge, so anything it adds lands ahead of
                        // this company's certification pages.
                        StampaFrontespizioCU2018(merge, frontespizioCU, aziendadastampare);
                        contaStampati++;
                    }
                    // The CT page is printed only when a cover sheet was found and bridator swCT flag
                    // is set.
                    if (frontespizioCU != null && frontespizioCU.swCT == true)
                    {
                        // Also writes into the shared merge, so the CT output follows the cover
                        // output.
                        StampaCT2015(merge, frontespizioCU, aziendadastampare);
                        contaStampati++;
                    }
                    // Example: a cover found with swCT false gives contaStampati 1, so when
                    // swFronteRetroCUD is set a VUOTA page follows. A cover plus CT gives 2 and
                    // adds no filler. No cover gives 0 and adds nothing.
                    if (contaStampati == 1 && swFronteRetroCUD == true)
                        merge.AggiungiPdf(ClonePag.StreamPdf());
                }

                // Company data for the anagrafica pages is fetched once per company, using the
                // local year. It is shared by both the LD and the LA sections below.
                var AzP = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Starts as an empty object so PeP is never null when the anagrafica page or the
                // header text is written. A header whose IdAnagrafica is 0 keeps this empty
                // object, because the cache id below also starts at 0.
                PercipienteStampa PeP = new PercipienteStampa();
                // Holds the id of the last percipient loaded. Headers are walked by Id, not
                // grouped by person, so only consecutive headers of the same person reuse the
                // lookup. For example, IdAnagrafica values 5, 5, 7, 5 trigger three lookups: the
                // first 5, the 7 and the last 5.
                int idanagraficaoldCU = 0;
                // The LD section needs swCULD plus at least one of the three copy flags. With all
                // copy flags off it would print nothing, so the whole section is skipped for the
                // company.
                if (swCULD == true && (swOriginaleCUD == true || swCopiaCUD == true || swCopiaDatoreCUD == true))
                    foreach (var progressivo in ListaLdt7702.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(x => x.Id))
                    {

                        // A change of IdAnagrafica triggers a new lookup with AnnoRedditi. An
                        // equal id keeps the PeP already loaded.
                        if (progressivo.IdAnagrafica != idanagraficaoldCU)
                        {
                            idanagraficaoldCU = progressivo.IdAnagrafica;
                            PeP = provider.GetDatiAnagraficiPercipiente(idanagraficaoldCU, AnnoRedditi);
                        }

                        // Copies are produced in full, one after the other, for the same header.
                        // With rows 1 and 2 and all flags on, the order is: original (anagrafica,
                        // row 1, row 2), then COPIA with the same pages, then the employer copy.
                        for (int modulo = 0; modulo < 3; modulo++)
                        {

                            // Detail rows of this header are taken in ascending Rigo. That puts
                            // row 1, and the anagrafica page tied to it, ahead of the higher rows.
                            foreach (var rigo in ListaLdt7703.Where(x => x.IdLDT == progressivo.Id).OrderBy(x => x.Rigo))
                            {
                                // Reset for every row. A copy whose flag is off leaves stampa
                                // false, so the row is skipped for that copy only.
                                string copianome = String.Empty;
                                bool stampa = false;
                                // modulo 0, 1 and 2 select the original, COPIA and employer copy,
                                // each gated by its own flag. The chosen label goes to the
                                // anagrafica page and into the status text.
                                switch (modulo)
                                {
                                    case 0:
                                        if (swOriginaleCUD == true)
                                        {
                                            stampa = true;
                                            // The leading spaces in these labels pad the shorter
                                            // wording toward the length of the employer-copy
                                            // label.
                                            copianome = "  ORIGINALE PER IL DIPENDENTE";
                                        }
                                        break;
                                    case 1:
                                        if (swCopiaCUD == true)
                                        {
                                            copianome = "                        COPIA";
                                            stampa = true;
                                        }
                                        break;
                                    case 2:
                                        if (swCopiaDatoreCUD == true)
                                        {
                                            copianome = "COPIA PER IL DATORE DI LAVORO";
                                            stampa = true;
                                        }
                                        break;
                                };
                                // Only copies whose flag is set reach the page-building code.
                                // Everything below runs once per row and per enabled copy.
                                if (stampa == true)
                                {
                                    // Shows the company name, then surname and name of the
                                    // percipient, then the copy label, for example the name
                                    // followed by the padded ORIGINALE label.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + PeP.Cognome + " " + PeP.Nome + " " + copianome;
                                    // The anagrafica page is added only for row 1, and before that
                                    // row's own pages. A header without a row 1 gets its detail
                                    // pages but no anagrafica page.
                                    if (rigo.Rigo == 1)
                                        merge.AggiungiPdf(AnagraficaCU(copianome, (int)annoredditi, AzP, progressivo, PeP));
                                    // A fresh clone is made for every row and copy, so each one
                                    // yields bridator own multi-page set. It is appended as a single
                                    // stream below.
                                    ClonePdf ClonePagCUOrdinaria2018 = new ClonePdf("CUORDINARIA" + annoredditi.ToString());
                                    ClonePagCUOrdinaria2018.SpostamentoX = 4;
                                    // Each of the eight pages of a row set begins with the same
                                    // two items: the percipient's codice fiscale at (16, 3) and
                                    // the row number at (70, 3). The pair is written again after
                                    // every NuovaPagina below.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // First page fields. Each AggiuntiTesto call takes two
                                    // position values and a text. formattavalore turns the typed
                                    // field into that text, with a second argument that differs
                                    // from field to field. Moving a box on the form means changing
                                    // only its position pair.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 9, formattavalore(rigo.RedditiDetrazioni, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 9, formattavalore(rigo.RedditiDetrazioniTempoDeterminato, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 9, formattavalore(rigo.RedditiPensione, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 9, formattavalore(rigo.RedditiAssimilati, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 13, formattavalore(rigo.AssegniConiuge, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 13, formattavalore(rigo.GiorniDetrazioni, 3));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 13, formattavalore(rigo.GiorniPensione, 3));
                                    // Nullable dates are printed only when set, as day, month and
                                    // year separated by spaces. For example, 1 March 2018 gives
                                    // "01 03 2018". A missing date leaves the box blank.
                                    if (rigo.DataInizioRapportoLavoro.HasValue)
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(42, 13, rigo.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (rigo.DataFineRapportoLavoro.HasValue)
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(53, 13, rigo.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Some fields go through formattavalore with no second
                                    // argument. Others, such as swPeriodiParticolari next, are
                                    // strings passed straight to AggiuntiTesto.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(64, 13, formattavalore(rigo.swInForza3112));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(68, 13, rigo.swPeriodiParticolari);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 16, formattavalore(rigo.RitenuteIrpef, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 16, formattavalore(rigo.AddizionaleRegionaleAnnoPrecedente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleRegionaleRapportiCessati, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 19, formattavalore(rigo.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 19, formattavalore(rigo.AddizionaleComunaleAcconto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 19, formattavalore(rigo.AddizionaleComunaleSaldo, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 19, formattavalore(rigo.AddizionaleComunaleRapportiCessati, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 19, formattavalore(rigo.AddizionaleComunaleAccontoAnnoSuccessivo, 8));
                                    // The suspended amounts fill rows 22 and 25 from column 17,
                                    // below the withheld amounts on rows 16 and 19.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 22, formattavalore(rigo.RitenuteIrpefSospese, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 22, formattavalore(rigo.AddizionaleRegionaleSospesa, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 22, formattavalore(rigo.AddizionaleRegionaleSospesaPerTrattenute, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 25, formattavalore(rigo.AddizionaleComunaleSospesaAcconto, 7));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 25, formattavalore(rigo.AddizionaleComunaleSospesaSaldo, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 25, formattavalore(rigo.AddizionaleComunaleSospesaTratSaldo, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 25, formattavalore(rigo.AddizionaleComunaleSospesaTratAcconto, 7));
                                    // AssistenzaFiscaleEsitoConguagli is a string and is passed as
                                    // is, while its neighbours on row 27 go through
                                    // formattavalore.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 27, rigo.AssistenzaFiscaleEsitoConguagli);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 27, formattavalore(rigo.AssistenzaFiscaleswDiretta));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 27, formattavalore(rigo.AssistenzaFiscaleVedereIstruzioni));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 27, formattavalore(rigo.Integrativo730, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 27, formattavalore(rigo.sw730Rettificativo, 1));
                                    // Rows 30 to 39 hold the declarant's balances, each on its own
                                    // row, starting at column 17 with further columns at 28 and
                                    // about 40 and 54.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 30, formattavalore(rigo.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 30, formattavalore(rigo.SaldoIrpefAPDichImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 30, formattavalore(rigo.SaldoIrpefAPDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 30, formattavalore(rigo.SaldoIrpefAPDichNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 33, formattavalore(rigo.AddRegionaleAPDichImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 33, formattavalore(rigo.AddRegionaleAPDichImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 33, formattavalore(rigo.AddRegionaleAPDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 33, formattavalore(rigo.AddRegionaleAPDichNonRimborsato, 8));
                                    // The region code goes through formattavalore with 2, whereas
                                    // the comune code on row 36 is a raw string.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(67, 33, formattavalore(rigo.AddRegionaleAPDichCodiceRegione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 36, formattavalore(rigo.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 36, formattavalore(rigo.SaldoAddComunAPDichImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 36, formattavalore(rigo.SaldoAddComunAPDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 36, formattavalore(rigo.SaldoAddComunAPDichNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 36, rigo.SaldoAddComunAPDichCodiceComune);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 39, formattavalore(rigo.CedolareDichiaranteImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 39, formattavalore(rigo.CedolareDichiaranteImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 39, formattavalore(rigo.CedolareSeccaDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 39, formattavalore(rigo.CedolareSeccaDichNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 42, formattavalore(rigo.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 42, formattavalore(rigo.ImpostaSostPremiDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 45, formattavalore(rigo.ContribSolidDichiaranteImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 45, formattavalore(rigo.ContribSolidDichNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 45, formattavalore(rigo.AccontoTassSepDichImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 45, formattavalore(rigo.AccontoTassSeparataDichNonTrattenuto, 8));
                                    // The advance payments and suspended advances fill rows 48 and
                                    // 51, followed by interest on rows 54 and 57 and suspended
                                    // assistance on rows 59 and 61.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 48, formattavalore(rigo.PrimoAccontoIrpef, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 48, formattavalore(rigo.SecondoAccontoIrpef, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 48, formattavalore(rigo.swMinorAccontoIrpefDichiarante));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 48, formattavalore(rigo.AccontoAddizComDichImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 48, rigo.AccontoAddizComDichCodiceComune);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 48, formattavalore(rigo.CedolareSeccaPrimaRataAcconto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 51, formattavalore(rigo.CedolareSeccaSecondaRataAcconto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 51, formattavalore(rigo.swMinorAccontoCedolareDichiarante));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 51, formattavalore(rigo.AccontiSospesi, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 51, formattavalore(rigo.AccontoAddizionaleComunaleSospeso, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 51, formattavalore(rigo.CedolareSeccaAccontiSospesi, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 54, formattavalore(rigo.InteressiRateazioneErario, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 54, formattavalore(rigo.InteressiRateazioneRegione, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 54, formattavalore(rigo.InteressiRateazioneComune, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 57, formattavalore(rigo.InteressiRettificaErario, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 57, formattavalore(rigo.InteressiRettificaRegione, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 57, formattavalore(rigo.InteressiRettificaComune, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 59, formattavalore(rigo.AssistenzaFiscaleSospesaSaldo, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 59, formattavalore(rigo.AssistenzaFiscaleSospesaRegionale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 59, formattavalore(rigo.AssistenzaFiscaleSospesaComunale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 59, formattavalore(rigo.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 59, formattavalore(rigo.ImpostaSostitutiva, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 61, formattavalore(rigo.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 61, formattavalore(rigo.AssistenzaFiscaleSospesaContribSolid, 8));

                                    // Second page of the row set. NuovaPagina moves output onto a
                                    // fresh page, so every position after it refers to that page.
                                    // The header pair is written again first.
                                    ClonePagCUOrdinaria2018.NuovaPagina();
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The coniuge balances use columns 17, 28, 42 and 54 on rows
                                    // 7, 10, 13 and 16. The region and comune codes go at column
                                    // 65 on rows 10 and 13.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 7, formattavalore(rigo.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 7, formattavalore(rigo.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 7, formattavalore(rigo.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 7, formattavalore(rigo.SaldoIrpefAPConiugeNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 10, formattavalore(rigo.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 10, formattavalore(rigo.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 10, formattavalore(rigo.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 10, formattavalore(rigo.AddRegionaleAPConiugeNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 10, formattavalore(rigo.AddRegionaleAPConiugeCodiceRegione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 13, formattavalore(rigo.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 13, formattavalore(rigo.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 13, formattavalore(rigo.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 13, formattavalore(rigo.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 13, rigo.SaldoAddComunAPConiugeCodiceComune);
                                    // The coniuge substitute tax, solidarity contribution and
                                    // separate taxation lines follow on rows 16 to 22, and the
                                    // coniuge advances on rows 25 and 28.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 16, formattavalore(rigo.CedolareConiugeImpostaTrat, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 16, formattavalore(rigo.CedolareSeccaConiugeImpRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 16, formattavalore(rigo.CedolareSeccaConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 16, formattavalore(rigo.CedolareSeccaConiugeNonRimborsato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 19, formattavalore(rigo.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 19, formattavalore(rigo.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 22, formattavalore(rigo.ContribSolidConiugeImpTratt, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 22, formattavalore(rigo.ContribSolidConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 22, formattavalore(rigo.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 22, formattavalore(rigo.AccontoTassSeparataConiugeNonTrattenuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 25, formattavalore(rigo.PrimoAccontoIrpefConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 25, formattavalore(rigo.SecondoAccontoIrpefConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 25, formattavalore(rigo.swMinorAccontoIrpefConiuge));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 25, formattavalore(rigo.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 25, rigo.AccontoAddizComConiugeCodiceComune);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 25, formattavalore(rigo.CedolareSeccaPrimaRataAccontoConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 28, formattavalore(rigo.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 28, formattavalore(rigo.swMinorAccontoCedolareConiuge));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 28, formattavalore(rigo.AccontiSospesiConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 28, formattavalore(rigo.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 28, formattavalore(rigo.CedolareSeccaAccontiSospesiConiuge, 8));
                                    // Six onere code/amount pairs are placed three per row, at
                                    // columns 17/21, 32/36 and 47/51, on rows 30 and 32.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 30, formattavalore(rigo.CodiceOnere1, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(21, 30, formattavalore(rigo.ImportoOnere1, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 30, formattavalore(rigo.CodiceOnere2, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 30, formattavalore(rigo.ImportoOnere2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 30, formattavalore(rigo.CodiceOnere3, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 30, formattavalore(rigo.ImportoOnere3, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 32, formattavalore(rigo.CodiceOnere4, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(21, 32, formattavalore(rigo.ImportoOnere4, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 32, formattavalore(rigo.CodiceOnere5, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 32, formattavalore(rigo.ImportoOnere5, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 32, formattavalore(rigo.CodiceOnere6, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 32, formattavalore(rigo.ImportoOnere6, 8));
                                    // The tax and deduction totals fill rows 34 to 40 in four
                                    // columns: 17, 31, 45 and 59.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 34, formattavalore(rigo.ImpostaLorda, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 34, formattavalore(rigo.DetrazioniFamiliari, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 34, formattavalore(rigo.DetrazioniFamiglieNumerose, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 34, formattavalore(rigo.CreditoFamiglieNumerose, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 36, formattavalore(rigo.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 36, formattavalore(rigo.CreditoFamiglieNumeroseRecuperato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 36, formattavalore(rigo.DetrazioniLavoroDipendente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 36, formattavalore(rigo.DetrazioniOneri, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 38, formattavalore(rigo.DetrazioniCanoniLocazione, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 38, formattavalore(rigo.CreditoPerCanoni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 38, formattavalore(rigo.CreditoPerCanoniNonRiconosciuto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 38, formattavalore(rigo.CreditoPerCanoniRecuperato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 40, formattavalore(rigo.TotaleDetrazioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 40, formattavalore(rigo.CreditoImpostaEstero, 8));
                                    // CodiceEstero is a string and goes in without formatting,
                                    // between the foreign credit and the foreign income year.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 40, rigo.CodiceEstero);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 40, formattavalore(rigo.AnnoRedditoEstero, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 42, formattavalore(rigo.RedditoEstero, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 42, formattavalore(rigo.ImpostaEstero, 4));
                                    // The two bonus blocks share rows 45 and 47. The second block
                                    // starts at column 56 on row 45 and continues at column 17 on
                                    // row 47.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 45, formattavalore(rigo.CodiceBonus, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 45, formattavalore(rigo.BonusErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 45, formattavalore(rigo.BonusNonErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 45, formattavalore(rigo.BonusRecuperato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(56, 45, formattavalore(rigo.CodiceBonusAltro, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 45, formattavalore(rigo.BonusErogatoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 47, formattavalore(rigo.BonusNonErogatoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 47, formattavalore(rigo.BonusRecuperatoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 47, rigo.CodiceFiscaleBonusAltro);
                                    // The supplementary pension data take rows 50 to 60. The three
                                    // pension codici fiscali go as raw strings at columns 17, 34
                                    // and 51 on row 60.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 50, formattavalore(rigo.PrevidenzaComplementare, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 50, formattavalore(rigo.ContibutiPrevCompEsclPunti1e2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 50, formattavalore(rigo.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 50, formattavalore(rigo.TFRDestinatoAFondo, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 50, formattavalore(rigo.DataIscrizioneFondo));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 54, formattavalore(rigo.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 54, formattavalore(rigo.ContibutiPrevCompEccedenti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 54, formattavalore(rigo.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 54, formattavalore(rigo.Differenziale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(68, 54, formattavalore(rigo.AnniResidui, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 57, formattavalore(rigo.PrevCompFamiliariACarico, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 57, formattavalore(rigo.PrevCompFamiliariACaricoDedotti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 57, formattavalore(rigo.PrevCompFamiliariACaricoNonDedotti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 57, rigo.CodiceFiscFamiliareACarico);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 60, rigo.PrevidenzaCompCodiceFiscale1);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 60, rigo.PrevidenzaCompCodiceFiscale2);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 60, rigo.PrevidenzaCompCodiceFiscale3);

                                    // Third page of the row set. The header pair is repeated, then
                                    // the deductible charges, frontier and campione incomes, and
                                    // the title-based tax data follow.
                                    ClonePagCUOrdinaria2018.NuovaPagina();
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // Deductible onere pairs on row 7 use columns 30/34, 44/49 and
                                    // 58/63, a different spacing from the pairs on the second
                                    // page.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 7, formattavalore(rigo.TotaleOneriEsclusiPunti1e2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 7, formattavalore(rigo.CodiceOnereDeducibile1, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 7, formattavalore(rigo.ImportoOnereDeducibile1, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 7, formattavalore(rigo.CodiceOnereDeducibile2, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 7, formattavalore(rigo.ImportoOnereDeducibile2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(58, 7, formattavalore(rigo.CodiceOnereDeducibile3, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(63, 7, formattavalore(rigo.ImportoOnereDeducibile3, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 10, formattavalore(rigo.OneriDeducibiliSommeRestituite, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 10, formattavalore(rigo.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 10, formattavalore(rigo.TotaleOneriNoEsclusiPunti1e2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 10, formattavalore(rigo.ContributiEntiAssistenzialiDedotti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 13, formattavalore(rigo.ContributiEntiAssistenzialiNonDedotti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 13, rigo.CodiceFiscaleEnti);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 13, formattavalore(rigo.AssicurazioniSanitarie));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 16, formattavalore(rigo.ContrTrattPensFrontalieri, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 16, formattavalore(rigo.RedditiFrontalieriTD, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 16, formattavalore(rigo.CampioneLavoroDipendente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 16, formattavalore(rigo.CampioneLavoroDipendenteTD, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 16, formattavalore(rigo.CampionePensione, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 16, formattavalore(rigo.CampionePensioneOrfani, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 19, formattavalore(rigo.PensioneOrfani, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 19, formattavalore(rigo.GiorniMarittimi, 3));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 19, formattavalore(rigo.AltriRedditi, 3));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 19, formattavalore(rigo.AbitazionePrincipale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(57, 19, formattavalore(rigo.PeriodoPensione, 3));
                                    // The exempt-income codes are raw strings placed just before
                                    // their amounts, at columns 17/20 and 27/30 on row 22.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 22, rigo.RedditiEsentiCodice);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(20, 22, formattavalore(rigo.RedditiEsenti, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 22, rigo.RedditiEsentiCodice2);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 22, formattavalore(rigo.RedditiEsenti2, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 22, formattavalore(rigo.AnnoBonusStockOption, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 22, formattavalore(rigo.EccedenzaBonusStockOption, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 22, formattavalore(rigo.RitenuteBonusStockOption, 5));
                                    // Row 26 holds the post-2802 Irpef values, the amount to pay
                                    // and the raw CasiParticolari string at column 59.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 26, formattavalore(rigo.IrpefPost2802AnnoPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 26, formattavalore(rigo.IrpefPost2802, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 26, formattavalore(rigo.IrpefDaVersare, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 26, formattavalore(rigo.ApplicazioneMaggioreRitenuta));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 26, rigo.CasiParticolari);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 26, formattavalore(rigo.AltriDatiQuotaTFR, 8));
                                    // The title-based tax data take rows 29 to 33. The title and
                                    // its codice fiscale are raw strings at (34, 31) and (34, 33).
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 29, formattavalore(rigo.TitoloImpostaTotaleRedditi, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 29, formattavalore(rigo.TitoloImpostaTotaleRitenute, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 29, formattavalore(rigo.TitoloImpostaTotaleIrpefSospesa, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 31, formattavalore(rigo.TitoloImpostaCausale, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 31, formattavalore(rigo.TitoloImpostaRedditiAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 31, rigo.TitoloImpostaTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 31, formattavalore(rigo.TitoloImpostaRitenuteAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 31, formattavalore(rigo.TitoloImpostaRitenuteSospeseAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 31, formattavalore(rigo.TitoloImpostaAnniPartecipazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 31, formattavalore(rigo.TitoloImpostaMesiPartecipazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 33, formattavalore(rigo.TitoloImpostaAliquota, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 33, formattavalore(rigo.TitoloImpostaAnticReintegrate, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 33, rigo.TitoloImpostaCodiceFiscale);
                                    // The LSU amounts fill rows 36 and 38, and the separate
                                    // taxation data fill rows 42 to 46, ending with the raw codice
                                    // fiscale at (53, 46).
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 36, formattavalore(rigo.LSUQuotaEsente, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 36, formattavalore(rigo.LSUQuotaImponibile, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 36, formattavalore(rigo.LSURitenuteIrpef, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(64, 36, formattavalore(rigo.LSUAddizionaleRegionale, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 38, formattavalore(rigo.LSUIrpefSospesa, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 38, formattavalore(rigo.LSUAddizionaleRegionaleSospesa, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 42, formattavalore(rigo.TassSeparataCompensiDetrazioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 42, formattavalore(rigo.TassSeparataCompensiNoDetrazioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 42, formattavalore(rigo.TassSeparataRitenute, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 42, formattavalore(rigo.TassSeparataRitenuteSospese, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 44, formattavalore(rigo.TassSeparataAnnoSuccessione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 44, formattavalore(rigo.TassSeparataCompensiAltroDetrazioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 44, formattavalore(rigo.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 44, formattavalore(rigo.TassSeparataRitentuteAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 46, formattavalore(rigo.TassSeparataRitentuteAltroSospese, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 46, formattavalore(rigo.TassSeparataDetrazioniAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 46, formattavalore(rigo.TassSeparataPeriodoImpostaAltro, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 46, rigo.TassSeparataCodiceFiscaleAltro);

                                    // Fourth page of the row set. It carries the values ending in
                                    // Altro, the premi blocks, the family table and the refund
                                    // blocks.
                                    ClonePagCUOrdinaria2018.NuovaPagina();

                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The five RedditoCompresoPunto amounts share row 8 at columns
                                    // 17, 28, 39, 50 and 61. The conguagliato amounts follow on
                                    // rows 10 and 12.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 8, formattavalore(rigo.RedditoCompresoPunto1, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 8, formattavalore(rigo.RedditoCompresoPunto2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 8, formattavalore(rigo.RedditoCompresoPunto3, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 8, formattavalore(rigo.RedditoCompresoPunto4, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 8, formattavalore(rigo.RedditoCompresoPunto5, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 10, rigo.CodiceFiscaleAltro);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 10, rigo.TipoPassaggio);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 10, formattavalore(rigo.RedditoConguagliato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 10, formattavalore(rigo.RedditoConguagliato2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 12, formattavalore(rigo.RedditoConguagliato3, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 12, formattavalore(rigo.RedditoConguagliato4, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 12, formattavalore(rigo.RedditoConguagliato5, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 12, formattavalore(rigo.RitenuteAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 14, formattavalore(rigo.AddizionaleRegionaleAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 14, formattavalore(rigo.AddizionaleComunaleAccontoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 14, formattavalore(rigo.AddizionaleComunaleSaldoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 16, formattavalore(rigo.RitenuteSospeseAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 16, formattavalore(rigo.AddizionaleRegionaleSospesaAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 16, formattavalore(rigo.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 16, formattavalore(rigo.AddizionaleComunaleSospesaAltro, 8));
                                    // The exempt-income codes on row 19 are raw strings, each
                                    // followed by its amount four columns to the right.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 19, rigo.RedditiEsentiCodice1Altro);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(21, 19, formattavalore(rigo.RedditiEsentiAmmontare1Altro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 19, rigo.RedditiEsentiCodice2Altro);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 19, formattavalore(rigo.RedditiEsentiAmmontare2Altro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 22, formattavalore(rigo.LSUQuotaEsenteAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 22, formattavalore(rigo.LSUQuotaImponibileAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 22, formattavalore(rigo.LSURitenuteIrpefAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 22, formattavalore(rigo.LSUAddizionaleRegionaleAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 24, formattavalore(rigo.LSUIrpefSospesaAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 24, formattavalore(rigo.LSUAddizionaleRegionaleSospesaAltro, 8));
                                    // Two premi blocks use the same columns, 17, 22, 32, 44, 53
                                    // and 62, on rows 27 and 32. Their follow-up values sit at
                                    // columns 15, 25 and 35 on rows 29 and 34.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 27, formattavalore(rigo.PremiCodice, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 27, formattavalore(rigo.PremiAssoggettati, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 27, formattavalore(rigo.PremiBenefit, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 27, formattavalore(rigo.PremiBenefitPensioneComp, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 27, formattavalore(rigo.PremiBenefitAssistenzaSanitaria, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 27, formattavalore(rigo.ImpostaSostitutiva, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 29, formattavalore(rigo.ImpostaSostitutivaSospesa, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(25, 29, formattavalore(rigo.PremiTassazioneOrdinaria, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 29, formattavalore(rigo.PremiBenefitArticolo51, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 32, formattavalore(rigo.PremiCodice2, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 32, formattavalore(rigo.PremiAssoggettati2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 32, formattavalore(rigo.PremiBenefit2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 32, formattavalore(rigo.PremiBenefitPensioneComp2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 32, formattavalore(rigo.PremiBenefitAssistenzaSanitaria2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 32, formattavalore(rigo.ImpostaSostitutiva2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 34, formattavalore(rigo.ImpostaSostitutivaSospesa2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(25, 34, formattavalore(rigo.PremiTassazioneOrdinaria2, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 34, formattavalore(rigo.PremiBenefit2Articolo51, 8));
                                    // The switch amounts, the premi codice fiscale and the Altro
                                    // premi values fill rows 38 and 41. The extraordinary
                                    // operations fill row 43.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 38, formattavalore(rigo.DaSostitutivaAOrdinariaAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 38, formattavalore(rigo.DaOrdinariaASostitutivaAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 38, rigo.PremiCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(67, 38, formattavalore(rigo.PremiCodiceAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 41, formattavalore(rigo.PremiAssoggettatiAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 41, formattavalore(rigo.PremiBenefitAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 41, formattavalore(rigo.ImpostaSostitutivaAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 41, formattavalore(rigo.ImpostaSostitutivaSospesaAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 41, formattavalore(rigo.PremiTassazioneOrdinariaAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 43, rigo.OperazioniStraordinarieCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 43, formattavalore(rigo.OperazioniStraordinarieVedereIstruzioni));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 43, formattavalore(rigo.OperazioniStraordinarieNonContinuativo));
                                    // Family table: the coniuge is on row 46, the first child on
                                    // row 47, the next family member on row 48, and members 4 to 9
                                    // on rows 49 to 54 through the loop below.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 46, formattavalore(rigo.FamiliariswConiuge));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 46, rigo.FamiliariConiugeCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 46, formattavalore(rigo.FamiliariConiugeMesiCarico, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 47, formattavalore(rigo.FamiliariswPrimoFiglio));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 47, formattavalore(rigo.FamiliariswPrimoFiglioDisabile));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 47, rigo.FamiliariPrimoFiglioCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 47, formattavalore(rigo.FamiliariPrimoFiglioMesiCarico, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 47, formattavalore(rigo.FamiliariPrimoFiglioswMinore3anni, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(63, 47, formattavalore(rigo.FamiliariPrimoFiglioPercDetrazione, 3));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(69, 47, formattavalore(rigo.FamiliariPrimoFiglioPercDetraAlternativa));
                                    // Row 48 uses the unsuffixed Altro properties, with the same
                                    // columns the loop reuses for the following rows.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 48, formattavalore(rigo.FamiliariAltroswFiglio));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 48, formattavalore(rigo.FamiliariAltroswAltroFamiliare));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 48, formattavalore(rigo.FamiliariAltroswDisabile));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 48, rigo.FamiliariAltroCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 48, formattavalore(rigo.FamiliariAltroMesiCarico, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 48, formattavalore(rigo.FamiliariAltroswMinore3Anni, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(63, 48, formattavalore(rigo.FamiliariAltroPercDetrazione, 3));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(69, 48, formattavalore(rigo.FamiliariAltroPercDetraAlternativa));
                                    // Family members 4 to 9 are read by reflection from properties
                                    // named with the number as a suffix, such as
                                    // FamiliariAltroCodiceFiscale4. The row is 48 + (i - 3), so i
                                    // = 4 goes to row 49 and i = 9 to row 54.
                                    for (int i = 4; i < 10; i++)
                                    {
                                        // GetProperty returns null when no property has that name,
                                        // and GetValue on that null then throws. The row type must
                                        // therefore define all eight properties for every suffix
                                        // from 4 to 9.
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(18, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(rigo, null) as bool?));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(22, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(rigo, null) as bool?));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(27, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(rigo, null) as bool?));
                                        // The codice fiscale is taken as a string and passed
                                        // without formatting, like its counterpart on row 48.
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(33, 48 + (i - 3), rigo.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(rigo, null) as string);
                                        // Months and the minor flag are read as int?, the
                                        // percentage as decimal?, and the other flags as bool?. A
                                        // property holding a different type fails the as cast and
                                        // reaches formattavalore as null.
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(54, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(rigo, null) as int?, 2));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(59, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(rigo, null) as int?, 2));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(63, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(rigo, null) as decimal?, 3));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(69, 48 + (i - 3), formattavalore(rigo.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(rigo, null) as bool?));
                                    }
                                    // Row 55 follows directly after the six rows written by the
                                    // loop.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 55, formattavalore(rigo.FamiiliariPercentualeFamiglieNumerose, 3));
                                    // Two refund blocks follow. The first uses rows 57 and 59, and
                                    // the Altro variant uses rows 62, 64 and 66, both at nearly
                                    // the same columns (17, 29, 37 or 38, 44 or 45).
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 57, formattavalore(rigo.RimborsiBeniAnno, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 57, formattavalore(rigo.RimborsiBeniCodiceDetraibile, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 57, formattavalore(rigo.RimborsiBeniCodiceDeducibile, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 57, formattavalore(rigo.RimborsiBeniImporto, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 59, rigo.RimborsiBeniCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 59, formattavalore(rigo.RimborsiBeniswDipendente));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 62, rigo.RimborsiBeniCodiceFiscaleAltro);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 64, formattavalore(rigo.RimborsiBeniAnnoAltro, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 64, formattavalore(rigo.RimborsiBeniCodiceDetraibileAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 64, formattavalore(rigo.RimborsiBeniCodiceDeducibileAltro, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 64, formattavalore(rigo.RimborsiBeniImportoAltro, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 66, rigo.RimborsiBeniCodiceFiscaleSpesaAltro);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 66, formattavalore(rigo.RimborsiBeniswDipendenteAltro));

                                    // Fifth page of the row set. It holds contribution data, the
                                    // INPDAP block, collaborator data, other bodies and INAIL.
                                    ClonePagCUOrdinaria2018.NuovaPagina();
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The company matricola is a raw string at column 16, followed
                                    // by the two body flags and the contribution amounts on row 7.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 7, rigo.DatiPrevidenzialiMatricolaAzienda);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 7, formattavalore(rigo.DatiPrevidenzialiswINPS));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 7, formattavalore(rigo.DatiPrevidenzialiswAltroEnte));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 7, formattavalore(rigo.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 7, formattavalore(rigo.DatiPrevidenzialiImponibileIVS, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 7, formattavalore(rigo.DatiPrevidenzialiContributiTrattenuti, 10));
                                    // Some cells of this twelve-month row carry three extra
                                    // AggiuntiTesto arguments, while others use the plain call.
                                    // The month grids on rows 26, 29 and 38 use largely the same
                                    // pattern of values on the same months, so a grid must keep
                                    // its own per-cell arguments when it is moved.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(46, 10, formattavalore(rigo.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens02));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(55, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(56, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(58, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens06));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens07));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens08));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(64, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(67, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens11));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(69, 10, formattavalore(rigo.DatiPrevidenzialiswUniemens12));
                                    // The INPDAP identifying codes are raw strings at columns 16,
                                    // 32 and 44. The cassa flags follow on the same row 14.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 14, rigo.INPDAPCodiceFiscaleAmministrazione);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 14, rigo.INPDAPCodiceIdentificativo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 14, rigo.INPDAPCodiceIdentificativoMEF);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 14, formattavalore(rigo.INPDAPCassaPensionistica, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 14, formattavalore(rigo.INPDAPCassaPrevidenziale, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(57, 14, formattavalore(rigo.INPDAPCassaCredito, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 14, formattavalore(rigo.INPDAPCassaENPDEP, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 14, formattavalore(rigo.INPDAPCassaENAM, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(66, 14, formattavalore(rigo.INPDAPAnnoRiferimento, 4));
                                    // The INPDAP imponibile and contribution amounts fill rows 17
                                    // to 26, in columns 16, 27, 38, 50 and 60.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 17, formattavalore(rigo.INPDAPImponibilePensionistico, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 17, formattavalore(rigo.INPDAPContributiPensionistici, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 17, formattavalore(rigo.INPDAPContributiPensionisticiTrattenuti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 17, formattavalore(rigo.INPDAPImponibiliiTFS, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 17, formattavalore(rigo.INPDAPContributiTFS, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 20, formattavalore(rigo.INPDAPContributiTFSTrattenuti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 20, formattavalore(rigo.INPDAPImponibileTFR, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 20, formattavalore(rigo.INPDAPContributiTFR, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 20, formattavalore(rigo.INPDAPImponibileCassaCredito, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 20, formattavalore(rigo.INPDAPContributiCassaCredito, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 23, formattavalore(rigo.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 23, formattavalore(rigo.INPDAPImponibileENPDEP, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 23, formattavalore(rigo.INPDAPContributiENPDEP, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 23, formattavalore(rigo.INPDAPContributiENPDEPTrattenuti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 23, formattavalore(rigo.INPDAPImponibileENAM, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 26, formattavalore(rigo.INPDAPContributiENAM, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 26, formattavalore(rigo.INPDAPContributiENAMTrattenuti, 10));
                                    // Second month grid, for INPDAP, on row 26 starting at column
                                    // 38 with its all-months box.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 26, formattavalore(rigo.INPDAPUniemensTutti), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 26, formattavalore(rigo.INPDAPUniemens01), 1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 26, formattavalore(rigo.INPDAPUniemens02));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 26, formattavalore(rigo.INPDAPUniemens03), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 26, formattavalore(rigo.INPDAPUniemens04), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 26, formattavalore(rigo.INPDAPUniemens05), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 26, formattavalore(rigo.INPDAPUniemens06));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 26, formattavalore(rigo.INPDAPUniemens07));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 26, formattavalore(rigo.INPDAPUniemens08));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(56, 26, formattavalore(rigo.INPDAPUniemens09), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(57, 26, formattavalore(rigo.INPDAPUniemens10), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 26, formattavalore(rigo.INPDAPUniemens11));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 26, formattavalore(rigo.INPDAPUniemens12));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 29, rigo.INPDAPCodiceFiscaleSoggetto);
                                    // The denuncia months on row 29 use the same extra-argument
                                    // pattern as the grids above, but have no all-months box.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 29, formattavalore(rigo.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 29, formattavalore(rigo.INPDAPPeriodoDenuncia02));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 29, formattavalore(rigo.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 29, formattavalore(rigo.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 29, formattavalore(rigo.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 29, formattavalore(rigo.INPDAPPeriodoDenuncia06));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 29, formattavalore(rigo.INPDAPPeriodoDenuncia07));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 29, formattavalore(rigo.INPDAPPeriodoDenuncia08));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(46, 29, formattavalore(rigo.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 29, formattavalore(rigo.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 29, formattavalore(rigo.INPDAPPeriodoDenuncia11));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 29, formattavalore(rigo.INPDAPPeriodoDenuncia12));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(55, 29, rigo.INPDAPCodiceFiscaleConguaglio);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 32, formattavalore(rigo.INPDAPImponibileConguaglio, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 32, rigo.CodiceFiscalePerDenuncia);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(44, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(46, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(47, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(55, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(56, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(58, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 32, formattavalore(rigo.PeriodiRetributiviDenuncia01));
                                    // The collaborator amounts are on row 35, and their month grid
                                    // is on row 38 starting from column 16.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 35, formattavalore(rigo.DatiPrevidCollaboratoriCompensi, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiTratten, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(57, 35, formattavalore(rigo.DatiPrevidCollaboratoriContributiVersati, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 38, formattavalore(rigo.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(19, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(21, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(24, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab06));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab07));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab08));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab11));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 38, formattavalore(rigo.DatiPrevidenzialiswMesiCollab12));
                                    // The parasubordinate type and the public-body codice fiscale
                                    // are raw strings that close row 38.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 38, rigo.DatiPrevidenzialiTipoParasubordinato);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 38, rigo.DatiPrevidenzialiCodiceFiscalePPAA);
                                    // The other-body data take rows 41 to 45, with strings for
                                    // codes and names and formatted amounts.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 41, rigo.AltriEntiCodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(31, 41, rigo.AltriEntiDenominazione);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 43, rigo.AltriEntiCodiceAzienda);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 43, rigo.AltriEntiCategoria);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 43, formattavalore(rigo.AltriEntiImponibile, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 43, formattavalore(rigo.AltriEntiContributiDovuti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 45, formattavalore(rigo.AltriEntiContributiTrattenuti, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 45, formattavalore(rigo.AltriEntiContributiVersati, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 45, formattavalore(rigo.AltriEntiswAltriContributi));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 45, formattavalore(rigo.AltriEntiImportoAltriContributi, 8));
                                    // INAILQualifica is placed at column 17, and the text from
                                    // scrivalternato for INAILPAT goes right after it at column
                                    // 18.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 49, rigo.INAILQualifica);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 49, scrivalternato(rigo.INAILPAT, 11));
                                    // Only the day and month of the INAIL dates are printed, each
                                    // zero-padded to two digits. A start of 5 March gives "05" at
                                    // column 42 and "03" at 45, and the end date uses columns 51
                                    // and 54. A null date leaves both boxes empty.
                                    if (rigo.INAILDataInizio.HasValue)
                                    {
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(42, 49, rigo.INAILDataInizio.Value.Day.ToString("00"));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(45, 49, rigo.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (rigo.INAILDataIFine.HasValue)
                                    {
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(51, 49, rigo.INAILDataIFine.Value.Day.ToString("00"));
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(54, 49, rigo.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    // The INAIL comune code is a raw string, and the
                                    // travelling-staff flag closes row 49.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 49, rigo.INAILCodiceComune);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(69, 49, formattavalore(rigo.INAILPersonaleViaggiante));

                                    // Sixth page of the row set. It holds TFR and other
                                    // indemnities, with the capital-form blocks in its lower half.
                                    ClonePagCUOrdinaria2018.NuovaPagina();
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The TFR amounts sit five per row at columns 15, 26, 37, 48
                                    // and 59 on rows 8 and 10, and three on row 12.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 8, formattavalore(rigo.TFRSommeAnno, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 8, formattavalore(rigo.TFRAccontiAnno, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 8, formattavalore(rigo.TFRDetrazioniAnno, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 8, formattavalore(rigo.TFRRitenuteAnno, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 8, formattavalore(rigo.TFRRitenuteSospeseAnno, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 10, formattavalore(rigo.TFRRitenuteAnniPrecedenti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 10, formattavalore(rigo.TFRRitenuteAnniPrecedentiSospese, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 10, formattavalore(rigo.TFRQuoteSpettanti2122, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(48, 10, formattavalore(rigo.TFRAccantonamentoAl2000, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(59, 10, formattavalore(rigo.TFRAccantonamentoDal2001, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(15, 12, formattavalore(rigo.TFRVersatoAlFondoAl2000, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 12, formattavalore(rigo.TFRVersatoAlFondoDal2001, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 12, formattavalore(rigo.TFRVersatoAlFondoDal2007, 10));
                                    // The start and end dates here use the one-argument
                                    // formattavalore, unlike the first page, where dates are
                                    // formatted inline.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 16, formattavalore(rigo.TFRDataInizioRapportoLavoro));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 16, formattavalore(rigo.TFRDataCessazioneRapportoLavoro));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 16, formattavalore(rigo.TFRQuotaEccedente, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 16, formattavalore(rigo.TFRGiorniSospensione, 3));
                                    // Some cells on rows 16, 20 and 29 carry the extra arguments
                                    // 4, 0, false, while their neighbours use the plain call.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 16, formattavalore(rigo.TFRswTempoDeterminato), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(58, 16, rigo.TFRCodiceFiscaleOperazioniStraordinarie);
                                    // Row 20 holds the period counts and part-time percentage, the
                                    // equivalent indemnity with its raw title string at column 52,
                                    // and the prior-year amount at column 60.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 20, formattavalore(rigo.TFRAnniCommisurazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(19, 20, formattavalore(rigo.TFRMesiCommisurazione, 2), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(23, 20, formattavalore(rigo.TFRAnnoConvenzionale, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(25, 20, formattavalore(rigo.TFRMesiConvenzionale, 2), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 20, formattavalore(rigo.TFRAnniPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 20, formattavalore(rigo.TFRMesiPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(34, 20, formattavalore(rigo.TFRPercentualePartTime, 6));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(40, 20, formattavalore(rigo.TFRIndennitaEquipollenteErogata, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 20, rigo.TFRTitoloIndennitaEquipollenteErogata);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(55, 20, formattavalore(rigo.TFRIndennitaEquipollenteRata, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(57, 20, formattavalore(rigo.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 20, formattavalore(rigo.TFRIndennitaEquipollenteAnniPrecedenti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 24, formattavalore(rigo.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(21, 24, formattavalore(rigo.TFRAltreIndennitaErogate, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(33, 24, rigo.TFRAltreIndennitaErogateTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 24, formattavalore(rigo.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 24, formattavalore(rigo.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(54, 24, formattavalore(rigo.TFRAltreIndennitaCodFiscaleSostituto, 2));
                                    // The TFR2000 block takes rows 29 to 36. Row 29 holds the
                                    // periods and amounts, row 32 the earlier-year and fund
                                    // values, and row 36 the other indemnities.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 29, formattavalore(rigo.TFR2000IndEquipAnniCommisurazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(19, 29, formattavalore(rigo.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(23, 29, formattavalore(rigo.TFR2000IndEquipAnniConvenzionali, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 29, formattavalore(rigo.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 29, formattavalore(rigo.TFR2000IndEquipAnniPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 29, formattavalore(rigo.TFR2000IndEquipMesiiPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 29, formattavalore(rigo.TFR2000IndEquipPercentualePartTime, 6));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 29, formattavalore(rigo.TFR2000IndEquipAmmontareMaturato, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 29, formattavalore(rigo.TFR2000IndEquipAmmontareErogato, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(63, 29, rigo.TFR2000IndEquipAmmontareErogatoTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(65, 29, formattavalore(rigo.TFR2000IndEquipRata, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(67, 29, formattavalore(rigo.TFR2000IndEquipTipoRata, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 32, formattavalore(rigo.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 32, formattavalore(rigo.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 32, formattavalore(rigo.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 32, formattavalore(rigo.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 32, formattavalore(rigo.TFR2000IndEquipRiduzioniFondo, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 36, formattavalore(rigo.TFR2000AltreIndenAmmontareErogato, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 36, rigo.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(30, 36, formattavalore(rigo.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 36, formattavalore(rigo.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(49, 36, formattavalore(rigo.TFR2000AltreIndenCodFiscSostituto, 10));
                                    // The two TFR2001 destination flags are on row 40.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 40, formattavalore(rigo.TFR2001DatoreLavoro));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(23, 40, formattavalore(rigo.TFR2001FondoTesoreria));
                                    // The employer codice fiscale is printed only when present,
                                    // right-aligned in 16 characters. For example, an 11-character
                                    // value gets 5 leading spaces.
                                    if (rigo.TFR2001CFDatoreLavoro != null)
                                        ClonePagCUOrdinaria2018.AggiuntiTesto(32, 40, rigo.TFR2001CFDatoreLavoro.PadLeft(16));
                                    // The TFR2001 indemnity block uses row 43 for periods and
                                    // amounts, row 46 for title, rate and prior amounts, and row
                                    // 50 for other indemnities.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 43, formattavalore(rigo.TFR2001IndEquipAnniCommisurazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(19, 43, formattavalore(rigo.TFR2001IndEquipMesiCommisurazione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 43, formattavalore(rigo.TFR2001IndEquipAnniConvenzionali, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 43, formattavalore(rigo.TFR2001IndEquipMesiiConvenzionali, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 43, formattavalore(rigo.TFR2001IndEquipAnniPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 43, formattavalore(rigo.TFR2001IndEquipMesiPartTime, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 43, formattavalore(rigo.TFR2001IndEquipPercentualePartTime, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 43, formattavalore(rigo.TFR2001IndEquipImportoMaturato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 43, formattavalore(rigo.TFR2001IndEquipAmmontareErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 46, rigo.TFR2001IndEquipAmmontareErogatoTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(20, 46, formattavalore(rigo.TFR2001IndEquipAmmontareErogRata, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(22, 46, formattavalore(rigo.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(29, 46, formattavalore(rigo.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 46, formattavalore(rigo.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 46, formattavalore(rigo.TFR2001IndEquipAmmontareDestinatoFondo, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 50, formattavalore(rigo.TFR2001AltreIndenAmmontareErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 50, rigo.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(32, 50, formattavalore(rigo.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(42, 50, formattavalore(rigo.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(53, 50, rigo.TFR2001IncentivoEsodoCodFiscSostituto);
                                    // The capital-form block is on rows 55 and 57, its 2001
                                    // variant on row 62, and the biennium pay and rate on row 66
                                    // beside the ceased-contract TFR amounts.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 55, formattavalore(rigo.FormaCapitaleNaturaIscritto, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(25, 55, formattavalore(rigo.FormaCapitaleAnniContribuzione, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(27, 55, formattavalore(rigo.FormaCapitaleMesiContribuzione, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 55, formattavalore(rigo.FormaCapitaleAmmontareErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 55, rigo.FormaCapitaleAmmontareErogatoTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 55, formattavalore(rigo.FormaCapitaleAmmontareErogatoAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 57, formattavalore(rigo.FormaCapitaleAnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 57, rigo.FormaCapitaleCodiceFiscaleSostituto);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(52, 57, formattavalore(rigo.FormaCapitaleCasella478, 1));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(62, 57, formattavalore(rigo.FormaCapitaleTFRDestinatoFondo, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 62, formattavalore(rigo.FormaCapitale2001AnniContribuzione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(19, 62, formattavalore(rigo.FormaCapitale2001MesiContribuzione, 2));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(26, 62, formattavalore(rigo.FormaCapitale2001AmmontareErogato, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(36, 62, rigo.FormaCapitale2001AmmontareErogatoTitolo);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 62, formattavalore(rigo.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 62, formattavalore(rigo.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(58, 62, formattavalore(rigo.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(68, 62, formattavalore(rigo.FormaCapitale2001VecchiIscritti));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 66, formattavalore(rigo.FormaCapitaleRetribuzioneBiennio, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 66, formattavalore(rigo.FormaCapitaleAliquota, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 66, formattavalore(rigo.TFRRapportiCessatiErogazione, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 66, formattavalore(rigo.TFRRapportiCessatiTotaleImponibile, 8));

                                    // Seventh page of the row set. It holds the TFR summary data
                                    // and the section for a deceased employee.
                                    ClonePagCUOrdinaria2018.NuovaPagina();

                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());
                                    // The TFR summary fills rows 8 to 17. The two clausola values
                                    // are raw strings placed right after their rates.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 8, formattavalore(rigo.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(35, 8, formattavalore(rigo.TFRDatiRiepilogativiVedereIstruzioni));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(37, 8, formattavalore(rigo.TFRDatiRiepilogativiAliquota1, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(43, 8, rigo.TFRDatiRiepilogativiClausola1);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(45, 8, formattavalore(rigo.TFRDatiRiepilogativiAliquota2, 5));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(51, 8, rigo.TFRDatiRiepilogativiClausola2);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(60, 8, formattavalore(rigo.TFRDatiRiepilogativiRiduzioni, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 11, formattavalore(rigo.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 11, formattavalore(rigo.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 11, formattavalore(rigo.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 11, formattavalore(rigo.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 11, formattavalore(rigo.TFRDatiRiepilogativiRitenuteAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenute, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(39, 14, formattavalore(rigo.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(50, 14, formattavalore(rigo.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 14, formattavalore(rigo.TFRDatiRiepilogativiTassOrdAnniPrec, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(18, 17, formattavalore(rigo.TFRDatiRiepilogativiCompensaz332003, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(28, 17, formattavalore(rigo.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(41, 17, formattavalore(rigo.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    // Both codici fiscali for the deceased-employee section are
                                    // raw strings on row 21, and the entitled share follows at
                                    // column 61.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 21, rigo.CodiceFiscaleDipendenteDeceduto);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(38, 21, rigo.CodiceFiscaleAventeDiritto);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(61, 21, formattavalore(rigo.QuotaSpettanteIndennitaErogate, 8));
                                    // ImpostaSostitutivaSaldo is the last field of the seventh
                                    // page.
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(17, 24, formattavalore(rigo.ImpostaSostitutivaSaldo, 8));

                                    // Eighth page of the row set. After the header it carries only
                                    // annotations, and only for row 1; for other rows it holds
                                    // just the header.
                                    ClonePagCUOrdinaria2018.NuovaPagina();
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(16, 3, PeP.CodiceFiscale);
                                    ClonePagCUOrdinaria2018.AggiuntiTesto(70, 3, rigo.Rigo.ToString());

                                    //Annotazioni
                                    if (rigo.Rigo == 1)
                                    {
                                        // Annotations are fetched from the provider by header Id,
                                        // once for each copy printed. Each annotation contributes
                                        // one code in its own slot.
                                        var annotazioni = provider.GetAnnotazioni(progressivo.Id);
                                        // cont is 1-based, so the first annotation takes the
                                        // column-19 slot of row 6. The column-17 slot (remainder
                                        // 0) is not used on that row.
                                        int cont = 1;
                                        // Set by the switch below on every pass, because the
                                        // remainder always falls between 0 and 19.
                                        int xcontrollo = 0;
                                        foreach (var annotazione in annotazioni)
                                        {
                                            // cont % 20 picks the column: remainders 1 to 19 map
                                            // to columns 19 to 68, and remainder 0 maps to 17. For
                                            // example, the 20th annotation has remainder 0 and
                                            // goes to column 17, while the 21st has remainder 1
                                            // and goes to column 19.
                                            switch (cont % 20)
                                            {
                                                case 0:
                                                    xcontrollo = 17;
                                                    break;
                                                case 1:
                                                    xcontrollo = 19;
                                                    break;
                                                case 2:
                                                    xcontrollo = 22;
                                                    break;
                                                case 3:
                                                    xcontrollo = 25;
                                                    break;
                                                case 4:
                                                    xcontrollo = 27;
                                                    break;
                                                case 5:
                                                    xcontrollo = 30;
                                                    break;
                                                case 6:
                                                    xcontrollo = 33;
                                                    break;
                                                case 7:
                                                    xcontrollo = 36;
                                                    break;
                                                case 8:
                                                    xcontrollo = 38;
                                                    break;
                                                case 9:
                                                    xcontrollo = 41;
                                                    break;
                                                case 10:
                                                    xcontrollo = 43;
                                                    break;
                                                case 11:
                                                    xcontrollo = 46;
                                                    break;
                                                case 12:
                                                    xcontrollo = 49;
                                                    break;
                                                case 13:
                                                    xcontrollo = 52;
                                                    break;
                                                case 14:
                                                    xcontrollo = 55;
                                                    break;
                                                case 15:
                                                    xcontrollo = 57;
                                                    break;
                                                case 16:
                                                    xcontrollo = 60;
                                                    break;
                                                case 17:
                                                    xcontrollo = 63;
                                                    break;
                                                case 18:
                                                    xcontrollo = 65;
                                                    break;
                                                case 19:
                                                    xcontrollo = 68;
                                                    break;
                                            }
                                            // The row depends on cont: 1 to 19 go on row 6, 20 to
                                            // 39 on row 8, and 40 or more on row 10. Row 6 thus
                                            // holds 19 codes and row 8 holds 20, starting with
                                            // cont 20 at column 17.
                                            int acapo = 0;
                                            if (cont < 20)
                                                acapo = 6;
                                            if (cont > 19 && cont < 40)
                                                acapo = 8;
                                            if (cont > 39)
                                                acapo = 10;
                                            // Only annotazione.Codice is printed, at the column
                                            // and row worked out above.
                                            ClonePagCUOrdinaria2018.AggiuntiTesto(xcontrollo, acapo, annotazione.Codice);
                                            cont++;
                                        }
                                    }

                                    // All eight pages of the row set go into the merge as one
                                    // stream, after the anagrafica page if one was added.
                                    merge.AggiungiPdf(ClonePagCUOrdinaria2018.StreamPdf());


                                    // With swFronteRetroCUD set, a VUOTA page follows every row
                                    // set of every copy.
                                    if (swFronteRetroCUD == true)
                                        merge.AggiungiPdf(ClonePag.StreamPdf());
                                }

                            }
                        }
                    }
                // The LA section runs after the company's LD certifications and is gated only by
                // swCULA. There is no copy loop and no copy label here.
                if (swCULA == true)
                {
                    ObservableCollection<Latestata770> ListaLat7702 = new ObservableCollection<Latestata770>();

                    ObservableCollection<Ladettaglio770> ListaLat7703 = new ObservableCollection<Ladettaglio770>();
                    // Status text naming the company while the LA data is being loaded.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // LA headers and rows are requested with AziendaStampa, which is null when all
                    // companies are printed, and with AnnoRedditi. The request runs once per
                    // company pass, and the IdAzienda filter below keeps only the current
                    // company's headers.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out ListaLat7702, out ListaLat7703);

                    // A null or empty header list skips the LA section for this company.
                    if (ListaLat7702 != null && ListaLat7702.Count > 0)
                    {
                        // LA headers are taken in Codice order, whereas the LD headers above are
                        // taken in Id order.
                        foreach (var progressivola in ListaLat7702.Where(x => x.IdAzienda == aziendadastampare.Id).OrderBy(y => y.Codice))
                        {
                            // Each LA header loads its percipient again, with no cache. This also
                            // replaces the PeP left over from the LD section.
                            PeP = provider.GetDatiAnagraficiPercipiente(progressivola.IdAnagrafica, AnnoRedditi);

                            // The detail rows of this LA header are matched through IdLAT and
                            // taken in ascending Rigo.
                            foreach (var rigo in ListaLat7703.Where(x => x.IdLAT == progressivola.Id).OrderBy(y => y.Rigo))
                            {
                                // Row 1 adds the anagrafica page before its own row page. A header
                                // without a row 1 gets only its row pages.
                                if (rigo.Rigo == 1)
                                {
                                    // The special categories are loaded by LA header Id onto PeP,
                                    // just before the anagrafica page that receives it.
                                    PeP.CategorieParticolari = provider.GetCategorieParticolari(progressivola.Id);
                                    // The anagrafica page here gets an empty copy label and null
                                    // in place of an LD header.
                                    merge.AggiungiPdf(AnagraficaCU(string.Empty, (int)annoredditi, AzP, null, PeP));
                                }

                                // Each LA row is built by StampaCULA2018 with false as its third
                                // argument, and its stream is appended at once.
                                merge.AggiungiPdf(StampaCULA2018(PeP, rigo, false).StreamPdf());
                            }
                        }
                    }
                }
            }


            // Returned once every company has been processed, holding all pages in the order they
            // were appended.
            return merge;
        }
    }
}
