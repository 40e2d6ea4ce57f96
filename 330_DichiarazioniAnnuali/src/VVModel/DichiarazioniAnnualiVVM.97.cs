/*
 * Builds one merged PDF of the 2022 ordinary CU forms, either for the selected company or for
 * every company in ListaAziende, sorted by company number or by name. Testate, details and
 * annotations are loaded in one provider call, and each company is then processed in turn. For
 * each company the method appends the optional cover and CT pages, then an anagrafica sheet for
 * each employee testata, then one nine-page module per rigo for each requested copy, and last the
 * self-employed modules. Each module is a template clone filled field by field with AggiuntiTesto.
 * When swFronteRetroCUD is set, a page of the template named "VUOTA" follows each module.
 */
using ControlliTelematici.Model;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Main.Strutture;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {

        /// <summary>
        /// Takes no parameters and reads all its inputs from view-model state: AziendaStampa,
        /// AttivitaStampa, DipendenteStampa, AnnoRedditi, OrdineStampaAziende, nomefile and the sw
        /// flags, so these must be set before the call. Two year values are in play. The fixed 2022
        /// selects the template, the cover and the company data. AnnoRedditi drives the testata,
        /// percipient and self-employed queries.
        /// </summary>
        private LibreriaPDF.MergePdf StampaCUOrdinaria2022()
        {
            //i vecchi anni possono avere i dati modificati nel programma.
            int annoredditi = 2022;

            // These three collections are passed as out arguments to GetDatiStampa below, so the
            // instances the provider assigns replace the ones created here.
            ObservableCollection<Ldtestata770> ListaTestate = new ObservableCollection<Ldtestata770>();
            ObservableCollection<Lddettaglio770> Dettagli = new ObservableCollection<Lddettaglio770>();
            ObservableCollection<Annotazioni770> Annotazioni = new ObservableCollection<Annotazioni770>();
            // The company list for this run, filled from ListaAziende just below. It is matched on
            // Id rather than on reference, so the selected AziendaStampa object need not be the
            // same instance held in ListaAziende.
            ObservableCollection<Aziende> ListaAziendeConCU;
            // A selected company narrows the list to entries with the same Id, which is normally
            // one entry. No selection keeps every company, and an empty ListaAziende yields an
            // empty document.
            if (AziendaStampa != null)
                ListaAziendeConCU = new ObservableCollection<Aziende>(ListaAziende.Where(a => a.Id == AziendaStampa.Id));
            else
                ListaAziendeConCU = new ObservableCollection<Aziende>(ListaAziende);
            // Codice "C" sorts by NumeroAzienda, and any other code sorts by RagionprineVane. This
            // sets the order in which whole companies appear in the merged PDF.
            if (OrdineStampaAziende.Codice == "C")
                ListaAziendeConCU = new ObservableCollection<Aziende>(ListaAziendeConCU.OrderBy(a => a.NumeroAzienda));
            else
                ListaAziendeConCU = new ObservableCollection<Aziende>(ListaAziendeConCU.OrderBy(a => a.RagionprineVane));
            // Progress text for the single bulk load. It is overwritten later, once per employee
            // module and once per self-employed load.
            StringaStampa = "Caricamento dati...";
            // Loads testate, details and annotations once for the whole selection. Each company
            // then filters bridator own testate by IdAzienda inside the loop.
            provider.GetDatiStampa(AziendaStampa, AttivitaStampa, DipendenteStampa, AnnoRedditi, out ListaTestate, out Dettagli, out Annotazioni);


            // The merged document that every section appends to. The order of the AggiuntiPdf
            // calls in this method is the page order of the result.
            LibreriaPDF.MergePdf output = new LibreriaPDF.MergePdf(nomefile);
            // Created once, outside the company loop, and reused. Each time duplex mode needs a
            // filler page, StreamPdf of this same object is appended.
            LibreriaPDF.ClonePdf pagina1 = new LibreriaPDF.ClonePdf("VUOTA");
            // Everything for one company is appended before the next company starts: cover and CT,
            // employee modules, then self-employed modules.
            foreach (var elencoazienda in ListaAziendeConCU)
            {
                // Counts only the cover and CT pages for this company, so it is 0, 1 or 2 when it
                // is checked below. It is declared inside the loop and restarts at zero for every
                // company.
                int TotaleCU = 0;
                // Zero makes the first testata of each company always load bridator percipient data.
                int idAnagraficaPrecedente = 0;
                var aziendadastampare = elencoazienda;
                //Recupero il frontespizio
                if (swFrontespizioCU)
                {
                    // Uses the fixed year 2022. A null result means no cover data for this
                    // company, and then both the cover page and the CT page are skipped.
                    var frontespizio = provider.GetFrontespizioCU(aziendadastampare.Id, annoredditi);
                    if (frontespizio != null)
                    {
                        StampaFrontespizioCU2022(output, frontespizio, aziendadastampare);
                        // Counted once per cover call, however many pages that call adds.
                        TotaleCU++;
                    }
                    // The CT page needs the cover data and bridator swCT flag. It also counts toward
                    // TotaleCU.
                    if (frontespizio != null && frontespizio.swCT == true)
                    {
                        // Receives the same output and cover data as the cover call, so the CT
                        // pages land right after the cover pages.
                        StampaCT2015(output, frontespizio, aziendadastampare);
                        TotaleCU++;
                    }
                    // Only a lone cover page gets a filler in duplex mode. For example, cover
                    // present with swCT false gives 1, so a filler is added. Cover plus CT gives 2
                    // and no cover gives 0, and neither adds one. The check sits inside the
                    // swFrontespizioCU block, so with covers off nothing is added here.
                    if (TotaleCU == 1 && swFronteRetroCUD == true) output.AggiungiPdf(pagina1.StreamPdf());
                }
                // Company data for the forms, read once per company and shared by all bridator
                // percipients.
                AziendaStampa DatiAzienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
                // Declared per company, so percipient data does not carry over between companies.
                // It stays an empty PercipienteStampa until the first testata loads real data.
                PercipienteStampa DatiDipendente = new PercipienteStampa();
                //seleziono tutti i progressivi che hanno dati eccetto lavoro autonomo

                if (swCULD && (swOriginaleCUD || swCopiaCUD || swCopiaDatoreCUD == true))
                {
                    // The employee section runs only when swCULD is on and at least one copy flag
                    // is set. It keeps this company's testate that are not self-employed, sorted
                    // by Cognome. OrderBy is stable, so testate sharing a surname keep their order
                    // from ListaTestate.
                    foreach (var progressivo in ListaTestate.Where(k => k.IdAzienda == elencoazienda.Id && k.LavoroAutonomo == false).OrderBy(j => j.Cognome))
                    {
                        // Percipient data is reloaded only when IdAnagrafica differs from the
                        // previous testata. Consecutive testate of one person share a single load,
                        // but the same person reappearing after someone else is fetched again. An
                        // IdAnagrafica of 0 on the first testata would match the starting value
                        // and keep the empty object.
                        if (progressivo.IdAnagrafica != idAnagraficaPrecedente)
                        {
                            idAnagraficaPrecedente = progressivo.IdAnagrafica;
                            // The year passed here is AnnoRedditi, not the fixed 2022 used for the
                            // company data.
                            DatiDipendente = provider.GetDatiAnagraficiPercipiente(idAnagraficaPrecedente, AnnoRedditi);
                        }
                        // The copy loop is outside the rigo loop, so for one testata every rigo of
                        // the original comes first, then every rigo of COPIA, then the employer
                        // copy. For example, rigo 1 and 2 with all flags on give: anagrafica,
                        // module 1, module 2, and then the same three pages again for each of the
                        // other two copies.
                        for (int cu = 0; cu < 3; cu++)
                        {
                            // The details are filtered and sorted by Rigo again on each of the
                            // three passes. A pass whose copy flag is off still walks the details
                            // but appends nothing. The Where scans every Dettagli entry of the
                            // selection, not just this company's.
                            foreach (var dettaglio in Dettagli.Where(k => k.Idtestata770 == progressivo.Id).OrderBy(j => j.Rigo))
                            {
                                //calcolo stringa e se statempare
                                string stringa = string.Empty;
                                // Starts false, so a copy whose flag is off prints nothing for
                                // this detail.
                                bool StaStampare = false;
                                // Maps cu to a flag and a label: 0 is the original for the
                                // employee, 1 the plain copy and 2 the employer copy. The labels
                                // carry leading spaces, so all three reach a common length before
                                // they go into the progress text and the anagrafica sheet.
                                switch (cu)
                                {
                                    case 0:
                                        {
                                            if (swOriginaleCUD == true)
                                            {
                                                StaStampare = true;
                                                stringa = "  ORIGINALE PER IL DIPENDENTE";
                                            }
                                        }
                                        break;
                                    case 1:
                                        {
                                            if (swCopiaCUD == true)
                                            {
                                                stringa = "                        COPIA";
                                                StaStampare = true;
                                            }
                                        }
                                        break;
                                    case 2:
                                        {
                                            if (swCopiaDatoreCUD == true)
                                            {
                                                stringa = "COPIA PER IL DATORE DI LAVORO";
                                                StaStampare = true;
                                            }
                                        }
                                        break;
                                }

                                if (StaStampare)
                                {
                                    // Progress text made of the company name, the employee's
                                    // surname and first name, and the copy label. It changes once
                                    // per module, not once per page.
                                    StringaStampa = aziendadastampare.RagionprineVane + " | " + DatiDipendente.Cognome + " " + DatiDipendente.Nome + " " + stringa;
                                    // The personal-data sheet goes in front only before rigo 1. A
                                    // testata with several rigo gets one such sheet per copy, and
                                    // that sheet is followed by all bridator modules.
                                    if (dettaglio.Rigo == 1) output.AggiungiPdf(AnagraficaCU2022(stringa, annoredditi, DatiAzienda, progressivo, DatiDipendente));
                                    // A fresh clone of the template named "CUORDINARIA" plus the
                                    // fixed year is made for every detail and every copy. All
                                    // fields below are written onto this clone, which is appended
                                    // to output only when the block ends.
                                    LibreriaPDF.ClonePdf ordinaria = new LibreriaPDF.ClonePdf("CUORDINARIA" + annoredditi.ToString());
                                    //Scrivo soli dati istituzionali.
                                    ordinaria.SpostamentoX = 4;
                                    // Page header with the fiscal code at (16,3) and the rigo
                                    // number at (70,3). The same pair is written again after every
                                    // NuovaPagina, so each of the nine pages carries it and pages
                                    // of different rigo can be told apart.
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    // Rigo is written with a plain ToString and no formattavalore,
                                    // so rigo 2 prints as "2".
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                                    // In each AggiuntiTesto call the first number is the column
                                    // and the second the template row, and fields on one row share
                                    // the second value. These income amounts pass 10 as the second
                                    // formattavalore argument, while most tax amounts further down
                                    // pass 8.
                                    ordinaria.AggiuntiTesto(17, 9, formattavalore(dettaglio.RedditiDetrazioni, 10));
                                    ordinaria.AggiuntiTesto(31, 9, formattavalore(dettaglio.RedditiDetrazioniTempoDeterminato, 10));
                                    ordinaria.AggiuntiTesto(45, 9, formattavalore(dettaglio.RedditiPensione, 10));
                                    ordinaria.AggiuntiTesto(59, 9, formattavalore(dettaglio.RedditiAssimilati, 10));

                                    ordinaria.AggiuntiTesto(17, 13, formattavalore(dettaglio.AssegniConiuge, 10));
                                    // Day counts pass 3 to formattavalore, against the 10 used for
                                    // the amounts on this row.
                                    ordinaria.AggiuntiTesto(31, 13, formattavalore(dettaglio.GiorniDetrazioni, 3));
                                    ordinaria.AggiuntiTesto(36, 13, formattavalore(dettaglio.GiorniPensione, 3));
                                    // Dates are written with spaces between day, month and year,
                                    // as in "05 03 2022", so each part falls in bridator own group of
                                    // boxes. A null date leaves the boxes empty.
                                    if (dettaglio.DataInizioRapportoLavoro != null) ordinaria.AggiuntiTesto(42, 13, dettaglio.DataInizioRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    if (dettaglio.DataFineRapportoLavoro != null) ordinaria.AggiuntiTesto(53, 13, dettaglio.DataFineRapportoLavoro.Value.ToString("dd MM yyyy"));
                                    // Flags such as swInForza3112 use the formattavalore form with
                                    // no second argument. swPeriodiParticolari on the next line is
                                    // passed as it is, with no formatting.
                                    ordinaria.AggiuntiTesto(64, 13, formattavalore(dettaglio.swInForza3112));
                                    ordinaria.AggiuntiTesto(68, 13, dettaglio.swPeriodiParticolari);

                                    // Row 16 holds a single field. The following groups sit on
                                    // rows 19, 22, 25 and 28, three rows apart.
                                    ordinaria.AggiuntiTesto(17, 16, formattavalore(dettaglio.RedditiInFranchi, 10));

                                    // Withholding and regional surcharge amounts all pass 8, at
                                    // columns 17, 28, 40 and 50. Row 22 adds a fifth column at 60.
                                    ordinaria.AggiuntiTesto(17, 19, formattavalore(dettaglio.RitenuteIrpef, 8));
                                    ordinaria.AggiuntiTesto(28, 19, formattavalore(dettaglio.AddizionaleRegionale, 8));
                                    ordinaria.AggiuntiTesto(40, 19, formattavalore(dettaglio.AddizionaleRegionaleAnnoPrecedente, 8));
                                    ordinaria.AggiuntiTesto(50, 19, formattavalore(dettaglio.AddizionaleRegionaleRapportiCessati, 8));

                                    ordinaria.AggiuntiTesto(17, 22, formattavalore(dettaglio.AddizionaleComunaleSaldoAnnoPrecedente, 8));
                                    ordinaria.AggiuntiTesto(28, 22, formattavalore(dettaglio.AddizionaleComunaleAcconto, 8));
                                    ordinaria.AggiuntiTesto(40, 22, formattavalore(dettaglio.AddizionaleComunaleSaldo, 8));
                                    ordinaria.AggiuntiTesto(50, 22, formattavalore(dettaglio.AddizionaleComunaleRapportiCessati, 8));
                                    ordinaria.AggiuntiTesto(60, 22, formattavalore(dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo, 8));

                                    ordinaria.AggiuntiTesto(17, 25, formattavalore(dettaglio.RitenuteIrpefSospese, 8));
                                    ordinaria.AggiuntiTesto(28, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesa, 8));
                                    ordinaria.AggiuntiTesto(40, 25, formattavalore(dettaglio.AddizionaleRegionaleSospesaPerTrattenute, 8));

                                    // On row 28 the second formattavalore argument runs 7, 10, 10,
                                    // 7 instead of the 8 used on rows 19 to 25.
                                    ordinaria.AggiuntiTesto(17, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaAcconto, 7));
                                    ordinaria.AggiuntiTesto(27, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaSaldo, 10));
                                    ordinaria.AggiuntiTesto(39, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratSaldo, 10));
                                    ordinaria.AggiuntiTesto(53, 28, formattavalore(dettaglio.AddizionaleComunaleSospesaTratAcconto, 7));



                                    // AssistenzaFiscaleEsitoConguagli is passed raw, while the
                                    // flags beside it on row 30 go through formattavalore.
                                    ordinaria.AggiuntiTesto(17, 30, dettaglio.AssistenzaFiscaleEsitoConguagli);
                                    ordinaria.AggiuntiTesto(24, 30, formattavalore(dettaglio.AssistenzaFiscaleswDiretta));
                                    ordinaria.AggiuntiTesto(32, 30, formattavalore(dettaglio.Integrativo730, 1));
                                    ordinaria.AggiuntiTesto(39, 30, formattavalore(dettaglio.sw730Rettificativo, 1));

                                    // Rows 33 to 42 hold the declarant's balance blocks, each with
                                    // four amounts at columns 17, 28, 40 or 42, and 54. Rows 36
                                    // and 39 add a region or municipality code at the end.
                                    ordinaria.AggiuntiTesto(17, 33, formattavalore(dettaglio.SaldoIrpefAPDichImpostaTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(28, 33, formattavalore(dettaglio.SaldoIrpefAPDichImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(40, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 33, formattavalore(dettaglio.SaldoIrpefAPDichNonRimborsato, 8));

                                    ordinaria.AggiuntiTesto(17, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(28, 36, formattavalore(dettaglio.AddRegionaleAPDichImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 36, formattavalore(dettaglio.AddRegionaleAPDichNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 36, formattavalore(dettaglio.AddRegionaleAPDichNonRimborsato, 8));
                                    // The region code goes through formattavalore with 2 like a
                                    // number, whereas the municipality code on row 39 is passed as
                                    // it is.
                                    ordinaria.AggiuntiTesto(67, 36, formattavalore(dettaglio.AddRegionaleAPDichCodiceRegione, 2));

                                    ordinaria.AggiuntiTesto(17, 39, formattavalore(dettaglio.SaldoAddComunAPDichImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(28, 39, formattavalore(dettaglio.SaldoAddComunAPDichImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 39, formattavalore(dettaglio.SaldoAddComunAPDichNonRimborsato, 8));
                                    ordinaria.AggiuntiTesto(65, 39, dettaglio.SaldoAddComunAPDichCodiceComune);

                                    ordinaria.AggiuntiTesto(17, 42, formattavalore(dettaglio.CedolareDichiaranteImportoTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(28, 42, formattavalore(dettaglio.CedolareDichiaranteImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 42, formattavalore(dettaglio.CedolareSeccaDichNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 42, formattavalore(dettaglio.CedolareSeccaDichNonRimborsato, 8));

                                    ordinaria.AggiuntiTesto(17, 45, formattavalore(dettaglio.ImpSostPremiProdDichImportoTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(31, 45, formattavalore(dettaglio.ImpostaSostPremiDichNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(48, 45, formattavalore(dettaglio.AccontoTassSepDichImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(61, 45, formattavalore(dettaglio.AccontoTassSeparataDichNonTrattenuto, 8));

                                    // Row 48 mixes advances, a flag and a municipality code. The
                                    // flag uses formattavalore with no second argument, and the
                                    // code is passed raw.
                                    ordinaria.AggiuntiTesto(17, 48, formattavalore(dettaglio.PrimoAccontoIrpef, 8));
                                    ordinaria.AggiuntiTesto(26, 48, formattavalore(dettaglio.SecondoAccontoIrpef, 8));
                                    ordinaria.AggiuntiTesto(37, 48, formattavalore(dettaglio.swMinorAccontoIrpefDichiarante));
                                    ordinaria.AggiuntiTesto(41, 48, formattavalore(dettaglio.AccontoAddizComDichImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(53, 48, dettaglio.AccontoAddizComDichCodiceComune);
                                    ordinaria.AggiuntiTesto(62, 48, formattavalore(dettaglio.CedolareSeccaPrimaRataAcconto, 8));


                                    ordinaria.AggiuntiTesto(17, 51, formattavalore(dettaglio.CedolareSeccaSecondaRataAcconto, 8));
                                    ordinaria.AggiuntiTesto(30, 51, formattavalore(dettaglio.swMinorAccontoCedolareDichiarante));
                                    ordinaria.AggiuntiTesto(35, 51, formattavalore(dettaglio.AccontiSospesi, 8));
                                    ordinaria.AggiuntiTesto(48, 51, formattavalore(dettaglio.AccontoAddizionaleComunaleSospeso, 8));
                                    ordinaria.AggiuntiTesto(62, 51, formattavalore(dettaglio.CedolareSeccaAccontiSospesi, 8));

                                    ordinaria.AggiuntiTesto(17, 54, formattavalore(dettaglio.InteressiRateazioneErario, 8));
                                    ordinaria.AggiuntiTesto(28, 54, formattavalore(dettaglio.InteressiRateazioneRegione, 8));
                                    ordinaria.AggiuntiTesto(41, 54, formattavalore(dettaglio.InteressiRateazioneComune, 8));

                                    ordinaria.AggiuntiTesto(17, 57, formattavalore(dettaglio.InteressiRettificaErario, 8));
                                    ordinaria.AggiuntiTesto(28, 57, formattavalore(dettaglio.InteressiRettificaRegione, 8));
                                    ordinaria.AggiuntiTesto(41, 57, formattavalore(dettaglio.InteressiRettificaComune, 8));

                                    ordinaria.AggiuntiTesto(17, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaSaldo, 8));
                                    ordinaria.AggiuntiTesto(28, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaRegionale, 8));
                                    ordinaria.AggiuntiTesto(38, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaComunale, 8));
                                    ordinaria.AggiuntiTesto(50, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaTassazioneSep, 8));
                                    ordinaria.AggiuntiTesto(62, 59, formattavalore(dettaglio.AssistenzaFiscaleSospesaImpSost, 2));

                                    ordinaria.AggiuntiTesto(17, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaCedolareLocaz, 8));
                                    ordinaria.AggiuntiTesto(28, 61, formattavalore(dettaglio.AssistenzaFiscaleSospesaContribSolid, 8));

                                    // Ends page 1. Every field after this call lands on page 2 of
                                    // the same clone, whose rows start again from the top at the
                                    // header on row 3.
                                    ordinaria.NuovaPagina();
                                    //pagina2
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page 2 repeats the declarant blocks of page 1 for the spouse
                                    // (the Coniuge fields). Most rows use the same column set 17,
                                    // 28, 42 and 54 as the matching page-1 rows.
                                    ordinaria.AggiuntiTesto(17, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(28, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 7, formattavalore(dettaglio.SaldoIrpefAPConiugeNonRimborsato, 8));

                                    ordinaria.AggiuntiTesto(17, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(28, 10, formattavalore(dettaglio.AddRegionaleAPConiugeImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 10, formattavalore(dettaglio.AddRegionaleAPConiugeNonRimborsato, 8));
                                    ordinaria.AggiuntiTesto(65, 10, formattavalore(dettaglio.AddRegionaleAPConiugeCodiceRegione, 2));

                                    ordinaria.AggiuntiTesto(17, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(28, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeImportoRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 13, formattavalore(dettaglio.SaldoAddComunAPConiugeNonRimborsato, 8));
                                    ordinaria.AggiuntiTesto(65, 13, dettaglio.SaldoAddComunAPConiugeCodiceComune);

                                    ordinaria.AggiuntiTesto(17, 16, formattavalore(dettaglio.CedolareConiugeImpostaTrat, 8));
                                    ordinaria.AggiuntiTesto(28, 16, formattavalore(dettaglio.CedolareSeccaConiugeImpRimborsato, 8));
                                    ordinaria.AggiuntiTesto(42, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(54, 16, formattavalore(dettaglio.CedolareSeccaConiugeNonRimborsato, 8));

                                    ordinaria.AggiuntiTesto(17, 19, formattavalore(dettaglio.ImpSostPremiProdConiugeImportoTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(30, 19, formattavalore(dettaglio.ImpostaSostPremiConiugeNonTrattenuto, 8));
                                    ordinaria.AggiuntiTesto(48, 19, formattavalore(dettaglio.AccontoTassSepConiugeImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(61, 19, formattavalore(dettaglio.AccontoTassSeparataConiugeNonTrattenuto, 8));

                                    ordinaria.AggiuntiTesto(17, 22, formattavalore(dettaglio.PrimoAccontoIrpefConiuge, 8));
                                    ordinaria.AggiuntiTesto(27, 22, formattavalore(dettaglio.SecondoAccontoIrpefConiuge, 8));
                                    ordinaria.AggiuntiTesto(38, 22, formattavalore(dettaglio.swMinorAccontoIrpefConiuge));
                                    ordinaria.AggiuntiTesto(41, 22, formattavalore(dettaglio.AccontoAddizComConiugeImpostaTrattenuta, 8));
                                    ordinaria.AggiuntiTesto(53, 22, dettaglio.AccontoAddizComConiugeCodiceComune);
                                    ordinaria.AggiuntiTesto(62, 22, formattavalore(dettaglio.CedolareSeccaPrimaRataAccontoConiuge, 8));

                                    ordinaria.AggiuntiTesto(17, 25, formattavalore(dettaglio.CedolareSeccaSecondaRataAccontoConiuge, 8));
                                    ordinaria.AggiuntiTesto(30, 25, formattavalore(dettaglio.swMinorAccontoCedolareConiuge));
                                    ordinaria.AggiuntiTesto(36, 25, formattavalore(dettaglio.AccontiSospesiConiuge, 8));
                                    ordinaria.AggiuntiTesto(49, 25, formattavalore(dettaglio.AccontoAddizionaleComunaleSospesoConiuge, 8));
                                    ordinaria.AggiuntiTesto(62, 25, formattavalore(dettaglio.CedolareSeccaAccontiSospesiConiuge, 8));

                                    // Six charge code and amount pairs over two rows, three per
                                    // row at columns 17/21, 32/36 and 47/51. The codes pass 1 and
                                    // the amounts pass 8.
                                    ordinaria.AggiuntiTesto(17, 27, formattavalore(dettaglio.CodiceOnere1, 1));
                                    ordinaria.AggiuntiTesto(21, 27, formattavalore(dettaglio.ImportoOnere1, 8));
                                    ordinaria.AggiuntiTesto(32, 27, formattavalore(dettaglio.CodiceOnere2, 1));
                                    ordinaria.AggiuntiTesto(36, 27, formattavalore(dettaglio.ImportoOnere2, 8));
                                    ordinaria.AggiuntiTesto(47, 27, formattavalore(dettaglio.CodiceOnere3, 1));
                                    ordinaria.AggiuntiTesto(51, 27, formattavalore(dettaglio.ImportoOnere3, 8));

                                    ordinaria.AggiuntiTesto(17, 29, formattavalore(dettaglio.CodiceOnere4, 1));
                                    ordinaria.AggiuntiTesto(21, 29, formattavalore(dettaglio.ImportoOnere4, 8));
                                    ordinaria.AggiuntiTesto(32, 29, formattavalore(dettaglio.CodiceOnere5, 1));
                                    ordinaria.AggiuntiTesto(36, 29, formattavalore(dettaglio.ImportoOnere5, 8));
                                    ordinaria.AggiuntiTesto(47, 29, formattavalore(dettaglio.CodiceOnere6, 1));
                                    ordinaria.AggiuntiTesto(51, 29, formattavalore(dettaglio.ImportoOnere6, 8));

                                    // Rows 31 to 40 list tax and deduction totals four per row, at
                                    // columns 17, 31, 45 and 59.
                                    ordinaria.AggiuntiTesto(17, 31, formattavalore(dettaglio.ImpostaLorda, 8));
                                    ordinaria.AggiuntiTesto(31, 31, formattavalore(dettaglio.DetrazioniFamiliari, 8));
                                    ordinaria.AggiuntiTesto(45, 31, formattavalore(dettaglio.DetrazioniFamiglieNumerose, 8));
                                    ordinaria.AggiuntiTesto(59, 31, formattavalore(dettaglio.CreditoFamiglieNumerose, 8));

                                    ordinaria.AggiuntiTesto(17, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseNonRiconosciuto, 8));
                                    ordinaria.AggiuntiTesto(31, 34, formattavalore(dettaglio.CreditoFamiglieNumeroseRecuperato, 8));
                                    ordinaria.AggiuntiTesto(45, 34, formattavalore(dettaglio.DetrazioniLavoroDipendente, 8));
                                    ordinaria.AggiuntiTesto(59, 34, formattavalore(dettaglio.UlterioreDetrazioneDL32020, 8));

                                    ordinaria.AggiuntiTesto(17, 37, formattavalore(dettaglio.DetrazioniOneri, 8));
                                    ordinaria.AggiuntiTesto(31, 37, formattavalore(dettaglio.DetrazioniCanoniLocazione, 8));
                                    ordinaria.AggiuntiTesto(45, 37, formattavalore(dettaglio.CreditoPerCanoni, 8));
                                    ordinaria.AggiuntiTesto(59, 37, formattavalore(dettaglio.CreditoPerCanoniNonRiconosciuto, 8));

                                    ordinaria.AggiuntiTesto(17, 40, formattavalore(dettaglio.CreditoPerCanoniRecuperato, 8));
                                    ordinaria.AggiuntiTesto(31, 40, formattavalore(dettaglio.TotaleDetrazioni, 8));
                                    ordinaria.AggiuntiTesto(45, 40, formattavalore(dettaglio.ImpostaNetta, 8));
                                    ordinaria.AggiuntiTesto(59, 40, formattavalore(dettaglio.CreditoImpostaEstero, 8));

                                    // CodiceEstero is passed raw. AnnoRedditoEstero and
                                    // ImpostaEstero both pass 4.
                                    ordinaria.AggiuntiTesto(17, 43, dettaglio.CodiceEstero);
                                    ordinaria.AggiuntiTesto(31, 43, formattavalore(dettaglio.AnnoRedditoEstero, 4));
                                    ordinaria.AggiuntiTesto(45, 43, formattavalore(dettaglio.RedditoEstero, 8));
                                    ordinaria.AggiuntiTesto(59, 43, formattavalore(dettaglio.ImpostaEstero, 4));

                                    ordinaria.AggiuntiTesto(17, 46, formattavalore(dettaglio.CreditoApeUtilizzato, 8));
                                    ordinaria.AggiuntiTesto(31, 46, formattavalore(dettaglio.CreditoApeRimborsato, 8));

                                    ordinaria.AggiuntiTesto(17, 49, formattavalore(dettaglio.CompensoCompartoSicurezza, 8));
                                    ordinaria.AggiuntiTesto(31, 49, formattavalore(dettaglio.DetrazioneCompartoSicurezza, 8));
                                    ordinaria.AggiuntiTesto(45, 49, formattavalore(dettaglio.DetrazioneNoCompartoSicurezza, 8));

                                    // Rows 54 and 57 are parallel treatment lines using the same
                                    // first five columns. Row 57 ends with a raw fiscal code at
                                    // column 52 in place of the value at column 62 on row 54.
                                    ordinaria.AggiuntiTesto(16, 54, formattavalore(dettaglio.CodiceTrattamento, 1));
                                    ordinaria.AggiuntiTesto(20, 54, formattavalore(dettaglio.TrattamentoErogato, 8));
                                    ordinaria.AggiuntiTesto(30, 54, formattavalore(dettaglio.TrattamentoNonErogato, 8));
                                    ordinaria.AggiuntiTesto(40, 54, formattavalore(dettaglio.TrattamentoRecuperatoNoRate, 8));
                                    ordinaria.AggiuntiTesto(51, 54, formattavalore(dettaglio.TrattamentoRecuperatoRateizzato, 1));
                                    ordinaria.AggiuntiTesto(62, 54, formattavalore(dettaglio.TrattamentoAPRecuperato, 1));

                                    ordinaria.AggiuntiTesto(16, 57, formattavalore(dettaglio.CodiceTrattamentoAltro, 1));
                                    ordinaria.AggiuntiTesto(20, 57, formattavalore(dettaglio.TrattamentoErogatoAltro, 8));
                                    ordinaria.AggiuntiTesto(30, 57, formattavalore(dettaglio.TrattamentoNonErogatoAltro, 8));
                                    ordinaria.AggiuntiTesto(40, 57, formattavalore(dettaglio.TrattamentoRecuperatoNoRateAltro, 8));
                                    ordinaria.AggiuntiTesto(51, 57, formattavalore(dettaglio.TrattamentoRecuperatoRateizzatoAltro, 1));
                                    ordinaria.AggiuntiTesto(52, 57, dettaglio.TrattamentoCodiceFiscale);

                                    // Ends page 2. Pages 3 to 9 follow the same pattern:
                                    // NuovaPagina, then the header pair, then that page's fields.
                                    ordinaria.NuovaPagina();
                                    //pagina3
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                                    ordinaria.AggiuntiTesto(17, 8, formattavalore(dettaglio.PrevidenzaComplementare, 1));
                                    ordinaria.AggiuntiTesto(22, 8, formattavalore(dettaglio.ContibutiPrevCompEsclPunti1e2, 8));
                                    ordinaria.AggiuntiTesto(35, 8, formattavalore(dettaglio.ContibutiPrevCompNonEsclPunti1e2, 8));
                                    // DataIscrizioneFondo goes through the formattavalore form
                                    // with no second argument, unlike the page-1 employment dates,
                                    // which are formatted with ToString.
                                    ordinaria.AggiuntiTesto(61, 8, formattavalore(dettaglio.DataIscrizioneFondo));

                                    ordinaria.AggiuntiTesto(17, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazAnno, 1));
                                    ordinaria.AggiuntiTesto(30, 12, formattavalore(dettaglio.ContibutiPrevCompEccedenti, 8));
                                    ordinaria.AggiuntiTesto(43, 12, formattavalore(dettaglio.ContibutiPrevCompPrimaOccupazTotale, 8));
                                    ordinaria.AggiuntiTesto(56, 12, formattavalore(dettaglio.Differenziale, 8));
                                    ordinaria.AggiuntiTesto(68, 12, formattavalore(dettaglio.AnniResidui, 4));

                                    ordinaria.AggiuntiTesto(17, 15, formattavalore(dettaglio.PrevCompFamiliariACarico, 8));
                                    ordinaria.AggiuntiTesto(30, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoDedotti, 8));
                                    ordinaria.AggiuntiTesto(43, 15, formattavalore(dettaglio.PrevCompFamiliariACaricoNonDedotti, 8));
                                    ordinaria.AggiuntiTesto(54, 15, dettaglio.CodiceFiscFamiliareACarico);

                                    // Three pension-fund fiscal codes are passed raw at columns
                                    // 17, 34 and 51.
                                    ordinaria.AggiuntiTesto(17, 18, dettaglio.PrevidenzaCompCodiceFiscale1);
                                    ordinaria.AggiuntiTesto(34, 18, dettaglio.PrevidenzaCompCodiceFiscale2);
                                    ordinaria.AggiuntiTesto(51, 18, dettaglio.PrevidenzaCompCodiceFiscale3);

                                    // Deductible charges give a total followed by three code and
                                    // amount pairs. The codes pass 1 and the amounts pass 8, as on
                                    // page 2.
                                    ordinaria.AggiuntiTesto(17, 21, formattavalore(dettaglio.TotaleOneriEsclusiPunti1e2, 8));
                                    ordinaria.AggiuntiTesto(30, 21, formattavalore(dettaglio.CodiceOnereDeducibile1, 1));
                                    ordinaria.AggiuntiTesto(34, 21, formattavalore(dettaglio.ImportoOnereDeducibile1, 8));
                                    ordinaria.AggiuntiTesto(44, 21, formattavalore(dettaglio.CodiceOnereDeducibile2, 1));
                                    ordinaria.AggiuntiTesto(49, 21, formattavalore(dettaglio.ImportoOnereDeducibile2, 8));
                                    ordinaria.AggiuntiTesto(58, 21, formattavalore(dettaglio.CodiceOnereDeducibile3, 1));
                                    ordinaria.AggiuntiTesto(63, 21, formattavalore(dettaglio.ImportoOnereDeducibile3, 8));

                                    ordinaria.AggiuntiTesto(17, 24, formattavalore(dettaglio.OneriDeducibiliSommeRestituite, 8));
                                    ordinaria.AggiuntiTesto(30, 24, formattavalore(dettaglio.OneriDeducibiliResiduoAnnoPrecedente, 8));
                                    ordinaria.AggiuntiTesto(43, 24, formattavalore(dettaglio.TotaleOneriNoEsclusiPunti1e2, 8));
                                    ordinaria.AggiuntiTesto(54, 24, formattavalore(dettaglio.ContributiEntiAssistenzialiDedotti, 8));
                                    ordinaria.AggiuntiTesto(17, 27, formattavalore(dettaglio.ContributiEntiAssistenzialiNonDedotti, 8));
                                    ordinaria.AggiuntiTesto(29, 27, dettaglio.CodiceFiscaleEnti);
                                    ordinaria.AggiuntiTesto(42, 27, formattavalore(dettaglio.AssicurazioniSanitarie));

                                    ordinaria.AggiuntiTesto(15, 31, formattavalore(dettaglio.ContrTrattPensFrontalieri, 8));
                                    ordinaria.AggiuntiTesto(23, 31, formattavalore(dettaglio.RedditiFrontalieriTD, 8));
                                    ordinaria.AggiuntiTesto(33, 31, formattavalore(dettaglio.CampionePensioneOrfani, 8));
                                    ordinaria.AggiuntiTesto(42, 31, formattavalore(dettaglio.GiorniMarittimi, 3));
                                    ordinaria.AggiuntiTesto(51, 31, formattavalore(dettaglio.AltriRedditi, 3));
                                    ordinaria.AggiuntiTesto(59, 31, formattavalore(dettaglio.PeriodoPensione, 3));

                                    // Exempt income codes are raw values and their amounts pass 5,
                                    // two code and amount pairs at the start of row 34.
                                    ordinaria.AggiuntiTesto(17, 34, dettaglio.RedditiEsentiCodice);
                                    ordinaria.AggiuntiTesto(20, 34, formattavalore(dettaglio.RedditiEsenti, 5));
                                    ordinaria.AggiuntiTesto(27, 34, dettaglio.RedditiEsentiCodice2);
                                    ordinaria.AggiuntiTesto(30, 34, formattavalore(dettaglio.RedditiEsenti2, 5));

                                    ordinaria.AggiuntiTesto(37, 34, formattavalore(dettaglio.AnnoBonusStockOption, 4));
                                    ordinaria.AggiuntiTesto(45, 34, formattavalore(dettaglio.EccedenzaBonusStockOption, 5));
                                    ordinaria.AggiuntiTesto(53, 34, formattavalore(dettaglio.RitenuteBonusStockOption, 5));
                                    ordinaria.AggiuntiTesto(61, 34, formattavalore(dettaglio.IrpefPost2802AnnoPrec, 8));

                                    ordinaria.AggiuntiTesto(17, 37, formattavalore(dettaglio.IrpefPost2802, 8));
                                    ordinaria.AggiuntiTesto(28, 37, formattavalore(dettaglio.IrpefDaVersare, 8));
                                    ordinaria.AggiuntiTesto(39, 37, formattavalore(dettaglio.ApplicazioneMaggioreRitenuta));
                                    ordinaria.AggiuntiTesto(43, 37, dettaglio.CasiParticolari);
                                    ordinaria.AggiuntiTesto(45, 37, formattavalore(dettaglio.ErogazioneNatura, 8));
                                    ordinaria.AggiuntiTesto(52, 37, formattavalore(dettaglio.AltriDatiSommeRestituite, 8));
                                    ordinaria.AggiuntiTesto(61, 37, formattavalore(dettaglio.AltriDatiNASPI, 8));
                                    // Rows 41 to 46 hold the block for income taxed under another
                                    // title. Codes and fiscal codes are raw, and the start and end
                                    // values use formattavalore with no second argument.
                                    ordinaria.AggiuntiTesto(17, 41, formattavalore(dettaglio.TitoloImpostaTotaleRedditi, 8));
                                    ordinaria.AggiuntiTesto(33, 41, formattavalore(dettaglio.TitoloImpostaTotaleRitenute, 8));
                                    ordinaria.AggiuntiTesto(49, 41, formattavalore(dettaglio.TitoloImpostaTotaleIrpefSospesa, 8));

                                    ordinaria.AggiuntiTesto(17, 43, formattavalore(dettaglio.TitoloImpostaCausale, 1));
                                    ordinaria.AggiuntiTesto(22, 43, formattavalore(dettaglio.TitoloImpostaRedditiAltro, 8));
                                    // TitoloImpostaTitolo is passed raw between two formatted
                                    // amounts.
                                    ordinaria.AggiuntiTesto(34, 43, dettaglio.TitoloImpostaTitolo);
                                    ordinaria.AggiuntiTesto(39, 43, formattavalore(dettaglio.TitoloImpostaRitenuteAltro, 8));
                                    ordinaria.AggiuntiTesto(51, 43, formattavalore(dettaglio.TitoloImpostaRitenuteSospeseAltro, 2));
                                    ordinaria.AggiuntiTesto(62, 43, formattavalore(dettaglio.TitoloImpostaAnniPartecipazione, 2));
                                    ordinaria.AggiuntiTesto(65, 43, formattavalore(dettaglio.TitoloImpostaMesiPartecipazione, 2));

                                    // Row 46 mixes widths 5, 8 and 2 with two start and end values
                                    // that have no second argument.
                                    ordinaria.AggiuntiTesto(16, 46, formattavalore(dettaglio.TitoloImpostaAliquota, 5));
                                    ordinaria.AggiuntiTesto(20, 46, formattavalore(dettaglio.TitoloImpostaAnticReintegrate, 8));
                                    ordinaria.AggiuntiTesto(29, 46, formattavalore(dettaglio.TitoloImpostaGiorni, 2));
                                    ordinaria.AggiuntiTesto(34, 46, formattavalore(dettaglio.TitoloImpostaInizio));
                                    ordinaria.AggiuntiTesto(44, 46, formattavalore(dettaglio.TitoloImpostaFine));
                                    ordinaria.AggiuntiTesto(56, 46, dettaglio.TitoloImpostaCodiceFiscale);

                                    ordinaria.AggiuntiTesto(17, 49, formattavalore(dettaglio.LSUQuotaEsente, 8));
                                    ordinaria.AggiuntiTesto(33, 49, formattavalore(dettaglio.LSUQuotaImponibile, 8));
                                    ordinaria.AggiuntiTesto(47, 49, formattavalore(dettaglio.LSURitenuteIrpef, 8));
                                    ordinaria.AggiuntiTesto(60, 49, formattavalore(dettaglio.LSUAddizionaleRegionale, 8));

                                    ordinaria.AggiuntiTesto(17, 51, formattavalore(dettaglio.LSUIrpefSospesa, 8));
                                    ordinaria.AggiuntiTesto(33, 51, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesa, 8));

                                    ordinaria.AggiuntiTesto(17, 56, formattavalore(dettaglio.TassSeparataCompensiDetrazioni, 8));
                                    ordinaria.AggiuntiTesto(32, 56, formattavalore(dettaglio.TassSeparataCompensiNoDetrazioni, 8));
                                    ordinaria.AggiuntiTesto(47, 56, formattavalore(dettaglio.TassSeparataRitenute, 8));
                                    ordinaria.AggiuntiTesto(62, 56, formattavalore(dettaglio.TassSeparataRitenuteSospese, 8));

                                    ordinaria.AggiuntiTesto(17, 59, formattavalore(dettaglio.TassSeparataSicurezza, 8));
                                    ordinaria.AggiuntiTesto(31, 59, formattavalore(dettaglio.TassSeparataSicurezzaDetrazioni, 8));
                                    ordinaria.AggiuntiTesto(45, 59, formattavalore(dettaglio.TassSeparataAnnoSuccessione, 4));
                                    ordinaria.AggiuntiTesto(62, 59, formattavalore(dettaglio.TassSeparataCompensiAltroDetrazioni, 8));

                                    ordinaria.AggiuntiTesto(17, 62, formattavalore(dettaglio.TassSeparataCompensiAltroNoDetrazioni, 8));
                                    ordinaria.AggiuntiTesto(31, 62, formattavalore(dettaglio.TassSeparataRitentuteAltro, 8));
                                    ordinaria.AggiuntiTesto(45, 62, formattavalore(dettaglio.TassSeparataRitentuteAltroSospese, 8));
                                    ordinaria.AggiuntiTesto(62, 62, formattavalore(dettaglio.TassSeparataDetrazioniAltro, 8));

                                    ordinaria.AggiuntiTesto(17, 65, formattavalore(dettaglio.TassSeparataPeriodoImpostaAltro, 4));
                                    ordinaria.AggiuntiTesto(35, 65, dettaglio.TassSeparataCodiceFiscaleAltro);

                                    ordinaria.NuovaPagina();
                                    //pagina4
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                                    // Page 4 holds the block for income from other subjects in the
                                    // upper rows and the family block from row 55 down.
                                    ordinaria.AggiuntiTesto(17, 8, formattavalore(dettaglio.RedditoCompresoPunto1, 8));
                                    ordinaria.AggiuntiTesto(28, 8, formattavalore(dettaglio.RedditoCompresoPunto2, 8));
                                    ordinaria.AggiuntiTesto(39, 8, formattavalore(dettaglio.RedditoCompresoPunto3, 8));
                                    ordinaria.AggiuntiTesto(50, 8, formattavalore(dettaglio.RedditoCompresoPunto4, 8));
                                    ordinaria.AggiuntiTesto(61, 8, formattavalore(dettaglio.RedditoCompresoPunto5, 8));

                                    // The other subject's fiscal code and TipoPassaggio are raw
                                    // values. The five conguagliato amounts spread over rows 10
                                    // and 12.
                                    ordinaria.AggiuntiTesto(17, 10, dettaglio.CodiceFiscaleAltro);
                                    ordinaria.AggiuntiTesto(45, 10, dettaglio.TipoPassaggio);
                                    ordinaria.AggiuntiTesto(50, 10, formattavalore(dettaglio.RedditoConguagliato, 8));
                                    ordinaria.AggiuntiTesto(61, 10, formattavalore(dettaglio.RedditoConguagliato2, 8));

                                    ordinaria.AggiuntiTesto(17, 12, formattavalore(dettaglio.RedditoConguagliato3, 8));
                                    ordinaria.AggiuntiTesto(28, 12, formattavalore(dettaglio.RedditoConguagliato4, 8));
                                    ordinaria.AggiuntiTesto(39, 12, formattavalore(dettaglio.RedditoConguagliato5, 8));
                                    ordinaria.AggiuntiTesto(50, 12, formattavalore(dettaglio.RitenuteAltro, 8));

                                    ordinaria.AggiuntiTesto(17, 14, formattavalore(dettaglio.AddizionaleRegionaleAltro, 8));
                                    ordinaria.AggiuntiTesto(28, 14, formattavalore(dettaglio.AddizionaleComunaleAccontoAltro, 8));
                                    ordinaria.AggiuntiTesto(39, 14, formattavalore(dettaglio.AddizionaleComunaleSaldoAltro, 8));

                                    ordinaria.AggiuntiTesto(17, 16, formattavalore(dettaglio.RitenuteSospeseAltro, 8));
                                    ordinaria.AggiuntiTesto(28, 16, formattavalore(dettaglio.AddizionaleRegionaleSospesaAltro, 8));
                                    ordinaria.AggiuntiTesto(39, 16, formattavalore(dettaglio.AddizionaleComunaleAccontoSospesaAltro, 8));
                                    ordinaria.AggiuntiTesto(50, 16, formattavalore(dettaglio.AddizionaleComunaleSospesaAltro, 8));

                                    ordinaria.AggiuntiTesto(17, 19, dettaglio.RedditiEsentiCodice1Altro);
                                    ordinaria.AggiuntiTesto(21, 19, formattavalore(dettaglio.RedditiEsentiAmmontare1Altro, 8));
                                    ordinaria.AggiuntiTesto(31, 19, dettaglio.RedditiEsentiCodice2Altro);
                                    ordinaria.AggiuntiTesto(35, 19, formattavalore(dettaglio.RedditiEsentiAmmontare2Altro, 8));

                                    ordinaria.AggiuntiTesto(17, 22, formattavalore(dettaglio.LSUQuotaEsenteAltro, 8));
                                    ordinaria.AggiuntiTesto(32, 22, formattavalore(dettaglio.LSUQuotaImponibileAltro, 8));
                                    ordinaria.AggiuntiTesto(45, 22, formattavalore(dettaglio.LSURitenuteIrpefAltro, 8));
                                    ordinaria.AggiuntiTesto(61, 22, formattavalore(dettaglio.LSUAddizionaleRegionaleAltro, 8));

                                    ordinaria.AggiuntiTesto(17, 24, formattavalore(dettaglio.LSUIrpefSospesaAltro, 8));
                                    ordinaria.AggiuntiTesto(27, 24, formattavalore(dettaglio.LSUAddizionaleRegionaleSospesaAltro, 8));

                                    // Two premium blocks, rows 27 and 30 and rows 33 and 36, use
                                    // the same columns. The second block reads the fields ending
                                    // in 2.
                                    ordinaria.AggiuntiTesto(17, 27, formattavalore(dettaglio.PremiCodice, 2));
                                    ordinaria.AggiuntiTesto(22, 27, formattavalore(dettaglio.PremiAssoggettati, 8));
                                    ordinaria.AggiuntiTesto(32, 27, formattavalore(dettaglio.PremiBenefit, 8));
                                    ordinaria.AggiuntiTesto(44, 27, formattavalore(dettaglio.PremiBenefitPensioneComp, 8));
                                    ordinaria.AggiuntiTesto(53, 27, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria, 8));
                                    ordinaria.AggiuntiTesto(62, 27, formattavalore(dettaglio.ImpostaSostitutiva, 8));
                                    ordinaria.AggiuntiTesto(15, 30, formattavalore(dettaglio.ImpostaSostitutivaSospesa, 8));
                                    ordinaria.AggiuntiTesto(25, 30, formattavalore(dettaglio.PremiTassazioneOrdinaria, 8));
                                    ordinaria.AggiuntiTesto(35, 30, formattavalore(dettaglio.PremiBenefitArticolo51, 8));
                                    ordinaria.AggiuntiTesto(45, 30, formattavalore(dettaglio.PremiBenefitNatura, 8));
                                    ordinaria.AggiuntiTesto(55, 30, formattavalore(dettaglio.PremiBenefitLaurea, 8));

                                    ordinaria.AggiuntiTesto(17, 33, formattavalore(dettaglio.PremiCodice2, 2));
                                    ordinaria.AggiuntiTesto(22, 33, formattavalore(dettaglio.PremiAssoggettati2, 8));
                                    ordinaria.AggiuntiTesto(32, 33, formattavalore(dettaglio.PremiBenefit2, 8));
                                    ordinaria.AggiuntiTesto(44, 33, formattavalore(dettaglio.PremiBenefitPensioneComp2, 8));
                                    ordinaria.AggiuntiTesto(53, 33, formattavalore(dettaglio.PremiBenefitAssistenzaSanitaria2, 8));
                                    ordinaria.AggiuntiTesto(62, 33, formattavalore(dettaglio.ImpostaSostitutiva2, 8));
                                    ordinaria.AggiuntiTesto(15, 36, formattavalore(dettaglio.ImpostaSostitutivaSospesa2, 8));
                                    ordinaria.AggiuntiTesto(25, 36, formattavalore(dettaglio.PremiTassazioneOrdinaria2, 8));
                                    ordinaria.AggiuntiTesto(35, 36, formattavalore(dettaglio.PremiBenefit2Articolo51, 8));
                                    ordinaria.AggiuntiTesto(45, 36, formattavalore(dettaglio.PremiBenefit2Natura, 8));
                                    ordinaria.AggiuntiTesto(55, 36, formattavalore(dettaglio.PremiBenefit2Laurea, 8));

                                    ordinaria.AggiuntiTesto(16, 40, formattavalore(dettaglio.DaSostitutivaAOrdinariaAltro, 8));
                                    ordinaria.AggiuntiTesto(28, 40, formattavalore(dettaglio.DaOrdinariaASostitutivaAltro, 8));
                                    ordinaria.AggiuntiTesto(43, 40, dettaglio.PremiCodiceFiscale);
                                    ordinaria.AggiuntiTesto(67, 40, formattavalore(dettaglio.PremiCodiceAltro, 2));

                                    ordinaria.AggiuntiTesto(16, 43, formattavalore(dettaglio.PremiAssoggettatiAltro, 8));
                                    ordinaria.AggiuntiTesto(34, 43, formattavalore(dettaglio.PremiBenefitAltro, 2));
                                    ordinaria.AggiuntiTesto(46, 43, formattavalore(dettaglio.ImpostaSostitutivaAltro, 2));
                                    ordinaria.AggiuntiTesto(61, 43, formattavalore(dettaglio.ImpostaSostitutivaSospesaAltro, 2));

                                    ordinaria.AggiuntiTesto(16, 46, formattavalore(dettaglio.PremiTassazioneOrdinariaAltro, 2));
                                    ordinaria.AggiuntiTesto(34, 46, formattavalore(dettaglio.PremiBenefitArticolo51Altro, 2));
                                    ordinaria.AggiuntiTesto(46, 46, formattavalore(dettaglio.PremiBenefitNaturaAltro, 2));
                                    ordinaria.AggiuntiTesto(16, 49, formattavalore(dettaglio.PremiBenefitFormePensAP, 2));
                                    ordinaria.AggiuntiTesto(36, 49, formattavalore(dettaglio.PremiBenefitCtrAssistAP, 2));
                                    // Fiscal code of extraordinary operations, raw, followed by
                                    // two flags that have no second argument.
                                    ordinaria.AggiuntiTesto(16, 52, dettaglio.OperazioniStraordinarieCodiceFiscale);
                                    ordinaria.AggiuntiTesto(48, 52, formattavalore(dettaglio.OperazioniStraordinarieVedereIstruzioni));
                                    ordinaria.AggiuntiTesto(58, 52, formattavalore(dettaglio.OperazioniStraordinarieNonContinuativo));

                                    // Family rows run spouse on 55, first child on 56 and the
                                    // first other member on 57. Six more members follow on rows 58
                                    // to 63 from the loop below, and the large-family percentage
                                    // goes on 64.
                                    ordinaria.AggiuntiTesto(18, 55, formattavalore(dettaglio.FamiliariswConiuge));
                                    ordinaria.AggiuntiTesto(33, 55, dettaglio.FamiliariConiugeCodiceFiscale);
                                    ordinaria.AggiuntiTesto(54, 55, formattavalore(dettaglio.FamiliariConiugeMesiCarico, 2));

                                    ordinaria.AggiuntiTesto(18, 56, formattavalore(dettaglio.FamiliariswPrimoFiglio));
                                    ordinaria.AggiuntiTesto(27, 56, formattavalore(dettaglio.FamiliariswPrimoFiglioDisabile));
                                    ordinaria.AggiuntiTesto(33, 56, dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                    ordinaria.AggiuntiTesto(54, 56, formattavalore(dettaglio.FamiliariPrimoFiglioMesiCarico, 2));
                                    ordinaria.AggiuntiTesto(59, 56, formattavalore(dettaglio.FamiliariPrimoFiglioswMinore3anni, 2));
                                    ordinaria.AggiuntiTesto(63, 56, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetrazione, 3));
                                    ordinaria.AggiuntiTesto(69, 56, formattavalore(dettaglio.FamiliariPrimoFiglioPercDetraAlternativa));

                                    ordinaria.AggiuntiTesto(18, 57, formattavalore(dettaglio.FamiliariAltroswFiglio));
                                    ordinaria.AggiuntiTesto(22, 57, formattavalore(dettaglio.FamiliariAltroswAltroFamiliare));
                                    ordinaria.AggiuntiTesto(27, 57, formattavalore(dettaglio.FamiliariAltroswDisabile));
                                    ordinaria.AggiuntiTesto(33, 57, dettaglio.FamiliariAltroCodiceFiscale);
                                    ordinaria.AggiuntiTesto(54, 57, formattavalore(dettaglio.FamiliariAltroMesiCarico, 2));
                                    ordinaria.AggiuntiTesto(59, 57, formattavalore(dettaglio.FamiliariAltroswMinore3Anni, 2));
                                    ordinaria.AggiuntiTesto(63, 57, formattavalore(dettaglio.FamiliariAltroPercDetrazione, 3));
                                    ordinaria.AggiuntiTesto(69, 57, formattavalore(dettaglio.FamiliariAltroPercDetraAlternativa));

                                    // Reads the numbered family members 4 to 9 by reflection. Each
                                    // pass builds names such as FamiliariAltroCodiceFiscale4 and
                                    // writes them on row 57 + i − 3, so i = 4 lands on row 58 and
                                    // i = 9 on row 63. Renaming or removing one of these
                                    // properties is not caught at compile time: GetProperty then
                                    // returns null and calling GetValue on it throws at run time.
                                    for (int i = 4; i < 10; i++)
                                    {
                                        // The `as` casts turn a value of a different type into
                                        // null instead of throwing, and that null is what reaches
                                        // formattavalore. Each column reuses the x position of the
                                        // first other member on row 57.
                                        ordinaria.AggiuntiTesto(18, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(dettaglio) as bool?));
                                        ordinaria.AggiuntiTesto(22, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(dettaglio) as bool?));
                                        ordinaria.AggiuntiTesto(27, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(dettaglio) as bool?));
                                        // The fiscal code is read with `as string` and passed raw,
                                        // as for the member on row 57.
                                        ordinaria.AggiuntiTesto(33, 57 + i - 3, dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(dettaglio) as string);
                                        // MesiCarico and swMinore3Anni are read as int? with 2,
                                        // PercDetrazione as decimal? with 3, and
                                        // PercDetraAlternativa as bool? with no second argument.
                                        ordinaria.AggiuntiTesto(54, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(dettaglio) as int?, 2));
                                        ordinaria.AggiuntiTesto(59, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(dettaglio) as int?, 2));
                                        ordinaria.AggiuntiTesto(63, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(dettaglio) as decimal?, 3));
                                        ordinaria.AggiuntiTesto(69, 57 + i - 3, formattavalore(dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(dettaglio) as bool?));
                                    }

                                    // Written after the loop on row 64, just below the last loop
                                    // row 63.
                                    ordinaria.AggiuntiTesto(49, 64, formattavalore(dettaglio.FamiiliariPercentualeFamiglieNumerose, 3));

                                    ordinaria.NuovaPagina();
                                    //pagina5
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page 5 has two blocks: reimbursements on rows 7 to 15, then
                                    // three particular-type code and amount pairs on row 18.
                                    ordinaria.AggiuntiTesto(17, 7, formattavalore(dettaglio.RimborsiBeniAnno, 4));
                                    ordinaria.AggiuntiTesto(29, 7, formattavalore(dettaglio.RimborsiBeniCodiceDetraibile, 2));
                                    ordinaria.AggiuntiTesto(38, 7, formattavalore(dettaglio.RimborsiBeniCodiceDeducibile, 2));
                                    ordinaria.AggiuntiTesto(44, 7, formattavalore(dettaglio.RimborsiBeniImporto, 8));
                                    ordinaria.AggiuntiTesto(17, 9, dettaglio.RimborsiBeniCodiceFiscale);
                                    ordinaria.AggiuntiTesto(45, 9, formattavalore(dettaglio.RimborsiBeniswDipendente));
                                    ordinaria.AggiuntiTesto(17, 11, dettaglio.RimborsiBeniCodiceFiscaleAltro);
                                    ordinaria.AggiuntiTesto(17, 13, formattavalore(dettaglio.RimborsiBeniAnnoAltro, 4));
                                    ordinaria.AggiuntiTesto(29, 13, formattavalore(dettaglio.RimborsiBeniCodiceDetraibileAltro, 2));
                                    ordinaria.AggiuntiTesto(37, 13, formattavalore(dettaglio.RimborsiBeniCodiceDeducibileAltro, 2));
                                    ordinaria.AggiuntiTesto(44, 13, formattavalore(dettaglio.RimborsiBeniImportoAltro, 8));
                                    ordinaria.AggiuntiTesto(17, 15, dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                                    ordinaria.AggiuntiTesto(45, 15, formattavalore(dettaglio.RimborsiBeniswDipendenteAltro));

                                    // Codes pass 2 and amounts pass 8, in three pairs across row
                                    // 18.
                                    ordinaria.AggiuntiTesto(16, 18, formattavalore(dettaglio.ParticolariTipologieCodice, 2));
                                    ordinaria.AggiuntiTesto(23, 18, formattavalore(dettaglio.ParticolariTipologieImporto, 8));
                                    ordinaria.AggiuntiTesto(32, 18, formattavalore(dettaglio.ParticolariTipologieCodice2, 2));
                                    ordinaria.AggiuntiTesto(38, 18, formattavalore(dettaglio.ParticolariTipologieImporto2, 8));
                                    ordinaria.AggiuntiTesto(49, 18, formattavalore(dettaglio.ParticolariTipologieCodice3, 2));
                                    ordinaria.AggiuntiTesto(53, 18, formattavalore(dettaglio.ParticolariTipologieImporto3, 8));

                                    ordinaria.NuovaPagina();
                                    //pagina6
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());

                                    // Page 6 opens with the social-security block. The
                                    // registration number is passed raw at column 16, and the two
                                    // amounts and the contributions pass 10.
                                    ordinaria.AggiuntiTesto(16, 7, dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                    ordinaria.AggiuntiTesto(29, 7, formattavalore(dettaglio.DatiPrevidenzialiswINPS));
                                    ordinaria.AggiuntiTesto(34, 7, formattavalore(dettaglio.DatiPrevidenzialiswAltroEnte));
                                    ordinaria.AggiuntiTesto(38, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibilePrevidenziale, 10));
                                    ordinaria.AggiuntiTesto(50, 7, formattavalore(dettaglio.DatiPrevidenzialiImponibileIVS, 10));
                                    ordinaria.AggiuntiTesto(60, 7, formattavalore(dettaglio.DatiPrevidenzialiContributiTrattenuti, 10));

                                    // Month boxes sit on row 10 from column 19 on, at most two
                                    // columns apart. Some calls add three more arguments: a first
                                    // value of 2, 1, -1 or -2, then 0 and false. The other calls
                                    // use the shorter form.
                                    ordinaria.AggiuntiTesto(16, 10, formattavalore(dettaglio.DatiPrevidenzialiswTuttiMesiEMENS), 2, 0, false);
                                    ordinaria.AggiuntiTesto(19, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens01), 1, 0, false);
                                    ordinaria.AggiuntiTesto(21, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens02));
                                    ordinaria.AggiuntiTesto(23, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens03), -1, 0, false);
                                    ordinaria.AggiuntiTesto(25, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens04), -2, 0, false);
                                    ordinaria.AggiuntiTesto(26, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens05), 2, 0, false);
                                    ordinaria.AggiuntiTesto(26, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens06));
                                    ordinaria.AggiuntiTesto(28, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens07));
                                    ordinaria.AggiuntiTesto(30, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens08));
                                    ordinaria.AggiuntiTesto(32, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens09), -2, 0, false);
                                    ordinaria.AggiuntiTesto(34, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens10), 2, 0, false);
                                    ordinaria.AggiuntiTesto(35, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens11));
                                    ordinaria.AggiuntiTesto(37, 10, formattavalore(dettaglio.DatiPrevidenzialiswUniemens12));

                                    ordinaria.AggiuntiTesto(16, 14, dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                    ordinaria.AggiuntiTesto(34, 14, dettaglio.INPDAPCodiceIdentificativo);
                                    ordinaria.AggiuntiTesto(45, 14, formattavalore(dettaglio.NoiPaDichiarante));
                                    ordinaria.AggiuntiTesto(44, 14, dettaglio.INPDAPCodiceIdentificativoMEF);
                                    ordinaria.AggiuntiTesto(50, 14, formattavalore(dettaglio.INPDAPCassaPensionistica, 1));
                                    ordinaria.AggiuntiTesto(51, 14, formattavalore(dettaglio.INPDAPCassaPrevidenziale, 4));
                                    ordinaria.AggiuntiTesto(57, 14, formattavalore(dettaglio.INPDAPCassaCredito, 1));
                                    ordinaria.AggiuntiTesto(59, 14, formattavalore(dettaglio.INPDAPCassaENPDEP, 1));
                                    ordinaria.AggiuntiTesto(61, 14, formattavalore(dettaglio.INPDAPCassaENAM, 1));
                                    ordinaria.AggiuntiTesto(66, 14, formattavalore(dettaglio.INPDAPAnnoRiferimento, 4));

                                    // Rows 17 to 26 list public-sector amounts five per row at
                                    // columns 16, 27, 38, 50 and 60, each passing 10. Row 26 has
                                    // four.
                                    ordinaria.AggiuntiTesto(16, 17, formattavalore(dettaglio.INPDAPImponibilePensionistico, 10));
                                    ordinaria.AggiuntiTesto(27, 17, formattavalore(dettaglio.INPDAPContributiPensionistici, 10));
                                    ordinaria.AggiuntiTesto(38, 17, formattavalore(dettaglio.INPDAPContributiPensionisticiTrattenuti, 10));
                                    ordinaria.AggiuntiTesto(50, 17, formattavalore(dettaglio.INPDAPImponibiliiTFS, 10));
                                    ordinaria.AggiuntiTesto(60, 17, formattavalore(dettaglio.INPDAPContributiTFS, 10));

                                    ordinaria.AggiuntiTesto(16, 20, formattavalore(dettaglio.INPDAPContributiTFSTrattenuti, 10));
                                    ordinaria.AggiuntiTesto(27, 20, formattavalore(dettaglio.INPDAPImponibileTFR, 10));
                                    ordinaria.AggiuntiTesto(38, 20, formattavalore(dettaglio.INPDAPContributiTFR, 10));
                                    ordinaria.AggiuntiTesto(50, 20, formattavalore(dettaglio.INPDAPImponibileTFRUltElem, 10));
                                    ordinaria.AggiuntiTesto(60, 20, formattavalore(dettaglio.INPDAPContributiTFRUltElem, 10));

                                    ordinaria.AggiuntiTesto(16, 23, formattavalore(dettaglio.INPDAPImponibileCassaCredito, 10));
                                    ordinaria.AggiuntiTesto(27, 23, formattavalore(dettaglio.INPDAPContributiCassaCredito, 10));
                                    ordinaria.AggiuntiTesto(38, 23, formattavalore(dettaglio.INPDAPContributiCassaCreditoTrattenuti, 10));
                                    ordinaria.AggiuntiTesto(50, 23, formattavalore(dettaglio.INPDAPImponibileENPDEP, 10));
                                    ordinaria.AggiuntiTesto(60, 23, formattavalore(dettaglio.INPDAPContributiENPDEP, 10));

                                    ordinaria.AggiuntiTesto(16, 26, formattavalore(dettaglio.INPDAPContributiENPDEPTrattenuti, 10));
                                    ordinaria.AggiuntiTesto(27, 26, formattavalore(dettaglio.INPDAPImponibileENAM, 10));
                                    ordinaria.AggiuntiTesto(38, 26, formattavalore(dettaglio.INPDAPContributiENAM, 10));
                                    ordinaria.AggiuntiTesto(50, 26, formattavalore(dettaglio.INPDAPContributiENAMTrattenuti, 10));

                                    // A second set of month boxes on row 29 uses the same pattern
                                    // of extra arguments as row 10, followed by a raw fiscal code
                                    // at column 44.
                                    ordinaria.AggiuntiTesto(16, 29, formattavalore(dettaglio.INPDAPUniemensTutti), 2, 0, false);
                                    ordinaria.AggiuntiTesto(19, 29, formattavalore(dettaglio.INPDAPUniemens01), 1, 0, false);
                                    ordinaria.AggiuntiTesto(21, 29, formattavalore(dettaglio.INPDAPUniemens02));
                                    ordinaria.AggiuntiTesto(23, 29, formattavalore(dettaglio.INPDAPUniemens03), -1, 0, false);
                                    ordinaria.AggiuntiTesto(25, 29, formattavalore(dettaglio.INPDAPUniemens04), -2, 0, false);
                                    ordinaria.AggiuntiTesto(26, 29, formattavalore(dettaglio.INPDAPUniemens05), 2, 0, false);
                                    ordinaria.AggiuntiTesto(28, 29, formattavalore(dettaglio.INPDAPUniemens06));
                                    ordinaria.AggiuntiTesto(30, 29, formattavalore(dettaglio.INPDAPUniemens07));
                                    ordinaria.AggiuntiTesto(32, 29, formattavalore(dettaglio.INPDAPUniemens08));
                                    ordinaria.AggiuntiTesto(34, 29, formattavalore(dettaglio.INPDAPUniemens09), -2, 0, false);
                                    ordinaria.AggiuntiTesto(35, 29, formattavalore(dettaglio.INPDAPUniemens10), 2, 0, false);
                                    ordinaria.AggiuntiTesto(37, 29, formattavalore(dettaglio.INPDAPUniemens11));
                                    ordinaria.AggiuntiTesto(39, 29, formattavalore(dettaglio.INPDAPUniemens12));
                                    ordinaria.AggiuntiTesto(44, 29, dettaglio.INPDAPCodiceFiscaleSoggetto);

                                    // Report-period months on row 32 repeat that pattern of extra
                                    // arguments from column 16, with a raw fiscal code at 44.
                                    ordinaria.AggiuntiTesto(16, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia01), 1, 0, false);
                                    ordinaria.AggiuntiTesto(18, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia02));
                                    ordinaria.AggiuntiTesto(20, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia03), -1, 0, false);
                                    ordinaria.AggiuntiTesto(22, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia04), -2, 0, false);
                                    ordinaria.AggiuntiTesto(23, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia05), 2, 0, false);
                                    ordinaria.AggiuntiTesto(25, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia06));
                                    ordinaria.AggiuntiTesto(27, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia07));
                                    ordinaria.AggiuntiTesto(29, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia08));
                                    ordinaria.AggiuntiTesto(31, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia09), -2, 0, false);
                                    ordinaria.AggiuntiTesto(32, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia10), 2, 0, false);
                                    ordinaria.AggiuntiTesto(34, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia11));
                                    ordinaria.AggiuntiTesto(36, 32, formattavalore(dettaglio.INPDAPPeriodoDenuncia12));
                                    ordinaria.AggiuntiTesto(44, 32, dettaglio.INPDAPCodiceFiscaleConguaglio);

                                    ordinaria.AggiuntiTesto(17, 35, formattavalore(dettaglio.INPDAPImponibileConguaglio, 8));
                                    // CodiceFiscalePerDenuncia is passed raw before the month
                                    // boxes of row 35.
                                    ordinaria.AggiuntiTesto(27, 35, dettaglio.CodiceFiscalePerDenuncia);
                                    ordinaria.AggiuntiTesto(41, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 1, 0, false);
                                    ordinaria.AggiuntiTesto(43, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                                    ordinaria.AggiuntiTesto(45, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), -1, 0, false);
                                    ordinaria.AggiuntiTesto(46, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), -2, 0, false);
                                    ordinaria.AggiuntiTesto(48, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 2, 0, false);
                                    ordinaria.AggiuntiTesto(50, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                                    ordinaria.AggiuntiTesto(52, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                                    ordinaria.AggiuntiTesto(54, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                                    ordinaria.AggiuntiTesto(56, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), -2, 0, false);
                                    ordinaria.AggiuntiTesto(57, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01), 2, 0, false);
                                    ordinaria.AggiuntiTesto(59, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));
                                    ordinaria.AggiuntiTesto(61, 35, formattavalore(dettaglio.PeriodiRetributiviDenuncia01));

                                    // Collaborator contributions: four amounts passing 10 on row
                                    // 38, then their month boxes on row 41.
                                    ordinaria.AggiuntiTesto(16, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriCompensi, 10));
                                    ordinaria.AggiuntiTesto(30, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiDovuti, 10));
                                    ordinaria.AggiuntiTesto(45, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiTratten, 10));
                                    ordinaria.AggiuntiTesto(57, 38, formattavalore(dettaglio.DatiPrevidCollaboratoriContributiVersati, 10));

                                    ordinaria.AggiuntiTesto(16, 41, formattavalore(dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens), 2, 0, false);
                                    ordinaria.AggiuntiTesto(19, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab01), 1, 0, false);
                                    ordinaria.AggiuntiTesto(21, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab02), -1, 0, false);
                                    ordinaria.AggiuntiTesto(22, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab03), -1, 0, false);
                                    ordinaria.AggiuntiTesto(24, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab04), -2, 0, false);
                                    ordinaria.AggiuntiTesto(26, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab05), 2, 0, false);
                                    ordinaria.AggiuntiTesto(28, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab06));
                                    ordinaria.AggiuntiTesto(29, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab07));
                                    ordinaria.AggiuntiTesto(31, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab08));
                                    ordinaria.AggiuntiTesto(33, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab09), -2, 0, false);
                                    ordinaria.AggiuntiTesto(35, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab10), 2, 0, false);
                                    ordinaria.AggiuntiTesto(37, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab11));
                                    ordinaria.AggiuntiTesto(38, 41, formattavalore(dettaglio.DatiPrevidenzialiswMesiCollab12));

                                    ordinaria.AggiuntiTesto(42, 41, dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                    ordinaria.AggiuntiTesto(48, 41, dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);

                                    // The other-entity block spans rows 48 to 52. Fiscal code,
                                    // name, company code and category are raw values, and the
                                    // amounts pass 8.
                                    ordinaria.AggiuntiTesto(16, 48, dettaglio.AltriEntiCodiceFiscale);
                                    ordinaria.AggiuntiTesto(31, 48, dettaglio.AltriEntiDenominazione);
                                    ordinaria.AggiuntiTesto(17, 50, dettaglio.AltriEntiCodiceAzienda);
                                    ordinaria.AggiuntiTesto(29, 50, dettaglio.AltriEntiCategoria);
                                    ordinaria.AggiuntiTesto(37, 50, formattavalore(dettaglio.AltriEntiImponibile, 8));
                                    ordinaria.AggiuntiTesto(49, 50, formattavalore(dettaglio.AltriEntiContributiDovuti, 8));
                                    ordinaria.AggiuntiTesto(17, 52, formattavalore(dettaglio.AltriEntiContributiTrattenuti, 8));
                                    ordinaria.AggiuntiTesto(29, 52, formattavalore(dettaglio.AltriEntiContributiVersati, 8));
                                    ordinaria.AggiuntiTesto(43, 52, formattavalore(dettaglio.AltriEntiswAltriContributi));
                                    ordinaria.AggiuntiTesto(48, 52, formattavalore(dettaglio.AltriEntiImportoAltriContributi, 8));

                                    // INAILQualifica is passed raw at column 17. The PAT value at
                                    // column 18 goes through scrivalternato with 11 instead of
                                    // formattavalore.
                                    ordinaria.AggiuntiTesto(17, 56, dettaglio.INAILQualifica);
                                    ordinaria.AggiuntiTesto(18, 56, scrivalternato(dettaglio.INAILPAT, 11));
                                    // Only the day and month of the INAIL start and end dates are
                                    // printed, each as two digits via "00", so 7 becomes "07". The
                                    // year is not written, and a null date leaves both of its
                                    // boxes empty.
                                    if (dettaglio.INAILDataInizio != null)
                                    {
                                        ordinaria.AggiuntiTesto(42, 56, dettaglio.INAILDataInizio.Value.Day.ToString("00"));
                                        ordinaria.AggiuntiTesto(45, 56, dettaglio.INAILDataInizio.Value.Month.ToString("00"));
                                    }
                                    if (dettaglio.INAILDataIFine != null)
                                    {
                                        ordinaria.AggiuntiTesto(51, 56, dettaglio.INAILDataIFine.Value.Day.ToString("00"));
                                        ordinaria.AggiuntiTesto(54, 56, dettaglio.INAILDataIFine.Value.Month.ToString("00"));
                                    }
                                    ordinaria.AggiuntiTesto(61, 56, dettaglio.INAILCodiceComune);
                                    ordinaria.AggiuntiTesto(69, 56, formattavalore(dettaglio.INAILPersonaleViaggiante));

                                    ordinaria.NuovaPagina();
                                    //pagina7
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page 7 carries the TFR section. Most amounts here pass 10
                                    // and the rows start at column 15.
                                    ordinaria.AggiuntiTesto(15, 8, formattavalore(dettaglio.TFRSommeAnno, 10));
                                    ordinaria.AggiuntiTesto(26, 8, formattavalore(dettaglio.TFRAccontiAnno, 10));
                                    ordinaria.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDetrazioniAnno, 10));
                                    ordinaria.AggiuntiTesto(48, 8, formattavalore(dettaglio.TFRRitenuteAnno, 10));
                                    ordinaria.AggiuntiTesto(59, 8, formattavalore(dettaglio.TFRRitenuteSospeseAnno, 10));

                                    ordinaria.AggiuntiTesto(15, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedenti, 10));
                                    ordinaria.AggiuntiTesto(26, 10, formattavalore(dettaglio.TFRRitenuteAnniPrecedentiSospese, 10));
                                    ordinaria.AggiuntiTesto(37, 10, formattavalore(dettaglio.TFRQuoteSpettanti2122, 10));
                                    ordinaria.AggiuntiTesto(48, 10, formattavalore(dettaglio.TFRAccantonamentoAl2000, 10));
                                    ordinaria.AggiuntiTesto(59, 10, formattavalore(dettaglio.TFRAccantonamentoDal2001, 10));

                                    ordinaria.AggiuntiTesto(15, 12, formattavalore(dettaglio.TFRVersatoAlFondoAl2000, 10));
                                    ordinaria.AggiuntiTesto(26, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2001, 10));
                                    ordinaria.AggiuntiTesto(37, 12, formattavalore(dettaglio.TFRVersatoAlFondoDal2007, 10));

                                    // TFR dates go through formattavalore with no second argument,
                                    // unlike the ToString dates on page 1.
                                    ordinaria.AggiuntiTesto(17, 16, formattavalore(dettaglio.TFRDataInizioRapportoLavoro));
                                    ordinaria.AggiuntiTesto(27, 16, formattavalore(dettaglio.TFRDataCessazioneRapportoLavoro));
                                    ordinaria.AggiuntiTesto(37, 16, formattavalore(dettaglio.TFRQuotaEccedente, 10));
                                    ordinaria.AggiuntiTesto(50, 16, formattavalore(dettaglio.TFRGiorniSospensione, 3));
                                    // This flag, like the months fields on rows 20 and 29, adds
                                    // the extra arguments 4, 0, false.
                                    ordinaria.AggiuntiTesto(54, 16, formattavalore(dettaglio.TFRswTempoDeterminato), 4, 0, false);
                                    ordinaria.AggiuntiTesto(58, 16, dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);

                                    ordinaria.AggiuntiTesto(16, 20, formattavalore(dettaglio.TFRAnniCommisurazione, 2));
                                    ordinaria.AggiuntiTesto(19, 20, formattavalore(dettaglio.TFRMesiCommisurazione, 2), 4, 0, false);
                                    ordinaria.AggiuntiTesto(23, 20, formattavalore(dettaglio.TFRAnnoConvenzionale, 2));
                                    ordinaria.AggiuntiTesto(25, 20, formattavalore(dettaglio.TFRMesiConvenzionale, 2), 4, 0, false);
                                    ordinaria.AggiuntiTesto(29, 20, formattavalore(dettaglio.TFRAnniPartTime, 2));
                                    ordinaria.AggiuntiTesto(32, 20, formattavalore(dettaglio.TFRMesiPartTime, 2));
                                    ordinaria.AggiuntiTesto(34, 20, formattavalore(dettaglio.TFRPercentualePartTime, 6));
                                    ordinaria.AggiuntiTesto(40, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteErogata, 10));
                                    ordinaria.AggiuntiTesto(52, 20, dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                                    ordinaria.AggiuntiTesto(55, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteRata, 2));
                                    ordinaria.AggiuntiTesto(57, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteTipoRata, 2), 4, 0, false);
                                    ordinaria.AggiuntiTesto(60, 20, formattavalore(dettaglio.TFRIndennitaEquipollenteAnniPrecedenti, 10));

                                    // Rows 24 to 36 mix raw title codes with amounts passing 10
                                    // and years passing 4.
                                    ordinaria.AggiuntiTesto(17, 24, formattavalore(dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(21, 24, formattavalore(dettaglio.TFRAltreIndennitaErogate, 10));
                                    ordinaria.AggiuntiTesto(33, 24, dettaglio.TFRAltreIndennitaErogateTitolo);
                                    ordinaria.AggiuntiTesto(37, 24, formattavalore(dettaglio.TFRAltreIndennitaErogateAnniPrecedenti, 10));
                                    ordinaria.AggiuntiTesto(43, 24, formattavalore(dettaglio.TFRAltreIndennitaAnnoUltimaErogazione, 10));
                                    ordinaria.AggiuntiTesto(54, 24, formattavalore(dettaglio.TFRAltreIndennitaCodFiscaleSostituto, 2));

                                    ordinaria.AggiuntiTesto(16, 29, formattavalore(dettaglio.TFR2000IndEquipAnniCommisurazione, 2));
                                    ordinaria.AggiuntiTesto(19, 29, formattavalore(dettaglio.TFR2000IndEquipMesiCommisurazione, 2), 4, 0, false);
                                    ordinaria.AggiuntiTesto(23, 29, formattavalore(dettaglio.TFR2000IndEquipAnniConvenzionali, 2));
                                    ordinaria.AggiuntiTesto(26, 29, formattavalore(dettaglio.TFR2000IndEquipMesiConvenzionali, 2), 4, 0, false);
                                    ordinaria.AggiuntiTesto(30, 29, formattavalore(dettaglio.TFR2000IndEquipAnniPartTime, 2));
                                    ordinaria.AggiuntiTesto(32, 29, formattavalore(dettaglio.TFR2000IndEquipMesiiPartTime, 2));
                                    ordinaria.AggiuntiTesto(35, 29, formattavalore(dettaglio.TFR2000IndEquipPercentualePartTime, 6));
                                    ordinaria.AggiuntiTesto(41, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareMaturato, 10));
                                    ordinaria.AggiuntiTesto(52, 29, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogato, 10));
                                    ordinaria.AggiuntiTesto(63, 29, dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                                    ordinaria.AggiuntiTesto(65, 29, formattavalore(dettaglio.TFR2000IndEquipRata, 2));
                                    ordinaria.AggiuntiTesto(67, 29, formattavalore(dettaglio.TFR2000IndEquipTipoRata, 2));

                                    ordinaria.AggiuntiTesto(17, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec, 10));
                                    ordinaria.AggiuntiTesto(30, 32, formattavalore(dettaglio.TFR2000IndEquipAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(37, 32, formattavalore(dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo, 10));
                                    ordinaria.AggiuntiTesto(42, 32, formattavalore(dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo, 10));
                                    ordinaria.AggiuntiTesto(53, 32, formattavalore(dettaglio.TFR2000IndEquipRiduzioniFondo, 10));

                                    ordinaria.AggiuntiTesto(16, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontareErogato, 10));
                                    ordinaria.AggiuntiTesto(28, 36, dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                                    ordinaria.AggiuntiTesto(30, 36, formattavalore(dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec, 10));
                                    ordinaria.AggiuntiTesto(42, 36, formattavalore(dettaglio.TFR2000AltreIndenAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(49, 36, formattavalore(dettaglio.TFR2000AltreIndenCodFiscSostituto, 10));

                                    // Two flags with no second argument, then the employer fiscal
                                    // code on the same row.
                                    ordinaria.AggiuntiTesto(17, 40, formattavalore(dettaglio.TFR2001DatoreLavoro));
                                    ordinaria.AggiuntiTesto(23, 40, formattavalore(dettaglio.TFR2001FondoTesoreria));
                                    // PadLeft(16) right-aligns the fiscal code in 16 characters:
                                    // an 11-character code gets 5 leading spaces and a
                                    // 16-character code gets none. The null check is needed
                                    // because PadLeft on null throws.
                                    if (dettaglio.TFR2001CFDatoreLavoro != null) ordinaria.AggiuntiTesto(32, 40, dettaglio.TFR2001CFDatoreLavoro.PadLeft(16));

                                    ordinaria.AggiuntiTesto(17, 43, formattavalore(dettaglio.TFR2001IndEquipAnniCommisurazione, 2));
                                    ordinaria.AggiuntiTesto(19, 43, formattavalore(dettaglio.TFR2001IndEquipMesiCommisurazione, 2));
                                    ordinaria.AggiuntiTesto(26, 43, formattavalore(dettaglio.TFR2001IndEquipAnniConvenzionali, 2));
                                    ordinaria.AggiuntiTesto(29, 43, formattavalore(dettaglio.TFR2001IndEquipMesiiConvenzionali, 2));
                                    ordinaria.AggiuntiTesto(36, 43, formattavalore(dettaglio.TFR2001IndEquipAnniPartTime, 2));
                                    ordinaria.AggiuntiTesto(39, 43, formattavalore(dettaglio.TFR2001IndEquipMesiPartTime, 2));
                                    ordinaria.AggiuntiTesto(42, 43, formattavalore(dettaglio.TFR2001IndEquipPercentualePartTime, 5));
                                    ordinaria.AggiuntiTesto(52, 43, formattavalore(dettaglio.TFR2001IndEquipImportoMaturato, 8));
                                    ordinaria.AggiuntiTesto(62, 43, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogato, 8));

                                    // Title codes are raw, and the instalment fields pass 1.
                                    ordinaria.AggiuntiTesto(17, 46, dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                                    ordinaria.AggiuntiTesto(20, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogRata, 1));
                                    ordinaria.AggiuntiTesto(22, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareErogTipoRata, 1));
                                    ordinaria.AggiuntiTesto(29, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec, 8));
                                    ordinaria.AggiuntiTesto(52, 46, formattavalore(dettaglio.TFR2001IndEquipAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(62, 46, formattavalore(dettaglio.TFR2001IndEquipAmmontareDestinatoFondo, 8));

                                    ordinaria.AggiuntiTesto(17, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontareErogato, 8));
                                    ordinaria.AggiuntiTesto(28, 50, dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                                    ordinaria.AggiuntiTesto(32, 50, formattavalore(dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec, 8));
                                    ordinaria.AggiuntiTesto(42, 50, formattavalore(dettaglio.TFR2001AltreIndenAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(53, 50, dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);

                                    // Lump-sum block on rows 55, 57, 62 and 66. Titles and the
                                    // substitute fiscal code are raw, and amounts pass 8.
                                    ordinaria.AggiuntiTesto(17, 55, formattavalore(dettaglio.FormaCapitaleNaturaIscritto, 1));
                                    ordinaria.AggiuntiTesto(25, 55, formattavalore(dettaglio.FormaCapitaleAnniContribuzione, 1));
                                    ordinaria.AggiuntiTesto(27, 55, formattavalore(dettaglio.FormaCapitaleMesiContribuzione, 1));
                                    ordinaria.AggiuntiTesto(39, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogato, 8));
                                    ordinaria.AggiuntiTesto(52, 55, dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                                    ordinaria.AggiuntiTesto(62, 55, formattavalore(dettaglio.FormaCapitaleAmmontareErogatoAnniPrec, 8));

                                    ordinaria.AggiuntiTesto(16, 57, formattavalore(dettaglio.FormaCapitaleAnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(26, 57, dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                                    ordinaria.AggiuntiTesto(52, 57, formattavalore(dettaglio.FormaCapitaleCasella478, 1));
                                    ordinaria.AggiuntiTesto(62, 57, formattavalore(dettaglio.FormaCapitaleTFRDestinatoFondo, 8));

                                    // The 2001 lump-sum row ends with a flag at column 68 that has
                                    // no second argument.
                                    ordinaria.AggiuntiTesto(16, 62, formattavalore(dettaglio.FormaCapitale2001AnniContribuzione, 2));
                                    ordinaria.AggiuntiTesto(19, 62, formattavalore(dettaglio.FormaCapitale2001MesiContribuzione, 2));
                                    ordinaria.AggiuntiTesto(26, 62, formattavalore(dettaglio.FormaCapitale2001AmmontareErogato, 8));
                                    ordinaria.AggiuntiTesto(36, 62, dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                                    ordinaria.AggiuntiTesto(41, 62, formattavalore(dettaglio.FormaCapitale2001AmmontErogatoAnniPrec, 8));
                                    ordinaria.AggiuntiTesto(51, 62, formattavalore(dettaglio.FormaCapitale2001AnnoUltimaErogazione, 4));
                                    ordinaria.AggiuntiTesto(58, 62, formattavalore(dettaglio.FormaCapitale2001RedditiGiaAssoggettati, 8));
                                    ordinaria.AggiuntiTesto(68, 62, formattavalore(dettaglio.FormaCapitale2001VecchiIscritti));

                                    ordinaria.AggiuntiTesto(18, 66, formattavalore(dettaglio.FormaCapitaleRetribuzioneBiennio, 8));
                                    ordinaria.AggiuntiTesto(28, 66, formattavalore(dettaglio.FormaCapitaleAliquota, 5));
                                    ordinaria.AggiuntiTesto(50, 66, formattavalore(dettaglio.TFRRapportiCessatiErogazione, 8));
                                    ordinaria.AggiuntiTesto(61, 66, formattavalore(dettaglio.TFRRapportiCessatiTotaleImponibile, 8));

                                    ordinaria.NuovaPagina();
                                    //pagina 8
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Page 8 holds the TFR summary on rows 8 to 17, then the
                                    // fiscal codes of the deceased employee and of the entitled
                                    // person on row 21, and one substitute-tax amount on row 24.
                                    ordinaria.AggiuntiTesto(18, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRedditoRiferimento, 8));
                                    ordinaria.AggiuntiTesto(35, 8, formattavalore(dettaglio.TFRDatiRiepilogativiVedereIstruzioni));
                                    ordinaria.AggiuntiTesto(37, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota1, 5));
                                    ordinaria.AggiuntiTesto(43, 8, dettaglio.TFRDatiRiepilogativiClausola1);
                                    ordinaria.AggiuntiTesto(45, 8, formattavalore(dettaglio.TFRDatiRiepilogativiAliquota2, 5));
                                    ordinaria.AggiuntiTesto(51, 8, dettaglio.TFRDatiRiepilogativiClausola2);
                                    ordinaria.AggiuntiTesto(60, 8, formattavalore(dettaglio.TFRDatiRiepilogativiRiduzioni, 8));

                                    ordinaria.AggiuntiTesto(18, 11, formattavalore(dettaglio.TFRDatiRiepilogativiTotaleImponibile, 8));
                                    ordinaria.AggiuntiTesto(28, 11, formattavalore(dettaglio.TFRDatiRiepilogativiImpostaComplessiva, 8));
                                    ordinaria.AggiuntiTesto(39, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioniImposta, 8));
                                    ordinaria.AggiuntiTesto(50, 11, formattavalore(dettaglio.TFRDatiRiepilogativiDetrazioni200308, 8));
                                    ordinaria.AggiuntiTesto(61, 11, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec, 8));

                                    ordinaria.AggiuntiTesto(18, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese, 8));
                                    ordinaria.AggiuntiTesto(28, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenute, 8));
                                    ordinaria.AggiuntiTesto(39, 14, formattavalore(dettaglio.TFRDatiRiepilogativiRitenuteSospese, 8));
                                    ordinaria.AggiuntiTesto(50, 14, formattavalore(dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria, 8));
                                    ordinaria.AggiuntiTesto(61, 14, formattavalore(dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec, 8));

                                    ordinaria.AggiuntiTesto(18, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensaz332003, 8));
                                    ordinaria.AggiuntiTesto(28, 17, formattavalore(dettaglio.TFRDatiRiepilogativiCompensazPost2007, 8));
                                    ordinaria.AggiuntiTesto(39, 17, formattavalore(dettaglio.TFRDatiRiepilogativiRivalAssoggettate, 8));
                                    ordinaria.AggiuntiTesto(49, 17, formattavalore(dettaglio.DetassazioneTFSCodDetr, 1));
                                    ordinaria.AggiuntiTesto(50, 17, formattavalore(dettaglio.DetassazioneTFSAnno, 8));
                                    ordinaria.AggiuntiTesto(61, 17, formattavalore(dettaglio.DetassazioneTFSTotale, 8));

                                    // Both fiscal codes are passed raw, and the entitled share
                                    // passes 8.
                                    ordinaria.AggiuntiTesto(17, 21, dettaglio.CodiceFiscaleDipendenteDeceduto);
                                    ordinaria.AggiuntiTesto(38, 21, dettaglio.CodiceFiscaleAventeDiritto);
                                    ordinaria.AggiuntiTesto(61, 21, formattavalore(dettaglio.QuotaSpettanteIndennitaErogate, 8));

                                    ordinaria.AggiuntiTesto(17, 24, formattavalore(dettaglio.ImpostaSostitutivaSaldo, 8));

                                    // Page 9 gets its header on every module. Annotation codes are
                                    // added only for rigo 1, as handled below.
                                    ordinaria.NuovaPagina();
                                    //pagina9
                                    ordinaria.AggiuntiTesto(16, 3, DatiDipendente.CodiceFiscale);
                                    ordinaria.AggiuntiTesto(70, 3, dettaglio.Rigo.ToString());
                                    // Annotations are printed only on the module of rigo 1, so
                                    // they appear once per testata and copy. Every other module
                                    // leaves page 9 with bridator header only.
                                    if (dettaglio.Rigo == 1)
                                    {
                                        // Fetched from the provider per testata at this point, so
                                        // a testata printed in three copies queries annotations
                                        // three times.
                                        ObservableCollection<Annotazioni770> ListaAnnotazioni = provider.GetAnnotazioni(progressivo.Id);
                                        // j is the 1-based position of the annotation in the list
                                        // and selects both its column and its row.
                                        int j = 1;
                                        int x = 0;
                                        // Only Codice is printed for each annotation. An empty
                                        // list leaves page 9 with just its header.
                                        foreach (Annotazioni770 annotazione in ListaAnnotazioni)
                                        {
                                            // Twenty fixed columns chosen by j % 20. Because j
                                            // starts at 1, case 0 is first reached at j = 20, so
                                            // row 6 begins at column 19 while rows 8 and 10 begin
                                            // at column 17.
                                            switch (j % 20)
                                            {
                                                case 0:
                                                    x = 17;
                                                    break;
                                                case 1:
                                                    x = 19;
                                                    break;
                                                case 2:
                                                    x = 22;
                                                    break;
                                                case 3:
                                                    x = 25;
                                                    break;
                                                case 4:
                                                    x = 27;
                                                    break;
                                                case 5:
                                                    x = 30;
                                                    break;
                                                case 6:
                                                    x = 33;
                                                    break;
                                                case 7:
                                                    x = 36;
                                                    break;
                                                case 8:
                                                    x = 38;
                                                    break;
                                                case 9:
                                                    x = 41;
                                                    break;
                                                case 10:
                                                    x = 43;
                                                    break;
                                                case 11:
                                                    x = 46;
                                                    break;
                                                case 12:
                                                    x = 49;
                                                    break;
                                                case 13:
                                                    x = 52;
                                                    break;
                                                case 14:
                                                    x = 55;
                                                    break;
                                                case 15:
                                                    x = 57;
                                                    break;
                                                case 16:
                                                    x = 60;
                                                    break;
                                                case 17:
                                                    x = 63;
                                                    break;
                                                case 18:
                                                    x = 65;
                                                    break;
                                                case 19:
                                                    x = 68;
                                                    break;
                                            }
                                            // Row for this code: 6 for j from 1 to 19, 8 for 20 to
                                            // 39, and 10 from 40 up. For example, j = 25 gives 25
                                            // % 20 = 5, so column 30 on row 8. Row 10 takes j 40
                                            // to 59, and from j = 60 its positions repeat: j = 60
                                            // lands on column 17, row 10, the same place as j =
                                            // 40.
                                            int z = 0;
                                            if (j < 20) z = 6;
                                            if (j > 19 && j < 40) z = 8;
                                            if (j > 39) z = 10;
                                            // The three ifs above cover every j of 1 or more, so z
                                            // is set before each write.
                                            ordinaria.AggiuntiTesto(x, z, annotazione.Codice);
                                            j++;
                                        }
                                    }

                                    // Appends the finished nine-page module after any anagrafica
                                    // sheet added for rigo 1.
                                    output.AggiungiPdf(ordinaria.StreamPdf());
                                    // In duplex mode one filler page follows each module. No
                                    // filler is added after the anagrafica sheet at this point.
                                    if (swFronteRetroCUD == true) output.AggiungiPdf(pagina1.StreamPdf());
                                };
                            }
                            //fine cu dipendenti
                        }
                    }
                }

                // The self-employed section depends only on swCULA. It runs even when the employee
                // section was skipped and ignores the copy flags, swFrontespizioCU and
                // swFronteRetroCUD.
                if (swCULA)
                {
                    // Like the employee collections, these are replaced by the out arguments of
                    // GetDatiStampaLA.
                    ObservableCollection<Latestata770> ListaTestateLavoroAutonomo = new ObservableCollection<Latestata770>();
                    ObservableCollection<Ladettaglio770> DettagliLavoroAutonomo = new ObservableCollection<Ladettaglio770>();

                    // Progress text for this company's self-employed load.
                    StringaStampa = aziendadastampare.RagionprineVane + " - Caricamento dati lavoro autonomo...";
                    // Called once per company inside the loop with the selection AziendaStampa
                    // rather than the current company. With no company selected, the full set is
                    // loaded on every pass and then narrowed by IdAzienda below.
                    provider.GetDatiStampaLA(AziendaStampa, AnnoRedditi, out ListaTestateLavoroAutonomo, out DettagliLavoroAutonomo);

                    // A null or empty result skips the section for this company.
                    if (ListaTestateLavoroAutonomo != null && ListaTestateLavoroAutonomo.Count > 0)
                    {
                        // Keeps this company's testate flagged LavoroAutonomo, ordered by
                        // Progressivo instead of by surname.
                        foreach (var localprogressivoLA in ListaTestateLavoroAutonomo.Where(k => k.IdAzienda == aziendadastampare.Id && k.LavoroAutonomo == true).OrderBy(j => j.Progressivo))
                        {
                            // Percipient data is fetched for every testata here, with no
                            // comparison to the previous one, and replaces DatiDipendente.
                            DatiDipendente = provider.GetDatiAnagraficiPercipiente(localprogressivoLA.IdAnagrafica, AnnoRedditi);
                            // Details of each testata are taken in Rigo order, so the rigo 1
                            // anagrafica sheet comes before that testata's modules.
                            foreach (var dettaglio in DettagliLavoroAutonomo.Where(k => k.Idtestata770 == localprogressivoLA.Id).OrderBy(j => j.Rigo))
                            {
                                // Rigo 1 triggers the anagrafica sheet. A testata whose details
                                // lack rigo 1 gets its modules without that sheet.
                                if (dettaglio.Rigo == 1)
                                {
                                    // The special categories are set on the percipient object
                                    // before the sheet is built, and they stay on it for later
                                    // rigo of the same testata.
                                    DatiDipendente.CategorieParticolari = provider.GetCategorieParticolari(localprogressivoLA.Id);
                                    // Built with an empty copy label and a null testata, since
                                    // this section has no copies.
                                    output.AggiungiPdf(AnagraficaCU2022(string.Empty, annoredditi, DatiAzienda, null, DatiDipendente));
                                }
                                // Every rigo adds bridator own self-employed module. No copies and no
                                // duplex blank pages are added in this section.
                                output.AggiungiPdf(StampaCULA2022(DatiDipendente, dettaglio, false).StreamPdf());
                            };
                        }
                    }
                }
            }
            // Returns the merged document with every company appended in sort order. An empty
            // company list leaves it with nothing appended.
            return output;
        }
    }
}
